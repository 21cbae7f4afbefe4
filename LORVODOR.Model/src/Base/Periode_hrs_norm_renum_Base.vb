' Normal-hours period records are stored here, each with a description, hours per day, days per
' week and weeks per year, grouped under a Groupe_avantage_id and keyed by a generated
' Hrs_norm_id. Insert sends everything but the id and writes the id returned by the procedure back
' into the row, so the same row can be updated or deleted right after. Fill filters on any mix of
' six criteria, Update sends the whole row including the id, and Delete needs only the id. Each
' call opens and disposes its own connection.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports LORVODOR.Data.Critere
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.Generic
Imports LORVODOR.Data

Namespace Base

Public MustInherit Class Periode_hrs_norm_renum_Base
Inherits ServiceBase(Of Periode_hrs_norm_renumDataSet,Periode_hrs_norm_renumDataSet.periode_hrs_norm_renumDataTable,Periode_hrs_norm_renumDataSet.periode_hrs_norm_renumRow, periode_hrs_norm_renumCritere, Int32, LORVODOR.BD.Entreprise)

		Public Sub New(ByVal dossierID As Integer)
			MyBase.New(dossierID)
		End Sub

		Public Overrides Sub Insert(ByVal newElement As Data.Entites.Periode_hrs_norm_renumDataSet.periode_hrs_norm_renumRow)
			
            Using cnn = Connexion
				cnn.Open()
				Using cmd = New SqlCommand("dbo.Addperiode_hrs_norm_renum", cnn)
					cmd.CommandType = CommandType.StoredProcedure
            
					cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value		= newElement.Groupe_avantage_id
					' Size 100 makes SqlClient truncate a longer description to its first 100
					' characters before sending.
					cmd.Parameters.Add("@hrs_norm_desc", SqlDbType.VarChar, 100).Value		= newElement.Hrs_norm_desc
					cmd.Parameters.Add("@nombr_hrs_jour", SqlDbType.Decimal).Value		= newElement.nombr_hrs_jour
					cmd.Parameters.Add("@nombr_jrs_semaine", SqlDbType.Decimal).Value		= newElement.nombr_jrs_semaine
					cmd.Parameters.Add("@nombr_sem_an", SqlDbType.Decimal).Value		= newElement.nombr_sem_an
					' ExecuteScalar returns the first column of the first row the procedure
					' yields; CType turns it into Int32, giving 0 when no row comes back and
					' throwing when the value is DBNull.
					newElement.Hrs_norm_id = CType(cmd.ExecuteScalar, Int32)
				End Using
				cnn.Close()
			End Using
		End Sub


		Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.Periode_hrs_norm_renumDataSet, ByVal criteria As periode_hrs_norm_renumCritere)
			Using cnn = Connexion
				cnn.Open()
				Using da = New SqlDataAdapter("dbo.Getperiode_hrs_norm_renum", cnn)
					da.SelectCommand.CommandType = CommandType.StoredProcedure

					da.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value		= If(criteria.Groupe_avantage_id.HasValue, criteria.Groupe_avantage_id.Value, DBNull.Value)
					' Unlike Insert, Fill can select by the generated id; leaving it unset sends
					' SQL NULL.
					da.SelectCommand.Parameters.Add("@hrs_norm_id", SqlDbType.Int).Value		= If(criteria.Hrs_norm_id.HasValue, criteria.Hrs_norm_id.Value, DBNull.Value)
					' For text, both Nothing and an empty string become SQL NULL, so an empty
					' description cannot be sent as a criterion value.
					da.SelectCommand.Parameters.Add("@hrs_norm_desc", SqlDbType.VarChar, 100).Value		= If(String.IsNullOrEmpty(criteria.Hrs_norm_desc), DBNull.Value, CType(criteria.Hrs_norm_desc, Object))
					da.SelectCommand.Parameters.Add("@nombr_hrs_jour", SqlDbType.Decimal).Value		= If(criteria.Nombr_hrs_jour.HasValue, criteria.Nombr_hrs_jour.Value, DBNull.Value)
					da.SelectCommand.Parameters.Add("@nombr_jrs_semaine", SqlDbType.Decimal).Value		= If(criteria.Nombr_jrs_semaine.HasValue, criteria.Nombr_jrs_semaine.Value, DBNull.Value)
					da.SelectCommand.Parameters.Add("@nombr_sem_an", SqlDbType.Decimal).Value		= If(criteria.Nombr_sem_an.HasValue, criteria.Nombr_sem_an.Value, DBNull.Value)
					da.Fill(sourceDataset.periode_hrs_norm_renum)

				End Using
				cnn.Close()
			End Using

			' The view orders by Hrs_norm_id: rows fetched with ids 7, 3, 5 read as 3, 5, 7
			' through DefaultView while the table keeps 7, 3, 5.
			sourceDataset.periode_hrs_norm_renum.DefaultView.Sort = "Hrs_norm_id ASC"
		End Sub

		Public Overrides Sub Update(ByVal updatedElement As Data.Entites.Periode_hrs_norm_renumDataSet.periode_hrs_norm_renumRow)
			Using cnn = Connexion
				cnn.Open()
				Using cmd = New SqlCommand("dbo.Updateperiode_hrs_norm_renum", cnn)
					cmd.CommandType = CommandType.StoredProcedure
					
					cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value		= updatedElement.Groupe_avantage_id
					' The id sent here has to be the one Insert stored or Fill loaded, since the
					' row carries no other key.
					cmd.Parameters.Add("@hrs_norm_id", SqlDbType.Int).Value		= updatedElement.Hrs_norm_id
					cmd.Parameters.Add("@hrs_norm_desc", SqlDbType.VarChar, 100).Value		= updatedElement.Hrs_norm_desc
					cmd.Parameters.Add("@nombr_hrs_jour", SqlDbType.Decimal).Value		= updatedElement.nombr_hrs_jour
					cmd.Parameters.Add("@nombr_jrs_semaine", SqlDbType.Decimal).Value		= updatedElement.nombr_jrs_semaine
					cmd.Parameters.Add("@nombr_sem_an", SqlDbType.Decimal).Value		= updatedElement.nombr_sem_an
					cmd.ExecuteNonQuery()
				End Using
				cnn.Close()
			End Using
		End Sub

		Public Overrides Sub Delete(ByVal elementKey As Int32)
			Using cnn = Connexion
				cnn.Open()
				Using cmd = New SqlCommand("dbo.Deleteperiode_hrs_norm_renum", cnn)
					cmd.CommandType = CommandType.StoredProcedure
					
					' Deletion goes by Hrs_norm_id alone; Groupe_avantage_id plays no part.
					cmd.Parameters.Add("@hrs_norm_id", SqlDbType.Int).Value		= elementKey
					cmd.ExecuteNonQuery()
				End Using
				cnn.Close()
			End Using
		End Sub
End Class
End Namespace
