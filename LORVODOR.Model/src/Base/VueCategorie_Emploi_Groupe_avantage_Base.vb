' Reads the rows of dbo.GetvueCategorie_Emploi_Groupe_avantage into the typed dataset's single
' table and orders its default view by categ_empl_ID. The criteria object has a nullable or string
' property for each of the thirty-one procedure parameters. Fill turns each one into a typed
' SqlParameter, with DBNull standing for "not given", and then lets the adapter fill the table.
' Only reading is supported, because Insert, Update and Delete each throw NotSupportedException.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires

Namespace Base

    ''' <summary>
    ''' This is an abstract read-only service, and derived classes inherit the working Fill along
    ''' with the three members that throw.
    ''' </summary>
    Public MustInherit Class VueCategorie_Emploi_Groupe_avantage_Base
        Inherits ServiceBase(Of VueCategorie_Emploi_Groupe_avantageDataSet, VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageDataTable, VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageRow, vueCategorie_Emploi_Groupe_avantageCritere, Integer, Entreprise)

        ''' <summary>
        ''' The dossier ID goes to ServiceBase unchanged, and nothing else is set up here.
        ''' </summary>
        Public Sub New(dossierID As Integer)
            MyBase.New(dossierID)
        End Sub

        ''' <summary>
        ''' Adding rows is not supported, and any call fails at once.
        ''' </summary>
        Public Overrides Sub Insert(newElement As VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageRow)
            Throw New NotSupportedException
        End Sub

        ''' <summary>
        ''' The criteria and dataset must both be non-Nothing. Every criterion is read
        ''' unconditionally and the result goes into
        ''' sourceDataset.vueCategorie_Emploi_Groupe_avantage.
        ''' </summary>
        Public Overrides Sub Fill(ByRef sourceDataset As VueCategorie_Emploi_Groupe_avantageDataSet, criteria As vueCategorie_Emploi_Groupe_avantageCritere)

            Using connection = Me.Connexion

                ' An open connection makes the adapter leave the connection state alone during
                ' Fill. The Using blocks dispose both objects even when the query fails.
                connection.Open()

                Using adapter As New SqlClient.SqlDataAdapter("dbo.GetvueCategorie_Emploi_Groupe_avantage", connection)

                    ' SqlClient sends stored-procedure parameters by name, so the names below must
                    ' match the procedure's declaration exactly. These parameters are added in a
                    ' different order from the other views, and that order has no effect.
                    adapter.SelectCommand.CommandType = CommandType.StoredProcedure

                    ' An integer criterion that is set sends its value, and one that is unset
                    ' sends DBNull. For example, Categ_empl_ID = 5 sends 5, while Nothing sends
                    ' NULL.
                    adapter.SelectCommand.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = If(criteria.Categ_empl_ID.HasValue, criteria.Categ_empl_ID.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = If(criteria.Sous_dossierID.HasValue, criteria.Sous_dossierID.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_num", SqlDbType.Int).Value = If(criteria.Categ_num.HasValue, criteria.Categ_num.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_nom", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Categ_nom), DBNull.Value, criteria.Categ_nom)
                    ' The Decimal parameters set no precision or scale here, so SqlClient derives
                    ' them from the value it sends.
                    adapter.SelectCommand.Parameters.Add("@categ_taux_horaire", SqlDbType.Decimal).Value = If(criteria.Categ_taux_horaire.HasValue, criteria.Categ_taux_horaire.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_ecart_calc_dollar", SqlDbType.Decimal).Value = If(criteria.Categ_ecart_calc_dollar.HasValue, criteria.Categ_ecart_calc_dollar.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_ecart_calc_pourcen", SqlDbType.Decimal).Value = If(criteria.Categ_ecart_calc_pourcen.HasValue, criteria.Categ_ecart_calc_pourcen.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_nbr_versement", SqlDbType.Int).Value = If(criteria.Categ_nbr_versement.HasValue, criteria.Categ_nbr_versement.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_choix_mod_ind", SqlDbType.Int).Value = If(criteria.Categ_choix_mod_ind.HasValue, criteria.Categ_choix_mod_ind.Value, DBNull.Value)
                    ' A nullable Boolean has three outcomes: True sends 1, False sends 0, and an
                    ' unset value sends NULL. False is therefore a real value passed to the
                    ' procedure and is not the same as leaving the criterion out.
                    adapter.SelectCommand.Parameters.Add("@categ_resp_semb", SqlDbType.Bit).Value = If(criteria.Categ_resp_semb.HasValue, criteria.Categ_resp_semb.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_taux_unique", SqlDbType.Bit).Value = If(criteria.Categ_taux_unique.HasValue, criteria.Categ_taux_unique.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_meme_echelle", SqlDbType.Bit).Value = If(criteria.Categ_meme_echelle.HasValue, criteria.Categ_meme_echelle.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_progression", SqlDbType.Bit).Value = If(criteria.Categ_progression.HasValue, criteria.Categ_progression.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_flex_av_semb", SqlDbType.Bit).Value = If(criteria.Categ_flex_av_semb.HasValue, criteria.Categ_flex_av_semb.Value, DBNull.Value)
                    ' No size is declared for this VarChar, so SqlClient sizes it from the string
                    ' it is given. Nothing and an empty string both send DBNull.
                    adapter.SelectCommand.Parameters.Add("@categ_justification", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Categ_justification), DBNull.Value, criteria.Categ_justification)
                    ' The two headcount criteria are plain optional integers, and zero is sent as
                    ' 0, not as NULL.
                    adapter.SelectCommand.Parameters.Add("@categ_nbr_femme", SqlDbType.Int).Value = If(criteria.Categ_nbr_femme.HasValue, criteria.Categ_nbr_femme.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_nbr_homme", SqlDbType.Int).Value = If(criteria.Categ_nbr_homme.HasValue, criteria.Categ_nbr_homme.Value, DBNull.Value)
                    ' These one-character codes, like every string criterion, cannot carry an
                    ' empty value, because an empty string is sent as NULL. Any extra characters
                    ' beyond the declared size of 1 are truncated.
                    adapter.SelectCommand.Parameters.Add("@categ_stereotype", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Categ_stereotype), DBNull.Value, criteria.Categ_stereotype)
                    adapter.SelectCommand.Parameters.Add("@categ_historique", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Categ_historique), DBNull.Value, criteria.Categ_historique)
                    adapter.SelectCommand.Parameters.Add("@categ_pourcen_effectif", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Categ_pourcen_effectif), DBNull.Value, criteria.Categ_pourcen_effectif)
                    adapter.SelectCommand.Parameters.Add("@categ_decis_predomin", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Categ_decis_predomin), DBNull.Value, criteria.Categ_decis_predomin)
                    ' The 300-character limit holds for this and the other justification text, and
                    ' any longer text is cut to that length before it is sent.
                    adapter.SelectCommand.Parameters.Add("@categ_just_decis_predomin", SqlDbType.VarChar, 300).Value = If(String.IsNullOrEmpty(criteria.Categ_just_decis_predomin), DBNull.Value, criteria.Categ_just_decis_predomin)
                    adapter.SelectCommand.Parameters.Add("@categ_valeur_pontg", SqlDbType.Int).Value = If(criteria.Categ_valeur_pontg.HasValue, criteria.Categ_valeur_pontg.Value, DBNull.Value)
                    ' The benefit-group ID and number criteria follow the same nullable-integer
                    ' rule, with DBNull when they are absent.
                    adapter.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(criteria.Groupe_avantage_id.HasValue, criteria.Groupe_avantage_id.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_remun_flexible", SqlDbType.Decimal).Value = If(criteria.Categ_remun_flexible.HasValue, criteria.Categ_remun_flexible.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_avantage_pecun", SqlDbType.Decimal).Value = If(criteria.Categ_avantage_pecun.HasValue, criteria.Categ_avantage_pecun.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_ecart_autorise", SqlDbType.Decimal).Value = If(criteria.Categ_ecart_autorise.HasValue, criteria.Categ_ecart_autorise.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@num_group_avantage", SqlDbType.Int).Value = If(criteria.Num_group_avantage.HasValue, criteria.Num_group_avantage.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@nom_group_avantage", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Nom_group_avantage), DBNull.Value, criteria.Nom_group_avantage)
                    adapter.SelectCommand.Parameters.Add("@categ_remun_globale", SqlDbType.Decimal).Value = If(criteria.Categ_remun_globale.HasValue, criteria.Categ_remun_globale.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_just_ecart_autorise", SqlDbType.VarChar, 300).Value = If(String.IsNullOrEmpty(criteria.Categ_just_ecart_autorise), DBNull.Value, criteria.Categ_just_ecart_autorise)

                    ' New rows are appended to whatever the table already holds, and nothing is
                    ' cleared before the load.
                    adapter.Fill(sourceDataset.vueCategorie_Emploi_Groupe_avantage)

                End Using

                connection.Close()

            End Using

            ' The sort key here is categ_empl_ID, while the cross-tab service sorts by categ_num.
            ' The ordering affects only DefaultView and leaves the Rows collection unchanged.
            sourceDataset.vueCategorie_Emploi_Groupe_avantage.DefaultView.Sort = "categ_empl_ID ASC"

        End Sub

        ''' <summary>
        ''' Updates are not supported, and any call fails at once.
        ''' </summary>
        Public Overrides Sub Update(updatedElement As VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageRow)
            Throw New NotSupportedException
        End Sub

        ''' <summary>
        ''' Deletion by Integer key is not supported, and any call fails at once.
        ''' </summary>
        Public Overrides Sub Delete(elementKey As Integer)
            Throw New NotSupportedException
        End Sub

    End Class

End Namespace
