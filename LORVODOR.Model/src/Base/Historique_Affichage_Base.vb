' Persists display-history records through four stored procedures, keyed by a single integer
' histo_ID. Insert runs the add procedure and writes the id it returns back into the row, and
' Update and Delete later use that id to address the same record. Fill builds an optional filter
' from the criteria object and loads the matches into the Historique_Affichage table. Each call
' opens and disposes its own connection from Connexion.
Option Strict Off
Imports LORVODOR.Data.Entites.Historique_AffichageDataSet
Imports System.Data.SqlClient
Imports System.Data
Imports LORVODOR.BD

Namespace Base

    ''' <summary>
    ''' The key type argument is a plain Integer, the histo_ID value that Delete receives.
    ''' </summary>
    Public MustInherit Class Historique_Affichage_Base
        Inherits ServiceBase(Of Data.Entites.Historique_AffichageDataSet, Historique_AffichageDataTable, Historique_AffichageRow, Data.Entites.Historique_AffichageCritere, Integer, Entreprise)

        Public Sub New(dossierID As Integer)
            MyBase.New(dossierID)
        End Sub

        Public Overrides Sub Insert(newElement As Historique_AffichageRow)
            Using cn As SqlConnection = Connexion
                cn.Open()
                Using cmd As New SqlCommand("dbo.AddHistorique_Affichage", cn)
                    cmd.CommandType = CommandType.StoredProcedure
                    ' sous_dossier_ID, the production date and the PDF name are read without a
                    ' null check, so the row must have all three set.
                    cmd.Parameters.Add("@sous_dossier_ID", SqlDbType.Int).Value = newElement.sous_dossier_ID
                    cmd.Parameters.Add("@histo_date_prod_rap_affich", SqlDbType.DateTime).Value = newElement.histo_date_prod_rap_affich
                    ' With a size of 100 set, SqlParameter truncates a longer string to its first
                    ' 100 characters instead of failing. rapportID is cut at 50 in the same way.
                    cmd.Parameters.Add("@histo_nom_pdf_rap_affich", SqlDbType.VarChar, 100).Value = newElement.histo_nom_pdf_rap_affich
                    cmd.Parameters.Add("@rapportID", SqlDbType.VarChar, 50).Value = If(newElement.IsrapportIDNull, DBNull.Value, newElement.rapportID)
                    ' ExecuteScalar returns the first column of the first row. DirectCast needs it
                    ' to be a boxed Integer and throws for any other type, such as Decimal.
                    ' Storing it in histo_ID lets Update and Delete address the new record right
                    ' away.
                    newElement.histo_ID = DirectCast(cmd.ExecuteScalar(), Integer)
                End Using
                cn.Close()
            End Using
        End Sub

        Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.Historique_AffichageDataSet, criteria As Data.Entites.Historique_AffichageCritere)
            Using cn As SqlConnection = Connexion
                cn.Open()
                Using da As New SqlDataAdapter("dbo.GetHistorique_Affichage", cn)
                    da.SelectCommand.CommandType = CommandType.StoredProcedure
                    ' A criterion with no value becomes NULL. For example, criteria with only
                    ' Sous_dossier_ID = 12 send 12 and four NULLs.
                    da.SelectCommand.Parameters.Add("@histo_ID", SqlDbType.Int).Value = If(criteria.Histo_ID.HasValue, criteria.Histo_ID.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@sous_dossier_ID", SqlDbType.Int).Value = If(criteria.Sous_dossier_ID.HasValue, criteria.Sous_dossier_ID.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@histo_date_prod_rap_affich", SqlDbType.DateTime).Value = If(criteria.Histo_date_prod_rap_affich.HasValue, criteria.Histo_date_prod_rap_affich.Value, DBNull.Value)
                    ' An empty string is sent as NULL, the same as Nothing.
                    da.SelectCommand.Parameters.Add("@histo_nom_pdf_rap_affich", SqlDbType.VarChar, 100).Value = If(String.IsNullOrEmpty(criteria.Histo_nom_pdf_rap_affich), DBNull.Value, criteria.Histo_nom_pdf_rap_affich)
                    da.SelectCommand.Parameters.Add("@rapportID", SqlDbType.VarChar, 50).Value = If(String.IsNullOrEmpty(criteria.RapportID), DBNull.Value, criteria.RapportID)
                    ' Rows are added to the existing table and are not replaced, so reuse a
                    ' dataset only when accumulating results is intended.
                    da.Fill(sourceDataset.Historique_Affichage)
                End Using
                cn.Close()
            End Using
            sourceDataset.Historique_Affichage.DefaultView.Sort = "histo_ID ASC"
        End Sub

        Public Overrides Sub Update(updatedElement As Historique_AffichageRow)
            Using cn As SqlConnection = Connexion
                cn.Open()
                Using cmd As New SqlCommand("dbo.UpdateHistorique_Affichage", cn)
                    cmd.CommandType = CommandType.StoredProcedure
                    ' histo_ID is taken from the row, so the row must have come through Insert or
                    ' Fill first.
                    cmd.Parameters.Add("@histo_ID", SqlDbType.Int).Value = updatedElement.histo_ID
                    cmd.Parameters.Add("@sous_dossier_ID", SqlDbType.Int).Value = updatedElement.sous_dossier_ID
                    cmd.Parameters.Add("@histo_date_prod_rap_affich", SqlDbType.DateTime).Value = updatedElement.histo_date_prod_rap_affich
                    cmd.Parameters.Add("@histo_nom_pdf_rap_affich", SqlDbType.VarChar, 100).Value = updatedElement.histo_nom_pdf_rap_affich
                    cmd.Parameters.Add("@rapportID", SqlDbType.VarChar, 50).Value = If(updatedElement.IsrapportIDNull, DBNull.Value, updatedElement.rapportID)
                    cmd.ExecuteNonQuery()
                End Using
                cn.Close()
            End Using
        End Sub

        Public Overrides Sub Delete(elementKey As Integer)
            Using cn As SqlConnection = Connexion
                cn.Open()
                Using cmd As New SqlCommand("dbo.DeleteHistorique_Affichage", cn)
                    cmd.CommandType = CommandType.StoredProcedure
                    ' Only the id is sent, and the other columns play no part in the delete.
                    cmd.Parameters.Add("@histo_ID", SqlDbType.Int).Value = elementKey
                    cmd.ExecuteNonQuery()
                End Using
                cn.Close()
            End Using
        End Sub

    End Class

End Namespace
