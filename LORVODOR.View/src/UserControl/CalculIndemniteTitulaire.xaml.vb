' Code-behind for a WPF control that shows a grid of indemnity calculations and passes user
' actions to the CalculIndemniteViewModel held in DataContext. On load, it fills five grid column
' headers with payment dates from the view model and focuses the grid. Selecting a row pushes that
' entity and its computed result to the view model, then refreshes the tab states. The buttons
' cancel, delete after confirmation, or save and show the view model's error text.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires.EvenementMVVM
Imports System.Windows.Threading
Imports LORVODOR.ViewModel

Namespace UserControl
    Public Class CalculIndemniteTitulaire

        ''' <summary>
        ''' The window is converted implicitly to MainWindow, so the control must be hosted in a
        ''' MainWindow for this property to work.
        ''' </summary>
        Private ReadOnly Property MainWindow() As MainWindow
            Get
                Return Window.GetWindow(Me)
            End Get
        End Property

        Private _contexte As ViewModelBase
        ''' <summary>
        ''' Captures DataContext on first access and subscribes to its Disposed event. Later
        ''' DataContext changes are ignored until Disposed clears the cache.
        ''' </summary>
        Private ReadOnly Property Contexte() As ViewModelBase
            Get
                If _contexte Is Nothing Then
                    _contexte = DataContext
                    AddHandler _contexte.Disposed, AddressOf _contexte_Disposed
                End If
                Return _contexte
            End Get
        End Property


        Private Sub _contexte_Disposed(ByVal sender As Object, ByVal e As EventArgs)
            If _contexte IsNot Nothing Then
                ' Contexte still returns the cached instance here because _contexte is not yet
                ' Nothing, so the handler is removed from the same object it was added to.
                RemoveHandler Contexte.Disposed, AddressOf _contexte_Disposed
                _contexte = Nothing
            End If
        End Sub

        Public Sub New()
            ' Cet appel est requis par le concepteur.
            InitializeComponent()
        End Sub

        ''' <summary>
        ''' Unlike Contexte, this reads DataContext on every call, so it always reflects the current
        ''' context.
        ''' </summary>
        Private ReadOnly Property CalculIndemniteVM() As CalculIndemniteViewModel
            Get
                Return DataContext
            End Get
        End Property

        Private Sub calculIndemniteTitulaire_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
            If CalculIndemniteVM IsNot Nothing Then
                Me.DataContext = CalculIndemniteVM
                GererEntetesGrilleCalculIndemnites()
            End If

            dtgCalculsIndemnites.Focus()
        End Sub

        ''' <summary>
        ''' The list needs at least five entries and the grid at least eleven columns. Entry 0
        ''' becomes the header of column 6, and entry 4 the header of column 10.
        ''' </summary>
        Private Sub GererEntetesGrilleCalculIndemnites()
            Dim LesDatesVersement As List(Of String) = CalculIndemniteVM.ObtenirLesDatesDeVersements()

            dtgCalculsIndemnites.Columns(6).Header = LesDatesVersement(0)
            dtgCalculsIndemnites.Columns(7).Header = LesDatesVersement(1)
            dtgCalculsIndemnites.Columns(8).Header = LesDatesVersement(2)
            dtgCalculsIndemnites.Columns(9).Header = LesDatesVersement(3)
            dtgCalculsIndemnites.Columns(10).Header = LesDatesVersement(4)
        End Sub

        Private Sub btnAnnuler_Click(sender As Object, e As RoutedEventArgs) Handles btnAnnuler.Click
            CalculIndemniteVM.DeselectionnerTitulaire()
            txtbErreur.Text = ""
        End Sub

        Private Sub btnSupprimer_Click(sender As Object, e As RoutedEventArgs) Handles btnSupprimer.Click
            'Demander confirmation de la suppression

            If MainWindow.AfficherMessage(CalculIndemniteVM.GetDomaineValeurMessage("OUC-000001"), MessageBoxButton.OKCancel) = MessageBoxResult.OK Then
                ' Only an OK answer to the confirmation message deletes; Cancel leaves everything
                ' unchanged.
                CalculIndemniteVM.Supprimer()
            End If
        End Sub

        Private Sub btnEnregistrer_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrer.Click
            CalculIndemniteVM.Sauvegarder()
            ' Each save replaces the previous error text, and the cancel button clears it.
            txtbErreur.Text = CalculIndemniteVM.Error
        End Sub

        Private Sub dtgCalculsIndemnites_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles dtgCalculsIndemnites.SelectionChanged
            Dim CalculIndemnite As Data.Entites.CalculIndemnite = Nothing

            If dtgCalculsIndemnites.SelectedItem IsNot Nothing Then
                CalculIndemnite = dtgCalculsIndemnites.SelectedItem
            End If

            ' An empty selection sends Nothing to the view model, but
            ' ResultatCalculIndemniteCourant keeps its previous value in that case.
            CalculIndemniteVM.SelectionCalculIndemnite = CalculIndemnite

            If CalculIndemnite IsNot Nothing Then
                'Trouver lequel des résulats de calculs d'indemnité doit être affiché dans les onglets
                If CalculIndemnite.ResultatCalculeIndemnite IsNot Nothing Then 'Afficher le cacul d'indemanité de ce titulaire
                    CalculIndemniteVM.ResultatCalculIndemniteCourant = CalculIndemnite.ResultatCalculeIndemnite
                Else
                    CalculIndemniteVM.ResultatCalculIndemniteCourant = Nothing
                End If
            End If

            dtgCalculsIndemnites.Focus()

            'Changer de couleur chaque onglet du résultat
            '-----------------------------------------------
            CalculIndemniteVM.DefinirEtatOnglets()
        End Sub

        ''' <summary>
        ''' There is no Handles clause, so this runs only when attached as an event handler outside
        ''' this code-behind.
        ''' </summary>
        Private Sub Row_DoubleClick(sender As Object, e As MouseButtonEventArgs)
            CalculIndemniteVM.AllerVersOngletPreference()
        End Sub

    End Class
End Namespace
