Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext

''' <summary>
''' View model shared by the pages that only show text and buttons: Presentation, Convertir,
''' OuvrirUnExemple and VerificationEvaluation. Their buttons navigate or run routines; nothing is
''' entered, saved or deleted through it.
''' </summary>
Public Class PagesAcceuilViewModel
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
    ''' These pages are always reachable; the routines they start do their own checks.
    ''' </summary>
    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        Return Nothing
    End Function

End Class
