' Loads rows from the dbo.GetV_sous_type_avantage stored procedure into the caller's typed
' dataset. It filters by whichever criteria are set, then sorts the table's default view by
' Sous_type_avntg_id ascending. The class overrides only Fill.
Imports System.Data.SqlClient
Imports LORVODOR.BD
Imports LORVODOR.Data.Entites

Namespace Base
Public MustInherit Class V_sous_type_avantage_Base
    Inherits ServiceBase(Of V_sous_type_avantageDataSet, V_sous_type_avantageDataSet.V_sous_type_avantageDataTable, V_sous_type_avantageDataSet.V_sous_type_avantageRow, V_sous_type_avantageCritere, Integer, LORVODOR.BD.Entreprise)

    Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    Public Overrides Sub Fill(ByRef sourceDataset As V_sous_type_avantageDataSet, ByVal criteria As V_sous_type_avantageCritere)
        Using cnn = Connexion
            cnn.Open()
            Using cmd As New SqlDataAdapter("dbo.GetV_sous_type_avantage", cnn)
                cmd.SelectCommand.CommandType = CommandType.StoredProcedure
                ' A criterion left at Nothing (or, for text, at Nothing or empty) is sent as SQL
                ' NULL. The CType to Object gives both branches of If a common type, so DBNull and
                ' the value can share one expression.
                cmd.SelectCommand.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value =
                        If(criteria.Sous_type_avntg_id Is Nothing, DBNull.Value, CType(criteria.Sous_type_avntg_id, Object))
                cmd.SelectCommand.Parameters.Add("@type_avantage_id", SqlDbType.Int).Value =
                        If(criteria.Type_avantage_id Is Nothing, DBNull.Value, CType(criteria.Type_avantage_id, Object))
                cmd.SelectCommand.Parameters.Add("@sous_type_avntg_desc", SqlDbType.VarChar).Value =
                        If(String.IsNullOrEmpty(criteria.Sous_type_avntg_desc), DBNull.Value, CType(criteria.Sous_type_avntg_desc, Object))
                cmd.SelectCommand.Parameters.Add("@type_avntg_type_donne", SqlDbType.Int).Value =
                        If(criteria.Type_avntg_type_donne Is Nothing, DBNull.Value, CType(criteria.Type_avntg_type_donne, Object))
                cmd.SelectCommand.Parameters.Add("@type_avantage_desc", SqlDbType.VarChar).Value =
                        If(String.IsNullOrEmpty(criteria.Type_avantage_desc), DBNull.Value, CType(criteria.Type_avantage_desc, Object))
                ' Size 50 caps what is sent, so a 60-character Type_renum reaches the procedure as
                ' its first 50 characters. The unsized VarChar parameters take their length from
                ' the value.
                cmd.SelectCommand.Parameters.Add("@type_renum", SqlDbType.VarChar, 50).Value =
                        If(String.IsNullOrEmpty(criteria.Type_renum), DBNull.Value, CType(criteria.Type_renum, Object))

                ' Rows are added to the table the caller passed in. The sort set afterwards orders
                ' only its DefaultView, so ids fetched as 7, 3, 5 stay in that order in the table
                ' but read 3, 5, 7 through the view.
                cmd.Fill(sourceDataset.V_sous_type_avantage)
            End Using
            cnn.Close()
        End Using
        'Valeur de tri par défaut 
        sourceDataset.V_sous_type_avantage.DefaultView.Sort = "Sous_type_avntg_id ASC"
    End Sub
End Class
End Namespace
