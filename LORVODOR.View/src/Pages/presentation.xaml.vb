' Code-behind for the welcome page. It binds a lazily created PagesAcceuilViewModel as its
' DataContext on Loaded. Each button asks the main window's MainWindowDataContext to navigate to a
' fixed page key. Both the view model and the navigation reach the host through the MainWindow
' property, so the page only works once it is shown inside a MainWindow.
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml

Public Class Presentation
	Implements ILorvodorPage

#Region "Variables"
	Private _pageAcceuilVM As PagesAcceuilViewModel
#End Region

#Region "Propriétés"
	Private ReadOnly Property PageAcceuilVM As PagesAcceuilViewModel
		Get
			If _pageAcceuilVM Is Nothing Then
				_pageAcceuilVM = New PagesAcceuilViewModel(CType(MainWindow.DataContext, MainWindowDataContext))
			End If
			Return _pageAcceuilVM
		End Get
	End Property

	Private ReadOnly Property MainWindow As MainWindow
		Get
			' CType throws if the hosting window is another Window type and yields Nothing before
			' the page is hosted.
			Return CType(Window.GetWindow(Me), MainWindow)
		End Get
	End Property
#End Region

#Region "Interface ILorvodorPage"
	Public Function CreerContexte(mainContexte As MainWindowDataContext, etape As Etape) As Base.ViewModelBase Implements ILorvodorPage.CreerContexte
		Return New PagesAcceuilViewModel(mainContexte)
	End Function

	Public ReadOnly Property Contexte As Base.ViewModelBase Implements ILorvodorPage.Contexte
		Get
			Return PageAcceuilVM
		End Get
	End Property
#End Region


	Private Sub btnOuvrirExemple_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnOuvrirExemple.Click
		' Keys are plain strings passed to Naviguer, so each one must match a page key that
		' Naviguer knows.
		MainWindow.MainWindowDataContext.Naviguer("1_2")
	End Sub

	Private Sub btnCreerDossier_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnCreerDossier.Click
		MainWindow.MainWindowDataContext.Naviguer("1_3")
	End Sub

	Private Sub btnOuvrir_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnOuvrir.Click
		MainWindow.MainWindowDataContext.Naviguer("1_4")
	End Sub

	Private Sub btnConvertir_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnConvertir.Click
		MainWindow.MainWindowDataContext.Naviguer("1_5")
	End Sub

    Private Sub Presentation_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
		DataContext = PageAcceuilVM
	End Sub

    Public Function OverrideUriCibleAidePage() As System.Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function
End Class
