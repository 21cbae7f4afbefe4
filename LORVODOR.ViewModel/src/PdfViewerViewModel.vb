Imports LORVODOR.ViewModel.DataContext

''' <summary>
''' View model of the explanatory PDF step (PdfBrowser). The page shows the file named by the
''' step's arguments; like the home pages, nothing is entered, saved or deleted here and the step
''' is always reachable.
''' </summary>
Public Class PdfViewerViewModel
    Inherits PagesAcceuilViewModel

    Public Sub New(ByVal mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
    End Sub

End Class
