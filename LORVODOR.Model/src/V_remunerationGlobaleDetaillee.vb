Imports System.Data.SqlClient
Imports LORVODOR.Data.Entites

''' <summary>
''' Detailed total pay of the categories: one row per pay item, with its value, its type and its
''' percentage. Only read, so Insert, Update and Delete are refused.
''' </summary>
Public Class V_remunerationGlobaleDetaillee
    Inherits Base.V_remunerationGlobaleDetaillee_Base

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    ''' <summary>
    ''' The criteria class declares no field, so every row of the view is loaded. Rows are added to
    ''' what the table already holds.
    ''' </summary>
    Public Overrides Sub Fill(ByRef sourceDataset As V_remunerationGlobaleDetailleeDataSet, ByVal criteria As V_remunerationGlobaleDetailleeCritere)
        Using connexionBD As SqlConnection = Connexion
            connexionBD.Open()
            Using adapter As New SqlDataAdapter("dbo.GetV_remunerationGlobaleDetaillee", connexionBD)
                adapter.SelectCommand.CommandType = CommandType.StoredProcedure
                adapter.Fill(sourceDataset.V_remunerationGlobaleDetaillee)
            End Using
            connexionBD.Close()
        End Using
        ' Every column is text, so the view sorts categ_num as text.
        sourceDataset.V_remunerationGlobaleDetaillee.DefaultView.Sort = "categ_num ASC"
    End Sub

    ''' <summary>
    ''' Retourne le nombre total de RM au pourcentage qui n'est pas supprimé, pour le sous-dossier
    ''' </summary>
    Public Function Count_RemunerationGlobaleDetaille_Pct(ByVal sous_dossierID As Integer) As Integer
        Using connexionBD As SqlConnection = Connexion
            connexionBD.Open()
            Using commandeSQL As New SqlCommand("dbo.GetNbV_remunerationGlobaleDetaillee_Pct", connexionBD)
                commandeSQL.CommandType = CommandType.StoredProcedure
                commandeSQL.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = sous_dossierID
                ' No row gives Nothing, which converts to 0.
                Return Convert.ToInt32(commandeSQL.ExecuteScalar())
            End Using
        End Using
    End Function

    Public Overrides Sub Insert(ByVal newElement As V_remunerationGlobaleDetailleeDataSet.V_remunerationGlobaleDetailleeRow)
        Throw New NotSupportedException()
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As V_remunerationGlobaleDetailleeDataSet.V_remunerationGlobaleDetailleeRow)
        Throw New NotSupportedException()
    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Integer)
        Throw New NotSupportedException()
    End Sub

End Class
