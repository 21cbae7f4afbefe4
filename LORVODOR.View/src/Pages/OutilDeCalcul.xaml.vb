Imports System.Windows
Imports System.Windows.Controls
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.View.UserControl
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.Utilitaires
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml

''' <summary>
''' Page hosting the calculation tabs. Before a tab change, it asks the user to confirm when the
''' view model reports unsaved changes, and it restores the previous tab if they cancel.
''' </summary>
Public Class OutilDeCalcul
  Inherits System.Windows.Controls.Page
  Implements ILorvodorPage, ILorvodorTabPage
#Region "Membres privés"
  Private _UriAppelante As System.Uri

  Private WithEvents _outilDeCalculVM As OutilDeCalculViewModel

  Private _GroupeAvantageIdSelectionne As Integer

  Private _CategEmplIdSelectionne As Integer

  'Variable servant à reprendre le onglet courant après le message d'information à l'onglet
  Private _TabCourant As TabItem
#End Region

#Region "Propriétés"

  Private ReadOnly Property MainWindow() As MainWindow
    Get
      Return Window.GetWindow(Me)
    End Get
  End Property

  Public ReadOnly Property Contexte() As Base.ViewModelBase Implements ILorvodorPage.Contexte
    Get
      Return OutilDeCalculVM
    End Get
  End Property

  Public Property UriAppelante() As System.Uri
    Get
      Return _UriAppelante
    End Get
    Set(ByVal value As System.Uri)
      _UriAppelante = value
    End Set
  End Property

  Public Function CreerContexte(mainContexte As MainWindowDataContext, etape As Etape) As Base.ViewModelBase Implements ILorvodorPage.CreerContexte
    Return New OutilDeCalculViewModel(mainContexte)
  End Function

  Private ReadOnly Property OutilDeCalculVM() As OutilDeCalculViewModel
    Get
      If _outilDeCalculVM Is Nothing Then
        ' Created on first access from the host window's data context, so it only works once the
        ' page is attached to a window; Window.GetWindow returns Nothing before that.
        _outilDeCalculVM = New OutilDeCalculViewModel(CType(Window.GetWindow(Me).DataContext, MainWindowDataContext))
      End If

      Return _outilDeCalculVM
    End Get
  End Property

  ''' <summary>
  ''' Read only in Loaded, so the caller must set this and CategEmplIdSelectionne before the page
  ''' loads; later changes are not passed to the view model.
  ''' </summary>
  Public Property GroupeAvantageIdSelectionne As Integer
    Get
      Return _GroupeAvantageIdSelectionne
    End Get
    Set(ByVal value As Integer)
      _GroupeAvantageIdSelectionne = value
    End Set
  End Property

  Public Property CategEmplIdSelectionne As Integer
    Get
      Return _CategEmplIdSelectionne
    End Get
    Set(ByVal value As Integer)
      _CategEmplIdSelectionne = value
    End Set
  End Property

  Private Property TabCourant() As TabItem
    Get
      Return _TabCourant
    End Get
    Set(ByVal value As TabItem)
      _TabCourant = value
    End Set
  End Property
#End Region

#Region "Constructeur"

  Public Sub New()
    InitializeComponent()
  End Sub

#End Region

