' Runs a three-tab indemnity calculation page on top of one view model that is created lazily from
' the main window's data context. On load the page subscribes to the view model's message and
' tab-change requests. When the user picks another tab, the page asks the view model to refresh
' tab states and confirms pending changes through the main window's message box. It then either
' repopulates the view model for the new tab or puts the old tab back. A loading flag keeps tab
' handling from running while the view model is repopulated.
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.DataContext
Imports System.Windows
Imports System.Windows.Controls
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
Imports LORVODOR.View.UserControl

''' <summary>
''' Interaction logic for CalculIndemnite.xaml
''' </summary>
''' 
Partial Public Class CalculIndemnite
    Inherits Page
    Implements ILorvodorPage
    Implements ILorvodorTabPage

#Region "Propriétés"

    ' Récupère la Vue principale où vit cette page
    Private ReadOnly Property MainWindow() As MainWindow
        Get
            ' The returned Window is narrowed to MainWindow implicitly, so the page must be hosted
            ' inside a MainWindow.
            Return Window.GetWindow(Me)
        End Get
    End Property

#Region "Contexte"

    Public ReadOnly Property Contexte As Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            ' Reading Contexte creates the page's view model on first access.
            Return CalculIndemniteVM
        End Get
    End Property

    Public Function CreerContexte(mainContexte As MainWindowDataContext, etape As Etape) As ViewModelBase Implements ILorvodorPage.CreerContexte
        ' Returns a new view model on every call, separate from the instance cached in
        ' _calculIndemniteVM.
        Return New ViewModel.CalculIndemniteViewModel(mainContexte)
    End Function

#End Region

    Dim WithEvents _calculIndemniteVM As ViewModel.CalculIndemniteViewModel
    Private ReadOnly Property CalculIndemniteVM() As ViewModel.CalculIndemniteViewModel
        Get
            If (_calculIndemniteVM Is Nothing) Then
                ' Needs the page to be in a window already, since the main context comes from that
                ' window's DataContext.
                _calculIndemniteVM = New ViewModel.CalculIndemniteViewModel(Window.GetWindow(Me).DataContext)
                ' Tab selection handling stays inert until this flag is set.
                DataContextExiste = True
            End If
            Return _calculIndemniteVM
        End Get
    End Property


    'La page appelante
    Private _UriAppelante As Uri
    Private Property UriAppelante As Uri
        Get
            Return _UriAppelante
        End Get
        Set(ByVal value As Uri)
            _UriAppelante = value
        End Set
    End Property


    ''' <summary>
    ''' True while the view model is being repopulated for a newly chosen tab, so SelectionChanged
    ''' events raised meanwhile are ignored.
    ''' </summary>
    Private _TabEnCoursDeChargement As Boolean
    Private Property TabEnCoursDeChargement As Boolean
        Get
            Return _TabEnCoursDeChargement
        End Get
        Set(ByVal value As Boolean)
            _TabEnCoursDeChargement = value
        End Set
    End Property

    Private _TabCourant As TabItem         ' Onglet courant (dans lequel se rend l'utilisateur)
    Private Property TabCourant As TabItem
        Get
            Return _TabCourant
        End Get
        Set(ByVal value As TabItem)
            _TabCourant = value
        End Set
    End Property

    ''' <summary>
    ''' Set once the view model exists, and never cleared in this class.
    ''' </summary>
    Private _DataContextExiste As Boolean
    Private Property DataContextExiste As Boolean
        Get
            Return _DataContextExiste
        End Get
        Set(ByVal value As Boolean)
            _DataContextExiste = value
        End Set
    End Property

#End Region

#Region "Chargement"

    ' Évènement appelé lorsqu'on charge la page
    Private Sub CalculIndemnite_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded

        ' Associe le modèle de vue avec la vue

        DataContext = CalculIndemniteVM

        ' Associe le gestionnaire d'événement pour afficher des messages à l'utilisateur
        RemoveHandler CalculIndemniteVM.AfficherMessageRequete, AddressOf GestionEvenement_AfficherMessageRequete
        ' Removing first keeps a single subscription when Loaded fires again, for example after
        ' navigating back to the page.
        RemoveHandler CalculIndemniteVM.ChangerTabCalculIndemnite, AddressOf CalculIndemnite_ChangerTab
        AddHandler CalculIndemniteVM.AfficherMessageRequete, AddressOf GestionEvenement_AfficherMessageRequete
        AddHandler CalculIndemniteVM.ChangerTabCalculIndemnite, AddressOf CalculIndemnite_ChangerTab


    End Sub

    Sub GestionEvenement_AfficherMessageRequete(ByVal sender As Object, ByVal e As ViewModel.AfficherMessageEventArgs)

        ' The user's answer is written back into the event args so the view model can read it
        ' after raising the event.
        e.resultat = MainWindow.AfficherMessage(e.message, e.messageBoutons)

    End Sub

#End Region

#Region "Évènements des Tab"

    Private Sub tabs_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles tabs.SelectionChanged
        ' Si on quitte pour un autre tab, 
        '
        '     - on valide si des modifications ont été apportées,
        '     
        If (DataContextExiste) AndAlso (Not (TabEnCoursDeChargement)) Then
            Dim TabSelectionne As TabItem
            ' For example, clicking the tab named "TabCalcul" maps to Tabs.TabCalcul below.
            TabSelectionne = CType(tabs.SelectedItem, TabItem)

            Dim TabSelectionneMap As ViewModel.CalculIndemniteViewModel.Tabs

            Select Case TabSelectionne.Name
                Case "TabTitulaire"
                    TabSelectionneMap = ViewModel.CalculIndemniteViewModel.Tabs.TabTitulaire
                Case "TabPreference"
                    TabSelectionneMap = ViewModel.CalculIndemniteViewModel.Tabs.TabPreference
                Case "TabCalcul"
                    TabSelectionneMap = ViewModel.CalculIndemniteViewModel.Tabs.TabCalcul
            End Select

            ' The first selection, with no current tab yet, always goes through.
            If TabCourant Is Nothing OrElse (TabCourant.Name <> TabSelectionne.Name) Then
                CalculIndemniteVM.DefinirEtatOnglets()
                ' Validation targets the tab being left, because TabSelection still holds the
                ' previous tab at this point.
                If ValiderSiModificationsEnAttente(CalculIndemniteVM.TabSelection) Then
                    TabEnCoursDeChargement = True
                    CalculIndemniteVM.InitialiserProprietes(TabSelectionneMap)
                    CalculIndemniteVM.TabSelection = TabSelectionneMap
                    TabEnCoursDeChargement = False
                Else
                    ' Reverting raises SelectionChanged again; the selected name then equals
                    ' TabCurrent's name, so the check above skips it and no second prompt appears.
                    tabs.SelectedItem = TabCourant
                End If
            End If
           
            ' After an accepted or reverted change, TabCourant always follows the tab actually
            ' shown.
            TabCourant = CType(tabs.SelectedItem, TabItem)
            ' Stops the routed SelectionChanged from bubbling further up the tree.
            e.Handled = True

        End If

    End Sub

    ''' <summary>
    ''' Returns True when nothing is pending or the user clicks OK, and False on Cancel. The
    ''' calculation tab with an unsaved calculation gets its own message. Every other case falls
    ''' back to the view model's generic changed-state check.
    ''' </summary>
    Public Function ValiderSiModificationsEnAttente(tab As ViewModel.CalculIndemniteViewModel.Tabs) As Boolean

        Dim resultat As Boolean = True

        If (tab = ViewModel.CalculIndemniteViewModel.Tabs.TabCalcul) AndAlso CalculIndemniteVM.ComporteUnCalculNonEnregistreSurOngletCalcul Then

            Dim message As String = CalculIndemniteVM.GetDomaineValeurMessage("OUC-000013")

            resultat = (MainWindow.AfficherMessage(message, MessageBoxButton.OKCancel) = MessageBoxResult.OK)

        ElseIf Contexte.EstEtatChange Then

            resultat = (MainWindow.AfficherMessage(Contexte.MessageNavigationEtape, MessageBoxButton.OKCancel) = MessageBoxResult.OK)

        End If

        Return resultat

    End Function

    Private Sub CalculIndemnite_ChangerTab(ByVal sender As Object, ByVal e As LORVODOR.ViewModel.ChangerTabCalculIndemniteEventArgs)
        ' Goes through SelectionnerTab, so the same validation in tabs_SelectionChanged applies to
        ' tab changes requested by the view model.
        SelectionnerTab(e.Tab.ToString)
    End Sub

