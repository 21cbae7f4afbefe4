' Loads rows from dbo.GetV_historique into the dataset's V_historique table. Fill builds one
' parameter per criterion, covering IDs, dates, flags, free-text fields, a current date and an
' ordering value. Any absent value, or a string that is Nothing or empty, is sent as DBNull. The
' table is filled on the ServiceBase connection. After the connection block, the default view is
' sorted by Ordre descending, so readers of that view see the highest Ordre first.
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires


Namespace Base

''' <summary>
''' Abstract; ServiceBase is typed with this view's dataset, table, row and criteria types, with
''' Integer and Entreprise last. Only the constructor and Fill are defined here.
''' </summary>
Public MustInherit Class V_historique_Base
    Inherits ServiceBase(Of LORVODOR.Data.Entites.V_historiqueDataSet, Data.Entites.V_historiqueDataSet.V_historiqueDataTable, LORVODOR.Data.Entites.V_historiqueDataSet.V_historiqueRow, LORVODOR.Data.Entites.V_historiqueCritere, Integer, Entreprise)

#Region "Methodes Base"
    ''' <summary>
    ''' Hands dossierID to ServiceBase and does nothing else.
    ''' </summary>
    Public Sub New(dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    ''' <summary>
    ''' criteria must not be Nothing, because each parameter line dereferences it. The caller's
    ''' dataset is filled in place, and the table is not emptied beforehand.
    ''' </summary>
    Public Overrides Sub Fill(ByRef sourceDataset As LORVODOR.Data.Entites.V_historiqueDataSet, ByVal criteria As LORVODOR.Data.Entites.V_historiqueCritere)
        Using oConnection = Me.Connexion
            ' Opened here so that the adapter uses and leaves this connection open, and the
            ' explicit Close below ends it.
            oConnection.Open()
            Using adapter = New SqlClient.SqlDataAdapter("dbo.GetV_historique", oConnection)
                adapter.SelectCommand.CommandType = CommandType.StoredProcedure

                ' Each parameter gets its value when the Nullable has one or the string is
                ' non-empty, and DBNull otherwise. The procedure cannot tell an empty string from
                ' an absent one.
                adapter.SelectCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = If(criteria.Sous_dossierID.HasValue, criteria.Sous_dossierID.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@dossierID", SqlDbType.Int).Value = If(criteria.DossierID.HasValue, criteria.DossierID.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sdoss_date_effective", SqlDbType.DateTime).Value = If(criteria.Sdoss_date_effective.HasValue, criteria.Sdoss_date_effective.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sdoss_type", SqlDbType.VarChar, 6).Value = If(String.IsNullOrEmpty(criteria.Sdoss_type), DBNull.Value, criteria.Sdoss_type)
                adapter.SelectCommand.Parameters.Add("@sdoss_taille_entreprise", SqlDbType.Int).Value = If(criteria.Sdoss_taille_entreprise.HasValue, criteria.Sdoss_taille_entreprise.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sdoss_date_delai_real", SqlDbType.DateTime).Value = If(criteria.Sdoss_date_delai_real.HasValue, criteria.Sdoss_date_delai_real.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sdoss_mode_evaluation", SqlDbType.Int).Value = If(criteria.Sdoss_mode_evaluation.HasValue, criteria.Sdoss_mode_evaluation.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sdoss_methode_estimation", SqlDbType.Int).Value = If(criteria.Sdoss_methode_estimation.HasValue, criteria.Sdoss_methode_estimation.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sdoss_date_premier_versement", SqlDbType.DateTime).Value = If(criteria.Sdoss_date_premier_versement.HasValue, criteria.Sdoss_date_premier_versement.Value, DBNull.Value)
                ' Char with size 1 is a fixed-length, one-character parameter, so a longer string
                ' is sent as its first character only.
                adapter.SelectCommand.Parameters.Add("@sdoss_mode_versement", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Sdoss_mode_versement), DBNull.Value, criteria.Sdoss_mode_versement)
                adapter.SelectCommand.Parameters.Add("@sdoss_date_avis_affich", SqlDbType.DateTime).Value = If(criteria.Sdoss_date_avis_affich.HasValue, criteria.Sdoss_date_avis_affich.Value, DBNull.Value)
                ' Size 300 caps the transmitted text, so a 350-character value arrives as its
                ' first 300 characters.
                adapter.SelectCommand.Parameters.Add("@sdoss_moyens_avis_affich", SqlDbType.VarChar, 300).Value = If(String.IsNullOrEmpty(criteria.Sdoss_moyens_avis_affich), DBNull.Value, criteria.Sdoss_moyens_avis_affich)
                ' The Bit parameters take Boolean? criteria: True sends 1, False sends 0, and no
                ' value sends NULL.
                adapter.SelectCommand.Parameters.Add("@sdoss_emis_avis_affich", SqlDbType.Bit).Value = If(criteria.Sdoss_emis_avis_affich.HasValue, criteria.Sdoss_emis_avis_affich.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sdoss_date_affich", SqlDbType.DateTime).Value = If(criteria.Sdoss_date_affich.HasValue, criteria.Sdoss_date_affich.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sdoss_date_nouv_affich", SqlDbType.DateTime).Value = If(criteria.Sdoss_date_nouv_affich.HasValue, criteria.Sdoss_date_nouv_affich.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sdoss_repond_affich", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Sdoss_repond_affich), DBNull.Value, criteria.Sdoss_repond_affich)
                adapter.SelectCommand.Parameters.Add("@sdoss_modif_nouv_affich", SqlDbType.Bit).Value = If(criteria.Sdoss_modif_nouv_affich.HasValue, criteria.Sdoss_modif_nouv_affich.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sdoss_precis_modif_nouv_affich", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Sdoss_precis_modif_nouv_affich), DBNull.Value, criteria.Sdoss_precis_modif_nouv_affich)
                ' These VarChar parameters have no size, so each one takes its length from the
                ' value supplied.
                adapter.SelectCommand.Parameters.Add("@sdoss_description_affich_10_49", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Sdoss_description_affich_10_49), DBNull.Value, criteria.Sdoss_description_affich_10_49)
                adapter.SelectCommand.Parameters.Add("@sdoss_description_affich_prog", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Sdoss_description_affich_prog), DBNull.Value, criteria.Sdoss_description_affich_prog)
                adapter.SelectCommand.Parameters.Add("@sdoss_description_affich_prog_autre", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Sdoss_description_affich_prog_autre), DBNull.Value, criteria.Sdoss_description_affich_prog_autre)
                adapter.SelectCommand.Parameters.Add("@sdoss_maintien_realise_par", SqlDbType.Int).Value = If(criteria.Sdoss_maintien_realise_par.HasValue, criteria.Sdoss_maintien_realise_par.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sdoss_description_affich_maintien", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Sdoss_description_affich_maintien), DBNull.Value, criteria.Sdoss_description_affich_maintien)
                adapter.SelectCommand.Parameters.Add("@sdoss_maintien_affich_liste", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Sdoss_maintien_affich_liste), DBNull.Value, criteria.Sdoss_maintien_affich_liste)
                adapter.SelectCommand.Parameters.Add("@sdoss_date_donnee", SqlDbType.DateTime).Value = If(criteria.Sdoss_date_donnee.HasValue, criteria.Sdoss_date_donnee.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sdoss_nbr_membre_comite", SqlDbType.Int).Value = If(criteria.Sdoss_nbr_membre_comite.HasValue, criteria.Sdoss_nbr_membre_comite.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sdoss_presence_assoc", SqlDbType.Bit).Value = If(criteria.Sdoss_presence_assoc.HasValue, criteria.Sdoss_presence_assoc.Value, DBNull.Value)
                ' The parameter name contains an accented é and must match the procedure's
                ' parameter name character for character. The criteria property carries the same
                ' accent.
                adapter.SelectCommand.Parameters.Add("@sdoss_modif_étapes", SqlDbType.Bit).Value = If(criteria.Sdoss_modif_étapes.HasValue, criteria.Sdoss_modif_étapes.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sdoss_precision_modif_etape", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Sdoss_precision_modif_etape), DBNull.Value, criteria.Sdoss_precision_modif_etape)
                adapter.SelectCommand.Parameters.Add("@sdoss_nom_assoc_accredite", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Sdoss_nom_assoc_accredite), DBNull.Value, criteria.Sdoss_nom_assoc_accredite)
                ' dateCourant is sent only when the caller set it. This method never fills it from
                ' the clock, so an unset value reaches the procedure as NULL.
                adapter.SelectCommand.Parameters.Add("@dateCourant", SqlDbType.DateTime).Value = If(criteria.DateCourant.HasValue, criteria.DateCourant.Value, DBNull.Value)
                ' Ordre travels as text of at most 255 characters. Longer values are cut before
                ' reaching the procedure.
                adapter.SelectCommand.Parameters.Add("@ordre", SqlDbType.VarChar, 255).Value = If(String.IsNullOrEmpty(criteria.Ordre), DBNull.Value, criteria.Ordre)

                ' Result rows are added to V_historique, matched to its columns by name.
                adapter.Fill(sourceDataset.V_historique)

            End Using
            ' Closes the connection before End Using disposes it.
            oConnection.Close()
        End Using
        ' The descending sort affects only DefaultView, not the table's row order. It is applied
        ' after the load and only if the load did not throw.
        sourceDataset.V_historique.DefaultView.Sort = "Ordre DESC"
    End Sub
#End Region


End Class

End Namespace
