' Code-behind for a WPF control that edits advantage groups and the job categories linked to them,
' with every action passed to the OutilDeCalculViewModel held in DataContext. The buttons that add
' or remove categories read category IDs from the rows of the two category grids and hand them to
' the view model one at a time. Save, cancel, delete and grid selection each return focus to the
' group-name box. Closing reads a ViewModelBase cached from the same DataContext and asks for
' confirmation before it navigates away if there are unsaved changes.
Imports System.Windows
Imports System.Windows.Controls.Primitives
Imports LORVODOR.Utilitaires
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.Data.Entites

Namespace UserControl
    Public Class OutilDeCalculGroupeVise


#Region "Champs"

        Private _contexte As ViewModelBase

#End Region

#Region "Propriétés"

        ''' <summary>
        ''' The host window found by Window.GetWindow is converted implicitly to MainWindow, so this
        ''' fails at run time if the control sits in another kind of window.
        ''' </summary>
        Private ReadOnly Property MainWindow As MainWindow
            Get
                Return Window.GetWindow(Me)
            End Get
        End Property

        ''' <summary>
        ''' Caches DataContext the first time it is read and subscribes to its Disposed event once;
        ''' after disposal the cache is cleared, so the next read picks up the current DataContext
        ''' again.
        ''' </summary>
        Private ReadOnly Property Contexte As ViewModelBase
            Get
                If _contexte Is Nothing Then
                    _contexte = Me.DataContext
                    AddHandler _contexte.Disposed, AddressOf _contexte_Disposed
                End If
                Return _contexte
            End Get
        End Property

        Private Sub _contexte_Disposed(sender As Object, e As EventArgs)
            If _contexte IsNot Nothing Then
                ' Contexte still returns the cached object here because _contexte is not yet
                ' Nothing, so the handler is removed from the same instance it was added to.
                RemoveHandler Contexte.Disposed, AddressOf _contexte_Disposed
                _contexte = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Unlike Contexte, this reads DataContext on every access, so it always reflects the
        ''' current view model.
        ''' </summary>
        Private ReadOnly Property OutilDeCalculVM As OutilDeCalculViewModel
            Get
                Return Me.DataContext
            End Get
        End Property

#End Region

#Region "Méthodes"

        Private Sub OutilDeCalculGroupeVise_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
            Me.DataContext = OutilDeCalculVM
            txtNomGroupAvantage.Focus()
        End Sub

#Region "Lier des catégories"

        Private Sub btnAjouterTout_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnAjouterTout.Click
            Dim drv As System.Data.DataRowView
            Dim cat As Categorie_EmploiDataSet.Categorie_EmploiRow
            Dim ids = New List(Of Int32)
            ' The IDs are gathered in a first pass, so the loop over the grid's Items is finished
            ' before AssignerCategorie runs and can alter the bound data. Each DataRowView must
            ' wrap a Categorie_EmploiRow, or the implicit cast throws.
            For Each drv In dtgCategoriesDisponibles.Items
                cat = drv.Row
                ids.Add(cat.categ_empl_ID)
            Next
            For Each id As Int32 In ids
                OutilDeCalculVM.AssignerCategorie(id)
            Next
        End Sub

        Private Sub btnAjouterUn_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnAjouterUn.Click
            Dim catsSelectionne = New List(Of Int32)

            'Récupération de catégories sélectionnée de l'objet catégories d'apparentement
            Dim drvs As System.Data.DataRowView
            ' Only the selected rows are taken, so with three rows selected, AssignerCategorie is
            ' called three times, once per ID.
            For Each drvs In dtgCategoriesDisponibles.SelectedItems
                Dim catdispo As Categorie_EmploiDataSet.Categorie_EmploiRow = drvs.Row
                catsSelectionne.Add(catdispo.categ_empl_ID)
            Next

            For Each libs As Int32 In catsSelectionne
                Dim [lib] As Int32 = libs
                OutilDeCalculVM.AssignerCategorie([lib])
            Next
        End Sub

        Private Sub dtgCategoriesDisponibles_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles dtgCategoriesDisponibles.SelectionChanged
            ' The single-add button is enabled only while at least one available category is
            ' selected. Marking the event handled keeps SelectionChanged from bubbling up to
            ' parent selectors.
            btnAjouterUn.IsEnabled = (dtgCategoriesDisponibles.SelectedItem IsNot Nothing)
            e.Handled = True
        End Sub

        Private Sub btnRetirerUn_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnRetirerUn.Click
            Dim catsSelectionne = New List(Of Int32)

            'Récupération de catégories sélectionnée de l'objet catégories d'apparentement
            Dim drvs As System.Data.DataRowView
            ' Same two-pass pattern as the add handlers: selected IDs are copied first, then each
            ' one is removed through the view model.
            For Each drvs In dtgCategoriesAssignes.SelectedItems
                Dim catdispo As Categorie_EmploiDataSet.Categorie_EmploiRow = drvs.Row
                catsSelectionne.Add(catdispo.categ_empl_ID)
            Next

            For Each liaapp As Int32 In catsSelectionne
                Dim app As Int32 = liaapp
                OutilDeCalculVM.RetirerCategorie(app)
            Next
        End Sub

        Private Sub dtgCategoriesAssignes_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles dtgCategoriesAssignes.SelectionChanged
            ' The single-remove button is enabled only while an assigned category is selected.
            btnRetirerUn.IsEnabled = (dtgCategoriesAssignes.SelectedItem IsNot Nothing)
            e.Handled = True
        End Sub

        Private Sub btnRetirerTout_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnRetirerTout.Click
            Dim drv As System.Data.DataRowView
            Dim cat As Categorie_EmploiDataSet.Categorie_EmploiRow
            Dim ids = New List(Of Int32)
            ' Removing all reads every row in the assigned grid, not just the selected ones.
            For Each drv In dtgCategoriesAssignes.Items
                cat = drv.Row
                ids.Add(cat.categ_empl_ID)
            Next
            For Each id As Int32 In ids
                OutilDeCalculVM.RetirerCategorie(id)
            Next
        End Sub

#End Region

        Private Sub btnEnregistrer_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnEnregistrer.Click
            OutilDeCalculVM.Sauvegarder()
            ' After saving, whatever the view model reports in Error is shown in the error
            ' control.
            ucErreur.Text = OutilDeCalculVM.Error
            txtNomGroupAvantage.Focus()
        End Sub

        Private Sub btnAnnuler_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnAnnuler.Click
            ' Cancel puts the currently selected group back into the same property, so the result
            ' depends on what the view model's setter does with that value.
            Dim NoAvantage = OutilDeCalculVM.GroupAvantageSelectionne
            OutilDeCalculVM.GroupAvantageSelectionne = NoAvantage
            txtNomGroupAvantage.Focus()
        End Sub
        Private Sub btnSupprimer_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnSupprimer.Click
            ' The confirmation text is looked up by the message code "OCC-000006", and Supprimer
            ' runs only if the user answers OK.
            If Me.MainWindow.AfficherMessage(OutilDeCalculVM.GetDomaineValeurMessage("OCC-000006"), MessageBoxButton.OKCancel) = MessageBoxResult.OK Then
                OutilDeCalculVM.Supprimer()
            End If
            txtNomGroupAvantage.Focus()
        End Sub

        Private Sub dtgGroupesAvantages_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles dtgGroupesAvantages.SelectionChanged
            txtNomGroupAvantage.Focus()
            e.Handled = True
        End Sub

        Private Sub btnFermer_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnFermer.Click
            Dim res As Boolean = True
            ' When the context reports changed state, navigation goes ahead only if the user
            ' confirms. Otherwise res stays True and the control navigates straight back to
            ' UriAppelante.
            If Contexte.EstEtatChange Then
                res = Me.MainWindow.AfficherMessage(Contexte.MessageNavigationEtape, MessageBoxButton.OKCancel) = MessageBoxResult.OK
            End If
            If res Then
                DirectCast(Window.GetWindow(Me), MainWindow).frmPrincipal.Navigate(OutilDeCalculVM.UriAppelante)
            End If
        End Sub


#End Region

    End Class
End Namespace
