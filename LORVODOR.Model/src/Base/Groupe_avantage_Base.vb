Namespace Base
''' <summary>
''' Data access for benefit groups, keyed by the integer Groupe_avantage_id. The sub-file is fixed
''' per instance rather than taken from each row.
''' </summary>
Public MustInherit Class Groupe_avantage_Base
    Inherits ServiceBase(Of LORVODOR.Data.Entites.Groupe_avantageDataSet, LORVODOR.Data.Entites.Groupe_avantageDataSet.Groupe_avantageDataTable, LORVODOR.Data.Entites.Groupe_avantageDataSet.Groupe_avantageRow, LORVODOR.Data.Entites.Groupe_avantageCritere, Integer, LORVODOR.BD.Entreprise)
    ''' <summary>
    ''' Set once in the constructor. Insert and Update always send this value and never one read
    ''' from the row.
    ''' </summary>
    Private _sousDossierID As Integer
    Public Sub New(dossierID As Integer, sousDossierID As Integer)
        MyBase.New(dossierID)
        _sousDossierID = sousDossierID
    End Sub

    Public Overrides Sub Insert(newElement As Data.Entites.Groupe_avantageDataSet.Groupe_avantageRow)
        'Ouverture de la connexion
        Using cn = Connexion
            'Ouverture de la connexion
            cn.Open()
            'Création de la commande
            Using cmd As New SqlClient.SqlCommand("dbo.AddGroupe_avantage", cn)
                'Type de commande
                cmd.CommandType = System.Data.CommandType.StoredProcedure
                With newElement
                    ' The number is optional and goes out as DBNull when null. The name is read
                    ' without a null test and must be set.
                    cmd.Parameters.Add("@num_group_avantage", SqlDbType.Int).Value = If(Not newElement.Isnum_group_avantageNull, newElement.num_group_avantage, DBNull.Value)
                    cmd.Parameters.Add("@nom_group_avantage", SqlDbType.VarChar, 75).Value = newElement.nom_group_avantage
                    cmd.Parameters.Add("@Sous_dossierID", SqlDbType.Int).Value = _sousDossierID
                    ' The first returned value becomes the row's id. DirectCast needs an Integer
                    ' result from the procedure.
                    newElement.Groupe_avantage_id = DirectCast(cmd.ExecuteScalar(), Integer)
                End With
            End Using
            'Fermeture de la connexion
            cn.Close()
        End Using
    End Sub

    Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.Groupe_avantageDataSet, criteria As Data.Entites.Groupe_avantageCritere)
        'Ouverture de la connexion
        Using cn = Connexion
            'Ouverture de la connexion
            cn.Open()
            'Création du DataAdapter
            Using da As New SqlClient.SqlDataAdapter("dbo.GetGroupe_avantage", cn)
                'Spécification du type de commande 
                da.SelectCommand.CommandType = System.Data.CommandType.StoredProcedure
                'Définition des Parameters pour la conmmande Select.
                da.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(criteria.Groupe_avantage_id.HasValue, criteria.Groupe_avantage_id.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@num_group_avantage", SqlDbType.Int).Value = If(criteria.Num_group_avantage.HasValue, criteria.Num_group_avantage.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@nom_group_avantage", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Nom_group_avantage), DBNull.Value, criteria.Nom_group_avantage)
                ' Fill takes the sub-file from the criteria, not from _sousDossierID. Leaving it
                ' unset sends NULL instead of this instance's sub-file.
                da.SelectCommand.Parameters.Add("@Sous_dossierID", SqlDbType.Int).Value = If(criteria.SousDossierID.HasValue, criteria.SousDossierID.Value, DBNull.Value)
                'Remplissage de L'élément DataSet.
                da.Fill(sourceDataset.Groupe_avantage)
            End Using
            'Fermeture de la connexion
            cn.Close()
        End Using
        'Tri standard
        sourceDataset.Groupe_avantage.DefaultView.Sort = "groupe_avantage_id ASC"
    End Sub

    Public Overrides Sub Update(updatedElement As Data.Entites.Groupe_avantageDataSet.Groupe_avantageRow)
        'Ouverture de la connexion
        Using cn = Connexion
            'Ouverture de la connexion
            cn.Open()
            'Création de la commande
            Using cmd As New SqlClient.SqlCommand("dbo.UpdateGroupe_avantage", cn)
                'Type de commande
                cmd.CommandType = System.Data.CommandType.StoredProcedure
                'Définition des Parameters pour la conmmande Update.
                With updatedElement
                    cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = .Groupe_avantage_id
                    cmd.Parameters.Add("@num_group_avantage", SqlDbType.Int).Value = If(Not .Isnum_group_avantageNull, .num_group_avantage, DBNull.Value)
                    cmd.Parameters.Add("@nom_group_avantage", SqlDbType.VarChar, 75).Value = .nom_group_avantage
                    ' Sending the instance's sub-file means Update writes this instance's value,
                    ' even if the row came from another sub-file.
                    cmd.Parameters.Add("@Sous_dossierID", SqlDbType.Int).Value = _sousDossierID
                    cmd.ExecuteNonQuery()
                End With
            End Using
            'Fermeture de la connexion
            cn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Deletion sends only the id. The instance's sub-file is not passed to the procedure.
    ''' </summary>
    Public Overrides Sub Delete(elementKey As Integer)
        'Ouverture de la connexion
        Using cn = Connexion
            'Ouverture de la connexion
            cn.Open()
            'Création de la commande
            Using cmd As New SqlClient.SqlCommand("dbo.DeleteGroupe_avantage", cn)
                'Type de commande
                cmd.CommandType = System.Data.CommandType.StoredProcedure
                'Définition des Parameters pour la conmmande Delete.
                cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = elementKey
                cmd.ExecuteNonQuery()
            End Using
            'Fermeture de la connexion
            cn.Close()
        End Using
    End Sub
End Class
End Namespace
