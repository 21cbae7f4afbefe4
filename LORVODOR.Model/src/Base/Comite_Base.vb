' Persists Comite rows through one stored procedure per operation, each run on a connection taken
' from the inherited Connexion property and disposed at the end of the call. Insert writes the
' value its procedure returns into the row's ComiteID, so the same row can then go to Update, or
' its ID to Delete. Fill accepts optional filters on all four columns and loads matches into the
' caller's dataset, sorting the default view by ComiteID.
Namespace Base
Public MustInherit Class Comite_Base
Inherits LORVODOR.Model.Base.ServiceBase(Of LORVODOR.Data.Entites.ComiteDataSet,
                                  LORVODOR.Data.Entites.ComiteDataSet.ComiteDataTable,
                                  LORVODOR.Data.Entites.ComiteDataSet.ComiteRow,
                                  LORVODOR.Data.Entites.ComiteCritere,
                                  Integer,
                                  LORVODOR.BD.Entreprise)

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub


    Public Overrides Sub Insert(ByVal newElement As Data.Entites.ComiteDataSet.ComiteRow)
        Using cn As SqlClient.SqlConnection = Me.Connexion
            cn.Open()
            Using cde As New SqlClient.SqlCommand("dbo.AddComite", cn)
                cde.CommandType = CommandType.StoredProcedure
                cde.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = newElement.Sous_dossierID
                ' The declared sizes, 50 here and 75 below, match those used by Fill and Update;
                ' SqlParameter transmits at most that many characters.
                cde.Parameters.Add("@comiteNomMembre", SqlDbType.VarChar, 50).Value = newElement.ComiteNomMembre
                cde.Parameters.Add("@comiteRepresentant", SqlDbType.VarChar, 75).Value = newElement.ComiteRepresentant
                ' ExecuteScalar yields the first column of the first returned row. DirectCast
                ' needs a boxed Integer: DBNull or another numeric type throws
                ' InvalidCastException, while no rows at all gives Nothing, which casts to 0.
                newElement.ComiteID = DirectCast(cde.ExecuteScalar(), Integer)
            End Using
            cn.Close()
        End Using
    End Sub

    Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.ComiteDataSet, ByVal criteria As Data.Entites.ComiteCritere)
        Using cn As SqlClient.SqlConnection = Me.Connexion
            cn.Open()
            Using adapter As New SqlClient.SqlDataAdapter("dbo.GetComite", cn)
                adapter.SelectCommand.CommandType = CommandType.StoredProcedure
                ' Unset IDs go out as DBNull, so every parameter is always present and the
                ' procedure decides what NULL matches.
                adapter.SelectCommand.Parameters.Add("@comiteID", SqlDbType.Int).Value = If(criteria.ComiteID.HasValue, criteria.ComiteID.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = If(criteria.Sous_dossierID.HasValue, criteria.Sous_dossierID.Value, DBNull.Value)
                ' Empty strings are treated like missing ones and sent as DBNull, so an empty name
                ' cannot be used as a filter; the CType to Object gives If a common type with
                ' DBNull.
                adapter.SelectCommand.Parameters.Add("@comiteNomMembre", SqlDbType.VarChar, 50).Value = If(String.IsNullOrEmpty(criteria.ComiteNomMembre), DBNull.Value, CType(criteria.ComiteNomMembre, Object))
                adapter.SelectCommand.Parameters.Add("@comiteRepresentant", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.ComiteRepresentant), DBNull.Value, CType(criteria.ComiteRepresentant, Object))
                adapter.Fill(sourceDataset.Comite)
            End Using
            cn.Close()
        End Using
        ' Sorts only the default view; the table's own row order is left as loaded.
        sourceDataset.Comite.DefaultView.Sort = "ComiteID ASC"
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As Data.Entites.ComiteDataSet.ComiteRow)
        Using cn As SqlClient.SqlConnection = Me.Connexion
            cn.Open()
            Using cde As New SqlClient.SqlCommand("dbo.UpdateComite", cn)
                cde.CommandType = CommandType.StoredProcedure
                ' ComiteID must already be set, as after Insert or Fill; reading it on a row where
                ' it is DBNull throws.
                cde.Parameters.Add("@comiteID", SqlDbType.Int).Value = updatedElement.ComiteID
                cde.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = updatedElement.Sous_dossierID
                cde.Parameters.Add("@comiteNomMembre", SqlDbType.VarChar, 50).Value = updatedElement.ComiteNomMembre
                cde.Parameters.Add("@comiteRepresentant", SqlDbType.VarChar, 75).Value = updatedElement.ComiteRepresentant
                cde.ExecuteNonQuery()
            End Using
            cn.Close()
        End Using
    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Integer)
        Using cn As SqlClient.SqlConnection = Me.Connexion
            cn.Open()
            Using cde As New SqlClient.SqlCommand("dbo.DeleteComite", cn)
                cde.CommandType = CommandType.StoredProcedure
                ' Only the integer ID is sent, matching the Integer key type given to the base
                ' class.
                cde.Parameters.Add("@comiteID", SqlDbType.Int).Value = elementKey
                cde.ExecuteNonQuery()
            End Using
            cn.Close()
        End Using
    End Sub

End Class
End Namespace
