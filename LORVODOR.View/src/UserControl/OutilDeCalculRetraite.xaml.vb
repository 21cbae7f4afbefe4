' Handles the user actions on the retirement screen of the calculation tool, passing each one to
' the OutilDeCalculViewModel held in DataContext. Saving asks for confirmation when the selected
' retirement sub-type already exists. It then shows the view model's error text and clears the
' grid selection only on success. Deleting asks with its own message before calling the view
' model, and closing checks for unsaved changes before navigating back to the caller's URI.
Imports System.Windows.Controls
Imports System.Windows
Imports LORVODOR.Data.Entites.V_remuneration_flexibleDataSet
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.RapportsVM

Namespace UserControl
  Partial Public Class OutilDeCalculRetraite
    Private _contexte As ViewModelBase

    Private ReadOnly Property MainWindow As MainWindow
      Get
        Return CType(Window.GetWindow(Me), MainWindow)
      End Get
    End Property

#Region "Gestion du cycle de vie"

    ''' <summary>
    ''' Casts and caches DataContext once and subscribes to its Disposed event; the cache lasts
    ''' until that event fires.
    ''' </summary>
    Private ReadOnly Property Contexte As ViewModelBase
      Get
        If _contexte Is Nothing Then
          _contexte = CType(DataContext, ViewModelBase)
          AddHandler _contexte.Disposed, AddressOf _contexte_Disposed
        End If
        Return _contexte
      End Get
    End Property

    ''' <summary>
    ''' Reads Contexte while _contexte is still set, so the handler is removed from the same
    ''' instance it was added to.
    ''' </summary>
    Private Sub _contexte_Disposed(sender As Object, e As System.EventArgs)
      If _contexte IsNot Nothing Then
        RemoveHandler Contexte.Disposed, AddressOf _contexte_Disposed
        _contexte = Nothing
      End If
    End Sub

    Private ReadOnly Property OutilDeCalculVM As OutilDeCalculViewModel
      Get
        Return CType(DataContext, OutilDeCalculViewModel)
      End Get
    End Property

#End Region

    Private Sub OutilDeCalculRetraite_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
      ' Reassigns DataContext through the typed property; the cast throws if DataContext holds an
      ' object that is not an OutilDeCalculViewModel.
      DataContext = OutilDeCalculVM
      cmbSousTypeAvantage.Focus()
    End Sub

    Private Sub btnEnregistrer_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrer.Click
      If OutilDeCalculVM.IsExistantAvantageACategorie(Enums.TypeAvantage.TypeAvantageValeur.Retraite, OutilDeCalculVM.SousTypeAvantageRTSelectionne) Then
        If Not MainWindow.AfficherMessage(OutilDeCalculVM.GetDomaineValeurMessage("OCC-000027"), MessageBoxButton.OKCancel) = MessageBoxResult.OK Then
          Return
        End If
      End If

      OutilDeCalculVM.Sauvegarder()
      ucErreur.Text = OutilDeCalculVM.Error
      If String.IsNullOrEmpty(ucErreur.Text) Then
        dtgRetraite.SelectedItem = Nothing
      End If
      cmbSousTypeAvantage.Focus()
    End Sub

    Private Sub btnAnnuler_Click(sender As Object, e As RoutedEventArgs) Handles btnAnnuler.Click
      ' Writes the selected sub-type back onto itself; any reset this causes comes from the view
      ' model's setter.
      OutilDeCalculVM.SousTypeAvantageRTSelectionne = OutilDeCalculVM.SousTypeAvantageRTSelectionne
      cmbSousTypeAvantage.Focus()
    End Sub

    Private Sub btnSupprimer_Click(sender As Object, e As RoutedEventArgs) Handles btnSupprimer.Click
      If MainWindow.AfficherMessage(OutilDeCalculVM.GetDomaineValeurMessage("OCC-000024"), MessageBoxButton.OKCancel) = MessageBoxResult.OK Then
        OutilDeCalculVM.Supprimer()
      End If
      cmbSousTypeAvantage.Focus()
    End Sub

    ''' <summary>
    ''' Marked handled so the selection change does not bubble further up the element tree.
    ''' </summary>
    Private Sub dtgRetraite_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles dtgRetraite.SelectionChanged
      cmbSousTypeAvantage.Focus()
      e.Handled = True
    End Sub

    Private Sub ucSousTypeAvantageAVP_AjouterAutre(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles ucSousTypeAvantageAVP.AjouterAutre
      OutilDeCalculVM.AjouterRetraite()
    End Sub

    Private Sub btnFermer_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnFermer.Click

      Dim ok As Boolean = True

      If Contexte.EstEtatChange Then
        ok = MainWindow.AfficherMessage(Contexte.MessageNavigationEtape, MessageBoxButton.OKCancel) = MessageBoxResult.OK
      End If

      If ok Then
        Dim parentWindow As MainWindow = CType(Window.GetWindow(Me), MainWindow)
        parentWindow.frmPrincipal.Navigate(OutilDeCalculVM.UriAppelante)
      End If
    End Sub

    ''' <summary>
    ''' Stopped here as well, so combo box selection changes do not reach ancestor handlers.
    ''' </summary>
    Private Sub cmbSousTypeAvantage_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles cmbSousTypeAvantage.SelectionChanged
      e.Handled = True
    End Sub

  End Class
End Namespace
