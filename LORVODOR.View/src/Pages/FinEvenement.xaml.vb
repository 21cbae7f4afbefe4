' Code-behind for a WPF page that uses a FinEvenementViewModel, built from the host window's
' MainWindowDataContext, as its DataContext. It also passes that view model's message requests on
' to the main window. Each Loaded event forces a fresh view model and subscribes to its
' AfficherMessageRequete event. The save button asks the view model to save and shows its Error
' text.
Imports System.ComponentModel
Imports System.Windows
Imports LORVODOR.ViewModel

Public Class FinEvenement
    Implements ILorvodorPage
    Implements ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Set only by the Loaded handler. It tells the view-model property to replace its instance on
    ''' the next read.
    ''' </summary>
    Private estDeclencheParLoad As Boolean = False

    Private _finEvenementsVM As FinEvenementViewModel
    ''' <summary>
    ''' Creates the view model when none exists or when the Loaded flag is set. The flag is cleared
    ''' on every read, so only the first read after Loaded replaces the instance. Needs the page to
    ''' be inside a window whose DataContext is a MainWindowDataContext.
    ''' </summary>
    Private ReadOnly Property FinEvenementsVM As FinEvenementViewModel
        Get
            If _finEvenementsVM Is Nothing Or estDeclencheParLoad Then
                _finEvenementsVM = New FinEvenementViewModel(CType(Window.GetWindow(Me).DataContext, DataContext.MainWindowDataContext))
            End If
            estDeclencheParLoad = False
            Return _finEvenementsVM
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private ReadOnly Property MainWindow As MainWindow
        Get
            Return CType(Window.GetWindow(Me), MainWindow)
        End Get
    End Property

    Private Sub finEvenements_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        estDeclencheParLoad = True
        Me.DataContext = FinEvenementsVM
        ' This second read finds the flag already cleared, so the handler is attached to the same
        ' instance that was just made the DataContext.
        AddHandler FinEvenementsVM.AfficherMessageRequete, AddressOf FinEvenement_AfficherMessageRequete
    End Sub

    ''' <summary>
    ''' Writes the user's answer back into the event args, so the view model can read it after
    ''' raising the event.
    ''' </summary>
    Public Sub FinEvenement_AfficherMessageRequete(sender As Object, e As AfficherMessageEventArgs)
        e.resultat = MainWindow.AfficherMessage(e.message, e.messageBoutons)
    End Sub

    Public ReadOnly Property Contexte As Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return FinEvenementsVM
        End Get
    End Property

    ''' <summary>
    ''' Returns a separate new view model that the page does not store; Contexte keeps returning the
    ''' page's own instance, and etape is not read.
    ''' </summary>
    Public Function CreerContexte(mainContexte As DataContext.MainWindowDataContext, etape As Data.Entites.LORVODOR3.x.xml.Etape) As Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New FinEvenementViewModel(mainContexte)
    End Function

    Public Function OverrideUriCibleAidePage() As System.Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

    Private Sub btnEnregistrer_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrer.Click
        FinEvenementsVM.Sauvegarder()
        ' Shows why the save was refused (no choice made), or clears an earlier message.
        txtbErreur.Text = FinEvenementsVM.Error
    End Sub

    Public Event PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements ComponentModel.INotifyPropertyChanged.PropertyChanged

End Class
