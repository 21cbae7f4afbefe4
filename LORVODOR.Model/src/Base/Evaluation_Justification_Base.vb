' Moves rows of the Evaluation_Justification typed table to and from SQL Server through four
' stored procedures, with the same open, run and close pattern in every call. Records are
' identified by the pair categ_emplo_ID and criter_just_ID, not by a generated number, so Insert
' uses ExecuteNonQuery and writes nothing back to the row. The nested Evaluation_JustificationKey
' carries that pair, and Delete takes it as the key type declared to ServiceBase.
Namespace Base
Public MustInherit Class Evaluation_Justification_Base
    Inherits ServiceBase(Of LORVODOR.Data.Entites.Evaluation_JustificationDataSet, LORVODOR.Data.Entites.Evaluation_JustificationDataSet.Evaluation_JustificationDataTable, LORVODOR.Data.Entites.Evaluation_JustificationDataSet.Evaluation_JustificationRow, LORVODOR.Data.Entites.Evaluation_JustificationCritere, Evaluation_Justification_Base.Evaluation_JustificationKey, LORVODOR.BD.Entreprise)
    Public Sub New(dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    ''' <summary>
    ''' Both ID columns are read without a null test and form the record's key, so the caller must
    ''' set them before inserting. The text and value columns may stay null and are sent as
    ''' DBNull.Value.
    ''' </summary>
    Public Overrides Sub Insert(newElement As Data.Entites.Evaluation_JustificationDataSet.Evaluation_JustificationRow)
        'Ouverture de la connexion
        Using cn = Connexion
            'Ouverture de la connexion
            cn.Open()
            'Création de la commande
            Using cmd As New SqlClient.SqlCommand("dbo.AddEvaluation_Justification", cn)
                'Type de commande
                cmd.CommandType = System.Data.CommandType.StoredProcedure
                With newElement
                    cmd.Parameters.Add("@categ_emplo_ID", SqlDbType.Int).Value = newElement.categ_emplo_ID
                    cmd.Parameters.Add("@criter_just_ID", SqlDbType.Int).Value = newElement.criter_just_ID
                    ' No size is given for this VarChar, so SqlClient takes the size from the
                    ' length of the string sent.
                    cmd.Parameters.Add("@evaluation_just_texte", SqlDbType.VarChar).Value = If(Not newElement.Isevaluation_just_texteNull, newElement.evaluation_just_texte, DBNull.Value)
                    cmd.Parameters.Add("@evaluation_just_valeur", SqlDbType.Int).Value = If(Not newElement.Isevaluation_just_valeurNull, newElement.evaluation_just_valeur, DBNull.Value)
                End With
                ' This runs after the With block closes. Nothing comes back from the procedure,
                ' because the key is already on the row.
                cmd.ExecuteNonQuery()
            End Using
            'Fermeture de la connexion
            cn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Unset criteria become NULL, as in the other Fill methods. The sort set after loading orders
    ''' the view by categ_emplo_ID, then by criter_just_ID. Both are ascending, because a column
    ''' given no direction defaults to ascending.
    ''' </summary>
    Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.Evaluation_JustificationDataSet, criteria As Data.Entites.Evaluation_JustificationCritere)
        'Ouverture de la connexion
        Using cn = Connexion
            'Ouverture de la connexion
            cn.Open()
            'Création du DataAdapter
            Using da As New SqlClient.SqlDataAdapter("dbo.GetEvaluation_Justification", cn)
                'Spécification du type de commande 
                da.SelectCommand.CommandType = System.Data.CommandType.StoredProcedure
                'Définition des Parameters pour la conmmande Select.
                da.SelectCommand.Parameters.Add("@categ_emplo_ID", SqlDbType.Int).Value = If(criteria.Categ_emplo_ID.HasValue, criteria.Categ_emplo_ID.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@criter_just_ID", SqlDbType.Int).Value = If(criteria.Criter_just_ID.HasValue, criteria.Criter_just_ID.Value, DBNull.Value)
                ' Example: a criterion text of "" is sent as NULL, the same as Nothing.
                da.SelectCommand.Parameters.Add("@evaluation_just_texte", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Evaluation_just_texte), DBNull.Value, criteria.Evaluation_just_texte)
                da.SelectCommand.Parameters.Add("@evaluation_just_valeur", SqlDbType.Int).Value = If(criteria.Evaluation_just_valeur.HasValue, criteria.Evaluation_just_valeur.Value, DBNull.Value)
                'Remplissage de L'élément DataSet.
                da.Fill(sourceDataset.Evaluation_Justification)
            End Using
            'Fermeture de la connexion
            cn.Close()
        End Using
        'Tri standard
        sourceDataset.Evaluation_Justification.DefaultView.Sort = "categ_emplo_ID, criter_just_ID ASC "
    End Sub

    ''' <summary>
    ''' The key pair is taken from the row's current values. If either ID on the row has been
    ''' changed, the update targets the record with the new pair, not the one the row was loaded
    ''' from.
    ''' </summary>
    Public Overrides Sub Update(updatedElement As Data.Entites.Evaluation_JustificationDataSet.Evaluation_JustificationRow)
        'Ouverture de la connexion
        Using cn = Connexion
            'Ouverture de la connexion
            cn.Open()
            'Création de la commande
            Using cmd As New SqlClient.SqlCommand("dbo.UpdateEvaluation_Justification", cn)
                'Type de commande
                cmd.CommandType = System.Data.CommandType.StoredProcedure
                'Définition des Parameters pour la conmmande Update.
                With updatedElement
                    cmd.Parameters.Add("@categ_emplo_ID", SqlDbType.Int).Value = .categ_emplo_ID
                    cmd.Parameters.Add("@criter_just_ID", SqlDbType.Int).Value = .criter_just_ID
                    cmd.Parameters.Add("@evaluation_just_texte", SqlDbType.VarChar).Value = If(Not .Isevaluation_just_texteNull, .evaluation_just_texte, DBNull.Value)
                    cmd.Parameters.Add("@evaluation_just_valeur", SqlDbType.Int).Value = If(Not .Isevaluation_just_valeurNull, .evaluation_just_valeur, DBNull.Value)
                    ' The affected-row count is ignored, so a pair that matches no record ends
                    ' without any error.
                    cmd.ExecuteNonQuery()
                End With
            End Using
            'Fermeture de la connexion
            cn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The key object must not be Nothing, because both of its properties are read to fill the
    ''' parameters.
    ''' </summary>
    Public Overrides Sub Delete(elementKey As Evaluation_Justification_Base.Evaluation_JustificationKey)
        'Ouverture de la connexion
        Using cn = Connexion
            'Ouverture de la connexion
            cn.Open()
            'Création de la commande
            Using cmd As New SqlClient.SqlCommand("dbo.DeleteEvaluation_Justification", cn)
                'Type de commande
                cmd.CommandType = System.Data.CommandType.StoredProcedure
                'Définition des Parameters pour la conmmande Delete.
                cmd.Parameters.Add("@categ_emplo_ID", SqlDbType.Int).Value = elementKey.Categ_emplo_ID
                cmd.Parameters.Add("@criter_just_ID", SqlDbType.Int).Value = elementKey.Criter_just_ID
                cmd.ExecuteNonQuery()
            End Using
            'Fermeture de la connexion
            cn.Close()
        End Using

    End Sub
    ''' <summary>
    ''' Holds the two integers of the composite key, and both are 0 until set. The class overrides
    ''' neither Equals nor GetHashCode, so two keys with the same values compare as different
    ''' objects.
    ''' </summary>
    Public Class Evaluation_JustificationKey
        Private _Categ_emplo_ID As Int32
        Public Property Categ_emplo_ID() As Int32
            Get
                Return _Categ_emplo_ID
            End Get
            Set(ByVal value As Int32)
                _Categ_emplo_ID = value
            End Set
        End Property
        Private _Criter_just_ID As Int32
        Public Property Criter_just_ID() As Int32
            Get
                Return _Criter_just_ID
            End Get
            Set(ByVal value As Int32)
                _Criter_just_ID = value
            End Set
        End Property
    End Class
End Class
End Namespace
