' Reads, adds and removes catgr_calcl_compr rows through one stored procedure per operation, each
' run on the connection from the inherited Connexion property and disposed when its Using block
' ends. The four integer columns are always sent together: Insert takes them from a typed row,
' Fill sends them as optional filters, and Delete takes them from a criteria object, which the
' generic arguments make the delete key type. Update always throws, so changing a row through this
' class means a Delete followed by an Insert.
Namespace Base
Public MustInherit Class Catgr_calcl_compr_Base
Inherits LORVODOR.Model.Base.ServiceBase(Of LORVODOR.Data.Entites.Catgr_calcl_comprDataSet,
                                  LORVODOR.Data.Entites.Catgr_calcl_comprDataSet.catgr_calcl_comprDataTable,
                                  LORVODOR.Data.Entites.Catgr_calcl_comprDataSet.catgr_calcl_comprRow,
                                  LORVODOR.Data.Entites.Catgr_calcl_comprCritere,
                                  LORVODOR.Data.Entites.Catgr_calcl_comprCritere,
                                  LORVODOR.BD.Entreprise)

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    Public Overrides Sub Insert(ByVal newElement As Data.Entites.Catgr_calcl_comprDataSet.catgr_calcl_comprRow)
        ' The Using block disposes whatever connection Connexion returns, even if ExecuteNonQuery
        ' throws; the explicit Close only runs on the normal path.
        Using cn As SqlClient.SqlConnection = Me.Connexion
            cn.Open()
            Using cde As New SqlClient.SqlCommand("dbo.AddCatgr_calcl_compr", cn)
                cde.CommandType = CommandType.StoredProcedure
                ' Each typed-row property is read directly, so a DBNull in any of the four columns
                ' throws before the command runs.
                cde.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = newElement.sous_dossierID
                cde.Parameters.Add("@categ_choix_mod_ind", SqlDbType.Int).Value = newElement.categ_choix_mod_ind
                cde.Parameters.Add("@catgr_id_CEPF", SqlDbType.Int).Value = newElement.catgr_id_CEPF
                cde.Parameters.Add("@catgr_id_CEPM", SqlDbType.Int).Value = newElement.catgr_id_CEPM
                cde.ExecuteNonQuery()
            End Using
            cn.Close()
        End Using
    End Sub

    Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.Catgr_calcl_comprDataSet, ByVal criteria As Data.Entites.Catgr_calcl_comprCritere)
        Using cn As SqlClient.SqlConnection = Me.Connexion
            cn.Open()
            Using adapter As New SqlClient.SqlDataAdapter("dbo.GetCatgr_calcl_compr", cn)
                adapter.SelectCommand.CommandType = CommandType.StoredProcedure
                ' An unset criterion goes out as DBNull.Value, so all four parameters are always
                ' supplied; what NULL selects is decided inside dbo.GetCatgr_calcl_compr.
                adapter.SelectCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = If(criteria.Sous_dossierID.HasValue, criteria.Sous_dossierID.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@categ_choix_mod_ind", SqlDbType.Int).Value = If(criteria.Categ_choix_mod_ind.HasValue, criteria.Categ_choix_mod_ind.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@catgr_id_CEPF", SqlDbType.Int).Value = If(criteria.Catgr_id_CEPF.HasValue, criteria.Catgr_id_CEPF.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@catgr_id_CEPM", SqlDbType.Int).Value = If(criteria.Catgr_id_CEPM.HasValue, criteria.Catgr_id_CEPM.Value, DBNull.Value)
                ' Rows are loaded into the table of the dataset the caller passed, not into a new
                ' one.
                adapter.Fill(sourceDataset.catgr_calcl_compr)
            End Using
            cn.Close()
        End Using
        ' Only the default view is ordered; the table keeps the order the procedure returned, e.g.
        ' fetched sous_dossierID 9 then 4 reads back 4, 9 through DefaultView.
        sourceDataset.catgr_calcl_compr.DefaultView.Sort = "Sous_dossierID ASC"
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As Data.Entites.Catgr_calcl_comprDataSet.catgr_calcl_comprRow)
        ' Throws on every call, before any connection is opened.
        Throw New System.InvalidOperationException
    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Data.Entites.Catgr_calcl_comprCritere)
        Using cn As SqlClient.SqlConnection = Me.Connexion
            cn.Open()
            Using cde As New SqlClient.SqlCommand("dbo.DeleteCatgr_calcl_compr", cn)
                cde.CommandType = CommandType.StoredProcedure
                ' Unlike Fill, the nullable members are boxed as they are: a set value is sent as
                ' its Integer, but an unset one boxes to Nothing rather than DBNull.Value.
                cde.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = elementKey.Sous_dossierID
                cde.Parameters.Add("@categ_choix_mod_ind", SqlDbType.Int).Value = elementKey.Categ_choix_mod_ind
                cde.Parameters.Add("@catgr_id_CEPF", SqlDbType.Int).Value = elementKey.Catgr_id_CEPF
                cde.Parameters.Add("@catgr_id_CEPM", SqlDbType.Int).Value = elementKey.Catgr_id_CEPM
                cde.ExecuteNonQuery()
            End Using
            cn.Close()
        End Using
    End Sub

End Class
End Namespace
