' Code-behind for a WPF page that manages events through a GestionEvenementViewModel. The page
' rebuilds that view model from the host window's MainWindowDataContext on each Loaded event and
' uses it as its DataContext. Buttons save, delete, reactivate or cancel, and delete and
' reactivate are confirmed first through a main-window message box. A row double-click checks for
' unsaved changes and, in event mode, moves the main window to the next step.
Imports System.ComponentModel
Imports System.Windows
Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel

Public Class GestionEvenement
    Implements ILorvodorPage
    Implements ComponentModel.INotifyPropertyChanged

    Private estDeclencheParLoad As Boolean = False
    Private _gestionEvenementsVM As GestionEvenementViewModel

    Public Sub New()
        InitializeComponent()
    End Sub

    Private ReadOnly Property MainWindow As MainWindow
        Get
            Return CType(Window.GetWindow(Me), MainWindow)
        End Get
    End Property

    Private ReadOnly Property GestionEvenementsVM As GestionEvenementViewModel
        Get
            If _gestionEvenementsVM Is Nothing Or estDeclencheParLoad Then
                _gestionEvenementsVM = New GestionEvenementViewModel(CType(Window.GetWindow(Me).DataContext, DataContext.MainWindowDataContext))
            End If
            estDeclencheParLoad = False
            Return _gestionEvenementsVM
        End Get
    End Property

    Public Sub GestionEvenement_AfficherMessageRequete(sender As Object, e As AfficherMessageEventArgs)
        e.resultat = MainWindow.AfficherMessage(e.message, e.messageBoutons)
    End Sub

    Private Sub gestionEvenements_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Setting the flag before the first property read makes that read create a fresh view
        ' model. The next line then gets the same instance, so the handler is attached to the
        ' DataContext object.
        estDeclencheParLoad = True
        Me.DataContext = GestionEvenementsVM
        AddHandler GestionEvenementsVM.AfficherMessageRequete, AddressOf GestionEvenement_AfficherMessageRequete
    End Sub

    Private Sub btnEnregistrer_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrer.Click
        GestionEvenementsVM.Sauvegarder()
        txtbErreur.Text = GestionEvenementsVM.Error

        ' An empty Error means the save went through, and the grid then scrolls to its last row.
        ' The count check avoids indexing an empty grid.
        If txtbErreur.Text = "" AndAlso dtgEvenements.Items.Count > 0 Then
            dtgEvenements.ScrollIntoView(dtgEvenements.Items(dtgEvenements.Items.Count - 1))
        End If

    End Sub

    Private Sub btnSupprimer_Click(sender As Object, e As RoutedEventArgs) Handles btnSupprimer.Click
        ' Deletion runs only if the user answers OK to the confirmation text looked up by its
        ' message code. Cancel leaves the data as it was.
        If MainWindow.AfficherMessage(GestionEvenementsVM.GetDomaineValeurMessage("NAV-000100"), MessageBoxButton.OKCancel) = MessageBoxResult.OK Then
            GestionEvenementsVM.Supprimer()
        End If
    End Sub

    Private Sub btnApparaitre_Click(sender As Object, e As RoutedEventArgs) Handles btnApparaitre.Click
        If MainWindow.AfficherMessage(GestionEvenementsVM.GetDomaineValeurMessage("NAV-000111"), MessageBoxButton.OKCancel) = MessageBoxResult.OK Then
            GestionEvenementsVM.ReactiverModeEvenement()
        End If
    End Sub

    Private Sub btnAnnuler_Click(sender As Object, e As RoutedEventArgs) Handles btnAnnuler.Click
        GestionEvenementsVM.EvenementSelectionne = Nothing
        GestionEvenementsVM.RemiseAZero()
        ' Setting DataContext to Nothing and then back to the same view model makes every binding
        ' re-read the reset values. Assigning the same object again without the Nothing step would
        ' raise no change.
        Me.DataContext = Nothing
        Me.DataContext = GestionEvenementsVM
        txtbErreur.Text = ""
    End Sub

    Private Sub Row_DoubleClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        ' AndAlso shows the unsaved-changes prompt first, and the event-mode check runs only if
        ' that prompt passes.
        If Me.ValiderPageHote(True) AndAlso GestionEvenementsVM.EstModeEvenement Then
            MainWindow.MainWindowDataContext.PasserAEtapeSuivante()
        End If

    End Sub

    ''' <summary>
    ''' Returns True when there is no context or nothing has changed. Otherwise it shows the message
    ''' for the given direction and returns True only if the user clicks OK and cancelling is
    ''' allowed. With peutAnnuler False, only an OK button appears and the result is False even
    ''' after OK. With peutAnnuler True, OK gives True and Cancel gives False.
    ''' </summary>
    Private Function ValiderPageHote(ByVal navigationVersAvant As Boolean) As Boolean
        ValiderPageHote = True

        If Contexte IsNot Nothing AndAlso Contexte.EstEtatChange Then
            Dim messageNavigation As String
            Dim messageBoutons As MessageBoxButton
            Dim peutAnnuler As Boolean = Contexte.NavigationPeutAnnulerSaisieEtapeSuivante

            If Not navigationVersAvant Then peutAnnuler = Contexte.NavigationPeutAnnulerSaisieEtapePrecedente
            messageNavigation = Contexte.MessageNavigationEtapeSuivante
            If Not navigationVersAvant Then messageNavigation = Contexte.MessageNavigationEtapePrecedente

            messageBoutons = MessageBoxButton.OK
            If peutAnnuler Then messageBoutons = MessageBoxButton.OKCancel

            ValiderPageHote = (MainWindow.AfficherMessage(messageNavigation, messageBoutons) = MessageBoxResult.OK AndAlso peutAnnuler)
        End If

    End Function

    ''' <summary>
    ''' Contexte de la page
    ''' </summary>
    Public ReadOnly Property Contexte As Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return GestionEvenementsVM
        End Get
    End Property

    ''' <summary>
    ''' Créer le contexte de la page.
    ''' </summary>
    Public Function CreerContexte(mainContexte As DataContext.MainWindowDataContext, etape As Data.Entites.LORVODOR3.x.xml.Etape) As Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        ' Returns a separate new view model that the page does not keep, and etape is not read.
        Return New GestionEvenementViewModel(mainContexte)
    End Function

    ''' <summary>
    ''' Surcharge du file d'aide
    ''' </summary>
    Public Function OverrideUriCibleAidePage() As System.Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

    Public Event PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements ComponentModel.INotifyPropertyChanged.PropertyChanged

End Class
