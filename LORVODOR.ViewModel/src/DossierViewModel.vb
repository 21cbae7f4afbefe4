Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Data.Entites

Partial Public Class DossierViewModel
    Inherits ViewModelBase

    Private _dossiers As DossiersDataSet.DossiersDataTable

    Sub New(ByVal mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
    End Sub

    Public ReadOnly Property Dossiers As DossiersDataSet.DossiersDataTable
        Get
            ' The query runs only on the first read. Later reads return the cached table, so
            ' dossiers added afterwards do not appear until a new view model is built.
            If _dossiers Is Nothing Then

                Dim myServiceDossier As New Model.Dossiers
                With Me
                    ._dossiers = myServiceDossier.GetData(New DossiersCritere With {.Doss_user_nt = System.Security.Principal.WindowsIdentity.GetCurrent().Name, .Doss_estDossierExemple = False})
                End With

            End If
            Return _dossiers
        End Get
    End Property

    Protected Overrides Sub AssignerProprietesSpecifique()

    End Sub

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return Nothing
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()

    End Sub

    Protected Overrides Sub AmorcerProprietes()

    End Sub

    ''' <summary>
    ''' There is nothing to save, so this always reports success.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' A dossier is deleted by the SupprimerDossier routine, not from this page, so this only reports success.
    ''' </summary>
    Protected Overrides Function SupprimerElement() As Boolean
        Return True
    End Function

    Protected Overrides ReadOnly Property ProprietesListe As List(Of String)
        Get
            ' This page lists no properties to validate, so Validation has no column names to
            ' check.
            Return Nothing
        End Get
    End Property

    Default Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            Return Nothing
        End Get
    End Property


    Protected Overrides Sub InitierClasse()

    End Sub

    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        ' Returning Nothing reports no validation failure, so this step always passes, unlike
        ' pages that check page access first.
        Return Nothing
    End Function
End Class
