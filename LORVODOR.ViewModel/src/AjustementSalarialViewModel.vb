' Backs a step that lists employment categories with their payment calculation data for the
' current sub-file. The table is queried on the first read of Categories and kept until the setter
' replaces it. Most base-class hooks are empty, and saving and deletion report success without
' writing anything. No column gets a validation message, so the only checks come from
' ValiderEtape, which runs three base-class rules in a fixed order and returns the first failure.
Imports LORVODOR.ViewModel.Base, LORVODOR.ViewModel.DataContext, System.ComponentModel
Imports LORVODOR.Model

Public Class AjustementSalarialViewModel
    Inherits ViewModelBase

#Region " constructeur "

    Public Sub New(mainContext As MainWindowDataContext)
        MyBase.new(mainContext)
    End Sub

#End Region

#Region " Propriétés publiques "

    Private _categories As Data.Entites.V_categ_CalculDesVersementsDataSet. _
                            V_categ_CalculDesVersementsDataTable

    Public Property Categories As Data.Entites.V_categ_CalculDesVersementsDataSet. _
                            V_categ_CalculDesVersementsDataTable
        Get
            ' The query runs only while the cache is Nothing, so assigning Nothing through the
            ' setter makes the next read reload the rows for the current
            ' MainContext.SousDossierID.
            If _categories Is Nothing Then
                Dim model As New V_categ_CalculDesVersements(MainContext.DossiersID)
                _categories = model.GetData(New Data.Entites.V_categ_CalculDesVersementsCritere With {
                                                                        .Sous_dossierID = MainContext.SousDossierID
                                                                        })
            End If
            Return _categories
        End Get
        Set(ByVal value As Data.Entites.V_categ_CalculDesVersementsDataSet. _
                                V_categ_CalculDesVersementsDataTable)
            _categories = value
            ' Raises the notification so bound views rebind to the replaced table.
            OnPropertyChanged(New PropertyChangedEventArgs("Categories"))
        End Set
    End Property


#End Region

#Region " Propriétés protegées "

    Protected Overrides Sub AmorcerProprietes()

    End Sub

    Protected Overrides Sub AssignerProprietesSpecifique()

    End Sub

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "ajustementSalarial"
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()

    End Sub


    Protected Overrides Sub InitierClasse()
    End Sub

    Protected Overrides Function MettreAjour() As Boolean
        Return True
    End Function

    Protected Overrides ReadOnly Property ProprietesListe As System.Collections. _
                                                                Generic.List(Of String)
        Get
            Return New List(Of String)
        End Get
    End Property

    Protected Overrides Function SupprimerElement() As Boolean
        Return True
    End Function

    Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            ' Every column counts as valid, because strResult stays Nothing whatever columnName
            ' is.
            Dim strResult As String = Nothing
            Dim col As String = columnName

            Return strResult

        End Get
    End Property

#End Region

#Region " Fonction(s) Publique(s) "

    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        Dim propertyException As PropertyExceptionArgs = Nothing

        ' RMU_25 runs first, then RMU_24 with args, then RMU_00. Each later rule is skipped once
        ' an earlier one returns an exception, so the caller sees only the first failure, or
        ' Nothing when all pass.
        propertyException = RMU_25_ValiderDatePremierVersement()

        If propertyException Is Nothing Then
            propertyException = RMU_24_ValiderEtatCalculsIndemnites(args)
        End If
        If propertyException Is Nothing Then
            propertyException = RMU_00_ValiderAccesPage()
        End If

        Return propertyException
    End Function


#End Region

End Class
