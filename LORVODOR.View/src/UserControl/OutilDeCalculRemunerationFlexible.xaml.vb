' Handles the user actions on the flexible remuneration screen of the calculation tool and passes
' each one to the OutilDeCalculViewModel held in DataContext. Saving and deleting first ask for
' confirmation, using a message the view model looks up by code. The view model then does the
' work, and any error it reports is shown in ucErreur. Closing asks only when the view model
' reports a changed state, then navigates the main frame back to the caller's URI.
Imports System.Windows.Controls
Imports System.Windows
Imports LORVODOR.Data.Entites.V_remuneration_flexibleDataSet
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.RapportsVM
Imports LORVODOR.Data.Entites.V_remun_flex_periodeDataSet

Namespace UserControl
  Partial Public Class OutilDeCalculRemunerationFlexible
    ''' <summary>
    ''' Set on the first use of Contexte and cleared when that view model is disposed.
    ''' </summary>
    Private _contexte As ViewModelBase

    Private ReadOnly Property MainWindow As MainWindow
      Get
        Return CType(Window.GetWindow(Me), MainWindow)
      End Get
    End Property

#Region "Gestion du cycle de vie"

    ''' <summary>
    ''' Reads DataContext only once and subscribes to its Disposed event, so a later change of
    ''' DataContext is not seen until the cached instance is disposed.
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
    ''' Unsubscribes and drops the cache, so the next access to Contexte reads DataContext again.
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

    Private Sub OutilDeCalculRemunerationFlexible_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
      DataContext = OutilDeCalculVM
      cmbSousTypeAvantage.Focus()
    End Sub

    Private Sub btnEnregistrer_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrer.Click

      ' When the selected sub-type already exists under flexible remuneration, saving goes ahead
      ' only if the user answers OK.
      If OutilDeCalculVM.IsExistantAvantageACategorie(Enums.TypeAvantage.TypeAvantageValeur.RemunerationFlexible, OutilDeCalculVM.SousTypeAvantageRFSelectionne) Then
        If Not MainWindow.AfficherMessage(OutilDeCalculVM.GetDomaineValeurMessage("OCC-000027"), MessageBoxButton.OKCancel) = MessageBoxResult.OK Then
          Return
        End If
      End If

      OutilDeCalculVM.Sauvegarder()
      ucErreur.Text = OutilDeCalculVM.Error
      ' An empty error means the save succeeded, so the grid selection is cleared; on error the
      ' row stays selected.
      If String.IsNullOrEmpty(ucErreur.Text) Then
        dtgRemunerationFlexible.SelectedItem = Nothing
      End If
      cmbSousTypeAvantage.Focus()
    End Sub

    Private Sub btnAnnuler_Click(sender As Object, e As RoutedEventArgs) Handles btnAnnuler.Click
      OutilDeCalculVM.RemunerationFlexibleSelectionne = Nothing
      cmbSousTypeAvantage.Focus()
    End Sub

    Private Sub btnSupprimer_Click(sender As Object, e As RoutedEventArgs) Handles btnSupprimer.Click

      If MainWindow.AfficherMessage(OutilDeCalculVM.GetDomaineValeurMessage("OCC-000022"), MessageBoxButton.OKCancel) = MessageBoxResult.OK Then
        OutilDeCalculVM.Supprimer()
      End If
      cmbSousTypeAvantage.Focus()
    End Sub

    Private Sub dtgRemunerationFlexible_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles dtgRemunerationFlexible.SelectionChanged
      cmbSousTypeAvantage.Focus()
      ' Stops this routed event from bubbling up to SelectionChanged handlers on ancestor
      ' elements.
      e.Handled = True
    End Sub

    Private Sub ucSousTypeAvantageAutre_AjouterAutre(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles ucSousTypeAvantageAutre.AjouterAutre
      OutilDeCalculVM.AjouterRemunFlexPeriode(OutilDeCalculVM.RemunFlexPeriodeAutre, Enums.SousTypeAvantage.SousTypeAvantageValeur.RFAutre01)
    End Sub

    Private Sub btnFermer_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnFermer.Click

      Dim ok As Boolean = True

      ' Without unsaved changes no question is asked and ok stays True.
      If Contexte.EstEtatChange Then
        ok = MainWindow.AfficherMessage(Contexte.MessageNavigationEtape, MessageBoxButton.OKCancel) = MessageBoxResult.OK
      End If

      If ok Then
        Dim parentWindow As MainWindow = CType(Window.GetWindow(Me), MainWindow)
        parentWindow.frmPrincipal.Navigate(OutilDeCalculVM.UriAppelante)
      End If
    End Sub

    Private Sub cmbSousTypeAvantage_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles cmbSousTypeAvantage.SelectionChanged
      e.Handled = True
    End Sub

  End Class
End Namespace
