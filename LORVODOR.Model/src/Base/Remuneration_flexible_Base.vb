' Flexible remuneration records are handled here, each under a Groupe_avantage_id and a
' Sous_type_avntg_id, with an optional description, a period count, a period-type text, a
' data-type code and a number, identified by a Remun_flex_id generated at insert. Insert writes
' the returned id back into the row so Update and Delete can target it at once. Fill filters on
' seven criteria, none of them remun_flex_num, then sorts the view by id. Each call opens and
' disposes its own connection.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports LORVODOR.Data.Critere
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.Generic
Imports LORVODOR.Data

Namespace Base

Public MustInherit Class Remuneration_flexible_Base
Inherits ServiceBase(Of Remuneration_flexibleDataSet,Remuneration_flexibleDataSet.remuneration_flexibleDataTable,Remuneration_flexibleDataSet.remuneration_flexibleRow, Remuneration_flexibleCritere, Int32, LORVODOR.BD.Entreprise)

		Public Sub New(ByVal dossierID As Integer)
			MyBase.New(dossierID)
		End Sub

		Public Overrides Sub Insert(ByVal newElement As Data.Entites.Remuneration_flexibleDataSet.remuneration_flexibleRow)
			
            Using cnn = Connexion
				cnn.Open()
				Using cmd = New SqlCommand("dbo.Addremuneration_flexible", cnn)
					cmd.CommandType = CommandType.StoredProcedure
            
					cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value		= newElement.Groupe_avantage_id
					cmd.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value		= newElement.Sous_type_avntg_id
					' Remun_desc is the only column here read behind an Is...Null check; reading
					' the typed property of a null column would throw StrongTypingException, so a
					' missing description goes out as SQL NULL.
					cmd.Parameters.Add("@remun_desc", SqlDbType.VarChar, 100).Value		= If(newElement.IsRemun_descNull(), DBNull.Value, CType(newElement.Remun_desc, Object))
					cmd.Parameters.Add("@remun_nbr_period", SqlDbType.Int).Value		= newElement.remun_nbr_period
					' Size 50 makes SqlClient cut a longer period-type text to its first 50
					' characters before sending.
					cmd.Parameters.Add("@renum_type_period", SqlDbType.VarChar, 50).Value		= newElement.renum_type_period
					cmd.Parameters.Add("@remun_typeDonnees", SqlDbType.Int).Value		= newElement.remun_typeDonnees
					cmd.Parameters.Add("@remun_flex_num", SqlDbType.Int).Value		= newElement.remun_flex_num
					' If the procedure's first result cell is 42, the row's Remun_flex_id becomes
					' 42, and a later Update of this row or Delete(42) addresses it; no result row
					' gives 0, DBNull throws.
					newElement.Remun_flex_id = CType(cmd.ExecuteScalar, Int32)
				End Using
				cnn.Close()
			End Using
		End Sub


		Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.Remuneration_flexibleDataSet, ByVal criteria As Remuneration_flexibleCritere)
			Using cnn = Connexion
				cnn.Open()
				Using da = New SqlDataAdapter("dbo.Getremuneration_flexible", cnn)
					da.SelectCommand.CommandType = CommandType.StoredProcedure

					da.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value		= If(criteria.Groupe_avantage_id.HasValue, criteria.Groupe_avantage_id.Value, DBNull.Value)
					da.SelectCommand.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value		= If(criteria.Sous_type_avntg_id.HasValue, criteria.Sous_type_avntg_id.Value, DBNull.Value)
					da.SelectCommand.Parameters.Add("@remun_flex_id", SqlDbType.Int).Value		= If(criteria.Remun_flex_id.HasValue, criteria.Remun_flex_id.Value, DBNull.Value)
					' Both text criteria treat Nothing and an empty string alike, sending SQL
					' NULL.
					da.SelectCommand.Parameters.Add("@remun_desc", SqlDbType.VarChar, 100).Value		= If(String.IsNullOrEmpty(criteria.Remun_desc), DBNull.Value, CType(criteria.Remun_desc, Object))
					da.SelectCommand.Parameters.Add("@remun_nbr_period", SqlDbType.Int).Value		= If(criteria.Remun_nbr_period.HasValue, criteria.Remun_nbr_period.Value, DBNull.Value)
					da.SelectCommand.Parameters.Add("@renum_type_period", SqlDbType.VarChar, 50).Value		= If(String.IsNullOrEmpty(criteria.Renum_type_period), DBNull.Value, CType(criteria.Renum_type_period, Object))
					' No parameter carries remun_flex_num, so Fill cannot select on that column.
					da.SelectCommand.Parameters.Add("@remun_typeDonnees", SqlDbType.Int).Value		= If(criteria.Remun_typeDonnees.HasValue, criteria.Remun_typeDonnees.Value, DBNull.Value)
					da.Fill(sourceDataset.remuneration_flexible)

				End Using
				cnn.Close()
			End Using

			' Only the DefaultView is ordered by Remun_flex_id; the table keeps the order the
			' procedure returned.
			sourceDataset.remuneration_flexible.DefaultView.Sort = "Remun_flex_id ASC"
		End Sub

		Public Overrides Sub Update(ByVal updatedElement As Data.Entites.Remuneration_flexibleDataSet.remuneration_flexibleRow)
			Using cnn = Connexion
				cnn.Open()
				Using cmd = New SqlCommand("dbo.Updateremuneration_flexible", cnn)
					cmd.CommandType = CommandType.StoredProcedure
					
					cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value		= updatedElement.Groupe_avantage_id
					cmd.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value		= updatedElement.Sous_type_avntg_id
					' The id must be the one Insert stored or Fill loaded; every other column is
					' sent as well, so the whole row is written.
					cmd.Parameters.Add("@remun_flex_id", SqlDbType.Int).Value		= updatedElement.Remun_flex_id
					' Same null handling as Insert, so clearing the description in the row stores
					' NULL.
					cmd.Parameters.Add("@remun_desc", SqlDbType.VarChar, 100).Value		= If(updatedElement.IsRemun_descNull(), DBNull.Value, CType(updatedElement.Remun_desc, Object))
					cmd.Parameters.Add("@remun_nbr_period", SqlDbType.Int).Value		= updatedElement.remun_nbr_period
					cmd.Parameters.Add("@renum_type_period", SqlDbType.VarChar, 50).Value		= updatedElement.renum_type_period
					cmd.Parameters.Add("@remun_typeDonnees", SqlDbType.Int).Value		= updatedElement.remun_typeDonnees
					cmd.Parameters.Add("@remun_flex_num", SqlDbType.Int).Value		= updatedElement.remun_flex_num
					cmd.ExecuteNonQuery()
				End Using
				cnn.Close()
			End Using
		End Sub

		Public Overrides Sub Delete(ByVal elementKey As Int32)
			Using cnn = Connexion
				cnn.Open()
				Using cmd = New SqlCommand("dbo.Deleteremuneration_flexible", cnn)
					cmd.CommandType = CommandType.StoredProcedure
					
					' Deletion takes the generated id alone; group and sub-type ids are not sent.
					cmd.Parameters.Add("@remun_flex_id", SqlDbType.Int).Value		= elementKey
					cmd.ExecuteNonQuery()
				End Using
				cnn.Close()
			End Using
		End Sub
End Class
End Namespace
