' Modal dialog for adding a job category; its work is delegated to a view model built from the
' main window's data context the first time it is needed. The caller invokes Ouvrir, which resets
' the view model's result, shows the dialog and returns that result once the dialog closes. On
' load the dialog binds itself to the view model and sends the model's message requests to the
' main window. Saving closes the dialog only when the view model reports success; otherwise the
' view model's error text is shown.
Imports LORVODOR.ViewModel
Imports LORVODOR.Data.Entites
Imports System.ComponentModel
Imports System.Windows.Controls.Primitives
Imports System.Windows.Controls
Imports LORVODOR.ViewModel.DataContext
Imports System.Windows

Public Class CategorieEmploisAjout
    Implements ILorvodorPage, INotifyPropertyChanged

    Dim _categorieEmploisAjoutVM As CategorieEmploisAjoutViewModel
    Private Property MainWindow As MainWindow
    ''' <summary>
    ''' This property reads MainWindow, so it must not be used before the constructor has stored the
    ''' owning window.
    ''' </summary>
    Private ReadOnly Property CategorieEmploisAjoutVM() As CategorieEmploisAjoutViewModel
        Get
            If _categorieEmploisAjoutVM Is Nothing Then
                _categorieEmploisAjoutVM = New CategorieEmploisAjoutViewModel(MainWindow.DataContext)
            End If
            Return _categorieEmploisAjoutVM
        End Get
    End Property

    Sub New(ByVal fenetrePrincipale As MainWindow)
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        MainWindow = fenetrePrincipale

    End Sub

    ' Ouvrir la fenêtre
    Friend Function Ouvrir() As ResultatAjoutCategorie
        ' Setting a fresh result before showing means each opening starts from a new result, not
        ' one left over from an earlier call.
        CategorieEmploisAjoutVM.Resultat = New ResultatAjoutCategorie
        ' ShowDialog blocks until the dialog closes, so the result returned below holds whatever
        ' the view model stored while the dialog was open.
        Me.ShowDialog()
        Return CategorieEmploisAjoutVM.Resultat
    End Function

    Public Sub CategorieEmploisAjout_AfficherMessageRequete(sender As Object, e As AfficherMessageEventArgs)
        ' The main window's answer is written back into the event arguments, where the view model
        ' that raised the event can read it.
        e.resultat = MainWindow.AfficherMessage(e.message, e.messageBoutons)
    End Sub

    Public ReadOnly Property Contexte() As Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return CategorieEmploisAjoutVM
        End Get
    End Property

    Private Sub categorieEmploisAjout_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Me.DataContext = CategorieEmploisAjoutVM
        AddHandler CategorieEmploisAjoutVM.AfficherMessageRequete, AddressOf CategorieEmploisAjout_AfficherMessageRequete
    End Sub

    Function CreerContexte(mainContexte As MainWindowDataContext, etape As LORVODOR3.x.xml.Etape) As Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New CategorieEmploisAjoutViewModel(mainContexte)
    End Function

    Private Sub btnEnregistrerGrille_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrerGrille.Click
        ' Setting DialogResult to True makes ShowDialog in Ouvrir return True. When saving fails,
        ' the dialog stays open.
        If CategorieEmploisAjoutVM.Sauvegarder() Then
            Me.DialogResult = True
            Me.Close()
        Else
            ucErreur.Text = CategorieEmploisAjoutVM.Error
        End If
    End Sub

    Private Sub btnFermer_Click(sender As Object, e As RoutedEventArgs) Handles btnFermer.Click
        Me.Close()
    End Sub

    Private Sub btnAnnuler_Click(sender As Object, e As RoutedEventArgs) Handles btnAnnuler.Click
        ' Resets the form's data through the view model without closing the dialog.
        CategorieEmploisAjoutVM.RemiseAZero()
    End Sub

#Region "Aide"
    Public Function OverrideUriCibleAidePage() As System.Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function
#End Region

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

End Class
