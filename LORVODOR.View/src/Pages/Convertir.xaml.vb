' Page offering two actions: opening a location read from application settings, and asking the
' main window to convert a file. Its PagesAcceuilViewModel is created on first use from the data
' context of the hosting window. The page sets that view model as its data context when it loads.
Imports System.Windows.Controls
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Data.Entites
Imports System.Configuration
Imports System.Windows

Public Class Convertir
    Implements ILorvodorPage

    Dim _pageAcceuilVM As PagesAcceuilViewModel

    Private ReadOnly Property PageAcceuilVM As PagesAcceuilViewModel
        Get
            If _pageAcceuilVM Is Nothing Then
                _pageAcceuilVM = New PagesAcceuilViewModel(MainWindow.DataContext)
            End If
            Return _pageAcceuilVM
        End Get
    End Property

    ''' <summary>
    ''' This window is found through Window.GetWindow, so it is Nothing until the page is hosted.
    ''' The view model and the convert button both depend on it.
    ''' </summary>
    Private ReadOnly Property MainWindow As MainWindow
        Get
            Return Window.GetWindow(Me)
        End Get
    End Property

    Function CreerContexte(mainContexte As MainWindowDataContext, etape As LORVODOR3.x.xml.Etape) As ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New PagesAcceuilViewModel(mainContexte)
    End Function

    Public ReadOnly Property Contexte() As ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return PageAcceuilVM
        End Get
    End Property

    Private Sub btnTelechargementVersion_Click(sender As Object, e As RoutedEventArgs) Handles btnTelechargementVersion.Click
        ' The value stored under the webVersion2_3 key is passed to Process.Start, which opens it
        ' with the shell's default handler.
        Process.Start(ConfigurationManager.AppSettings("webVersion2_3"))
    End Sub

    Private Sub Convertir_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Me.DataContext = PageAcceuilVM
    End Sub

    Private Sub btnConvertir_Click(sender As Object, e As RoutedEventArgs) Handles btnConvertir.Click
        ' The conversion itself is done entirely by the main window; this page only triggers it.
        MainWindow.ConvertirFichier()
    End Sub

#Region "Aide"

    ''' <summary>
    ''' Returns Nothing, so this page supplies no help address of its own.
    ''' </summary>
    Public Function OverrideUriCibleAidePage() As System.Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

#End Region

End Class
