' Code-behind that gives the page a ValeursMethodeLORVODORViewModel as its context. The view model
' is built on first access from the host window's MainWindowDataContext and then cached, so the
' Loaded handler and the Contexte property share one instance. CreerContexte builds a separate,
' uncached view model from the context it is passed and ignores the step argument. The cached
' property needs the page already hosted in a window.
Imports LORVODOR.ViewModel
Imports System.ComponentModel
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml

Partial Public Class ValeursMethodeLORVODOR
    Implements ILorvodorPage

    Private _valeursMethodeCESVM As ValeursMethodeLORVODORViewModel
#Region "Constructeur"
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "Creer Contexte"
    Public Function CreerContexte(mainContexte As MainWindowDataContext, etape As Etape) As ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New ValeursMethodeLORVODORViewModel(mainContexte)
    End Function
#End Region

#Region "Propriétés"
    Private ReadOnly Property ValeursMethodeCESVM As ValeursMethodeLORVODORViewModel
        Get
            If _valeursMethodeCESVM Is Nothing Then
                ' The cast fails at run time unless the host window's DataContext is a
                ' MainWindowDataContext.
                _valeursMethodeCESVM = New ValeursMethodeLORVODORViewModel(DirectCast(Window.GetWindow(Me).DataContext, MainWindowDataContext))
            End If
            Return _valeursMethodeCESVM
        End Get
    End Property
#End Region

#Region "Methodes"
    Private Sub Page_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Binding happens on load because the host window is only reachable once the page is in
        ' the visual tree.
        Me.DataContext = ValeursMethodeCESVM
    End Sub
#End Region

#Region "Implementation ILorvodorPage"
    Public ReadOnly Property Contexte As ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return ValeursMethodeCESVM
        End Get
    End Property

    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function
#End Region

End Class
