' Code-behind for the insurance-benefit form of the calculation tool, driving its
' OutilDeCalculViewModel from buttons and a grid. Save, delete and close each ask for confirmation
' through the main window's message box, using message texts the view model supplies for a given
' code. After most actions, focus returns to the sub-type combo box. The calculation view model is
' read from DataContext on every access, while a base-typed reference used for change tracking is
' cached until the view model raises Disposed. Closing navigates the main frame to the view
' model's calling URI.
Imports System.Windows.Interop
Imports LORVODOR.ViewModel.Base
Imports System.Windows.Controls.Primitives
Namespace UserControl
    ''' <summary>
    ''' Logique d'interaction pour OutilDeCalculAssurances.xaml
    ''' </summary>
    Public Class OutilDeCalculAssurances
        Private _contexte As ViewModelBase

        ''' <summary>
        ''' Not cached: each access walks the visual tree again, and yields Nothing if the control
        ''' is not hosted in a MainWindow.
        ''' </summary>
        Private ReadOnly Property MainWindow As MainWindow
            Get
                Return CType(Window.GetWindow(Me), MainWindow)
            End Get
        End Property

        Private ReadOnly Property Contexte As ViewModelBase
            Get
                If _contexte Is Nothing Then
                    _contexte = DirectCast(Me.DataContext, ViewModelBase)
                    AddHandler _contexte.Disposed, AddressOf _contexte_Disposed
                End If
                Return _contexte
            End Get
        End Property

        Private Sub _contexte_Disposed(sender As Object, e As EventArgs)
            If (_contexte IsNot Nothing) Then
                RemoveHandler Contexte.Disposed, AddressOf _contexte_Disposed
                _contexte = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Permet d'obtenir le viewModel de l'outil de calcul
        ''' </summary>
        Private ReadOnly Property OutilDeCalculVM As ViewModel.OutilDeCalculViewModel
            Get
                Return DirectCast(Me.DataContext, ViewModel.OutilDeCalculViewModel)
            End Get
        End Property

        Private Sub OutilDeCalculAssurances_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.Loaded
            ' Writes back the same object; the DirectCast inside OutilDeCalculVM throws here if
            ' DataContext is not an OutilDeCalculViewModel.
            Me.DataContext = OutilDeCalculVM
            cmbSousTypeAvantage.Focus()
        End Sub

        Private Sub btnEnregistrer_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrer.Click
            ' OrElse short-circuits, so the overwrite confirmation appears only when a benefit
            ' already exists for the Assurances type and the selected sub-type. Saving proceeds if
            ' none exists, or if the user answers OK.
            If Not OutilDeCalculVM.IsExistantAvantageACategorie(ViewModel.Enums.TypeAvantage.TypeAvantageValeur.Assurances, OutilDeCalculVM.SousTypeAvantageAssSelectionne) OrElse MainWindow.AfficherMessage(OutilDeCalculVM.GetDomaineValeurMessage("OCC-000027"), MessageBoxButton.OKCancel) = MessageBoxResult.OK Then
                'Sauvegarder
                OutilDeCalculVM.Sauvegarder()
                ' The view model's Error text is shown as is; an empty value is taken as success,
                ' and only then is the grid selection cleared.
                ucErreur.Text = OutilDeCalculVM.Error
                'Réinitialiser le dataGrid
                If String.IsNullOrEmpty(ucErreur.Text) Then
                    dtgAssurances.SelectedItem = Nothing
                End If
                cmbSousTypeAvantage.Focus()
            End If
        End Sub

        Private Sub btnAnnuler_Click(sender As Object, e As RoutedEventArgs) Handles btnAnnuler.Click
            OutilDeCalculVM.SousTypeAvantageAssSelectionne = OutilDeCalculVM.SousTypeAvantageAssSelectionne
            cmbSousTypeAvantage.Focus()
        End Sub

        Private Sub btnSupprimer_Click(sender As Object, e As RoutedEventArgs) Handles btnSupprimer.Click
            ' Deletion happens only on OK; focus goes back to the combo box either way.
            If MainWindow.AfficherMessage(OutilDeCalculVM.GetDomaineValeurMessage("OCC-000023"), MessageBoxButton.OKCancel) = MessageBoxResult.OK Then
                OutilDeCalculVM.Supprimer()
            End If
            cmbSousTypeAvantage.Focus()
        End Sub

        Private Sub dtgAssurances_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles dtgAssurances.SelectionChanged
            ' un-focus the DataGridCell when the user change the selection
            cmbSousTypeAvantage.Focus()
            ' Marking the routed event handled keeps this selection change from bubbling up to
            ' ancestor elements.
            e.Handled = True
        End Sub

        Private Sub ucSousTypeAvantageAVP_AjouterAutre(sender As Object, e As RoutedEventArgs) Handles ucSousTypeAvantageAVP.AjouterAutre
            OutilDeCalculVM.AjouterAssurance()
        End Sub

        Private Sub btnFermer_Click(sender As Object, e As RoutedEventArgs) Handles btnFermer.Click
            Dim peutfermer As Boolean = True
            If Contexte.EstEtatChange Then
                ' Only unsaved changes trigger a prompt; Cancel keeps the form open with its
                ' pending input.
                peutfermer = MainWindow.AfficherMessage(Contexte.MessageNavigationEtape, MessageBoxButton.OKCancel) = MessageBoxResult.OK
            End If

            If peutfermer Then
                CType(Window.GetWindow(Me), MainWindow).frmPrincipal.Navigate(OutilDeCalculVM.UriAppelante)
            End If
        End Sub

        Private Sub cmbSousTypeAvantage_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles cmbSousTypeAvantage.SelectionChanged
            ' Stops the combo box's routed SelectionChanged from bubbling to ancestor elements.
            e.Handled = True
        End Sub
    End Class
End Namespace
