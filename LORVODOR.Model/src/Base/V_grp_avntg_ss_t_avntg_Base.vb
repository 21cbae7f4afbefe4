' Loads rows from the stored procedure dbo.GetV_grp_avntg_ss_t_avntg into the dataset's
' V_grp_avntg_ss_t_avntg table. Fill maps each optional criterion to a parameter, sending DBNull
' for a number with no value or a string that is Nothing or empty. It runs the procedure on the
' ServiceBase connection, then orders the default view by Groupe_avantage_id.
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires


Namespace Base

Public MustInherit Class V_grp_avntg_ss_t_avntg_Base
    Inherits ServiceBase(Of LORVODOR.Data.Entites.V_grp_avntg_ss_t_avntgDataSet, Data.Entites.V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgDataTable, LORVODOR.Data.Entites.V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgRow, LORVODOR.Data.Entites.V_grp_avntg_ss_t_avntgCritere, Integer, Entreprise)

#Region "Methodes Base"
    ''' <summary>
    ''' Forwards dossierID to ServiceBase without other setup.
    ''' </summary>
    Public Sub New(dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    ''' <summary>
    ''' criteria must not be Nothing. Rows already in the table are kept, and new results are added,
    ''' or refreshed by key where the table has one.
    ''' </summary>
    Public Overrides Sub Fill(ByRef sourceDataset As LORVODOR.Data.Entites.V_grp_avntg_ss_t_avntgDataSet, ByVal criteria As LORVODOR.Data.Entites.V_grp_avntg_ss_t_avntgCritere)
        Using oConnection = Me.Connexion
            oConnection.Open()
            Using adapter = New SqlClient.SqlDataAdapter("dbo.GetV_grp_avntg_ss_t_avntg", oConnection)
                adapter.SelectCommand.CommandType = CommandType.StoredProcedure

                adapter.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(criteria.Groupe_avantage_id.HasValue, criteria.Groupe_avantage_id.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = If(criteria.Sous_type_avntg_id.HasValue, criteria.Sous_type_avntg_id.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@grp_avntg_ss_t_avntg_TypeDonnee", SqlDbType.Int).Value = If(criteria.Grp_avntg_ss_t_avntg_TypeDonnee.HasValue, criteria.Grp_avntg_ss_t_avntg_TypeDonnee.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@grp_avntg_ss_t_avntg_Valeur", SqlDbType.Decimal).Value = If(criteria.Grp_avntg_ss_t_avntg_Valeur.HasValue, criteria.Grp_avntg_ss_t_avntg_Valeur.Value, DBNull.Value)
                ' The three text parameters have no size, so each length follows the value sent.
                ' An empty string still goes as NULL.
                adapter.SelectCommand.Parameters.Add("@grp_avntg_ss_t_avntg_Desc", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Grp_avntg_ss_t_avntg_Desc), DBNull.Value, criteria.Grp_avntg_ss_t_avntg_Desc)
                adapter.SelectCommand.Parameters.Add("@sous_type_avntg_desc", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Sous_type_avntg_desc), DBNull.Value, criteria.Sous_type_avntg_desc)
                adapter.SelectCommand.Parameters.Add("@descrip", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Descrip), DBNull.Value, criteria.Descrip)


                ' Appends the result rows; columns are matched by name to the typed table.
                adapter.Fill(sourceDataset.V_grp_avntg_ss_t_avntg)

            End Using
            oConnection.Close()
        End Using
        ' Only the default view is reordered, ascending by group id. The table's own row order is
        ' unchanged.
        sourceDataset.V_grp_avntg_ss_t_avntg.DefaultView.Sort = "Groupe_avantage_id ASC"
    End Sub
#End Region


End Class

End Namespace
