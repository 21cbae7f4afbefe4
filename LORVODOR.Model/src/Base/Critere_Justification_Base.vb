' Maps Critere_Justification rows to four stored procedures keyed by the integer criter_just_ID,
' which Insert takes from the row rather than receiving from the database. Each method opens the
' connection from the inherited Connexion property and disposes it when its Using block ends. The
' one nullable column, criter_sous_facteur_niveau, is checked through the row's
' Iscriter_sous_facteur_niveauNull method before being read, because the typed property throws on
' DBNull. The two text columns are read directly and so must hold a value.
Namespace Base
Public MustInherit Class Critere_Justification_Base
Inherits LORVODOR.Model.Base.ServiceBase(Of LORVODOR.Data.Entites.Critere_JustificationDataSet,
                                  LORVODOR.Data.Entites.Critere_JustificationDataSet.Critere_JustificationDataTable,
                                  LORVODOR.Data.Entites.Critere_JustificationDataSet.Critere_JustificationRow,
                                  LORVODOR.Data.Entites.Critere_JustificationCritere,
                                  Integer,
                                  LORVODOR.BD.Entreprise)

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    Public Overrides Sub Insert(ByVal newElement As Data.Entites.Critere_JustificationDataSet.Critere_JustificationRow)
        Using cn As SqlClient.SqlConnection = Me.Connexion
            cn.Open()
            Using cde As New SqlClient.SqlCommand("dbo.AddCritere_Justification", cn)
                cde.CommandType = CommandType.StoredProcedure
                ' The caller chooses criter_just_ID; nothing is written back to the row.
                cde.Parameters.Add("@criter_just_ID", SqlDbType.Int).Value = newElement.criter_just_ID
                ' The sizes 25 and 40 are repeated in Fill and Update.
                cde.Parameters.Add("@criter_titre_facteur", SqlDbType.VarChar, 25).Value = newElement.criter_titre_facteur
                cde.Parameters.Add("@criter_titre_sous_facteur", SqlDbType.VarChar, 40).Value = newElement.criter_titre_sous_facteur
                ' The CType to Object lets If mix DBNull with the Integer; a row whose level was
                ' never set goes out as NULL instead of throwing StrongTypingException.
                cde.Parameters.Add("@criter_sous_facteur_niveau", SqlDbType.Int).Value = If(newElement.Iscriter_sous_facteur_niveauNull, CType(DBNull.Value, Object), newElement.criter_sous_facteur_niveau)
                cde.ExecuteNonQuery()
            End Using
            cn.Close()
        End Using
    End Sub

    Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.Critere_JustificationDataSet, ByVal criteria As Data.Entites.Critere_JustificationCritere)
        Using cn As SqlClient.SqlConnection = Me.Connexion
            cn.Open()
            Using adapter As New SqlClient.SqlDataAdapter("dbo.GetCritere_Justification", cn)
                adapter.SelectCommand.CommandType = CommandType.StoredProcedure
                adapter.SelectCommand.Parameters.Add("@criter_just_ID", SqlDbType.Int).Value = If(criteria.Criter_just_ID.HasValue, criteria.Criter_just_ID.Value, DBNull.Value)
                ' Null and empty titles are both sent as DBNull, so an empty title cannot be
                ' searched for; unset numeric criteria are likewise sent as NULL.
                adapter.SelectCommand.Parameters.Add("@criter_titre_facteur", SqlDbType.VarChar, 25).Value = If(String.IsNullOrEmpty(criteria.Criter_titre_facteur), DBNull.Value, CType(criteria.Criter_titre_facteur, Object))
                adapter.SelectCommand.Parameters.Add("@criter_titre_sous_facteur", SqlDbType.VarChar, 40).Value = If(String.IsNullOrEmpty(criteria.Criter_titre_sous_facteur), DBNull.Value, CType(criteria.Criter_titre_sous_facteur, Object))
                adapter.SelectCommand.Parameters.Add("@criter_sous_facteur_niveau", SqlDbType.Int).Value = If(criteria.Criter_sous_facteur_niveau.HasValue, criteria.Criter_sous_facteur_niveau.Value, DBNull.Value)
                ' Matches are added to the Critere_Justification table of the dataset the caller
                ' passed.
                adapter.Fill(sourceDataset.Critere_Justification)
            End Using
            cn.Close()
        End Using
        ' The sort applies to the default view only; e.g. loaded IDs 3, 1, 2 read back 1, 2, 3
        ' through it while the table keeps its load order.
        sourceDataset.Critere_Justification.DefaultView.Sort = "criter_just_ID ASC"
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As Data.Entites.Critere_JustificationDataSet.Critere_JustificationRow)
        Using cn As SqlClient.SqlConnection = Me.Connexion
            cn.Open()
            Using cde As New SqlClient.SqlCommand("dbo.UpdateCritere_Justification", cn)
                cde.CommandType = CommandType.StoredProcedure
                cde.Parameters.Add("@criter_just_ID", SqlDbType.Int).Value = updatedElement.criter_just_ID
                cde.Parameters.Add("@criter_titre_facteur", SqlDbType.VarChar, 25).Value = updatedElement.criter_titre_facteur
                cde.Parameters.Add("@criter_titre_sous_facteur", SqlDbType.VarChar, 40).Value = updatedElement.criter_titre_sous_facteur
                ' Uses the same null check as Insert, so clearing the level on the row stores NULL
                ' rather than 0.
                cde.Parameters.Add("@criter_sous_facteur_niveau", SqlDbType.Int).Value = If(updatedElement.Iscriter_sous_facteur_niveauNull, CType(DBNull.Value, Object), updatedElement.criter_sous_facteur_niveau)
                cde.ExecuteNonQuery()
            End Using
            cn.Close()
        End Using
    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Integer)
        Using cn As SqlClient.SqlConnection = Me.Connexion
            cn.Open()
            Using cde As New SqlClient.SqlCommand("dbo.DeleteCritere_Justification", cn)
                cde.CommandType = CommandType.StoredProcedure
                ' Only criter_just_ID is sent; no other column is consulted for the delete.
                cde.Parameters.Add("@criter_just_ID", SqlDbType.Int).Value = elementKey
                cde.ExecuteNonQuery()
            End Using
            cn.Close()
        End Using
    End Sub

End Class
End Namespace
