' A view model for a read-only screen: its edit, delete, update and validation overrides do
' nothing or return Nothing or False. It exposes Categories, a V_categ_eval_point table for the
' current sub-file that is loaded on first read. ValiderEtape applies the sub-file weighting rule
' first and the page access rule second.
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Utilitaires
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model

Public Class ValeursMethodeLORVODORViewModel
    Inherits ViewModelBase


#Region " Constructeurs "

    Public Sub New(ByVal mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
    End Sub

#End Region

#Region " Declaration "

    Protected Overrides Sub AmorcerProprietes()

    End Sub

    Protected Overrides Sub AssignerProprietesSpecifique()

    End Sub
    Protected Overrides ReadOnly Property Domaine() As String
        Get
            Return Nothing
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()

    End Sub

    Protected Overrides Sub InitierClasse()

    End Sub

    Protected Overrides Function MettreAjour() As Boolean
        Return False
    End Function

    Protected Overrides ReadOnly Property ProprietesListe() As System.Collections.Generic.List(Of String)
        Get
            Return Nothing
        End Get
    End Property

    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

    Default Protected Overrides ReadOnly Property Validation(ByVal columnName As String) As String
        Get

            Return Nothing
        End Get
    End Property


    Public Overrides Function ValiderEtape(ByVal args As String) As PropertyExceptionArgs
        ' A non-Nothing result is a failure, and it is returned at once, so the access rule runs
        ' only when the weighting check passes.
        Dim resultat As PropertyExceptionArgs = RMU_13_ValiderPonderationSousDossier(args)
        If resultat IsNot Nothing Then Return resultat
        Return RMU_00_ValiderAccesPage()
    End Function


#End Region

#Region " Propriétés "

    Private _categories As V_categ_eval_pointDataSet.V_categ_eval_pointDataTable
    Public Property Categories() As V_categ_eval_pointDataSet.V_categ_eval_pointDataTable
        Get

            ' The table is loaded and its columns renamed only when nothing is cached. A table
            ' assigned through the setter keeps its column names unchanged.
            If _categories Is Nothing Then
                Dim pointageModel As New V_categ_eval_point(MainContext.DossiersID)
                Dim pointageCrit As New V_categ_eval_pointCritere
                pointageCrit.Sous_dossierID = MainContext.SousDossierID
                _categories = pointageModel.GetData(pointageCrit)
                For Each dcol As DataColumn In _categories.Columns
                    ' Replaces every space in a column name with an underscore, so a column named
                    ' "A B" becomes "A_B".
                    dcol.ColumnName = dcol.ColumnName.Replace(" ", "_")
                Next
            End If
            Return _categories
        End Get
        Set(ByVal value As V_categ_eval_pointDataSet.V_categ_eval_pointDataTable)
            _categories = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Categories"))
        End Set
    End Property

#End Region

End Class
