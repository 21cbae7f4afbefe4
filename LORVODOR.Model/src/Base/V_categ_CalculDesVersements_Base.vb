' Loads rows from the stored procedure dbo.GetV_categ_CalculDesVersements into the
' V_categ_CalculDesVersements table of a typed DataSet, and rejects every write. The class builds
' on ServiceBase with an Integer key. Its constructor only forwards the dossier ID, and Fill gets
' its connection from the inherited Connexion member. Fill maps each criteria field to one
' procedure parameter and sends any unset field as SQL NULL. It then loads the result and sorts
' the table's default view by categ_empl_ID, while Delete, Insert and Update each throw
' NotSupportedException.
Imports System.Data.SqlClient

Imports LORVODOR.BD

Imports LORVODOR.Data.Entites

Imports LORVODOR.Utilitaires

Namespace Base

    ''' <summary>
    ''' Offre des services pour la gestion de la classe V_categ_CalculDesVersements
    ''' </summary>
    Public MustInherit Class V_categ_CalculDesVersements_Base

        Inherits ServiceBase(Of V_categ_CalculDesVersementsDataSet, V_categ_CalculDesVersementsDataSet.V_categ_CalculDesVersementsDataTable, V_categ_CalculDesVersementsDataSet.V_categ_CalculDesVersementsRow, V_categ_CalculDesVersementsCritere, Integer, Entreprise)

        ''' <summary>
        ''' Initialise une nouvelle instance de la classe <see cref="V_categ_CalculDesVersements_Base"/>.
        ''' </summary>
        ''' <param name="dossierID">Dossier de l'entreprise</param>
        Public Sub New(ByVal dossierID As Integer)
            ' Passes dossierID to ServiceBase unchanged; this class holds no state of its own, so
            ' anything tied to the dossier, such as the connection used by Fill, comes from the
            ' base.
            MyBase.New(dossierID)
        End Sub

        ''' <summary>
        ''' Non supporté pour la présente entité.
        ''' </summary>
        Public Overrides Sub Delete(ByVal elementKey As Integer)
            ' Fails for every key before any database work, so callers of the base service can
            ' only read this entity through Fill.
            Throw New NotSupportedException()
        End Sub

        ''' <summary>
        ''' Rempli un DataSet à partir des éléments répondant aux critères spécifiés.
        ''' </summary>
        ''' <param name="sourceDataset">DataSet à remplir.</param>
        ''' <param name="criteria">Critères requis.</param>
        Public Overrides Sub Fill(ByRef sourceDataset As V_categ_CalculDesVersementsDataSet,
                                  ByVal criteria As V_categ_CalculDesVersementsCritere)

            ' The connection comes from the inherited Connexion member, and the Using block
            ' disposes it even if a parameter or Fill throws.
            Using connection As SqlConnection = Me.Connexion

                ' The connection is opened before the adapter runs, and SqlDataAdapter.Fill leaves
                ' an already-open connection open, so the later Close is the step that releases it
                ' before disposal.
                connection.Open()

                Using adapter As New SqlDataAdapter("dbo.GetV_categ_CalculDesVersements", connection)

                    ' Without StoredProcedure, the adapter would send the procedure name as plain
                    ' SQL text and none of the named parameters below would bind.
                    adapter.SelectCommand.CommandType = CommandType.StoredProcedure
                    ' A nullable numeric field is sent as NULL only when it is Nothing, so a
                    ' criterion of 0 still goes to the procedure as 0.
                    adapter.SelectCommand.Parameters.Add("@categ_num", SqlDbType.Int).Value = If(criteria.Categ_num Is Nothing, DBNull.Value, criteria.Categ_num)
                    ' For text fields, both Nothing and "" become NULL, so an empty name can't be
                    ' sent as a value. The cast to Object gives both branches of If a common type
                    ' with DBNull.
                    adapter.SelectCommand.Parameters.Add("@categ_nom", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Categ_nom), DBNull.Value, CType(criteria.Categ_nom, Object))
                    adapter.SelectCommand.Parameters.Add("@categ_remun_globale", SqlDbType.Decimal).Value = If(criteria.Categ_remun_globale Is Nothing, DBNull.Value, criteria.Categ_remun_globale)
                    adapter.SelectCommand.Parameters.Add("@categ_ecart_calc_dollar", SqlDbType.Decimal).Value = If(criteria.Categ_ecart_calc_dollar Is Nothing, DBNull.Value, criteria.Categ_ecart_calc_dollar)
                    adapter.SelectCommand.Parameters.Add("@categ_ecart_calc_pourcen", SqlDbType.Decimal).Value = If(criteria.Categ_ecart_calc_pourcen Is Nothing, DBNull.Value, criteria.Categ_ecart_calc_pourcen)
                    adapter.SelectCommand.Parameters.Add("@categ_nbr_versement", SqlDbType.Int).Value = If(criteria.Categ_nbr_versement Is Nothing, DBNull.Value, criteria.Categ_nbr_versement)
                    ' The date criterion follows the same rule: Nothing becomes NULL, and any set
                    ' value is passed as a SQL DateTime.
                    adapter.SelectCommand.Parameters.Add("@sdoss_date_premier_versement", SqlDbType.DateTime).Value = If(criteria.Sdoss_date_premier_versement Is Nothing, DBNull.Value, criteria.Sdoss_date_premier_versement)
                    adapter.SelectCommand.Parameters.Add("@calcul_versement", SqlDbType.Decimal).Value = If(criteria.Calcul_versement Is Nothing, DBNull.Value, criteria.Calcul_versement)
                    adapter.SelectCommand.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = If(criteria.Categ_empl_ID Is Nothing, DBNull.Value, criteria.Categ_empl_ID)
                    adapter.SelectCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = If(criteria.Sous_dossierID Is Nothing, DBNull.Value, criteria.Sous_dossierID)
                    adapter.SelectCommand.Parameters.Add("@categ_taux_horaire", SqlDbType.Decimal).Value = If(criteria.Categ_taux_horaire Is Nothing, DBNull.Value, criteria.Categ_taux_horaire)
                    adapter.SelectCommand.Parameters.Add("@categ_choix_mod_ind", SqlDbType.Int).Value = If(criteria.Categ_choix_mod_ind Is Nothing, DBNull.Value, criteria.Categ_choix_mod_ind)
                    ' Bit criteria come from nullable Booleans, so False is sent as 0 and only
                    ' Nothing becomes NULL; the same holds for the four Bit parameters that
                    ' follow.
                    adapter.SelectCommand.Parameters.Add("@categ_resp_semb", SqlDbType.Bit).Value = If(criteria.Categ_resp_semb Is Nothing, DBNull.Value, criteria.Categ_resp_semb)
                    adapter.SelectCommand.Parameters.Add("@categ_taux_unique", SqlDbType.Bit).Value = If(criteria.Categ_taux_unique Is Nothing, DBNull.Value, criteria.Categ_taux_unique)
                    adapter.SelectCommand.Parameters.Add("@categ_meme_echelle", SqlDbType.Bit).Value = If(criteria.Categ_meme_echelle Is Nothing, DBNull.Value, criteria.Categ_meme_echelle)
                    adapter.SelectCommand.Parameters.Add("@categ_progression", SqlDbType.Bit).Value = If(criteria.Categ_progression Is Nothing, DBNull.Value, criteria.Categ_progression)
                    adapter.SelectCommand.Parameters.Add("@categ_flex_av_semb", SqlDbType.Bit).Value = If(criteria.Categ_flex_av_semb Is Nothing, DBNull.Value, criteria.Categ_flex_av_semb)
                    ' Unlike the other text parameters, this one has no declared size, so ADO.NET
                    ' takes the length from the value it is given.
                    adapter.SelectCommand.Parameters.Add("@categ_justification", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Categ_justification), DBNull.Value, CType(criteria.Categ_justification, Object))
                    adapter.SelectCommand.Parameters.Add("@categ_nbr_femme", SqlDbType.Int).Value = If(criteria.Categ_nbr_femme Is Nothing, DBNull.Value, criteria.Categ_nbr_femme)
                    adapter.SelectCommand.Parameters.Add("@categ_nbr_homme", SqlDbType.Int).Value = If(criteria.Categ_nbr_homme Is Nothing, DBNull.Value, criteria.Categ_nbr_homme)
                    ' Char parameters of size 1 carry one-letter codes. A longer input string is
                    ' cut to the declared size when sent, so "AB" reaches the procedure as "A".
                    adapter.SelectCommand.Parameters.Add("@categ_stereotype", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Categ_stereotype), DBNull.Value, CType(criteria.Categ_stereotype, Object))
                    adapter.SelectCommand.Parameters.Add("@categ_historique", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Categ_historique), DBNull.Value, CType(criteria.Categ_historique, Object))
                    adapter.SelectCommand.Parameters.Add("@categ_pourcen_effectif", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Categ_pourcen_effectif), DBNull.Value, CType(criteria.Categ_pourcen_effectif, Object))
                    adapter.SelectCommand.Parameters.Add("@categ_decis_predomin", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Categ_decis_predomin), DBNull.Value, CType(criteria.Categ_decis_predomin, Object))
                    adapter.SelectCommand.Parameters.Add("@categ_just_decis_predomin", SqlDbType.VarChar, 300).Value = If(String.IsNullOrEmpty(criteria.Categ_just_decis_predomin), DBNull.Value, CType(criteria.Categ_just_decis_predomin, Object))
                    adapter.SelectCommand.Parameters.Add("@categ_valeur_pontg", SqlDbType.Int).Value = If(criteria.Categ_valeur_pontg Is Nothing, DBNull.Value, criteria.Categ_valeur_pontg)
                    adapter.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(criteria.Groupe_avantage_id Is Nothing, DBNull.Value, criteria.Groupe_avantage_id)
                    adapter.SelectCommand.Parameters.Add("@categ_remun_flexible", SqlDbType.Decimal).Value = If(criteria.Categ_remun_flexible Is Nothing, DBNull.Value, criteria.Categ_remun_flexible)
                    adapter.SelectCommand.Parameters.Add("@categ_avantage_pecun", SqlDbType.Decimal).Value = If(criteria.Categ_avantage_pecun Is Nothing, DBNull.Value, criteria.Categ_avantage_pecun)
                    adapter.SelectCommand.Parameters.Add("@categ_ecart_autorise", SqlDbType.Decimal).Value = If(criteria.Categ_ecart_autorise Is Nothing, DBNull.Value, criteria.Categ_ecart_autorise)
                    adapter.SelectCommand.Parameters.Add("@categ_just_ecart_autorise", SqlDbType.VarChar, 300).Value = If(String.IsNullOrEmpty(criteria.Categ_just_ecart_autorise), DBNull.Value, CType(criteria.Categ_just_ecart_autorise, Object))
                    adapter.SelectCommand.Parameters.Add("@sdoss_mode_versement", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Sdoss_mode_versement), DBNull.Value, CType(criteria.Sdoss_mode_versement, Object))
                    ' The five payment amounts and the five display strings below are separate
                    ' criteria. Each is passed on its own, with no check that an amount and its
                    ' display text agree.
                    adapter.SelectCommand.Parameters.Add("@versement_1", SqlDbType.Decimal).Value = If(criteria.Versement_1 Is Nothing, DBNull.Value, criteria.Versement_1)
                    adapter.SelectCommand.Parameters.Add("@versement_2", SqlDbType.Decimal).Value = If(criteria.Versement_2 Is Nothing, DBNull.Value, criteria.Versement_2)
                    adapter.SelectCommand.Parameters.Add("@versement_3", SqlDbType.Decimal).Value = If(criteria.Versement_3 Is Nothing, DBNull.Value, criteria.Versement_3)
                    adapter.SelectCommand.Parameters.Add("@versement_4", SqlDbType.Decimal).Value = If(criteria.Versement_4 Is Nothing, DBNull.Value, criteria.Versement_4)
                    adapter.SelectCommand.Parameters.Add("@versement_5", SqlDbType.Decimal).Value = If(criteria.Versement_5 Is Nothing, DBNull.Value, criteria.Versement_5)
                    ' Each display string is limited to 29 characters, and longer input is
                    ' truncated to that size when sent.
                    adapter.SelectCommand.Parameters.Add("@versementAffiche_1", SqlDbType.VarChar, 29).Value = If(String.IsNullOrEmpty(criteria.VersementAffiche_1), DBNull.Value, CType(criteria.VersementAffiche_1, Object))
                    adapter.SelectCommand.Parameters.Add("@versementAffiche_2", SqlDbType.VarChar, 29).Value = If(String.IsNullOrEmpty(criteria.VersementAffiche_2), DBNull.Value, CType(criteria.VersementAffiche_2, Object))
                    adapter.SelectCommand.Parameters.Add("@versementAffiche_3", SqlDbType.VarChar, 29).Value = If(String.IsNullOrEmpty(criteria.VersementAffiche_3), DBNull.Value, CType(criteria.VersementAffiche_3, Object))
                    adapter.SelectCommand.Parameters.Add("@versementAffiche_4", SqlDbType.VarChar, 29).Value = If(String.IsNullOrEmpty(criteria.VersementAffiche_4), DBNull.Value, CType(criteria.VersementAffiche_4, Object))
                    adapter.SelectCommand.Parameters.Add("@versementAffiche_5", SqlDbType.VarChar, 29).Value = If(String.IsNullOrEmpty(criteria.VersementAffiche_5), DBNull.Value, CType(criteria.VersementAffiche_5, Object))

                    ' Fill adds the rows returned by the procedure to the table already in the
                    ' caller's DataSet. ByRef is not used to replace the DataSet, so the caller's
                    ' instance is filled in place, and a Nothing DataSet fails here.
                    adapter.Fill(sourceDataset.V_categ_CalculDesVersements)

                End Using

                ' Close runs only if Fill succeeded; on an exception, the Using block's disposal
                ' closes the connection instead.
                connection.Close()

            End Using

            ' Sorting applies to DefaultView, not to the order of rows in the table, so code bound
            ' to the view sees rows by ascending categ_empl_ID, while code that walks the Rows
            ' collection does not. If Fill throws, no sort is set.
            sourceDataset.V_categ_CalculDesVersements.DefaultView.Sort = "categ_empl_ID ASC"

        End Sub

        ''' <summary>
        ''' Non supporté pour la présente entité.
        ''' </summary>
        Public Overrides Sub Insert(ByVal newElement As V_categ_CalculDesVersementsDataSet.V_categ_CalculDesVersementsRow)
            ' Adding rows is refused; rows filled into the DataSet can be edited locally, but they
            ' can't be saved through this service.
            Throw New NotSupportedException()
        End Sub

        ''' <summary>
        ''' Non supporté pour la présente entité.
        ''' </summary>
        Public Overrides Sub Update(ByVal updatedElement As V_categ_CalculDesVersementsDataSet.V_categ_CalculDesVersementsRow)
            ' Updates are refused for every row, so this service never writes back changes made to
            ' filled rows.
            Throw New NotSupportedException()
        End Sub

    End Class

End Namespace