#Region "Methode privée"

  Private Sub OutilDeCalcul_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded
    Me.DataContext = OutilDeCalculVM
    ' The category is assigned before the benefit group is selected, so the selection runs with
    ' it already in place.
    OutilDeCalculVM.CategEmplIdSelectionne = Me.CategEmplIdSelectionne
    OutilDeCalculVM.SelectionnerGroupeAvantage(Me.GroupeAvantageIdSelectionne)
    Me.OutilDeCalculVM.UriAppelante = UriAppelante
  End Sub

  ''' <summary>
  ''' SelectionChanged is a routed event, so this also fires for selectors inside the tab user
  ''' controls; the TabAffiche comparison below ignores those.
  ''' </summary>
  Private Sub tabs_SelectionChanged(sender As Object, e As Controls.SelectionChangedEventArgs) Handles tabs.SelectionChanged
    Dim selectedTab As TabItem = CType(Me.tabs.SelectedItem, TabItem)

    Dim targetTabEnum As OutilDeCalculViewModel.Tabs

    ' These strings must match the TabItem names in the XAML; an unmatched name leaves
    ' targetTabEnum at the enum's default value.
    Select Case selectedTab.Name
      Case "TabGroupeVise"
        targetTabEnum = OutilDeCalculViewModel.Tabs.TabGroupeVise
      Case "TabHeuresNormales"
        targetTabEnum = OutilDeCalculViewModel.Tabs.TabHeuresNormales
      Case "TabHeuresChomeesEtPayees"
        targetTabEnum = OutilDeCalculViewModel.Tabs.TabHeuresChomeesEtPayees
      Case "TabRemunerationFlexible"
        targetTabEnum = OutilDeCalculViewModel.Tabs.TabRemunerationFlexible
      Case "TabAssurances"
        targetTabEnum = OutilDeCalculViewModel.Tabs.TabAssurances
      Case "TabRetraite"
        targetTabEnum = OutilDeCalculViewModel.Tabs.TabRetraite
      Case "TabAvantagesHorsSalaire"
        targetTabEnum = OutilDeCalculViewModel.Tabs.TabAvantagesHorsSalaire
      Case "TabSommaire"
        targetTabEnum = OutilDeCalculViewModel.Tabs.TabSommaire
    End Select

    'Note: À cause de l'utilisation d'un sous formulaire, il survient des "double-events" lors des changements
    'de sélection. Dans le cas ci-bas, il sera traité que si le changement de sélection est réel, un deuxième
    'event vide sera remis dans la "queue" à traiter lorsque l'utilisateur revient sur le tab initiale.
    If targetTabEnum <> OutilDeCalculVM.TabAffiche Then
      ' Moving focus off the current tab's controls makes their pending edits commit before
      ' EstEtatChange is read.
      DirectCast(Window.GetWindow(Me), MainWindow).btnFocus.Focus()
      ' Running a no-op at Background priority blocks until the work already queued at higher
      ' priority, such as binding updates, has been processed.
      Application.Current.Dispatcher.Invoke(New Action(Function() True), System.Windows.Threading.DispatcherPriority.Background, Nothing) 'Virer fou!!

      If ValiderChangement() Then
        'Lorsqu'un changement d'onglet survient, il faut réinitialiser les propriétés copiées de l'onglet précédent
        OutilDeCalculVM.InitializeProprietes(OutilDeCalculVM.TabAffiche)
        ' InitializeProprietes receives the tab being left, so it must run before TabAffiche is
        ' overwritten.
        OutilDeCalculVM.TabAffiche = targetTabEnum
      Else
        ' Restoring the selection raises SelectionChanged again; that call's target equals the
        ' unchanged TabAffiche, so it does not prompt a second time.
        Me.tabs.SelectedItem = TabCourant
      End If
    End If

    'Il faut que la tabPage courante soit enregistrée pour en tenir compte si le user va sélectionner le tab courant après avoir déclenché l'aide page.
    TabCourant = CType(Me.tabs.SelectedItem, TabItem)

    'Arrêter la propagation de l'event vers les closets onglets à parent, car lorvodor onglets ne gère pas les SelectionChanged courants
    e.Handled = True
  End Sub

  ''' <summary>
  ''' Returns True without prompting when nothing changed; otherwise True only if the user answers
  ''' OK.
  ''' </summary>
  Public Function ValiderChangement() As Boolean
    Dim retour As Boolean = True

    If Me.Contexte.EstEtatChange Then
      retour = (MainWindow.AfficherMessage(Me.Contexte.MessageNavigationEtape, MessageBoxButton.OKCancel) = MessageBoxResult.OK)
    End If

    Return retour
  End Function

  Private Sub btnFermer_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnFermer.Click
    ' Returns to the page recorded in UriAppelante, which Loaded copies onto the view model.
    CType(Window.GetWindow(Me), MainWindow).frmPrincipal.Navigate(Me.OutilDeCalculVM.UriAppelante)
  End Sub
#End Region

#Region "ILorvodorTabPage"
  'Obligatoire en attendant un éventuel refactorisation ayant pour but de rendre optionel l'implémentation de ILorvodorTabPage

  Function GetContexteByTabID(tabID As String) As ViewModel.Base.ViewModelBase Implements ILorvodorTabPage.GetContexteByTabID
    ' The tab ID is ignored; every tab shares the single view model.
    Return OutilDeCalculVM
  End Function

  Function GetTabs() As Controls.Frame() Implements ILorvodorTabPage.GetTabs
    ' Empty because the tabs host user controls, not frames.
    Return {}
  End Function

  Sub SelectionnerTab(tabID As String) Implements ILorvodorTabPage.SelectionnerTab
  End Sub

  ''' <summary>
  ''' Not raised anywhere in this class.
  ''' </summary>
  Public Event TabChanged As EventHandler(Of ILorvodorTabPage.TabChangedEventArgs) Implements ILorvodorTabPage.TabChanged

#End Region

#Region "ILorvodorPage"

  Public Function OverrideUriCibleAidePage() As System.Uri Implements LORVODOR.View.ILorvodorPage.OverrideUriCibleAidePage
    ' Help targets this page itself, with the tab taken from OverrideTabIDCibleAidePage.
    Return New Uri("Pages/OutilDeCalcul.xaml", UriKind.Relative)
  End Function

  Public Function OverrideTabIDCibleAidePage() As String Implements LORVODOR.View.ILorvodorTabPage.OverrideTabIDCibleAidePage
    ' Nothing until the first SelectionChanged has recorded a tab.
    If TabCourant IsNot Nothing Then
      Return TabCourant.Name
    Else
      Return Nothing
    End If
  End Function

#End Region


End Class
