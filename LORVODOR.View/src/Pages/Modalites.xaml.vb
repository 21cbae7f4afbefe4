' Code-behind for a WPF page that binds a lazily created ModalitesViewModel, built from the
' hosting window's MainWindowDataContext, as its DataContext. On Loaded it wires the view model's
' message requests to the main window and may show a remuneration-gap popup. Save runs only when
' validation passes, and cancel restores the date and payment mode from the main context's
' SousDossier. The page must sit inside a MainWindow before any view model access.
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
Imports System.ComponentModel

Public Class Modalites
    Implements ILorvodorPage

    Private ReadOnly Property MainWindow() As MainWindow
        Get
            ' CType throws if the page is hosted by a window that is not a MainWindow.
            Return CType(Window.GetWindow(Me), MainWindow)
        End Get
    End Property
    ''' <summary>
    ''' Retourne le contexte pour cete page.
    ''' </summary>
    Public ReadOnly Property Contexte As Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return ModalitesVM
        End Get
    End Property

    ''' <summary>
    ''' Retourne un Context
    ''' </summary>
    ''' <param name="mainContexte"></param>
    Public Function CreerContexte(mainContexte As MainWindowDataContext, etape As Etape) As ViewModel.Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        ' Each call builds a fresh view model from mainContexte, apart from the cached one the
        ' page binds to; etape does not affect it.
        Return New ModalitesViewModel(mainContexte)
    End Function

#Region " Propriétés "
    Private WithEvents _modalitesVM As ModalitesViewModel

    Private ReadOnly Property ModalitesVM() As ModalitesViewModel
        Get
            ' Window.GetWindow needs the page to be inside a window, so the first read must come
            ' after the page is attached.
            If _modalitesVM Is Nothing Then
                _modalitesVM = New ModalitesViewModel(CType(Window.GetWindow(Me).DataContext, MainWindowDataContext))
                _modalitesVM.PreviewPropertyChangedHandler = AddressOf ModalitesVM_PreviewPropertyChanged
            End If
            Return _modalitesVM
        End Get
    End Property

#End Region

#Region " Evènements "

    Private Sub Modalites_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded

        ' Removing before adding keeps a single subscription when Loaded fires again, so each
        ' request shows one message.
        RemoveHandler ModalitesVM.AfficherMessageRequete, AddressOf Modalites_AfficherMessageRequete
        AddHandler ModalitesVM.AfficherMessageRequete, AddressOf Modalites_AfficherMessageRequete
        Me.DataContext = ModalitesVM

        ' A positive count opens the borderless, fixed-size EcartRemuneration popup.
        If ModalitesVM.Count_RemunerationGlobaleDetaille_Pct > 0 Then
            Dim mainWin As MainWindow = CType(Window.GetWindow(Me), MainWindow)
            Dim modaliteWarn As New EcartRemuneration() With {.ResizeMode = Windows.ResizeMode.NoResize, .WindowStyle = Windows.WindowStyle.None}
            mainWin.AfficherPopup(modaliteWarn)

        End If

    End Sub

    Private Sub btnEnregistrer_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrer.Click

        ' An empty Error string means the view model reports no problems.
        ucErreur.Text = ModalitesVM.Error

        ' Binding errors on the date picker are checked separately, since rejected input never
        ' reaches the view model.
        If String.IsNullOrEmpty(ucErreur.Text) AndAlso Not Validation.GetHasError(dtpDatePremierVersement) Then
            ModalitesVM.Sauvegarder()
        End If

    End Sub

    Private Sub btnAnnuler_Click(sender As Object, e As RoutedEventArgs) Handles btnAnnuler.Click
        Dim mainCtx As DataContext.MainWindowDataContext = CType(Window.GetWindow(Me).DataContext, MainWindowDataContext)
        ' The typed Is…Null check comes first because reading a null column directly would throw.
        If mainCtx.SousDossier.Issdoss_date_premier_versementNull Then
            ModalitesVM.DatePremierVersement = Nothing
        Else
            ModalitesVM.DatePremierVersement = mainCtx.SousDossier.sdoss_date_premier_versement
        End If

        If mainCtx.SousDossier.Issdoss_mode_versementNull Then
            ModalitesVM.ModeVersement = Nothing
        Else
            ModalitesVM.ModeVersement = mainCtx.SousDossier.sdoss_mode_versement
        End If
        ModalitesVM.EtatChangeFalse()
    End Sub

    Private Sub ModalitesVM_PreviewPropertyChanged(ByVal sender As Object, ByVal e As PreviewPropertyChangedEventArgs)

    End Sub

#End Region

#Region "Implémentation de ILorvodorPage"


    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

    Public Sub Modalites_AfficherMessageRequete(ByVal sender As Object, ByVal e As AfficherMessageEventArgs)
        ' The user's choice is written back into e.resultat, so the view model reads it once the
        ' event returns.
        e.resultat = Me.MainWindow.AfficherMessage(e.message, e.messageBoutons)
    End Sub

#End Region

End Class
