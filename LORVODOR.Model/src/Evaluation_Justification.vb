' Reads evaluation justification rows through stored procedures, either for a whole sub-dossier or
' narrowed to one job category and one justification criterion. Each method fills a fresh typed
' dataset with a SqlDataAdapter on its own connection. It then sorts the table's default view by
' category, then criterion, and returns the table.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires
Imports System.Data.SqlClient
Public Class Evaluation_Justification
    Inherits LORVODOR.Model.Base.Evaluation_Justification_Base
#Region " Constructors "

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub
#End Region

#Region "Méthodes"
    ''' <summary>
    ''' Returns every justification row the procedure yields for one sub-dossier.
    ''' </summary>
    Public Function GetEvaluation_JustificationBySousDossierID(ByVal sousDossierID As Integer) As Evaluation_JustificationDataSet.Evaluation_JustificationDataTable
        Dim result As New Evaluation_JustificationDataSet

        Using Connection As SqlConnection = Connexion
            Connection.Open()
            ' The adapter works on the connection already opened above and fills the typed table
            ' in place.
            Using Command As New SqlDataAdapter("dbo.GetEvaluation_JustificationBySousDossierID", Connection)
                Command.SelectCommand.CommandType = CommandType.StoredProcedure
                Command.SelectCommand.Parameters.Add("@Sous_dossierID", SqlDbType.Int).Value = sousDossierID
                Command.Fill(result.Evaluation_Justification)
            End Using
            Connection.Close()
        End Using


        ' The sort applies only to DefaultView, so bindings that use the default view show rows by
        ' categ_emplo_ID and then criter_just_ID (both ascending), while iterating Rows keeps the
        ' procedure's order.
        result.Evaluation_Justification.DefaultView.Sort = "categ_emplo_ID, criter_just_ID ASC"
        Return result.Evaluation_Justification
    End Function
    ''' <summary>
    ''' Same fill-and-sort flow as the sub-dossier query, with the category and criterion
    ''' identifiers passed to the procedure as two extra integer filters.
    ''' </summary>
    Public Function GetEvaluation_JustificationBySousDossierID_CategEmploID_CriterJustID(ByVal sousDossierID As Integer, ByVal categEmploID As Integer, ByVal criterJustID As Integer) As Evaluation_JustificationDataSet.Evaluation_JustificationDataTable
        Dim result As New Evaluation_JustificationDataSet

        Using Connection As SqlConnection = Connexion
            Connection.Open()
            Using Command As New SqlDataAdapter("dbo.GetEvaluation_JustificationBySousDossierID_CategEmploID_CriterJustID", Connection)
                Command.SelectCommand.CommandType = CommandType.StoredProcedure
                Command.SelectCommand.Parameters.Add("@Sous_dossierID", SqlDbType.Int).Value = sousDossierID
                Command.SelectCommand.Parameters.Add("@categ_emplo_ID", SqlDbType.Int).Value = categEmploID
                Command.SelectCommand.Parameters.Add("@criter_just_ID", SqlDbType.Int).Value = criterJustID
                Command.Fill(result.Evaluation_Justification)
            End Using
            Connection.Close()
        End Using


        ' Applied here too so both methods hand back tables whose default view is ordered the same
        ' way.
        result.Evaluation_Justification.DefaultView.Sort = "categ_emplo_ID, criter_just_ID ASC"
        Return result.Evaluation_Justification
    End Function
#End Region

End Class
