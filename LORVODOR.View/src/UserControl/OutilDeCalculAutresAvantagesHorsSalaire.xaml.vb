' Code-behind for the calculation tool's form for other non-salary benefits, forwarding save,
' cancel, delete, add and close actions to OutilDeCalculViewModel. Save and delete ask for
' confirmation via the main window's message box, using texts the view model supplies for a given
' code. Close asks only when the base view model reports unsaved changes. The base-typed view
' model reference is cached until its Disposed event fires, while the calculation view model and
' the main window are re-read on each access. A successful save clears the grid selection, and
' closing navigates the main frame to the view model's calling URI.
Imports System.Windows.Interop

Namespace UserControl
    ''' <summary>
    ''' Logique d'interaction pour OutilDeCalculAutresAvantagesHorsSalaire.xaml
    ''' </summary>
    Public Class OutilDeCalculAutresAvantagesHorsSalaire
        Private _contexte As ViewModel.Base.ViewModelBase

        Private ReadOnly Property MainWindow As MainWindow
            Get
                Return CType(Window.GetWindow(Me), MainWindow)
            End Get
        End Property

        Private ReadOnly Property Contexte As ViewModel.Base.ViewModelBase
            Get
                If _contexte Is Nothing Then
                    ' Read once per view model; after Disposed clears the field, the next access
                    ' takes whatever DataContext holds at that time.
                    _contexte = DirectCast(Me.DataContext, ViewModel.Base.ViewModelBase)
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

        Private Sub OutilDeCalculAutresAvantagesHorsSalaire_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.Loaded
            Me.DataContext = OutilDeCalculVM
        End Sub

        Private Sub btnEnregistrer_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrer.Click
            ' No sub-type applies to this category, so Nothing is passed. OrElse means the
            ' overwrite prompt appears only when such a benefit already exists.
            If Not OutilDeCalculVM.IsExistantAvantageACategorie(ViewModel.Enums.TypeAvantage.TypeAvantageValeur.AutresAvantagesHorsSalaire, Nothing) OrElse MainWindow.AfficherMessage(OutilDeCalculVM.GetDomaineValeurMessage("OCC-000027"), MessageBoxButton.OKCancel) = MessageBoxResult.OK Then
                OutilDeCalculVM.Sauvegarder()
                ucErreur.Text = OutilDeCalculVM.Error
                'Réinitialiser le dataGrid
                If String.IsNullOrEmpty(ucErreur.Text) Then
                    ' Runs only after an empty Error text, so a failed save leaves the current row
                    ' selected.
                    dtgAutresAvantagesHorsSalaire.SelectedItem = Nothing
                End If
            End If
           
        End Sub

        Private Sub btnAnnuler_Click(sender As Object, e As RoutedEventArgs) Handles btnAnnuler.Click
            ' Cancel only clears the view model's AvantagesValPecuniairesHSUserControl property,
            ' without asking for confirmation.
            OutilDeCalculVM.AvantagesValPecuniairesHSUserControl = Nothing

        End Sub

        Private Sub btnSupprimer_Click(sender As Object, e As RoutedEventArgs) Handles btnSupprimer.Click
            ' Uses its own message code, distinct from the one in the insurance form's delete
            ' prompt; nothing is removed unless the user answers OK.
            If MainWindow.AfficherMessage(OutilDeCalculVM.GetDomaineValeurMessage("OCC-000025"), MessageBoxButton.OKCancel) = MessageBoxResult.OK Then
                OutilDeCalculVM.Supprimer()
            End If
        End Sub
        Private Sub ucSousTypeAvantageAVP_AjouterAutre(sender As Object, e As RoutedEventArgs) Handles ucSousTypeAvantageAVP.AjouterAutre
            ' Forwards the embedded control's AjouterAutre event to the view model's add method
            ' for this benefit category.
            OutilDeCalculVM.AjouterAutresAvantagesHorsSalaire()
        End Sub

        Private Sub btnFermer_Click(sender As Object, e As RoutedEventArgs) Handles btnFermer.Click
            Dim peutfermer As Boolean = True
            If Contexte.EstEtatChange Then
                ' Cancel leaves the form open with its pending changes.
                peutfermer = MainWindow.AfficherMessage(Contexte.MessageNavigationEtape, MessageBoxButton.OKCancel) = MessageBoxResult.OK
            End If

            If peutfermer Then
                ' Looks the window up again rather than going through MainWindow, with the same
                ' result.
                CType(Window.GetWindow(Me), MainWindow).frmPrincipal.Navigate(OutilDeCalculVM.UriAppelante)
            End If
        End Sub

        Private Sub dtgAutresAvantagesHorsSalaire_SelectionChanged(sender As Object, e As Controls.SelectionChangedEventArgs) Handles dtgAutresAvantagesHorsSalaire.SelectionChanged
            ' Stops the grid's selection change from bubbling further; unlike in the insurance
            ' form, focus is not moved.
            e.Handled = True
        End Sub

    End Class
End Namespace