#End Region

#Region "Implémentation de ILorvodorPage"

   
    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return New Uri("Pages/CalculIndemnite.xaml", UriKind.Relative)
    End Function

#End Region

#Region "Implémentation de ILorvodorTabPage"

    Public Function GetContexteByTabID(tabID As String) As ViewModelBase Implements ILorvodorTabPage.GetContexteByTabID
        ' The same view model serves every tab, whatever tabID is given.
        Return Me.CalculIndemniteVM()
    End Function

    Public Function GetTabs() As Frame() Implements ILorvodorTabPage.GetTabs
        ' The tabs are TabItems within this page rather than separate frames, so no frames are
        ' reported.
        Return {}
    End Function

    Public Function OverrideTabIDCibleAidePage() As String Implements ILorvodorTabPage.OverrideTabIDCibleAidePage
        ' Nothing before any tab has been selected.
        If TabCourant IsNot Nothing Then
            Return TabCourant.Name
        End If
        Return Nothing
    End Function

    Public Sub SelectionnerTab(tabID As String) Implements ILorvodorTabPage.SelectionnerTab

        ' Maps IDs to positions in the tab control; any other or empty ID leaves the selection
        ' unchanged.
        If Not (String.IsNullOrEmpty(tabID)) Then

            Select Case tabID

                Case "TabTitulaire"
                    tabs.SelectedIndex = 0

                Case "TabPreference"
                    tabs.SelectedIndex = 1

            End Select

        End If

    End Sub

    Public Event TabChanged As EventHandler(Of ILorvodorTabPage.TabChangedEventArgs) Implements ILorvodorTabPage.TabChanged

#End Region
    

End Class
