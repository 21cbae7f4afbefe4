' Runs a full result calculation for the current sub-folder when the class is initialised, then
' exposes the resulting category rows through Categories. Those rows are loaded from the database
' on first read and cached. Most base-class hooks are empty or return False/Nothing, so this step
' has nothing to update, delete or validate per field. Step validation checks the evaluation
' method before page access.
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Model
Imports LORVODOR.Model.Constantes
Imports LORVODOR.Model.Base
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires
Imports LORVODOR.Utilitaires.StringUtilitaire

Public Class CalculDesEcartsSommaireViewModel
    Inherits ViewModelBase

    Public Sub New(mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
    End Sub

    Protected Overrides Sub AmorcerProprietes()

    End Sub

    Protected Overrides Sub AssignerProprietesSpecifique()

    End Sub

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return vbNullString
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()

    End Sub

    Protected Overrides Sub InitierClasse()
        ' Categories keeps its first load, so rows read before this calculation runs are not
        ' refreshed by it.
        Call New Categ_reslt_calcl(MainContext.DossiersID).CalculerTout(MainContext.SousDossierID)
    End Sub

    Protected Overrides Function MettreAjour() As Boolean
        Return False
    End Function

    Protected Overrides ReadOnly Property ProprietesListe As List(Of String)
        Get
            Return Nothing
        End Get
    End Property

    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

#Region "Validation"
    Protected Overrides Default ReadOnly Property Validation(columnName As String) As String
        Get
            Return Nothing
        End Get
    End Property
#End Region

#Region "Validations de page"
    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        Dim myException As PropertyExceptionArgs

        ' The evaluation-method rule is checked first; if it fails, its error is returned and page
        ' access is not checked.
        myException = RMU_15_ValiderMethodeEvaluation(args)

        If Not myException Is Nothing Then Return myException

        Return RMU_00_ValiderAccesPage()
    End Function

#End Region

    Private _categories As V_categ_ResltDataSet.V_categ_ResltDataTable
    Public Property Categories As V_categ_ResltDataSet.V_categ_ResltDataTable
        Get
            ' Lazy load: only the first read queries the database. Assigning Nothing through the
            ' setter forces a new query on the next read.
            If _categories Is Nothing Then
                Dim service As New V_categ_Reslt(MainContext.DossiersID)
                _categories = service.GetData(New V_categ_ResltCritere With {.Sous_dossierID = MainContext.SousDossierID})
            End If
            Return _categories
        End Get
        Set(value As V_categ_ResltDataSet.V_categ_ResltDataTable)
            _categories = value
            ' Only the setter raises the change notification; the lazy first load in the getter
            ' does not.
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Categories"))
        End Set
    End Property

    Public ReadOnly Property EstEvenementEcartPresent As Boolean
        Get
            Return MainContext.EstEvenementEcartPresent
        End Get
    End Property
End Class
