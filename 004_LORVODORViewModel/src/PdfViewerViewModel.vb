Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext

''' <summary>
''' View model of the explanatory PDF step (PdfBrowser). The page shows the file named by the
''' step's arguments; nothing is entered, saved or deleted here.
''' </summary>
Public Class PdfViewerViewModel
    Inherits ViewModelBase

    Public Sub New(ByVal mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
    End Sub

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return Nothing
        End Get
    End Property

    Protected Overrides ReadOnly Property ProprietesListe As List(Of String)
        Get
            Return Nothing
        End Get
    End Property

    Default Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            Return Nothing
        End Get
    End Property

    Protected Overrides Sub AmorcerProprietes()
    End Sub

    Protected Overrides Sub AssignerProprietesSpecifique()
    End Sub

    Protected Overrides Sub EtapeIDChanged()
    End Sub

    Protected Overrides Sub InitierClasse()
    End Sub

    Protected Overrides Function MettreAjour() As Boolean
        Return True
    End Function

    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' An explanatory page is always reachable.
    ''' </summary>
    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        Return Nothing
    End Function

End Class
