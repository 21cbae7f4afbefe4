' Hosts a WPF page for editing global remuneration, backed by a RemunerationGlobaleViewModel that
' is created on first use, set as DataContext on Loaded, and disposed and cleared on Unloaded.
' Button handlers forward to the view model's add, cancel and save members. A preview callback
' asks the user to confirm before two specific properties change. Tab changes are mapped to the
' view model's Tabs value and gated by ValiderChangement, reverting to the last accepted tab if
' refused. The calculation-tool button navigates the main frame to another page, passing the
' selected category ids and a return Uri.
Imports LORVODOR.ViewModel
Imports System.ComponentModel
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.View.UserControl
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class RemunerationGlobale
    Inherits System.Windows.Controls.Page
    Implements ILorvodorPage

    ''' <summary>
    ''' Last tab the user was allowed to reach, used to restore the selection when a tab change is
    ''' refused; Nothing until the first SelectionChanged.
    ''' </summary>
    Private tabCourant As TabItem

    Private ReadOnly Property MainWindow() As MainWindow
        Get
            ' Window.GetWindow returns Nothing while the page is not hosted in a window, so this
            ' is only usable after the page is attached.
            Return Window.GetWindow(Me)
        End Get
    End Property

    ''' <summary>
    ''' Builds a separate view model from the supplied context and ignores etape; the instance is
    ''' not stored in _remunerationGlobaleVM, so the page keeps using its own.
    ''' </summary>
    Function CreerContexte(mainContexte As DataContext.MainWindowDataContext, etape As Data.Entites.LORVODOR3.x.xml.Etape) As Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New RemunerationGlobaleViewModel(mainContexte)
    End Function

    Private WithEvents _remunerationGlobaleVM As RemunerationGlobaleViewModel

    Private ReadOnly Property RemunerationGlobaleVM() As RemunerationGlobaleViewModel
        Get
            ' Lazy creation needs the hosting window's DataContext to be a MainWindowDataContext,
            ' otherwise the CType fails.
            If _remunerationGlobaleVM Is Nothing Then
                _remunerationGlobaleVM = New RemunerationGlobaleViewModel(CType(Window.GetWindow(Me).DataContext, DataContext.MainWindowDataContext))
                _remunerationGlobaleVM.PreviewPropertyChangedHandler = AddressOf RemunerationGlobaleVM_PreviewPropertyChanged
            End If
            Return _remunerationGlobaleVM
        End Get
    End Property

    Private Sub RemunerationGlobale_Loaded(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        ' Because Unloaded clears the field, a later Loaded goes through the lazy getter again and
        ' builds a fresh view model.
        Me.DataContext = RemunerationGlobaleVM
    End Sub

    Public ReadOnly Property Contexte() As ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return RemunerationGlobaleVM
        End Get
    End Property

    Private Sub btnAjouterAutres_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnAjouterAutres.Click
        RemunerationGlobaleVM.AjouterRFAutre()
    End Sub

    Private Sub btnAjouterAutresAss_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnAjouterAutresAss.Click
        RemunerationGlobaleVM.AjouterAssAutre()
    End Sub

    Private Sub btnAjouterAutresRT_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnAjouterAutresRT.Click
        RemunerationGlobaleVM.AjouterRTAutre()
    End Sub

    Private Sub btnAjouterAutresCP_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnAjouterAutresCP.Click
        RemunerationGlobaleVM.AjouterCPAutre()
    End Sub

    Private Sub btnAjouterAutresHS_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnAjouterAutresHS.Click
        RemunerationGlobaleVM.AjouterHSAutre()
    End Sub

    Private Sub btnAnnuler_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnAnnuler.Click
        If Me.dtgRemunerationGlobale.SelectedItem IsNot Nothing Then
            ' The selection is captured before cancelling and reassigned afterwards, so the grid
            ' keeps the same row across the cancellation.
            Dim elementSelectionne As Object = Me.dtgRemunerationGlobale.SelectedItem
            RemunerationGlobaleVM.Annulee = True
            Me.dtgRemunerationGlobale.SelectedItem = elementSelectionne
        End If
    End Sub

    Private Sub btnEnregistrer_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnEnregistrer.Click
        RemunerationGlobaleVM.Sauvegarder()

        ' The error control is overwritten with Error after every save, replacing any earlier
        ' message.
        Me.ucErreur.Text = Me.RemunerationGlobaleVM.Error

    End Sub

    Private Sub RemunerationGlobaleVM_PreviewPropertyChanged(sender As Object, e As PreviewPropertyChangedEventArgs)
        Select Case e.PropertyName
            Case "AvantagePecun"
                ' Cancels the change only when the user answers No; both properties use the same
                ' message, and other property names pass through unchanged.
                e.Cancel = Me.MainWindow.AfficherMessage(RemunerationGlobaleVM.GetDomaineValeurMessage("COM-000010"), MessageBoxButton.YesNo) = MessageBoxResult.No
            Case "RemunFlexible"
                e.Cancel = Me.MainWindow.AfficherMessage(RemunerationGlobaleVM.GetDomaineValeurMessage("COM-000010"), MessageBoxButton.YesNo) = MessageBoxResult.No
        End Select
    End Sub


    Private Sub RemunerationGlobale_Unloaded(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Me.Unloaded
        _remunerationGlobaleVM.Dispose()
        _remunerationGlobaleVM = Nothing
    End Sub

    Private Sub btnOutilRemun_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnOutilRemun.Click
        ' The target page object is built up front even if the user later declines to navigate.
        Dim outilDeCalculVM As New OutilDeCalcul
        Dim envoyer As Boolean = True

        Me.MainWindow.AfficherMessage(RemunerationGlobaleVM.GetDomaineValeurMessage("OCC-000028"), MessageBoxButton.OK)

        ' envoyer stays True unless global amounts exist and the user picks Cancel on the extra
        ' warning.
        If RemunerationGlobaleVM.SontMontantGlobaux Then
            envoyer = Me.MainWindow.AfficherMessage(Contexte.GetDomaineValeurMessage("OCC-000100"), MessageBoxButton.OKCancel) = MessageBoxResult.OK
        End If

        If RemunerationGlobaleVM.CategorieSelectionne IsNot Nothing Then
            outilDeCalculVM.CategEmplIdSelectionne = RemunerationGlobaleVM.CategorieSelectionne.categ_empl_ID
            ' The benefit group id is copied only when the selected category actually has one.
            If Not RemunerationGlobaleVM.CategorieSelectionne.Isgroupe_avantage_idNull Then
                outilDeCalculVM.GroupeAvantageIdSelectionne = RemunerationGlobaleVM.CategorieSelectionne.groupe_avantage_id
            End If
        End If

        If envoyer Then
            ' Gives the tool page a way back to this page.
            outilDeCalculVM.UriAppelante = New Uri("Pages/RemunerationGlobale.xaml", UriKind.Relative)
            CType(Window.GetWindow(Me), MainWindow).frmPrincipal.Navigate(outilDeCalculVM)
        End If
    End Sub

    Private Sub tabs_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles tabs.SelectionChanged
        Dim ongletSelectionne As TabItem = CType(tabs.SelectedItem, TabItem)
        ' If the tab name matches no case, this keeps the enum's default value.
        Dim selectionCourante As ViewModel.RemunerationGlobaleViewModel.Tabs

        Select Case ongletSelectionne.Name
            Case "TabRemunerationFlexible"
                selectionCourante = ViewModel.RemunerationGlobaleViewModel.Tabs.RemunerationFlexible
            Case "TabAvantagesValeurPecuniaire"
                selectionCourante = ViewModel.RemunerationGlobaleViewModel.Tabs.AvantagesValeurPecuniaire
            Case "TabEcartsAutorises"
                selectionCourante = ViewModel.RemunerationGlobaleViewModel.Tabs.EcartsAutorises
        End Select

        If selectionCourante <> RemunerationGlobaleVM.TabAffiche Then
            ' Moving focus away and pumping the dispatcher at Background priority lets pending
            ' edits commit before EstEtatChange is read in ValiderChangement.
            CType(Window.GetWindow(Me), MainWindow).btnFocus.Focus()
            Application.Current.Dispatcher.Invoke(New Action(Function() True), System.Windows.Threading.DispatcherPriority.Background)

            If ValiderChangement() Then
                Me.dtgRemunerationGlobale.SelectedItem = Me.dtgRemunerationGlobale.SelectedItem
                RemunerationGlobaleVM.TabAffiche = selectionCourante
            Else
                ' Restoring the old tab raises SelectionChanged again; that pass finds the tab
                ' equal to TabAffiche, so no second prompt appears.
                Me.tabs.SelectedItem = Me.tabCourant
            End If

        End If
        ' Recorded after either outcome, so it always reflects the tab actually shown.
        Me.tabCourant = CType(tabs.SelectedItem, TabItem)
        ' Stops the routed SelectionChanged event from bubbling further up the tree.
        e.Handled = True
    End Sub

    Public Function ValiderChangement() As Boolean
        Dim valide As Boolean = True

        ' With no pending changes the switch is allowed without a prompt; otherwise only OK allows
        ' it.
        If Me.Contexte.EstEtatChange Then

            valide = Me.MainWindow.AfficherMessage(Contexte.MessageNavigationEtape, MessageBoxButton.OKCancel) = MessageBoxResult.OK

        End If
        Return valide
    End Function

    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        ' Returning Nothing means this page supplies no override of the help target.
        Return Nothing
    End Function

End Class
