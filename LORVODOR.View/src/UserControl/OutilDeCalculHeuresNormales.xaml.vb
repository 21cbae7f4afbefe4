' Code-behind for a screen that edits periods of normal hours. Save, cancel, delete and close are
' passed to the OutilDeCalculViewModel in DataContext, and keyboard focus goes back to the
' description field after these actions. Contexte caches the same view model as a ViewModelBase
' until it is disposed, and it is used to detect unsaved changes before navigating to
' UriAppelante.
Imports System.Windows
Imports System.Windows.Controls
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Base
Namespace UserControl
Public Class OutilDeCalculHeuresNormales
#Region "Propriétés"
    Private ReadOnly Property MainWindow As MainWindow
        Get
            Return Window.GetWindow(Me)
        End Get
    End Property

    Private _contexte As ViewModelBase

    Private ReadOnly Property Contexte As ViewModelBase
        Get
            If _contexte Is Nothing Then
                _contexte = DirectCast(DataContext, ViewModelBase)
                AddHandler _contexte.Disposed, AddressOf _contexte_Disposed
            End If

            Return _contexte
        End Get
    End Property

    Private Sub _contexte_Disposed(sender As Object, e As EventArgs)
        If _contexte IsNot Nothing Then
            ' The handler is removed before the field is cleared, because once the field is
            ' Nothing, Contexte would read DataContext again and subscribe again.
            RemoveHandler Contexte.Disposed, AddressOf _contexte_Disposed
            _contexte = Nothing
        End If
    End Sub
#End Region
#Region "Propriétés"
    Private ReadOnly Property OutilDeCalculVM As OutilDeCalculViewModel
        Get
            Return DirectCast(DataContext, OutilDeCalculViewModel)
        End Get
    End Property
#End Region
#Region "Events"
    ''' <summary>
    ''' Assigning the inherited DataContext back to the property makes it a local value on this
    ''' control, so later changes to the parent's DataContext no longer reach this control.
    ''' </summary>
    Private Sub OutilDeCalculHeuresNormales_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        'PREND NOTRE DataContext
        DataContext = OutilDeCalculVM
        txtHrsNormDesc.Focus()
    End Sub

    Private Sub btnEnregistrer_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrer.Click
        'ENREGISTRE VIA LE INFOTRON
        OutilDeCalculVM.Sauvegarder()

        ucErreur.Text = OutilDeCalculVM.Error
        'on reset la grille, car le datagrid conserve une ligne en memoire qu'il reutilise quand l'utilisateur click de nouveau dans les fields editables
        If String.IsNullOrEmpty(ucErreur.Text) Then
            ' The selection is cleared only when Error is empty, so after a failed save the row
            ' stays selected next to its error text.
            dtgHeuresNormales.SelectedItem = Nothing
        End If
        txtHrsNormDesc.Focus()
    End Sub

    Private Sub btnAnnuler_Click(sender As Object, e As RoutedEventArgs) Handles btnAnnuler.Click
        ' Cancelling clears the selected period instead of reloading the current one.
        OutilDeCalculVM.PeriodeHrsNormRenumSelectionne = Nothing
        txtHrsNormDesc.Focus()
    End Sub

    Private Sub btnSupprimer_Click(sender As Object, e As RoutedEventArgs) Handles btnSupprimer.Click
        ' The period is deleted only when the user answers OK, and focus returns to the
        ' description field in either case.
        If MainWindow.AfficherMessage(OutilDeCalculVM.GetDomaineValeurMessage("OCC-000012"), MessageBoxButton.OKCancel) = Windows.MessageBoxResult.OK Then
            OutilDeCalculVM.Supprimer()
        End If
        txtHrsNormDesc.Focus()
    End Sub

    Private Sub dtgHeuresNormales_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles dtgHeuresNormales.SelectionChanged
        txtHrsNormDesc.Focus()
        e.Handled = True
    End Sub

    Private Sub btnFermer_Click(sender As Object, e As RoutedEventArgs) Handles btnFermer.Click
        Dim doitFermerFenetre As Boolean = True

        If Contexte.EstEtatChange Then
            ' Si l'état est changé ...
            doitFermerFenetre = MainWindow.AfficherMessage(Contexte.MessageNavigationEtape, MessageBoxButton.OKCancel) = MessageBoxResult.OK
        End If

        ' The frame navigates only when there were no unsaved changes or the user confirmed
        ' leaving.
        If doitFermerFenetre Then
            CType(Window.GetWindow(Me), MainWindow).frmPrincipal.Navigate(OutilDeCalculVM.UriAppelante)
        End If
    End Sub
#End Region
End Class
End Namespace
