' Overrides only Fill, so this service reads through dbo.GetV_avantage_val_pecuniaire and leaves
' Insert, Update and Delete to ServiceBase. Fill maps ten optional criteria onto procedure
' parameters, several of them columns also filtered by the sub-type and type services. It then
' loads the returned rows into the dataset's V_avantage_val_pecuniaire table and sorts its default
' view.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD

Namespace Base

    Partial Public MustInherit Class V_avantage_val_pecuniaire_Base
        Inherits ServiceBase(Of V_avantage_val_pecuniaireDataSet, V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable, V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow, V_avantage_val_pecuniaireCritere, Integer, Entreprise)

#Region "Implementations"
        ''' <summary>
        ''' Only forwards the dossier identifier; Fill later gets its connection from the inherited
        ''' Connexion.
        ''' </summary>
        Public Sub New(ByVal dossierID As Integer)
            MyBase.New(dossierID)
        End Sub

        Public Overrides Sub Fill(ByRef sourceDataset As V_avantage_val_pecuniaireDataSet, ByVal criteria As V_avantage_val_pecuniaireCritere)
            Using Cn As SqlClient.SqlConnection = Me.Connexion()
                Cn.Open()
                Using DaController As New SqlClient.SqlDataAdapter("dbo.GetV_avantage_val_pecuniaire", Cn)
                    DaController.SelectCommand.CommandType = CommandType.StoredProcedure
                    DaController.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(criteria.Groupe_avantage_id.HasValue, CType(criteria.Groupe_avantage_id.Value, Object), DBNull.Value)
                    DaController.SelectCommand.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = If(criteria.Sous_type_avntg_id.HasValue, CType(criteria.Sous_type_avntg_id.Value, Object), DBNull.Value)
                    DaController.SelectCommand.Parameters.Add("@avp_id", SqlDbType.Int).Value = If(criteria.Avp_id.HasValue, CType(criteria.Avp_id.Value, Object), DBNull.Value)
                    ' Unlike the other string parameters in these services, this one declares a
                    ' size of 100, so its length does not vary with the value sent.
                    DaController.SelectCommand.Parameters.Add("@avp_desc", SqlDbType.VarChar, 100).Value = If(String.IsNullOrEmpty(criteria.Avp_desc), CType(DBNull.Value, Object), CType(criteria.Avp_desc, Object))
                    DaController.SelectCommand.Parameters.Add("@avp_typeDonnees", SqlDbType.Int).Value = If(criteria.Avp_typeDonnees.HasValue, CType(criteria.Avp_typeDonnees.Value, Object), DBNull.Value)
                    ' The decimal criterion is sent as given; nothing here sets precision or
                    ' scale, so the parameter infers them from the value supplied.
                    DaController.SelectCommand.Parameters.Add("@avp_valeur", SqlDbType.Decimal).Value = If(criteria.Avp_valeur.HasValue, CType(criteria.Avp_valeur.Value, Object), DBNull.Value)
                    DaController.SelectCommand.Parameters.Add("@type_avantage_id", SqlDbType.Int).Value = If(criteria.Type_avantage_id.HasValue, CType(criteria.Type_avantage_id.Value, Object), DBNull.Value)
                    DaController.SelectCommand.Parameters.Add("@sous_type_avntg_desc", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Sous_type_avntg_desc), CType(DBNull.Value, Object), CType(criteria.Sous_type_avntg_desc, Object))
                    DaController.SelectCommand.Parameters.Add("@type_avntg_type_donne", SqlDbType.Int).Value = If(criteria.Type_avntg_type_donne.HasValue, CType(criteria.Type_avntg_type_donne.Value, Object), DBNull.Value)
                    ' IsAutreAvantage is sent as an Int like the identifiers, and leaving it unset
                    ' passes NULL, the same as every other criterion here.
                    DaController.SelectCommand.Parameters.Add("@isAutreAvantage", SqlDbType.Int).Value = If(criteria.IsAutreAvantage.HasValue, CType(criteria.IsAutreAvantage.Value, Object), DBNull.Value)
                    DaController.Fill(sourceDataset.V_avantage_val_pecuniaire)
                End Using
                Cn.Close()
            End Using
            ' Sorts the default view by avp_id ascending; if avp_id values 7, 2 and 5 are
            ' returned, a bound view lists 2, 5, 7 while the table rows stay in arrival order.
            sourceDataset.V_avantage_val_pecuniaire.DefaultView.Sort = "avp_id ASC"
        End Sub

#End Region

    End Class

End Namespace
