' Code-behind for a WPF page that presents four sub-pages as tabs, each hosted in its own Frame.
' Tab identifiers are the NameOf strings of the TabItem controls. The same four strings drive tab
' selection, view model creation and context lookup, so an Etape.TabId or tabID must match one
' exactly or an ArgumentException is thrown. Switching tabs raises TabChanged with the tab name
' and its frame, and the active frame's page supplies Contexte once it has loaded.
Imports System.ComponentModel
Imports System.Windows.Controls
Imports LORVODOR.Utilitaires
Imports System.Windows
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml

Partial Public Class CalculDesEcarts
    Inherits Page
    Implements ILorvodorTabPage, ILorvodorPage


#Region "Événements"
    Public Event TabChanged As EventHandler(Of ILorvodorTabPage.TabChangedEventArgs) Implements ILorvodorTabPage.TabChanged

#End Region

#Region "Gestionnaires d'événements"
    ''' <summary>
    ''' Each Loaded creates fresh instances of the four sub-pages and navigates each frame to its
    ''' own page. Contexte and GetContexteByTabID later read the view models back through these
    ''' frames' Content.
    ''' </summary>
    Private Sub CalculDesEcartsSalariaux_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        'instancier les frames, utilisé plus tard pour accéder aux ViewModels
        Dim c1 As Page = New CalculDesEcartsSommaire
        Me.frmSommaire.Navigate(c1)
        Dim c2 As Page = New CalculDesEcartsMethodeGlobale
        Me.frmMethodeGlobale.Navigate(c2)
        Dim c3 As Page = New CalculDesEcartsMethodeIndividuelle
        Me.frmMethodeIndividuelle.Navigate(c3)
        Dim c4 As Page = New CalculDesEcartsChoix
        Me.frmChoix.Navigate(c4)

    End Sub

    Private Sub tabs_SelectionChanged(sender As Object, e As Windows.Controls.SelectionChangedEventArgs) Handles tabs.SelectionChanged

        ' SelectionChanged is a routed event that also bubbles up from lists or combo boxes inside
        ' the tabs. Only changes whose source is a TabControl become TabChanged.
        If TypeOf (e.Source) Is TabControl Then
            Dim F As Frame
            Dim tabName As String
            ' Select Case True takes the first tab whose IsSelected is true. If no tab is
            ' selected, an ArgumentException is thrown.
            Select Case True
                Case Me.TabSommaire.IsSelected
                    tabName = NameOf(TabSommaire)
                    F = Me.frmSommaire
                Case Me.TabMethodeGlobale.IsSelected
                    tabName = NameOf(TabMethodeGlobale)
                    F = Me.frmMethodeGlobale
                Case Me.TabMethodeIndividuelle.IsSelected
                    tabName = NameOf(TabMethodeIndividuelle)
                    F = Me.frmMethodeIndividuelle
                Case Me.TabChoix.IsSelected
                    tabName = NameOf(TabChoix)
                    F = Me.frmChoix
                Case Else
                    Throw New ArgumentException

            End Select

            Me.OnTabChanged(New ILorvodorTabPage.TabChangedEventArgs(tabName, F))

        End If

    End Sub

    Protected Sub OnTabChanged(e As ILorvodorTabPage.TabChangedEventArgs)
        RaiseEvent TabChanged(Me, e)
    End Sub

#End Region

#Region "Méthodes publiques"
    Public Sub SelectionnerTab(tabID As String) Implements ILorvodorTabPage.SelectionnerTab
        ' Null or empty IDs are ignored. Selecting a tab that was not already selected makes the
        ' TabControl fire SelectionChanged, which in turn raises TabChanged.
        If Not String.IsNullOrEmpty(tabID) Then

            Select Case tabID
                Case NameOf(TabSommaire)
                    Me.TabSommaire.IsSelected = True
                Case NameOf(TabMethodeGlobale)
                    Me.TabMethodeGlobale.IsSelected = True
                Case NameOf(TabMethodeIndividuelle)
                    Me.TabMethodeIndividuelle.IsSelected = True
                Case NameOf(TabChoix)
                    Me.TabChoix.IsSelected = True
                Case Else
                    Throw New ArgumentException
            End Select
        End If
    End Sub

    Public Function CreerContexte(mainContexte As MainWindowDataContext, etape As Etape) As ViewModel.Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        Dim contextePourEtape As ViewModelBase = Nothing

        ' A new view model is returned for the step's tab without touching the frames. For
        ' example, a TabId of "TabChoix" yields a CalculDesEcartsChoixViewModel, and a TabId
        ' matching no tab throws.
        Select Case etape.TabId
            Case NameOf(TabSommaire)
                contextePourEtape = New CalculDesEcartsSommaireViewModel(mainContexte)
            Case NameOf(TabMethodeGlobale)
                contextePourEtape = New CalculDesEcartsMethodeGlobaleViewModel(mainContexte)
            Case NameOf(TabMethodeIndividuelle)
                contextePourEtape = New CalculDesEcartsMethodeIndividuelleViewModel(mainContexte)
            Case NameOf(TabChoix)
                contextePourEtape = New CalculDesEcartsChoixViewModel(mainContexte)
            Case Else
                Throw New ArgumentException
        End Select

        Return contextePourEtape
    End Function

#End Region

#Region "Accesseurs"

    ''' <summary>
    ''' Obtient le contexte du tab actif
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Contexte As LORVODOR.ViewModel.Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            ' The frame is picked the same way as in tabs_SelectionChanged. Nothing is returned
            ' while its page is absent or not yet loaded, so callers must handle a null context.
            Dim F As Frame

            Select Case True
                Case Me.TabSommaire.IsSelected
                    F = Me.frmSommaire
                Case Me.TabMethodeGlobale.IsSelected
                    F = Me.frmMethodeGlobale
                Case Me.TabMethodeIndividuelle.IsSelected
                    F = Me.frmMethodeIndividuelle
                Case Me.TabChoix.IsSelected
                    F = Me.frmChoix
                Case Else
                    Throw New ArgumentException
            End Select
            'Vérifier si la page a été afficher pour éviter de le caster en ILorvodorPage comme sa soulèvera une erreur
            If F.Content IsNot Nothing AndAlso CType(F.Content, Page).IsLoaded Then
                Return CType(F.Content, ILorvodorPage).Contexte
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Function GetTabs() As Frame() Implements ILorvodorTabPage.GetTabs
        ' An upper bound of 3 gives four elements, indexes 0 to 3, ordered Sommaire,
        ' MethodeGlobale, MethodeIndividuelle, Choix.
        Dim onglets As Frame() = New Frame(3) {}

        onglets(0) = Me.frmSommaire
        onglets(1) = Me.frmMethodeGlobale
        onglets(2) = Me.frmMethodeIndividuelle
        onglets(3) = Me.frmChoix

        Return onglets
    End Function

    Public Function GetContexteByTabID(tabID As String) As LORVODOR.ViewModel.Base.ViewModelBase Implements ILorvodorTabPage.GetContexteByTabID
        Dim F As Frame

        ' The ID is matched against the same strings SelectionnerTab uses. A null or unknown ID
        ' falls to Case Else and throws ArgumentException.
        Select Case tabID
            Case NameOf(TabSommaire)
                F = Me.frmSommaire
            Case NameOf(TabMethodeGlobale)
                F = Me.frmMethodeGlobale
            Case NameOf(TabMethodeIndividuelle)
                F = Me.frmMethodeIndividuelle
            Case NameOf(TabChoix)
                F = Me.frmChoix
            Case Else
                Throw New ArgumentException
        End Select

        ' Unlike Contexte, there is no IsLoaded check here: the frame must already hold a page
        ' implementing ILorvodorPage, otherwise this throws.
        Return CType(F.Content, ILorvodorPage).Contexte
    End Function

    Public Function OverrideUriCibleAidePage() As System.Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

    Public Function OverrideTabIDCibleAidePage() As String Implements ILorvodorTabPage.OverrideTabIDCibleAidePage
        Return Nothing
    End Function

#End Region

End Class
