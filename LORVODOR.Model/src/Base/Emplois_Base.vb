' Moves rows of the Emplois typed table to and from SQL Server through four stored procedures:
' dbo.AddEmplois, dbo.GetEmplois, dbo.UpdateEmplois and dbo.DeleteEmplois. Each method takes a
' connection from Connexion, opens it, runs one command and closes it inside a Using block, so no
' connection or command outlives a call. Insert writes the key returned by the server into
' empl_id, and Update and Delete then find the record by that integer. The class is MustInherit,
' so it is used through a derived type built with a dossier ID.
Namespace Base
Public MustInherit Class Emplois_Base
    Inherits ServiceBase(Of LORVODOR.Data.Entites.EmploisDataSet, LORVODOR.Data.Entites.EmploisDataSet.EmploisDataTable, LORVODOR.Data.Entites.EmploisDataSet.EmploisRow, LORVODOR.Data.Entites.EmploisCritere, Integer, LORVODOR.BD.Entreprise)
    Public Sub New(dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    ''' <summary>
    ''' Nullable columns are tested with their IsXxxNull method before being read, because reading a
    ''' null column of a typed row directly throws. A null column is sent as DBNull.Value instead.
    ''' </summary>
    Public Overrides Sub Insert(newElement As Data.Entites.EmploisDataSet.EmploisRow)
        'Ouverture de la connexion
        Using cn = Connexion
            'Ouverture de la connexion
            cn.Open()
            'Création de la commande
            Using cmd As New SqlClient.SqlCommand("dbo.AddEmplois", cn)
                'Type de commande
                cmd.CommandType = System.Data.CommandType.StoredProcedure
                With newElement
                    ' Sous_dossierID, empl_titre, empl_sexe and empl_taux_horaire are read without
                    ' a null test, so they must be set on the row before the call.
                    cmd.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = newElement.Sous_dossierID
                    ' Example: a row whose categ_empl_ID was never set sends DBNull.Value, so the
                    ' procedure receives NULL, while a row holding 4 sends 4.
                    cmd.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = If(Not newElement.Iscateg_empl_IDNull, newElement.categ_empl_ID, DBNull.Value)
                    ' SqlClient cuts an input string that is longer than the declared size, so a
                    ' title over 75 characters reaches the procedure shortened instead of failing.
                    cmd.Parameters.Add("@empl_titre", SqlDbType.VarChar, 75).Value = newElement.empl_titre
                    cmd.Parameters.Add("@empl_titulaire", SqlDbType.VarChar, 50).Value = If(Not newElement.Isempl_titulaireNull, newElement.empl_titulaire, DBNull.Value)
                    cmd.Parameters.Add("@empl_sexe", SqlDbType.Char, 1).Value = .empl_sexe
                    cmd.Parameters.Add("@empl_taux_horaire", SqlDbType.Decimal).Value = .empl_taux_horaire
                    cmd.Parameters.Add("@empl_justification", SqlDbType.VarChar, 300).Value = If(Not newElement.Isempl_justificationNull, newElement.empl_justification, DBNull.Value)
                    cmd.Parameters.Add("@empl_Num", SqlDbType.Int).Value = If(Not newElement.Isempl_NumNull, newElement.empl_Num, DBNull.Value)
                    ' ExecuteScalar returns the first column of the first row the procedure
                    ' yields. DirectCast needs that value to be a boxed Int32, so any other
                    ' numeric type throws InvalidCastException, and no row at all gives Nothing,
                    ' which becomes 0.
                    newElement.empl_id = DirectCast(cmd.ExecuteScalar(), Integer)
                End With
            End Using
            'Fermeture de la connexion
            cn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Every criterion left unset is sent as NULL, so criteria with only Sous_dossierID = 7 pass 7
    ''' and eight NULLs. Rows are added to the dataset's Emplois table, and the sort is then set on
    ''' DefaultView only, so views list rows by ascending empl_Num while Rows keeps load order.
    ''' </summary>
    Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.EmploisDataSet, criteria As Data.Entites.EmploisCritere)
        'Ouverture de la connexion
        Using cn = Connexion
            'Ouverture de la connexion
            cn.Open()
            'Création du DataAdapter
            Using da As New SqlClient.SqlDataAdapter("dbo.GetEmplois", cn)
                'Spécification du type de commande 
                da.SelectCommand.CommandType = System.Data.CommandType.StoredProcedure
                'Définition des Parameters pour la conmmande Select.
                da.SelectCommand.Parameters.Add("@empl_id", SqlDbType.Int).Value = If(criteria.Empl_id.HasValue, criteria.Empl_id.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = If(criteria.Sous_dossierID.HasValue, criteria.Sous_dossierID.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = If(criteria.Categ_empl_ID.HasValue, criteria.Categ_empl_ID.Value, DBNull.Value)
                ' Nothing and an empty string both become NULL, so an empty title cannot be
                ' searched for as a value.
                da.SelectCommand.Parameters.Add("@empl_titre", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Empl_titre), DBNull.Value, criteria.Empl_titre)
                da.SelectCommand.Parameters.Add("@empl_titulaire", SqlDbType.VarChar, 50).Value = If(String.IsNullOrEmpty(criteria.Empl_titulaire), DBNull.Value, criteria.Empl_titulaire)
                da.SelectCommand.Parameters.Add("@empl_sexe", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Empl_sexe), DBNull.Value, criteria.Empl_sexe)
                da.SelectCommand.Parameters.Add("@empl_taux_horaire", SqlDbType.Decimal).Value = If(criteria.Empl_taux_horaire.HasValue, criteria.Empl_taux_horaire.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@empl_justification", SqlDbType.VarChar, 300).Value = If(String.IsNullOrEmpty(criteria.Empl_justification), DBNull.Value, criteria.Empl_justification)
                da.SelectCommand.Parameters.Add("@empl_Num", SqlDbType.Int).Value = If(criteria.Empl_Num.HasValue, criteria.Empl_Num.Value, DBNull.Value)
                'Remplissage de L'élément DataSet.
                da.Fill(sourceDataset.Emplois)
            End Using
            'Fermeture de la connexion
            cn.Close()
        End Using
        'Tri standard
        sourceDataset.Emplois.DefaultView.Sort = "empl_Num ASC"
    End Sub

    ''' <summary>
    ''' The record is found by empl_id, so the row must come from Fill or from a prior Insert. Every
    ''' other column is overwritten with the row's values, using the same null handling as Insert.
    ''' </summary>
    Public Overrides Sub Update(updatedElement As Data.Entites.EmploisDataSet.EmploisRow)
        'Ouverture de la connexion
        Using cn = Connexion
            'Ouverture de la connexion
            cn.Open()
            'Création de la commande
            Using cmd As New SqlClient.SqlCommand("dbo.UpdateEmplois", cn)
                'Type de commande
                cmd.CommandType = System.Data.CommandType.StoredProcedure
                'Définition des Parameters pour la conmmande Update.
                With updatedElement
                    cmd.Parameters.Add("@empl_id", SqlDbType.Int).Value = .empl_id
                    cmd.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = .Sous_dossierID
                    cmd.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = If(Not .Iscateg_empl_IDNull, .categ_empl_ID, DBNull.Value)
                    cmd.Parameters.Add("@empl_titre", SqlDbType.VarChar, 75).Value = .empl_titre
                    cmd.Parameters.Add("@empl_titulaire", SqlDbType.VarChar, 50).Value = If(Not .Isempl_titulaireNull, .empl_titulaire, DBNull.Value)
                    cmd.Parameters.Add("@empl_sexe", SqlDbType.Char, 1).Value = .empl_sexe
                    cmd.Parameters.Add("@empl_taux_horaire", SqlDbType.Decimal).Value = .empl_taux_horaire
                    cmd.Parameters.Add("@empl_justification", SqlDbType.VarChar, 300).Value = If(Not .Isempl_justificationNull, .empl_justification, DBNull.Value)
                    cmd.Parameters.Add("@empl_Num", SqlDbType.Int).Value = If(Not .Isempl_NumNull, .empl_Num, DBNull.Value)
                    ' The affected-row count is discarded, so an empl_id that matches no record
                    ' ends without any error.
                    cmd.ExecuteNonQuery()
                End With
            End Using
            'Fermeture de la connexion
            cn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Only the integer key is sent. Any local row for that record is left untouched and must be
    ''' removed by the caller.
    ''' </summary>
    Public Overrides Sub Delete(elementKey As Integer)
        'Ouverture de la connexion
        Using cn = Connexion
            'Ouverture de la connexion
            cn.Open()
            'Création de la commande
            Using cmd As New SqlClient.SqlCommand("dbo.DeleteEmplois", cn)
                'Type de commande
                cmd.CommandType = System.Data.CommandType.StoredProcedure
                'Définition des Parameters pour la conmmande Delete.
                cmd.Parameters.Add("@empl_id", SqlDbType.Int).Value = elementKey
                cmd.ExecuteNonQuery()
            End Using
            'Fermeture de la connexion
            cn.Close()
        End Using

    End Sub
End Class
End Namespace
