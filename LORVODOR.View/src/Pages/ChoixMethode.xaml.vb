' Page for choosing a method, bound to a view model that it creates on first use from the data
' context of the window hosting it. When loaded, it sets that view model as its data context and
' passes the model's message requests to the main window's message display. The save button hands
' saving to the view model.
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Data.Entites
Imports System.Windows

Public Class ChoixMethode
    Implements ILorvodorPage

    Dim _choixMethodeVM As ChoixMethodeViewModel

    ''' <summary>
    ''' Window.GetWindow returns Nothing until the page sits inside a window, so this property and
    ''' the view model property work only once the page is hosted.
    ''' </summary>
    Private ReadOnly Property MainWindow As MainWindow
        Get
            Return Window.GetWindow(Me)
        End Get
    End Property

    Private ReadOnly Property ChoixMethodeVM() As ChoixMethodeViewModel
        Get
            If _choixMethodeVM Is Nothing Then
                _choixMethodeVM = New ChoixMethodeViewModel(Window.GetWindow(Me).DataContext)
            End If
            Return _choixMethodeVM
        End Get
    End Property

    Private Sub emplois_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Me.DataContext = ChoixMethodeVM
        ' Removing the handler first stops repeated Loaded events from attaching it twice.
        ' Removing a handler that is not attached does nothing.
        RemoveHandler ChoixMethodeVM.AfficherMessageRequete, AddressOf ChoixMethode_AfficherMessageRequete
        AddHandler ChoixMethodeVM.AfficherMessageRequete, AddressOf ChoixMethode_AfficherMessageRequete
    End Sub

    Public Sub ChoixMethode_AfficherMessageRequete(sender As Object, e As AfficherMessageEventArgs)
        ' The main window's answer goes back into the event arguments so the view model that
        ' raised the event can read it.
        e.resultat = MainWindow.AfficherMessage(e.message, e.messageBoutons)
    End Sub

    Private Sub btnEnregistrer_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrer.Click
        ChoixMethodeVM.Sauvegarder()
    End Sub

    ''' <summary>
    ''' Builds a new view model from the given context, separate from the cached one that Contexte
    ''' returns.
    ''' </summary>
    Function CreerContexte(mainContexte As MainWindowDataContext, etape As LORVODOR3.x.xml.Etape) As Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New ChoixMethodeViewModel(mainContexte)
    End Function


    Public ReadOnly Property Contexte() As Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return ChoixMethodeVM
        End Get
    End Property

#Region "Aide"
    Public Function OverrideUriCibleAidePage() As System.Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

#End Region
End Class
