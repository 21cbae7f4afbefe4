' Code-behind for a screen that hands each button click to the OutilDeCalculViewModel found in its
' DataContext and shows the view model's Error text after a save. Saving over an existing
' advantage, deleting and leaving with unsaved changes each ask the user first through
' MainWindow.AfficherMessage. Contexte caches the same DataContext as a ViewModelBase and drops
' that cache when the view model is disposed. Closing navigates the main frame to the view model's
' UriAppelante.
Imports System.Windows
Imports System.Windows.Controls
Imports LORVODOR.Utilitaires
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.ViewModel.Base

Namespace UserControl
Public Class OutilDeCalculHeuresChomeesEtPayees

    ''' <summary>
    ''' Looks up the hosting window each time; it is Nothing while the control is not inside a
    ''' window, so the handlers that show a message need the control to be displayed.
    ''' </summary>
    Private ReadOnly Property MainWindow As MainWindow
        Get
            Return Window.GetWindow(Me)
        End Get
    End Property

#Region "Propriétés"
    Private WithEvents _contexte As ViewModelBase

    ''' <summary>
    ''' Casts and caches the DataContext on first read and subscribes to Disposed only then, so
    ''' after a disposal the next read picks up whatever DataContext holds at that moment.
    ''' </summary>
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
            ' The handler is removed before the field is cleared, because clearing first would
            ' make Contexte read DataContext again and subscribe a second time.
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
    Private Sub OutilDeCalculHeuresChomeesEtPayees_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        'PREND NOTRE DataContext
        DataContext = OutilDeCalculVM
        cmbSousTypeAvantage.Focus()
    End Sub

    Private Sub btnEnregistrer_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrer.Click
        ' If the selected sub-type already has an advantage in this category, only OK goes on to
        ' the save; any other answer returns without saving and leaves focus where it is.
        If OutilDeCalculVM.IsExistantAvantageACategorie(TypeAvantage.TypeAvantageValeur.HeuresChomeesEtPayees, OutilDeCalculVM.SousTypeAvantageCPSelectionne) Then
            If MainWindow.AfficherMessage(OutilDeCalculVM.GetDomaineValeurMessage("OCC-000027"), MessageBoxButton.OKCancel) <> MessageBoxResult.OK Then
                Return
            End If
        End If

        'ENREGISTRE VIA LE INFOTRON
        OutilDeCalculVM.Sauvegarder()
        ucErreur.Text = OutilDeCalculVM.Error
        'on reset la grille, car le datagrid conserve une ligne en memoire qu'il reutilise quand l'utilisateur click de nouveau dans les fields editables
        If String.IsNullOrEmpty(ucErreur.Text) Then
            dtgHeuresNormales.SelectedItem = Nothing
        End If
        cmbSousTypeAvantage.Focus()
    End Sub

    Private Sub btnAnnuler_Click(sender As Object, e As RoutedEventArgs) Handles btnAnnuler.Click
        ' Assigning the selection to itself runs the property setter again while keeping the same
        ' row selected.
        OutilDeCalculVM.HreChomeePayeeSelectionne = OutilDeCalculVM.HreChomeePayeeSelectionne
        cmbSousTypeAvantage.Focus()
    End Sub

    Private Sub btnSupprimer_Click(sender As Object, e As RoutedEventArgs) Handles btnSupprimer.Click
        If MainWindow.AfficherMessage(OutilDeCalculVM.GetDomaineValeurMessage("OCC-000016"), MessageBoxButton.OKCancel) = Windows.MessageBoxResult.OK Then
            OutilDeCalculVM.Supprimer()
        End If
        cmbSousTypeAvantage.Focus()
    End Sub

    Private Sub dtgHeuresNormales_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles dtgHeuresNormales.SelectionChanged
        cmbSousTypeAvantage.Focus()
        ' Marking the routed event handled stops it from bubbling up to ancestor controls.
        e.Handled = True
    End Sub

    Private Sub btnAjouterVacanceServiceAutres_Click(sender As Object, e As RoutedEventArgs) Handles btnAjouterVacanceServiceAutres.Click
        OutilDeCalculVM.AjouterVacancesServices()
    End Sub

    Private Sub btnAjouterAutreConge_Click(sender As Object, e As RoutedEventArgs) Handles btnAjouterAutreConge.Click
        OutilDeCalculVM.AjouterAutreConge()
    End Sub

    Private Sub btnFermer_Click(sender As Object, e As RoutedEventArgs) Handles btnFermer.Click
        Dim doitFermerFenetre As Boolean = True

        ' Navigation goes ahead when nothing has changed, or when the user answers OK to the
        ' unsaved-changes message.
        If Contexte.EstEtatChange Then
            ' Si l'état est changé ...
            doitFermerFenetre = MainWindow.AfficherMessage(Contexte.MessageNavigationEtape, MessageBoxButton.OKCancel) = MessageBoxResult.OK
        End If

        If doitFermerFenetre Then
            CType(Window.GetWindow(Me), MainWindow).frmPrincipal.Navigate(OutilDeCalculVM.UriAppelante)
        End If
    End Sub
#End Region

    Private Sub cmbSousTypeAvantage_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles cmbSousTypeAvantage.SelectionChanged
        e.Handled = True
    End Sub
End Class
End Namespace
