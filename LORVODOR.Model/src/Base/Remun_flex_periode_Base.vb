' Amounts for numbered periods of a flexible remuneration are stored here, each row tied to a
' Remun_flex_id and identified by its own Remun_flex_periode_int. Insert sends the link id, period
' number and amount, then writes the id returned by the procedure into the row; Update sends all
' four values and Delete only the row id. Fill loads rows matching the supplied criteria and sorts
' the view by row id. Each call opens and disposes its own connection.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports LORVODOR.Data.Critere
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.Generic
Imports LORVODOR.Data

Namespace Base

Public MustInherit Class Remun_flex_periode_Base
Inherits ServiceBase(Of Remun_flex_periodeDataSet,Remun_flex_periodeDataSet.Remun_flex_periodeDataTable,Remun_flex_periodeDataSet.Remun_flex_periodeRow, Remun_flex_periodeCritere, Int32, LORVODOR.BD.Entreprise)

		Public Sub New(ByVal dossierID As Integer)
			MyBase.New(dossierID)
		End Sub

		Public Overrides Sub Insert(ByVal newElement As Data.Entites.Remun_flex_periodeDataSet.Remun_flex_periodeRow)
			
            Using cnn = Connexion
				cnn.Open()
				Using cmd = New SqlCommand("dbo.AddRemun_flex_periode", cnn)
					cmd.CommandType = CommandType.StoredProcedure
            
					' None of the three values has a null check, so each must be present in the
					' row before Insert.
					cmd.Parameters.Add("@remun_flex_id", SqlDbType.Int).Value		= newElement.Remun_flex_id
					cmd.Parameters.Add("@remun_num_period", SqlDbType.Int).Value		= newElement.remun_num_period
					cmd.Parameters.Add("@remun_mnt_period", SqlDbType.Decimal).Value		= newElement.remun_mnt_period
					' The first column of the procedure's first result row becomes the row id; no
					' result row yields 0, and DBNull throws on the cast.
					newElement.Remun_flex_periode_int = CType(cmd.ExecuteScalar, Int32)
				End Using
				cnn.Close()
			End Using
		End Sub


		Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.Remun_flex_periodeDataSet, ByVal criteria As Remun_flex_periodeCritere)
			Using cnn = Connexion
				cnn.Open()
				Using da = New SqlDataAdapter("dbo.GetRemun_flex_periode", cnn)
					da.SelectCommand.CommandType = CommandType.StoredProcedure

					da.SelectCommand.Parameters.Add("@remun_flex_id", SqlDbType.Int).Value		= If(criteria.Remun_flex_id.HasValue, criteria.Remun_flex_id.Value, DBNull.Value)
					da.SelectCommand.Parameters.Add("@remun_flex_periode_int", SqlDbType.Int).Value		= If(criteria.Remun_flex_periode_int.HasValue, criteria.Remun_flex_periode_int.Value, DBNull.Value)
					da.SelectCommand.Parameters.Add("@remun_num_period", SqlDbType.Int).Value		= If(criteria.Remun_num_period.HasValue, criteria.Remun_num_period.Value, DBNull.Value)
					' The amount criterion is one exact decimal value; unset, it goes out as SQL
					' NULL.
					da.SelectCommand.Parameters.Add("@remun_mnt_period", SqlDbType.Decimal).Value		= If(criteria.Remun_mnt_period.HasValue, criteria.Remun_mnt_period.Value, DBNull.Value)
					da.Fill(sourceDataset.Remun_flex_periode)

				End Using
				cnn.Close()
			End Using

			' The view orders by row id, not by period number, so periods 3 and 1 show in id order
			' whatever their numbers.
			sourceDataset.Remun_flex_periode.DefaultView.Sort = "Remun_flex_periode_int ASC"
		End Sub

		Public Overrides Sub Update(ByVal updatedElement As Data.Entites.Remun_flex_periodeDataSet.Remun_flex_periodeRow)
			Using cnn = Connexion
				cnn.Open()
				Using cmd = New SqlCommand("dbo.UpdateRemun_flex_periode", cnn)
					cmd.CommandType = CommandType.StoredProcedure
					
					cmd.Parameters.Add("@remun_flex_id", SqlDbType.Int).Value		= updatedElement.Remun_flex_id
					' The row id is sent with the other values; it is the one Insert stored or
					' Fill loaded.
					cmd.Parameters.Add("@remun_flex_periode_int", SqlDbType.Int).Value		= updatedElement.Remun_flex_periode_int
					cmd.Parameters.Add("@remun_num_period", SqlDbType.Int).Value		= updatedElement.remun_num_period
					cmd.Parameters.Add("@remun_mnt_period", SqlDbType.Decimal).Value		= updatedElement.remun_mnt_period
					cmd.ExecuteNonQuery()
				End Using
				cnn.Close()
			End Using
		End Sub

		Public Overrides Sub Delete(ByVal elementKey As Int32)
			Using cnn = Connexion
				cnn.Open()
				Using cmd = New SqlCommand("dbo.DeleteRemun_flex_periode", cnn)
					cmd.CommandType = CommandType.StoredProcedure
					
					' Only the row id is sent; other periods under the same Remun_flex_id are not
					' named in this call.
					cmd.Parameters.Add("@remun_flex_periode_int", SqlDbType.Int).Value		= elementKey
					cmd.ExecuteNonQuery()
				End Using
				cnn.Close()
			End Using
		End Sub
End Class
End Namespace
