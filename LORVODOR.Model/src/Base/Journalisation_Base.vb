' Stores and reads Journalisation records through four stored procedures keyed by journ_ID. Insert
' writes the new journ_ID that the add procedure returns back into the row, and Update and Delete
' then address the record by that id. Fill turns each criterion left unset into NULL and loads the
' results into the Journalisation table, sorted on the default view by journ_ID. No state is kept
' between calls, because every method opens and disposes its own connection.
Option Strict Off
Imports LORVODOR.Data.Entites.JournalisationDataSet
Imports System.Data.SqlClient
Imports System.Data
Imports LORVODOR.BD

Namespace Base

    ''' <summary>
    ''' The key type argument is an Integer, the journ_ID that Delete receives.
    ''' </summary>
    Public MustInherit Class Journalisation_Base
        Inherits ServiceBase(Of Data.Entites.JournalisationDataSet, JournalisationDataTable, JournalisationRow, Data.Entites.JournalisationCritere, Integer, Entreprise)

        Public Sub New(dossierID As Integer)
            MyBase.New(dossierID)
        End Sub

        Public Overrides Sub Insert(newElement As JournalisationRow)
            Using cn As SqlConnection = Connexion
                cn.Open()
                Using cmd As New SqlCommand("dbo.AddJournalisation", cn)
                    cmd.CommandType = CommandType.StoredProcedure
                    ' Sous_dossier_ID and journ_descrip_evenement are read without a null check,
                    ' so the row must have both set. The event date, the two values and the
                    ' comment go as DBNull.Value when their null flag is set.
                    cmd.Parameters.Add("@sous_dossier_ID", SqlDbType.Int).Value = newElement.Sous_dossier_ID
                    cmd.Parameters.Add("@journ_date_evenement", SqlDbType.DateTime).Value = If(Not newElement.Isjourn_date_evenementNull, newElement.journ_date_evenement, DBNull.Value)
                    ' With no size given, the parameter size comes from the length of the
                    ' description, so the length is not limited here.
                    cmd.Parameters.Add("@journ_descrip_evenement", SqlDbType.VarChar).Value = newElement.journ_descrip_evenement
                    ' Size 50 makes SqlParameter truncate longer text. For example, a 70-character
                    ' old value is stored as its first 50 characters.
                    cmd.Parameters.Add("@journ_anc_valeur", SqlDbType.VarChar, 50).Value = If(newElement.Isjourn_anc_valeurNull, DBNull.Value, newElement.journ_anc_valeur)
                    cmd.Parameters.Add("@journ_nouv_valeur", SqlDbType.VarChar, 50).Value = If(newElement.Isjourn_nouv_valeurNull, DBNull.Value, newElement.journ_nouv_valeur)
                    cmd.Parameters.Add("@journ_commentaire", SqlDbType.VarChar).Value = If(newElement.Isjourn_commentaireNull, DBNull.Value, newElement.journ_commentaire)
                    ' The returned scalar must be a boxed Integer, because DirectCast throws for
                    ' other numeric types. Writing it into journ_ID links the row to the stored
                    ' record.
                    newElement.journ_ID = DirectCast(cmd.ExecuteScalar(), Integer)
                End Using
                cn.Close()
            End Using
        End Sub

        Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.JournalisationDataSet, criteria As Data.Entites.JournalisationCritere)
            Using cn As SqlConnection = Connexion
                cn.Open()
                Using da As New SqlDataAdapter("dbo.GetJournalisation", cn)
                    da.SelectCommand.CommandType = CommandType.StoredProcedure
                    ' A criterion with no value becomes NULL. For example, criteria with only
                    ' Journ_ID = 7 send 7 and six NULLs.
                    da.SelectCommand.Parameters.Add("@journ_ID", SqlDbType.Int).Value = If(criteria.Journ_ID.HasValue, criteria.Journ_ID.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@sous_dossier_ID", SqlDbType.Int).Value = If(criteria.Sous_dossier_ID.HasValue, criteria.Sous_dossier_ID.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@journ_date_evenement", SqlDbType.DateTime).Value = If(criteria.Journ_date_evenement.HasValue, criteria.Journ_date_evenement.Value, DBNull.Value)
                    ' IsNullOrEmpty sends an empty string as NULL, so it cannot be used to match
                    ' an empty description.
                    da.SelectCommand.Parameters.Add("@journ_descrip_evenement", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Journ_descrip_evenement), DBNull.Value, criteria.Journ_descrip_evenement)
                    da.SelectCommand.Parameters.Add("@journ_anc_valeur", SqlDbType.VarChar, 50).Value = If(String.IsNullOrEmpty(criteria.Journ_anc_valeur), DBNull.Value, criteria.Journ_anc_valeur)
                    da.SelectCommand.Parameters.Add("@journ_nouv_valeur", SqlDbType.VarChar, 50).Value = If(String.IsNullOrEmpty(criteria.Journ_nouv_valeur), DBNull.Value, criteria.Journ_nouv_valeur)
                    da.SelectCommand.Parameters.Add("@journ_commentaire", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Journ_commentaire), DBNull.Value, criteria.Journ_commentaire)
                    ' Fill adds to the rows already in the table and does not clear it.
                    da.Fill(sourceDataset.Journalisation)
                End Using
                cn.Close()
            End Using
            ' Only the default view is sorted, and the table keeps the order the procedure
            ' returned.
            sourceDataset.Journalisation.DefaultView.Sort = "journ_ID ASC"
        End Sub

        Public Overrides Sub Update(updatedElement As JournalisationRow)
            Using cn As SqlConnection = Connexion
                cn.Open()
                Using cmd As New SqlCommand("dbo.UpdateJournalisation", cn)
                    cmd.CommandType = CommandType.StoredProcedure
                    ' The record is addressed by the journ_ID on the row. The other columns follow
                    ' the same null rules as Insert, so keep the two mappings in step.
                    cmd.Parameters.Add("@journ_ID", SqlDbType.Int).Value = updatedElement.journ_ID
                    cmd.Parameters.Add("@sous_dossier_ID", SqlDbType.Int).Value = updatedElement.Sous_dossier_ID
                    cmd.Parameters.Add("@journ_date_evenement", SqlDbType.DateTime).Value = If(Not updatedElement.Isjourn_date_evenementNull, updatedElement.journ_date_evenement, DBNull.Value)
                    cmd.Parameters.Add("@journ_descrip_evenement", SqlDbType.VarChar).Value = updatedElement.journ_descrip_evenement
                    cmd.Parameters.Add("@journ_anc_valeur", SqlDbType.VarChar, 50).Value = If(updatedElement.Isjourn_anc_valeurNull, DBNull.Value, updatedElement.journ_anc_valeur)
                    cmd.Parameters.Add("@journ_nouv_valeur", SqlDbType.VarChar, 50).Value = If(updatedElement.Isjourn_nouv_valeurNull, DBNull.Value, updatedElement.journ_nouv_valeur)
                    cmd.Parameters.Add("@journ_commentaire", SqlDbType.VarChar).Value = If(updatedElement.Isjourn_commentaireNull, DBNull.Value, updatedElement.journ_commentaire)
                    cmd.ExecuteNonQuery()
                End Using
                cn.Close()
            End Using
        End Sub

        Public Overrides Sub Delete(elementKey As Integer)
            Using cn As SqlConnection = Connexion
                cn.Open()
                Using cmd As New SqlCommand("dbo.DeleteJournalisation", cn)
                    cmd.CommandType = CommandType.StoredProcedure
                    ' Only the id is sent.
                    cmd.Parameters.Add("@journ_ID", SqlDbType.Int).Value = elementKey
                    cmd.ExecuteNonQuery()
                End Using
                cn.Close()
            End Using
        End Sub

    End Class

End Namespace
