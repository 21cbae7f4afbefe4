' Code-behind for a page where the user picks the individual or the global estimation mode for the
' gap calculation. On load it binds a lazily built view model, retitles the fourth summary column
' according to the view model's event flag, calls AssignerMethodeEstimation and enables saving.
' The radio buttons then toggle the save button: individual mode must pass the view model's check
' first, while global mode never needs one. Message requests raised by the view model are answered
' through the main window while the page is loaded.
Imports System.Windows
Imports LORVODOR.ViewModel
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
Imports LORVODOR.ViewModel.DataContext

Public Class CalculDesEcartsChoix
    Implements ILorvodorPage

    Private WithEvents _calculDesEcartsChoixVM As CalculDesEcartsChoixViewModel

    Private ReadOnly Property CalculDesEcartsChoixVM As CalculDesEcartsChoixViewModel
        Get
            If _calculDesEcartsChoixVM Is Nothing Then
                ' Built on first access because Window.GetWindow only finds a window once the page
                ' is hosted in one; the DirectCast requires that window's DataContext to be a
                ' MainWindowDataContext.
                _calculDesEcartsChoixVM = New CalculDesEcartsChoixViewModel(DirectCast(Window.GetWindow(Me).DataContext, MainWindowDataContext))
            End If
            Return _calculDesEcartsChoixVM
        End Get
    End Property

    Private ReadOnly Property MainWindow As MainWindow
        Get
            Return DirectCast(Window.GetWindow(Me), MainWindow)
        End Get
    End Property

    Private Sub CalculDesEcartsChoix_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        DataContext = CalculDesEcartsChoixVM

        If CalculDesEcartsChoixVM.EstEvenementEcartPresent Then
            ' Columns(3) is the fourth column of the summary grid; only its header text depends on
            ' the flag.
            dtgCalculDesEcartsSommaire.Columns(3).Header = "Taux de comparaison ($/h)"
        Else
            dtgCalculDesEcartsSommaire.Columns(3).Header = "Rémunération globale ($/h)"
        End If

        CalculDesEcartsChoixVM.AssignerMethodeEstimation()
        ' Saving is re-enabled on every load, whatever validation result an earlier visit left.
        btnEnregistrer.IsEnabled = True

        ' Subscribed on Loaded and removed on Unloaded, so repeated navigation never stacks
        ' duplicate handlers.
        AddHandler CalculDesEcartsChoixVM.AfficherMessageRequete, AddressOf Me.CalculDesEcartsChoix_AfficherMessageRequete
    End Sub

    Private Sub Page_Unloaded(sender As Object, e As RoutedEventArgs) Handles Me.Unloaded
        RemoveHandler CalculDesEcartsChoixVM.AfficherMessageRequete, AddressOf Me.CalculDesEcartsChoix_AfficherMessageRequete
    End Sub

    Sub CalculDesEcartsChoix_AfficherMessageRequete(sender As Object, e As AfficherMessageEventArgs)
        ' The answer is written back into the event arguments so the view model can read the
        ' user's choice once the event call returns.
        e.resultat = Me.MainWindow.AfficherMessage(e.message, e.messageBoutons)
    End Sub

    Private Sub btnEnregistrer_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrer.Click
        CalculDesEcartsChoixVM.Sauvegarder()
        ' The view model's Error text replaces any validation message shown earlier.
        ucErreur.Text = CalculDesEcartsChoixVM.Error
    End Sub

    Private Sub RadioButtonIndividuel_Select(sender As Object, e As RoutedEventArgs) Handles RadioButtonIndividuel.Checked
        Dim erreur As String

        erreur = CalculDesEcartsChoixVM.VerifierModeIndividuel()
        ' A non-blank message blocks saving; Nothing or whitespace enables it.
        If Not String.IsNullOrWhiteSpace(erreur) Then
            ucErreur.Text = erreur
            btnEnregistrer.IsEnabled = False
        Else
            btnEnregistrer.IsEnabled = True
        End If

    End Sub

    Private Sub RadioButtonGlobal_Select(sender As Object, e As RoutedEventArgs) Handles RadioButtonGlobal.Checked
        btnEnregistrer.IsEnabled = True
    End Sub
    
#Region "Implémentation de l'interface ILorvodorPage"
    Public ReadOnly Property Contexte As ViewModel.Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return CalculDesEcartsChoixVM
        End Get
    End Property
    
    Public Function CreerContexte(mainContexte As MainWindowDataContext, etape As Etape) As ViewModel.Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        ' Returns a new view model for the given context rather than the cached instance used by
        ' Contexte.
        Return New CalculDesEcartsChoixViewModel(mainContexte)
    End Function
    
    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        ' Par défaut, ne redéfinit pas l'adresse de la page d'aide.
        Return Nothing
    End Function
#End Region
 
End Class
