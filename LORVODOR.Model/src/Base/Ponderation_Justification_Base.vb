' Ponderation_Justification rows pair a criterion id with a sub-dossier id and carry an optional
' text and an optional integer weighting. The key type is the nested Ponderation_JustificationKey,
' which holds both ids, because Delete needs the two together to name one row. Insert and Update
' send the same four values, turning a null text or weighting into SQL NULL through the typed
' row's Is...Null checks, while Fill loads rows matching any supplied criteria. Each call opens
' and disposes its own connection.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports LORVODOR.Data.Critere
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.Generic
Imports LORVODOR.Data

Namespace Base

Public MustInherit Class Ponderation_Justification_Base
Inherits ServiceBase(Of Ponderation_JustificationDataSet,Ponderation_JustificationDataSet.Ponderation_JustificationDataTable,Ponderation_JustificationDataSet.Ponderation_JustificationRow, Ponderation_JustificationCritere, Ponderation_Justification_Base.Ponderation_JustificationKey, LORVODOR.BD.Entreprise)

		Public Sub New(ByVal dossierID As Integer)
			MyBase.New(dossierID)
		End Sub

		Public Overrides Sub Insert(ByVal newElement As Data.Entites.Ponderation_JustificationDataSet.Ponderation_JustificationRow)
			
            Using cnn = Connexion
				cnn.Open()
				Using cmd = New SqlCommand("dbo.AddPonderation_Justification", cnn)
					cmd.CommandType = CommandType.StoredProcedure
            
					' The two ids are read without checks and make up the row's key, so both must
					' be set before Insert.
					cmd.Parameters.Add("@criter_just_ID", SqlDbType.Int).Value		= newElement.criter_just_ID
					cmd.Parameters.Add("@sous_dossier_ID", SqlDbType.Int).Value		= newElement.sous_dossier_ID
					' The Is...Null check has to come first, since reading the typed property of a
					' null column throws StrongTypingException; CType to Object gives both
					' branches of If one type. VarChar without a size lets SqlClient size the
					' parameter from the value.
					cmd.Parameters.Add("@ponderation_just_texte", SqlDbType.VarChar).Value		= If(newElement.Isponderation_just_texteNull(), DBNull.Value, CType(newElement.ponderation_just_texte, Object))
					cmd.Parameters.Add("@ponderation_valeur", SqlDbType.Int).Value		= If(newElement.Isponderation_valeurNull(), DBNull.Value, CType(newElement.ponderation_valeur, Object))
					cmd.ExecuteNonQuery()
				End Using
				cnn.Close()
			End Using
		End Sub


		Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.Ponderation_JustificationDataSet, ByVal criteria As Ponderation_JustificationCritere)
			Using cnn = Connexion
				cnn.Open()
				Using da = New SqlDataAdapter("dbo.GetPonderation_Justification", cnn)
					da.SelectCommand.CommandType = CommandType.StoredProcedure

					da.SelectCommand.Parameters.Add("@criter_just_ID", SqlDbType.Int).Value		= If(criteria.Criter_just_ID.HasValue, criteria.Criter_just_ID.Value, DBNull.Value)
					da.SelectCommand.Parameters.Add("@sous_dossier_ID", SqlDbType.Int).Value		= If(criteria.Sous_dossier_ID.HasValue, criteria.Sous_dossier_ID.Value, DBNull.Value)
					' Nothing and an empty string both become SQL NULL, so an empty text cannot
					' serve as a criterion value.
					da.SelectCommand.Parameters.Add("@ponderation_just_texte", SqlDbType.VarChar).Value		= If(String.IsNullOrEmpty(criteria.Ponderation_just_texte), DBNull.Value, CType(criteria.Ponderation_just_texte, Object))
					da.SelectCommand.Parameters.Add("@ponderation_valeur", SqlDbType.Int).Value		= If(criteria.Ponderation_valeur.HasValue, criteria.Ponderation_valeur.Value, DBNull.Value)
					da.Fill(sourceDataset.Ponderation_Justification)

				End Using
				cnn.Close()
			End Using

			' Only criter_just_ID orders the view, so for rows (4, 9) and (4, 2) sharing criterion
			' 4, this sort sets no order between the two sub-dossiers.
			sourceDataset.Ponderation_Justification.DefaultView.Sort = "criter_just_ID ASC"
		End Sub

		Public Overrides Sub Update(ByVal updatedElement As Data.Entites.Ponderation_JustificationDataSet.Ponderation_JustificationRow)
			Using cnn = Connexion
				cnn.Open()
				Using cmd = New SqlCommand("dbo.UpdatePonderation_Justification", cnn)
					cmd.CommandType = CommandType.StoredProcedure
					
					cmd.Parameters.Add("@criter_just_ID", SqlDbType.Int).Value		= updatedElement.criter_just_ID
					cmd.Parameters.Add("@sous_dossier_ID", SqlDbType.Int).Value		= updatedElement.sous_dossier_ID
					' The same null handling as Insert, so clearing the text or weighting in the
					' row stores NULL.
					cmd.Parameters.Add("@ponderation_just_texte", SqlDbType.VarChar).Value		= If(updatedElement.Isponderation_just_texteNull(), DBNull.Value, CType(updatedElement.ponderation_just_texte, Object))
					cmd.Parameters.Add("@ponderation_valeur", SqlDbType.Int).Value		= If(updatedElement.Isponderation_valeurNull(), DBNull.Value, CType(updatedElement.ponderation_valeur, Object))
					cmd.ExecuteNonQuery()
				End Using
				cnn.Close()
			End Using
		End Sub

		Public Overrides Sub Delete(ByVal elementKey As Ponderation_JustificationKey)
			Using cnn = Connexion
				cnn.Open()
				Using cmd = New SqlCommand("dbo.DeletePonderation_Justification", cnn)
					cmd.CommandType = CommandType.StoredProcedure
					
					' Both parts of the key are sent; a part never assigned goes out as 0, the
					' Int32 default.
					cmd.Parameters.Add("@criter_just_ID", SqlDbType.Int).Value		= elementKey.Criter_just_ID
					cmd.Parameters.Add("@sous_dossier_ID", SqlDbType.Int).Value		= elementKey.Sous_dossier_ID
					cmd.ExecuteNonQuery()
				End Using
				cnn.Close()
			End Using
		End Sub
		''' <summary>
		''' Holds the two ids that together identify one row and is what Delete receives; the
		''' properties only store values, with no validation.
		''' </summary>
		Public Class Ponderation_JustificationKey
    
			Private _Sous_dossier_ID As Int32	

			''' <summary>
			''' Corresponds to the field "Sous_dossier_ID" in the table "Ponderation_Justification". (primary key)
			''' </summary>
			Public Property Sous_dossier_ID() As Int32
				Get
					Return _Sous_dossier_ID
				End Get
				Set(value As Int32)
					_Sous_dossier_ID = value
				End Set
			End Property
    
			Private _Criter_just_ID As Int32	

			''' <summary>
			''' Corresponds to the field "Criter_just_ID" in the table "Ponderation_Justification". (primary key)
			''' </summary>
			Public Property Criter_just_ID() As Int32
				Get
					Return _Criter_just_ID
				End Get
				Set(value As Int32)
					_Criter_just_ID = value
				End Set
			End Property
		End Class

End Class
End Namespace
