' Pause rows are read and written through four stored procedures, one per operation. Insert and
' Update send the four values of one typed row, Delete sends the group key, and Fill loads
' matching rows into the dataset's Pause table. Each method opens its own connection from
' Connexion and disposes it before returning, so no connection or transaction is shared between
' calls. The row key is the Groupe_avantage_id the caller supplies; Insert reads nothing back,
' unlike the sibling services that fetch a generated id.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports LORVODOR.Data.Critere
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.Generic
Imports LORVODOR.Data

Namespace Base

Public MustInherit Class Pause_Base
Inherits ServiceBase(Of PauseDataSet,PauseDataSet.PauseDataTable,PauseDataSet.PauseRow, PauseCritere, Int32, LORVODOR.BD.Entreprise)

		''' <summary>
		''' The dossier identifier goes straight to the base constructor; nothing in this class
		''' reads it.
		''' </summary>
		Public Sub New(ByVal dossierID As Integer)
			MyBase.New(dossierID)
		End Sub

		Public Overrides Sub Insert(ByVal newElement As Data.Entites.PauseDataSet.PauseRow)
			
            Using cnn = Connexion
				cnn.Open()
				Using cmd = New SqlCommand("dbo.AddPause", cnn)
					cmd.CommandType = CommandType.StoredProcedure
            
					' All four columns are read from the typed row without null checks, so the row
					' is expected to hold a value in each; the caller picks the key, since no id
					' comes back.
					cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value		= newElement.Groupe_avantage_id
					cmd.Parameters.Add("@pause_debut_quart", SqlDbType.Int).Value		= newElement.pause_debut_quart
					cmd.Parameters.Add("@pause_repas", SqlDbType.Int).Value		= newElement.pause_repas
					cmd.Parameters.Add("@pause_fin_quart", SqlDbType.Int).Value		= newElement.pause_fin_quart
					cmd.ExecuteNonQuery()
				End Using
				cnn.Close()
			End Using
		End Sub


		Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.PauseDataSet, ByVal criteria As PauseCritere)
			Using cnn = Connexion
				cnn.Open()
				Using da = New SqlDataAdapter("dbo.GetPause", cnn)
					da.SelectCommand.CommandType = CommandType.StoredProcedure

					' Each unset criterion is sent as SQL NULL rather than left out, so the
					' procedure always receives all four parameters.
					da.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value		= If(criteria.Groupe_avantage_id.HasValue, criteria.Groupe_avantage_id.Value, DBNull.Value)
					da.SelectCommand.Parameters.Add("@pause_debut_quart", SqlDbType.Int).Value		= If(criteria.Pause_debut_quart.HasValue, criteria.Pause_debut_quart.Value, DBNull.Value)
					da.SelectCommand.Parameters.Add("@pause_repas", SqlDbType.Int).Value		= If(criteria.Pause_repas.HasValue, criteria.Pause_repas.Value, DBNull.Value)
					da.SelectCommand.Parameters.Add("@pause_fin_quart", SqlDbType.Int).Value		= If(criteria.Pause_fin_quart.HasValue, criteria.Pause_fin_quart.Value, DBNull.Value)
					' Fill appends to the existing table, or refreshes rows whose primary key
					' matches, rather than clearing it first.
					da.Fill(sourceDataset.Pause)

				End Using
				cnn.Close()
			End Using

			' Only the DefaultView order changes; the table's own rows stay in the order the
			' procedure returned them.
			sourceDataset.Pause.DefaultView.Sort = "Groupe_avantage_id ASC"
		End Sub

		Public Overrides Sub Update(ByVal updatedElement As Data.Entites.PauseDataSet.PauseRow)
			Using cnn = Connexion
				cnn.Open()
				Using cmd = New SqlCommand("dbo.UpdatePause", cnn)
					cmd.CommandType = CommandType.StoredProcedure
					
					' Update sends the same four values as Insert, the group key among them.
					cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value		= updatedElement.Groupe_avantage_id
					cmd.Parameters.Add("@pause_debut_quart", SqlDbType.Int).Value		= updatedElement.pause_debut_quart
					cmd.Parameters.Add("@pause_repas", SqlDbType.Int).Value		= updatedElement.pause_repas
					cmd.Parameters.Add("@pause_fin_quart", SqlDbType.Int).Value		= updatedElement.pause_fin_quart
					cmd.ExecuteNonQuery()
				End Using
				cnn.Close()
			End Using
		End Sub

		Public Overrides Sub Delete(ByVal elementKey As Int32)
			Using cnn = Connexion
				cnn.Open()
				Using cmd = New SqlCommand("dbo.DeletePause", cnn)
					cmd.CommandType = CommandType.StoredProcedure
					
					' The key passed in is the Groupe_avantage_id, the same column Fill sorts the
					' view by.
					cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value		= elementKey
					cmd.ExecuteNonQuery()
				End Using
				cnn.Close()
			End Using
		End Sub
End Class
End Namespace
