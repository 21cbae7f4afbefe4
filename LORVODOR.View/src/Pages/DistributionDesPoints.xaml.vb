' Code-behind for a page that supplies its view model both to its own bindings and to the host
' through ILorvodorPage. The view model is built lazily from the hosting window's
' MainWindowDataContext and kept in one field. The Loaded handler and Contexte share that field,
' so bindings and host see the same instance. CreerContexte instead hands back a fresh, separate
' one.
Imports System.Windows
Imports System.Windows.Controls
Imports System.ComponentModel
Imports LORVODOR.ViewModel
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml

Public Class DistributionDesPoints

    Implements ILorvodorPage


#Region "Variables"
    Private _distributionDesPointsVM As DistributionDesPointsViewModel

#End Region

#Region "Constructeur"

    Public Function CreerContexte(ByVal mainContexte As ViewModel.DataContext.MainWindowDataContext, ByVal etape As Etape) As ViewModel.Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        ' Builds a new view model on every call, distinct from the cached instance that Contexte
        ' returns.
        Return New DistributionDesPointsViewModel(mainContexte)
    End Function

#End Region

#Region "Proriétés"
    ''' <summary>
    ''' Built on first read from the DataContext of the window hosting the page, which must be a
    ''' MainWindowDataContext. Reading it before the page sits in a window fails, so the first read
    ''' belongs at or after Loaded.
    ''' </summary>
    Private ReadOnly Property DistributionDesPointsVM() As DistributionDesPointsViewModel
        Get
            If _distributionDesPointsVM Is Nothing Then
                _distributionDesPointsVM = New DistributionDesPointsViewModel(DirectCast(Window.GetWindow(Me).DataContext, ViewModel.DataContext.MainWindowDataContext))
            End If
            Return _distributionDesPointsVM
        End Get
    End Property
#End Region


#Region "Initialisation"
    Private Sub Page_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Me.DataContext = DistributionDesPointsVM
    End Sub
#End Region

#Region "Interface"
    Public ReadOnly Property Contexte As ViewModel.Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return DistributionDesPointsVM
        End Get
    End Property

    Private Sub dtgDossier_SelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles dtgDossier.SelectionChanged
        ' Any selection made in the grid is cleared at once, so rows can be viewed but never stay
        ' highlighted.
        Me.dtgDossier.UnselectAllCells()
    End Sub

    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        ' Nothing here means the page supplies no help URI of its own.
        Return Nothing
    End Function

#End Region

End Class
