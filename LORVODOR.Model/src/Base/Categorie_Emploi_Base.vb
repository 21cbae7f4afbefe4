' Adds, reads, updates and deletes job category rows by calling one SQL Server stored procedure
' for each operation, over the connection supplied by the inherited Connexion property. Insert and
' Update copy each column of a typed row into a command parameter, sending DBNull for nullable
' columns that are unset. Insert then writes the database-generated key back into the row, and
' Update and Delete both rely on that key. Fill builds parameters from a criteria object in the
' same way, treating Nothing and empty strings as absent, loads the result into the dataset's
' table and sorts its default view. Each method opens and disposes its connection inside its own
' Using block, so no open connection carries over between calls.
Imports System.Data.SqlClient
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.Categorie_EmploiDataSet

Namespace Base

    ''' <summary>
    ''' Binds the generic service base to the job category dataset, table, row and criteria types,
    ''' with Integer as the key type. That key type is why Delete takes an Integer matching
    ''' categ_empl_ID. The class is MustInherit, so only a derived concrete class can be created.
    ''' </summary>
    Public MustInherit Class Categorie_Emploi_Base
        Inherits ServiceBase(Of Categorie_EmploiDataSet, _
                               Categorie_EmploiDataSet.Categorie_EmploiDataTable, _
                               Categorie_EmploiDataSet.Categorie_EmploiRow, _
                               Categorie_EmploiCritere, _
                               Integer, _
                               BD.Entreprise)


        ''' <summary>
        ''' Passes dossierID unchanged to the base constructor; nothing in this class reads it
        ''' afterwards.
        ''' </summary>
        Public Sub New(ByVal dossierID As Integer)
            MyBase.New(dossierID)
        End Sub

        ' ------------------------------------------------------------------------  '
        '                         Ajoute un nouvelle Categorie_Emploi                  '
        ' ------------------------------------------------------------------------  '
        Public Overrides Sub Insert(ByVal newElement As Categorie_EmploiRow)
            ' The Using block disposes whatever Connexion returns when Insert ends, even if a
            ' parameter or the procedure throws, so Connexion must hand out a connection that may
            ' be disposed after each call.
            Using conn As SqlConnection = Me.Connexion
                conn.Open()

                Using Cmd As New SqlCommand("dbo.AddCategorie_Emploi", conn)
                    Cmd.CommandType = CommandType.StoredProcedure
                    ' Sous_dossierID, categ_nom and categ_taux_horaire are read without a null
                    ' test, unlike the columns below, so the row must have these three set before
                    ' Insert is called.
                    Cmd.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = newElement.Sous_dossierID

                    ' Each If(...Null, DBNull.Value, value) sends an unset column as a database
                    ' NULL rather than letting the typed getter run on an empty column; for
                    ' example a row whose categ_num was never assigned sends NULL for @categ_num.
                    Cmd.Parameters.Add("@categ_num", SqlDbType.Int).Value = If(newElement.Iscateg_numNull, DBNull.Value, newElement.categ_num)
                    ' With a declared size of 75, a longer categ_nom is cut to 75 characters when
                    ' sent rather than rejected here.
                    Cmd.Parameters.Add("@categ_nom", SqlDbType.VarChar, 75).Value = newElement.categ_nom
                    Cmd.Parameters.Add("@categ_taux_horaire", SqlDbType.Decimal).Value = newElement.categ_taux_horaire
                    Cmd.Parameters.Add("@categ_ecart_calc_dollar", SqlDbType.Decimal).Value = If(newElement.Iscateg_ecart_calc_dollarNull, DBNull.Value, newElement.categ_ecart_calc_dollar)
                    Cmd.Parameters.Add("@categ_ecart_calc_pourcen", SqlDbType.Decimal).Value = If(newElement.Iscateg_ecart_calc_pourcenNull, DBNull.Value, newElement.categ_ecart_calc_pourcen)
                    Cmd.Parameters.Add("@categ_nbr_versement", SqlDbType.Int).Value = If(newElement.Iscateg_nbr_versementNull, DBNull.Value, newElement.categ_nbr_versement)
                    Cmd.Parameters.Add("@categ_choix_mod_ind", SqlDbType.Int).Value = If(newElement.Iscateg_choix_mod_indNull, DBNull.Value, newElement.categ_choix_mod_ind)
                    Cmd.Parameters.Add("@categ_resp_semb", SqlDbType.Bit).Value = If(newElement.Iscateg_resp_sembNull, DBNull.Value, newElement.categ_resp_semb)
                    Cmd.Parameters.Add("@categ_taux_unique", SqlDbType.Bit).Value = If(newElement.Iscateg_taux_uniqueNull, DBNull.Value, newElement.categ_taux_unique)
                    Cmd.Parameters.Add("@categ_meme_echelle", SqlDbType.Bit).Value = If(newElement.Iscateg_meme_echelleNull, DBNull.Value, newElement.categ_meme_echelle)
                    Cmd.Parameters.Add("@categ_progression", SqlDbType.Bit).Value = If(newElement.Iscateg_progressionNull, DBNull.Value, newElement.categ_progression)
                    Cmd.Parameters.Add("@categ_flex_av_semb", SqlDbType.Bit).Value = If(newElement.Iscateg_flex_av_sembNull, DBNull.Value, newElement.categ_flex_av_semb)
                    ' No size is given for this VarChar, so SqlClient sizes the parameter from the
                    ' text actually passed.
                    Cmd.Parameters.Add("@categ_justification", SqlDbType.VarChar).Value = If(newElement.Iscateg_justificationNull, DBNull.Value, newElement.categ_justification)
                    Cmd.Parameters.Add("@categ_nbr_femme", SqlDbType.Int).Value = If(newElement.Iscateg_nbr_femmeNull, DBNull.Value, newElement.categ_nbr_femme)
                    Cmd.Parameters.Add("@categ_nbr_homme", SqlDbType.Int).Value = If(newElement.Iscateg_nbr_hommeNull, DBNull.Value, newElement.categ_nbr_homme)
                    ' Char with size 1 means only the first character of the one-letter code
                    ' columns (stereotype, historique, pourcen_effectif, decis_predomin) is sent.
                    Cmd.Parameters.Add("@categ_stereotype", SqlDbType.Char, 1).Value = If(newElement.Iscateg_stereotypeNull, DBNull.Value, newElement.categ_stereotype)
                    Cmd.Parameters.Add("@categ_historique", SqlDbType.Char, 1).Value = If(newElement.Iscateg_historiqueNull, DBNull.Value, newElement.categ_historique)
                    Cmd.Parameters.Add("@categ_pourcen_effectif", SqlDbType.Char, 1).Value = If(newElement.Iscateg_pourcen_effectifNull, DBNull.Value, newElement.categ_pourcen_effectif)
                    Cmd.Parameters.Add("@categ_decis_predomin", SqlDbType.Char, 1).Value = If(newElement.Iscateg_decis_predominNull, DBNull.Value, newElement.categ_decis_predomin)
                    ' The two justification texts are limited to 300 characters, the same limit
                    ' Fill and Update use for these parameters.
                    Cmd.Parameters.Add("@categ_just_decis_predomin", SqlDbType.VarChar, 300).Value = If(newElement.Iscateg_just_decis_predominNull, DBNull.Value, newElement.categ_just_decis_predomin)
                    Cmd.Parameters.Add("@categ_valeur_pontg", SqlDbType.Int).Value = If(newElement.Iscateg_valeur_pontgNull, DBNull.Value, newElement.categ_valeur_pontg)
                    ' groupe_avantage_id is the only parameter here without the categ_ prefix; it
                    ' still follows the same DBNull rule when unset.
                    Cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(newElement.Isgroupe_avantage_idNull, DBNull.Value, newElement.groupe_avantage_id)
                    Cmd.Parameters.Add("@categ_remun_flexible", SqlDbType.Decimal).Value = If(newElement.Iscateg_remun_flexibleNull, DBNull.Value, newElement.categ_remun_flexible)
                    Cmd.Parameters.Add("@categ_avantage_pecun", SqlDbType.Decimal).Value = If(newElement.Iscateg_avantage_pecunNull, DBNull.Value, newElement.categ_avantage_pecun)
                    Cmd.Parameters.Add("@categ_ecart_autorise", SqlDbType.Decimal).Value = If(newElement.Iscateg_ecart_autoriseNull, DBNull.Value, newElement.categ_ecart_autorise)
                    Cmd.Parameters.Add("@categ_just_ecart_autorise", SqlDbType.VarChar, 300).Value = If(newElement.Iscateg_just_ecart_autoriseNull, DBNull.Value, newElement.categ_just_ecart_autorise)
                    Cmd.Parameters.Add("@categ_ecart_calc_exercice", SqlDbType.Decimal).Value = If(newElement.Iscateg_ecart_calc_exerciceNull, DBNull.Value, newElement.categ_ecart_calc_exercice)
                    Cmd.Parameters.Add("@categ_nbr_versement_exercice", SqlDbType.Int).Value = If(newElement.Iscateg_nbr_versement_exerciceNull, DBNull.Value, newElement.categ_nbr_versement_exercice)
                    Cmd.Parameters.Add("@categ_ecart_saisi_exercice", SqlDbType.Decimal).Value = If(newElement.Iscateg_taux_compar_exerciceNull, DBNull.Value, newElement.categ_ecart_saisi_exercice)

                    ' The procedure's first column of its first row becomes the row's key, so the
                    ' procedure must return the new ID as an int; a boxed Decimal would make
                    ' DirectCast throw InvalidCastException. A NULL or an empty result is not
                    ' turned into an error: DirectCast of Nothing to Integer yields 0, and DBNull
                    ' would throw instead.
                    newElement.categ_empl_ID = DirectCast(Cmd.ExecuteScalar, Integer)
                End Using
                ' Closes the connection before the Using block disposes it; disposing an already
                ' closed connection does nothing more.
                conn.Close()
            End Using
        End Sub

        ' ------------------------------------------------------------------------  '
        '                       Recupere les Categorie_Emploi                          '
        ' ------------------------------------------------------------------------  '
        Public Overrides Sub Fill(ByRef sourceDataset As Categorie_EmploiDataSet, _
                         ByVal criteria As Categorie_EmploiCritere)

            ' Fill sends one parameter per searchable column, so a caller filters by setting only
            ' the criteria it needs and leaving the others Nothing or empty.
            Using conn As SqlConnection = Me.Connexion
                conn.Open()

                Using adapter As New SqlDataAdapter("dbo.GetCategorie_Emploi", conn)
                    adapter.SelectCommand.CommandType = CommandType.StoredProcedure
                    ' Nullable criteria that are Nothing go out as DBNull, and otherwise their
                    ' .Value goes out. How a NULL parameter narrows or widens the search is
                    ' decided inside the procedure.
                    adapter.SelectCommand.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = If(criteria.Categ_empl_ID Is Nothing, DBNull.Value, criteria.Categ_empl_ID.Value)
                    adapter.SelectCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = If(criteria.Sous_dossierID Is Nothing, DBNull.Value, criteria.Sous_dossierID.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_num", SqlDbType.Int).Value = If(criteria.Categ_num Is Nothing, DBNull.Value, criteria.Categ_num.Value)
                    ' String criteria use String.IsNullOrEmpty, so an empty string is sent exactly
                    ' like an unset one; a search for an empty categ_nom cannot be expressed
                    ' through this method.
                    adapter.SelectCommand.Parameters.Add("@categ_nom", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Categ_nom), DBNull.Value, criteria.Categ_nom)
                    adapter.SelectCommand.Parameters.Add("@categ_taux_horaire", SqlDbType.Decimal).Value = If(criteria.Categ_taux_horaire Is Nothing, DBNull.Value, criteria.Categ_taux_horaire.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_ecart_calc_dollar", SqlDbType.Decimal).Value = If(criteria.Categ_ecart_calc_dollar Is Nothing, DBNull.Value, criteria.Categ_ecart_calc_dollar.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_ecart_calc_pourcen", SqlDbType.Decimal).Value = If(criteria.Categ_ecart_calc_pourcen Is Nothing, DBNull.Value, criteria.Categ_ecart_calc_pourcen.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_nbr_versement", SqlDbType.Int).Value = If(criteria.Categ_nbr_versement Is Nothing, DBNull.Value, criteria.Categ_nbr_versement.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_choix_mod_ind", SqlDbType.Int).Value = If(criteria.Categ_choix_mod_ind Is Nothing, DBNull.Value, criteria.Categ_choix_mod_ind.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_resp_semb", SqlDbType.Bit).Value = If(criteria.Categ_resp_semb Is Nothing, DBNull.Value, criteria.Categ_resp_semb.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_taux_unique", SqlDbType.Bit).Value = If(criteria.Categ_taux_unique Is Nothing, DBNull.Value, criteria.Categ_taux_unique.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_meme_echelle", SqlDbType.Bit).Value = If(criteria.Categ_meme_echelle Is Nothing, DBNull.Value, criteria.Categ_meme_echelle.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_progression", SqlDbType.Bit).Value = If(criteria.Categ_progression Is Nothing, DBNull.Value, criteria.Categ_progression.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_flex_av_semb", SqlDbType.Bit).Value = If(criteria.Categ_flex_av_semb Is Nothing, DBNull.Value, criteria.Categ_flex_av_semb.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_justification", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Categ_justification), DBNull.Value, criteria.Categ_justification)
                    adapter.SelectCommand.Parameters.Add("@categ_nbr_femme", SqlDbType.Int).Value = If(criteria.Categ_nbr_femme Is Nothing, DBNull.Value, criteria.Categ_nbr_femme.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_nbr_homme", SqlDbType.Int).Value = If(criteria.Categ_nbr_homme Is Nothing, DBNull.Value, criteria.Categ_nbr_homme.Value)
                    ' The one-character criteria follow the same rule: "" and Nothing both become
                    ' DBNull, and any other text goes in a Char(1) parameter.
                    adapter.SelectCommand.Parameters.Add("@categ_stereotype", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Categ_stereotype), DBNull.Value, criteria.Categ_stereotype)
                    adapter.SelectCommand.Parameters.Add("@categ_historique", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Categ_historique), DBNull.Value, criteria.Categ_historique)
                    adapter.SelectCommand.Parameters.Add("@categ_pourcen_effectif", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Categ_pourcen_effectif), DBNull.Value, criteria.Categ_pourcen_effectif)
                    adapter.SelectCommand.Parameters.Add("@categ_decis_predomin", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Categ_decis_predomin), DBNull.Value, criteria.Categ_decis_predomin)
                    adapter.SelectCommand.Parameters.Add("@categ_just_decis_predomin", SqlDbType.VarChar, 300).Value = If(String.IsNullOrEmpty(criteria.Categ_just_decis_predomin), DBNull.Value, criteria.Categ_just_decis_predomin)
                    adapter.SelectCommand.Parameters.Add("@categ_valeur_pontg", SqlDbType.Int).Value = If(criteria.Categ_valeur_pontg Is Nothing, DBNull.Value, criteria.Categ_valeur_pontg.Value)
                    adapter.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(criteria.Groupe_avantage_id Is Nothing, DBNull.Value, criteria.Groupe_avantage_id.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_remun_flexible", SqlDbType.Decimal).Value = If(criteria.Categ_remun_flexible Is Nothing, DBNull.Value, criteria.Categ_remun_flexible.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_avantage_pecun", SqlDbType.Decimal).Value = If(criteria.Categ_avantage_pecun Is Nothing, DBNull.Value, criteria.Categ_avantage_pecun.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_ecart_autorise", SqlDbType.Decimal).Value = If(criteria.Categ_ecart_autorise Is Nothing, DBNull.Value, criteria.Categ_ecart_autorise.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_just_ecart_autorise", SqlDbType.VarChar, 300).Value = If(String.IsNullOrEmpty(criteria.Categ_just_ecart_autorise), DBNull.Value, criteria.Categ_just_ecart_autorise)
                    ' These three criteria members are spelled in lower case, unlike the rest of
                    ' the criteria class, but map to parameters the same way.
                    adapter.SelectCommand.Parameters.Add("@categ_ecart_calc_exercice", SqlDbType.Decimal).Value = If(criteria.categ_ecart_calc_exercice Is Nothing, DBNull.Value, criteria.categ_ecart_calc_exercice.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_nbr_versement_exercice", SqlDbType.Int).Value = If(criteria.categ_nbr_versement_exercice Is Nothing, DBNull.Value, criteria.categ_nbr_versement_exercice.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_ecart_saisi_exercice", SqlDbType.Decimal).Value = If(criteria.categ_ecart_saisi_exercice Is Nothing, DBNull.Value, criteria.categ_ecart_saisi_exercice.Value)

                    ' SqlDataAdapter.Fill adds the returned rows to the existing Categorie_Emploi
                    ' table without clearing it, so repeated calls accumulate rows unless the
                    ' table has a primary key to merge on. The adapter opens no connection of its
                    ' own because conn is already open.
                    adapter.Fill(sourceDataset.Categorie_Emploi)
                End Using

                conn.Close()
            End Using

            ' Sorting is applied to the table's DefaultView rather than the stored rows, so only
            ' code that reads through that view, such as data binding, sees rows in ascending
            ' categ_num order; the table's Rows collection keeps load order.
            sourceDataset.Categorie_Emploi.DefaultView.Sort = "categ_num ASC"
        End Sub

        ' ------------------------------------------------------------------------  '
        '                        Met à jour une Categorie_Emploi                     '
        ' ------------------------------------------------------------------------  '
        Public Overrides Sub Update(ByVal updatedElement As Categorie_EmploiRow)
            ' Update opens its connection in its own Using block, just as Insert does, and passes
            ' every column, so the whole stored row is replaced by the in-memory values, not just
            ' the changed ones.
            Using conn As SqlConnection = Me.Connexion
                conn.Open()

                Using Cmd As New SqlCommand("dbo.UpdateCategorie_Emploi", conn)
                    Cmd.CommandType = CommandType.StoredProcedure

                    ' categ_empl_ID identifies the row to change and is read without a null test,
                    ' so the row must already carry the key that Insert assigned or that Fill
                    ' loaded.
                    Cmd.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = updatedElement.categ_empl_ID
                    Cmd.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = updatedElement.Sous_dossierID
                    Cmd.Parameters.Add("@categ_num", SqlDbType.Int).Value = If(updatedElement.Iscateg_numNull, DBNull.Value, updatedElement.categ_num)
                    ' As in Insert, categ_nom and categ_taux_horaire have no null guard, so an
                    ' unset value fails before the procedure runs.
                    Cmd.Parameters.Add("@categ_nom", SqlDbType.VarChar, 75).Value = updatedElement.categ_nom
                    Cmd.Parameters.Add("@categ_taux_horaire", SqlDbType.Decimal).Value = updatedElement.categ_taux_horaire
                    Cmd.Parameters.Add("@categ_ecart_calc_dollar", SqlDbType.Decimal).Value = If(updatedElement.Iscateg_ecart_calc_dollarNull, DBNull.Value, updatedElement.categ_ecart_calc_dollar)
                    Cmd.Parameters.Add("@categ_ecart_calc_pourcen", SqlDbType.Decimal).Value = If(updatedElement.Iscateg_ecart_calc_pourcenNull, DBNull.Value, updatedElement.categ_ecart_calc_pourcen)
                    Cmd.Parameters.Add("@categ_nbr_versement", SqlDbType.Int).Value = If(updatedElement.Iscateg_nbr_versementNull, DBNull.Value, updatedElement.categ_nbr_versement)
                    Cmd.Parameters.Add("@categ_choix_mod_ind", SqlDbType.Int).Value = If(updatedElement.Iscateg_choix_mod_indNull, DBNull.Value, updatedElement.categ_choix_mod_ind)
                    Cmd.Parameters.Add("@categ_resp_semb", SqlDbType.Bit).Value = If(updatedElement.Iscateg_resp_sembNull, DBNull.Value, updatedElement.categ_resp_semb)
                    Cmd.Parameters.Add("@categ_taux_unique", SqlDbType.Bit).Value = If(updatedElement.Iscateg_taux_uniqueNull, DBNull.Value, updatedElement.categ_taux_unique)
                    Cmd.Parameters.Add("@categ_meme_echelle", SqlDbType.Bit).Value = If(updatedElement.Iscateg_meme_echelleNull, DBNull.Value, updatedElement.categ_meme_echelle)
                    Cmd.Parameters.Add("@categ_progression", SqlDbType.Bit).Value = If(updatedElement.Iscateg_progressionNull, DBNull.Value, updatedElement.categ_progression)
                    Cmd.Parameters.Add("@categ_flex_av_semb", SqlDbType.Bit).Value = If(updatedElement.Iscateg_flex_av_sembNull, DBNull.Value, updatedElement.categ_flex_av_semb)
                    Cmd.Parameters.Add("@categ_justification", SqlDbType.VarChar).Value = If(updatedElement.Iscateg_justificationNull, DBNull.Value, updatedElement.categ_justification)
                    Cmd.Parameters.Add("@categ_nbr_femme", SqlDbType.Int).Value = If(updatedElement.Iscateg_nbr_femmeNull, DBNull.Value, updatedElement.categ_nbr_femme)
                    Cmd.Parameters.Add("@categ_nbr_homme", SqlDbType.Int).Value = If(updatedElement.Iscateg_nbr_hommeNull, DBNull.Value, updatedElement.categ_nbr_homme)
                    Cmd.Parameters.Add("@categ_stereotype", SqlDbType.Char, 1).Value = If(updatedElement.Iscateg_stereotypeNull, DBNull.Value, updatedElement.categ_stereotype)
                    Cmd.Parameters.Add("@categ_historique", SqlDbType.Char, 1).Value = If(updatedElement.Iscateg_historiqueNull, DBNull.Value, updatedElement.categ_historique)
                    Cmd.Parameters.Add("@categ_pourcen_effectif", SqlDbType.Char, 1).Value = If(updatedElement.Iscateg_pourcen_effectifNull, DBNull.Value, updatedElement.categ_pourcen_effectif)
                    Cmd.Parameters.Add("@categ_decis_predomin", SqlDbType.Char, 1).Value = If(updatedElement.Iscateg_decis_predominNull, DBNull.Value, updatedElement.categ_decis_predomin)
                    Cmd.Parameters.Add("@categ_just_decis_predomin", SqlDbType.VarChar, 300).Value = If(updatedElement.Iscateg_just_decis_predominNull, DBNull.Value, updatedElement.categ_just_decis_predomin)
                    Cmd.Parameters.Add("@categ_valeur_pontg", SqlDbType.Int).Value = If(updatedElement.Iscateg_valeur_pontgNull, DBNull.Value, updatedElement.categ_valeur_pontg)
                    Cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(updatedElement.Isgroupe_avantage_idNull, DBNull.Value, updatedElement.groupe_avantage_id)
                    Cmd.Parameters.Add("@categ_remun_flexible", SqlDbType.Decimal).Value = If(updatedElement.Iscateg_remun_flexibleNull, DBNull.Value, updatedElement.categ_remun_flexible)
                    Cmd.Parameters.Add("@categ_avantage_pecun", SqlDbType.Decimal).Value = If(updatedElement.Iscateg_avantage_pecunNull, DBNull.Value, updatedElement.categ_avantage_pecun)
                    Cmd.Parameters.Add("@categ_ecart_autorise", SqlDbType.Decimal).Value = If(updatedElement.Iscateg_ecart_autoriseNull, DBNull.Value, updatedElement.categ_ecart_autorise)
                    Cmd.Parameters.Add("@categ_just_ecart_autorise", SqlDbType.VarChar, 300).Value = If(updatedElement.Iscateg_just_ecart_autoriseNull, DBNull.Value, updatedElement.categ_just_ecart_autorise)
                    Cmd.Parameters.Add("@categ_ecart_calc_exercice", SqlDbType.Decimal).Value = If(updatedElement.Iscateg_ecart_calc_exerciceNull, DBNull.Value, updatedElement.categ_ecart_calc_exercice)
                    Cmd.Parameters.Add("@categ_nbr_versement_exercice", SqlDbType.Int).Value = If(updatedElement.Iscateg_nbr_versement_exerciceNull, DBNull.Value, updatedElement.categ_nbr_versement_exercice)
                    Cmd.Parameters.Add("@categ_ecart_saisi_exercice", SqlDbType.Decimal).Value = If(updatedElement.Iscateg_taux_compar_exerciceNull, DBNull.Value, updatedElement.categ_ecart_saisi_exercice)

                    ' The affected-row count is not checked, so an ID that matches no row
                    ' completes without an exception at this level.
                    Cmd.ExecuteNonQuery()
                End Using

                conn.Close()
            End Using

        End Sub

        ' ------------------------------------------------------------------------  '
        '                         Supprime une Categorie_Emploi                        '
        ' ------------------------------------------------------------------------  '
        Public Overrides Sub Delete(ByVal elementKey As Integer)

            ' Delete works only on the database; any matching row already loaded into a dataset by
            ' Fill stays there until the caller removes it.
            Using conn As SqlConnection = Me.Connexion
                conn.Open()

                Using Cmd As New SqlCommand("dbo.DeleteCategorie_Emploi", conn)
                    Cmd.CommandType = CommandType.StoredProcedure
                    ' elementKey is the categ_empl_ID value; the Integer type comes from the key
                    ' type given to ServiceBase.
                    Cmd.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = elementKey
                    ' As in Update, the count returned by ExecuteNonQuery is discarded, so
                    ' deleting a key that no longer exists does not raise an error here.
                    Cmd.ExecuteNonQuery()
                End Using

                ' Closing before disposal mirrors the other methods; the Using block still
                ' disposes the connection if ExecuteNonQuery throws.
                conn.Close()
            End Using

        End Sub
    End Class

End Namespace
