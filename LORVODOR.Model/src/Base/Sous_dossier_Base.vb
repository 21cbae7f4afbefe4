' Maps one table's records to and from SQL Server through stored procedures. Each operation opens
' its own connection from the inherited Connexion property inside a Using block and builds one
' command. The fields of a typed Sous_dossier row, or of a Sous_dossierCritere filter object,
' become typed parameters, and missing values become SQL NULL. Insert writes the generated key
' back into the row it received. Fill loads matching rows into the dataset's table. Update and
' Delete address a record by its integer key, and no call depends on another having run first.
Imports System.Data
Imports System.Data.SqlClient
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD


Namespace Base
    ''' <summary>
    ''' MustInherit, so it is used only through a derived class. The generic arguments tie
    ''' ServiceBase to this dataset, its table, its row type, the criteria class and an Integer key,
    ''' so Insert, Fill, Update and Delete override base members with exactly these types. Every
    ''' method disposes the connection it gets from Connexion when it returns. That property must
    ''' therefore hand out a connection that no other code still needs.
    ''' </summary>
    Public MustInherit Class Sous_dossier_Base
        Inherits ServiceBase(Of Sous_dossierDataSet, Sous_dossierDataSet.Sous_dossierDataTable, Sous_dossierDataSet.Sous_dossierRow, Sous_dossierCritere, Integer, Entreprise)


#Region " Constructeur "

        ''' <summary>
        ''' The dossier ID is forwarded unchanged to ServiceBase, and this class never reads it
        ''' again. Insert and Update take the dossier from the row's own DossierID, not from this
        ''' value.
        ''' </summary>
        Public Sub New(ByVal dossierID As Integer)
            MyBase.new(dossierID)
        End Sub

#End Region
        


#Region " Méthodes Create-Read-Update-Delete "

        ''' <summary>
        ''' Inserts one row by calling dbo.AddSous_dossier and then stores the returned key in
        ''' newElement.Sous_dossierID, so the caller's row object is changed in place. DossierID is
        ''' read straight from the typed row, so it must be set beforehand. Every other column goes
        ''' through its Is…Null check. The parameter list ends with the accredited association name.
        ''' The nine extra fields that Update sends, and comite_equite_salariale, are not part of
        ''' this call.
        ''' </summary>
        Public Overrides Sub Insert(ByVal newElement As Sous_dossierDataSet.Sous_dossierRow)
            ' Ouverture de la base de données
            Using connexionBD As SqlConnection = Connexion
                ' Ouverture de la connexion
                connexionBD.Open()

                ' Création de l'objet command
                Using commandeSQL As SqlCommand = New SqlCommand("dbo.AddSous_dossier", connexionBD)
                    ' With CommandType.StoredProcedure the command text is taken as a procedure
                    ' name and the parameters are bound by name. Each "@…" name below must
                    ' therefore match the procedure's declared parameter exactly.
                    commandeSQL.CommandType = CommandType.StoredProcedure

                    ' Alimentation des paramètres de la commande
                    commandeSQL.Parameters.Add("@dossierID", SqlDbType.Int).Value = newElement.DossierID
                    ' Pattern used for every optional column. The typed row's Is…Null test picks
                    ' DBNull.Value, and the property getter is only touched when a value exists.
                    ' CObj gives both branches of If the type Object, so a DateTime and DBNull can
                    ' share one expression.
                    commandeSQL.Parameters.Add("@sdoss_date_effective", SqlDbType.DateTime).Value = If(newElement.Issdoss_date_effectiveNull, System.DBNull.Value, CObj(newElement.sdoss_date_effective))
                    ' The declared size of 6 caps what SqlClient transmits. An 8-character value
                    ' such as "ABCDEFGH" is sent as "ABCDEF" with no error raised here.
                    commandeSQL.Parameters.Add("@sdoss_type", SqlDbType.VarChar, 6).Value = If(newElement.Issdoss_typeNull, System.DBNull.Value, CObj(newElement.sdoss_type))
                    commandeSQL.Parameters.Add("@sdoss_taille_entreprise", SqlDbType.Int).Value = If(newElement.Issdoss_taille_entrepriseNull, System.DBNull.Value, CObj(newElement.sdoss_taille_entreprise))
                    commandeSQL.Parameters.Add("@sdoss_date_delai_real", SqlDbType.DateTime).Value = If(newElement.Issdoss_date_delai_realNull, System.DBNull.Value, CObj(newElement.sdoss_date_delai_real))
                    commandeSQL.Parameters.Add("@sdoss_mode_evaluation", SqlDbType.Int).Value = If(newElement.Issdoss_mode_evaluationNull, System.DBNull.Value, CObj(newElement.sdoss_mode_evaluation))
                    commandeSQL.Parameters.Add("@sdoss_methode_estimation", SqlDbType.Int).Value = If(newElement.Issdoss_methode_estimationNull, System.DBNull.Value, CObj(newElement.sdoss_methode_estimation))
                    commandeSQL.Parameters.Add("@sdoss_date_premier_versement", SqlDbType.DateTime).Value = If(newElement.Issdoss_date_premier_versementNull, System.DBNull.Value, CObj(newElement.sdoss_date_premier_versement))
                    ' Char of length 1, so only the first character of a longer string is
                    ' transmitted.
                    commandeSQL.Parameters.Add("@sdoss_mode_versement", SqlDbType.Char, 1).Value = If(newElement.Issdoss_mode_versementNull, System.DBNull.Value, CObj(newElement.sdoss_mode_versement))
                    commandeSQL.Parameters.Add("@sdoss_date_avis_affich", SqlDbType.DateTime).Value = If(newElement.Issdoss_date_avis_affichNull, System.DBNull.Value, CObj(newElement.sdoss_date_avis_affich))
                    ' Capped at 300 characters in the same way as the size-6 field above.
                    commandeSQL.Parameters.Add("@sdoss_moyens_avis_affich", SqlDbType.VarChar, 300).Value = If(newElement.Issdoss_moyens_avis_affichNull, System.DBNull.Value, CObj(newElement.sdoss_moyens_avis_affich))
                    commandeSQL.Parameters.Add("@sdoss_emis_avis_affich", SqlDbType.Bit).Value = If(newElement.Issdoss_emis_avis_affichNull, System.DBNull.Value, CObj(newElement.sdoss_emis_avis_affich))
                    commandeSQL.Parameters.Add("@sdoss_date_affich", SqlDbType.DateTime).Value = If(newElement.Issdoss_date_affichNull, System.DBNull.Value, CObj(newElement.sdoss_date_affich))
                    commandeSQL.Parameters.Add("@sdoss_date_nouv_affich", SqlDbType.DateTime).Value = If(newElement.Issdoss_date_nouv_affichNull, System.DBNull.Value, CObj(newElement.sdoss_date_nouv_affich))
                    ' No size is given, so SqlClient infers the parameter length from each value
                    ' actually sent.
                    commandeSQL.Parameters.Add("@sdoss_repond_affich", SqlDbType.VarChar).Value = If(newElement.Issdoss_repond_affichNull, System.DBNull.Value, CObj(newElement.sdoss_repond_affich))
                    commandeSQL.Parameters.Add("@sdoss_modif_nouv_affich", SqlDbType.Bit).Value = If(newElement.Issdoss_modif_nouv_affichNull, System.DBNull.Value, CObj(newElement.sdoss_modif_nouv_affich))
                    commandeSQL.Parameters.Add("@sdoss_precis_modif_nouv_affich", SqlDbType.VarChar).Value = If(newElement.Issdoss_precis_modif_nouv_affichNull, System.DBNull.Value, CObj(newElement.sdoss_precis_modif_nouv_affich))
                    commandeSQL.Parameters.Add("@sdoss_description_affich_10_49", SqlDbType.VarChar).Value = If(newElement.Issdoss_description_affich_10_49Null, System.DBNull.Value, CObj(newElement.sdoss_description_affich_10_49))
                    commandeSQL.Parameters.Add("@sdoss_description_affich_prog", SqlDbType.VarChar).Value = If(newElement.Issdoss_description_affich_progNull, System.DBNull.Value, CObj(newElement.sdoss_description_affich_prog))
                    commandeSQL.Parameters.Add("@sdoss_description_affich_prog_autre", SqlDbType.VarChar).Value = If(newElement.Issdoss_description_affich_prog_autreNull, System.DBNull.Value, CObj(newElement.sdoss_description_affich_prog_autre))
                    commandeSQL.Parameters.Add("@sdoss_maintien_realise_par", SqlDbType.Int).Value = If(newElement.Issdoss_maintien_realise_parNull, System.DBNull.Value, CObj(newElement.sdoss_maintien_realise_par))
                    commandeSQL.Parameters.Add("@sdoss_description_affich_maintien", SqlDbType.VarChar).Value = If(newElement.Issdoss_description_affich_maintienNull, System.DBNull.Value, CObj(newElement.sdoss_description_affich_maintien))
                    commandeSQL.Parameters.Add("@sdoss_maintien_affich_liste", SqlDbType.VarChar).Value = If(newElement.Issdoss_maintien_affich_listeNull, System.DBNull.Value, CObj(newElement.sdoss_maintien_affich_liste))
                    commandeSQL.Parameters.Add("@sdoss_date_donnee", SqlDbType.DateTime).Value = If(newElement.Issdoss_date_donneeNull, System.DBNull.Value, CObj(newElement.sdoss_date_donnee))
                    ' The capitalised accessors (IsSdoss_…, Sdoss_…) follow the same
                    ' null-to-DBNull rule as the lower-case ones above.
                    commandeSQL.Parameters.Add("@sdoss_nbr_membre_comite", SqlDbType.Int).Value = If(newElement.IsSdoss_nbr_membre_comiteNull, System.DBNull.Value, CObj(newElement.Sdoss_nbr_membre_comite))
                    commandeSQL.Parameters.Add("@sdoss_presence_assoc", SqlDbType.Bit).Value = If(newElement.IsSdoss_presence_assocNull, System.DBNull.Value, CObj(newElement.Sdoss_presence_assoc))
                    ' The accented parameter name must match the procedure's parameter character
                    ' for character, or the call fails when the parameter is bound.
                    commandeSQL.Parameters.Add("@sdoss_modif_étapes", SqlDbType.Bit).Value = If(newElement.IsSdoss_modif_étapesNull, System.DBNull.Value, CObj(newElement.Sdoss_modif_étapes))
                    commandeSQL.Parameters.Add("@sdoss_precision_modif_etape", SqlDbType.VarChar).Value = If(newElement.IsSdoss_precision_modif_etapeNull, System.DBNull.Value, CObj(newElement.Sdoss_precision_modif_etape))
                    ' The 75-character limit truncates longer association names before they are
                    ' sent.
                    commandeSQL.Parameters.Add("@sdoss_nom_assoc_accredite", SqlDbType.VarChar, 75).Value = If(newElement.IsSdoss_nom_assoc_accrediteNull, System.DBNull.Value, CObj(newElement.Sdoss_nom_assoc_accredite))


                    ' ExecuteScalar returns the first column of the first row that the procedure
                    ' produces, and that Object is converted to Integer for the row's key. If no
                    ' row comes back the result is Nothing, which converts to 0. Callers that need
                    ' the key, for example to link child records, must read it from the row after
                    ' this call.
                    newElement.Sous_dossierID = commandeSQL.ExecuteScalar()
                End Using
                ' Fermeture de la connexion
                connexionBD.Close()
            End Using
        End Sub


        ''' <summary>
        ''' Runs dbo.GetSous_dossier with one parameter per criteria field and loads the result into
        ''' sourceDataset.Sous_dossier. Only the table's contents are changed and the dataset
        ''' reference itself is never replaced. After loading, the table's DefaultView is sorted by
        ''' Sous_dossierID ascending. That sort affects views and binding, not the order of the Rows
        ''' collection. If the query throws, the sort line is never reached.
        ''' </summary>
        Public Overrides Sub Fill(ByRef sourceDataset As Sous_dossierDataSet,
                                  ByVal criteria As Sous_dossierCritere)
            ' Ouverture de la base de données
            Using connexionBD As SqlConnection = Connexion
                ' Ouverture de la connexion
                connexionBD.Open()

                ' The adapter's SelectCommand carries the procedure name and all filter
                ' parameters. Disposing the adapter at the end of the block also disposes that
                ' command.
                Using commandeSQL As SqlDataAdapter = New SqlDataAdapter("dbo.GetSous_dossier", connexionBD)
                    commandeSQL.SelectCommand.CommandType = CommandType.StoredProcedure

                    ' Alimentation des paramètres de la commande
                    commandeSQL.SelectCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value =
                        If(criteria.Sous_dossierID.HasValue, criteria.Sous_dossierID.Value, System.DBNull.Value)
                    ' Each Nullable criterion with no value is sent as SQL NULL, otherwise its
                    ' value is sent. For example, DossierID = 12 sends 12, and an unset DossierID
                    ' sends NULL.
                    commandeSQL.SelectCommand.Parameters.Add("@dossierID", SqlDbType.Int).Value =
                        If(criteria.DossierID.HasValue, criteria.DossierID.Value, System.DBNull.Value)
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_date_effective", SqlDbType.DateTime).Value =
                        If(criteria.Sdoss_date_effective.HasValue, criteria.Sdoss_date_effective.Value, System.DBNull.Value)
                    ' String criteria use IsNullOrEmpty, so both Nothing and "" become SQL NULL.
                    ' An empty string therefore cannot be passed to the procedure as a real value.
                    ' The size of 6 truncates longer filter text exactly as on insert.
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_type", SqlDbType.VarChar, 6).Value =
                        If(String.IsNullOrEmpty(criteria.Sdoss_type), System.DBNull.Value, CObj(criteria.Sdoss_type))
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_taille_entreprise", SqlDbType.Int).Value =
                        If(criteria.Sdoss_taille_entreprise.HasValue, criteria.Sdoss_taille_entreprise.Value, System.DBNull.Value)
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_date_delai_real", SqlDbType.DateTime).Value =
                        If(criteria.Sdoss_date_delai_real.HasValue, criteria.Sdoss_date_delai_real.Value, System.DBNull.Value)
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_mode_evaluation", SqlDbType.Int).Value =
                        If(criteria.Sdoss_mode_evaluation.HasValue, criteria.Sdoss_mode_evaluation.Value, System.DBNull.Value)
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_methode_estimation", SqlDbType.Int).Value =
                        If(criteria.Sdoss_methode_estimation.HasValue, criteria.Sdoss_methode_estimation.Value, System.DBNull.Value)
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_date_premier_versement", SqlDbType.DateTime).Value =
                        If(criteria.Sdoss_date_premier_versement.HasValue, criteria.Sdoss_date_premier_versement.Value, System.DBNull.Value)
                    ' Char(1) filter, so a longer criterion string is cut to its first character
                    ' before it is sent.
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_mode_versement", SqlDbType.Char, 1).Value =
                        If(String.IsNullOrEmpty(criteria.Sdoss_mode_versement), System.DBNull.Value, CObj(criteria.Sdoss_mode_versement))
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_date_avis_affich", SqlDbType.DateTime).Value =
                        If(criteria.Sdoss_date_avis_affich.HasValue, criteria.Sdoss_date_avis_affich.Value, System.DBNull.Value)
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_moyens_avis_affich", SqlDbType.VarChar, 300).Value =
                        If(String.IsNullOrEmpty(criteria.Sdoss_moyens_avis_affich), System.DBNull.Value, CObj(criteria.Sdoss_moyens_avis_affich))
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_emis_avis_affich", SqlDbType.Bit).Value =
                        If(criteria.Sdoss_emis_avis_affich.HasValue, criteria.Sdoss_emis_avis_affich.Value, System.DBNull.Value)
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_date_affich", SqlDbType.DateTime).Value =
                        If(criteria.Sdoss_date_affich.HasValue, criteria.Sdoss_date_affich.Value, System.DBNull.Value)
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_date_nouv_affich", SqlDbType.DateTime).Value =
                        If(criteria.Sdoss_date_nouv_affich.HasValue, criteria.Sdoss_date_nouv_affich.Value, System.DBNull.Value)
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_repond_affich", SqlDbType.VarChar).Value =
                        If(String.IsNullOrEmpty(criteria.Sdoss_repond_affich), System.DBNull.Value, CObj(criteria.Sdoss_repond_affich))
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_modif_nouv_affich", SqlDbType.Bit).Value =
                        If(criteria.Sdoss_modif_nouv_affich.HasValue, criteria.Sdoss_modif_nouv_affich.Value, System.DBNull.Value)
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_precis_modif_nouv_affich", SqlDbType.VarChar).Value =
                        If(String.IsNullOrEmpty(criteria.Sdoss_precis_modif_nouv_affich), System.DBNull.Value, CObj(criteria.Sdoss_precis_modif_nouv_affich))
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_description_affich_10_49", SqlDbType.VarChar).Value =
                        If(String.IsNullOrEmpty(criteria.Sdoss_description_affich_10_49), System.DBNull.Value, CObj(criteria.Sdoss_description_affich_10_49))
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_description_affich_prog", SqlDbType.VarChar).Value =
                        If(String.IsNullOrEmpty(criteria.Sdoss_description_affich_prog), System.DBNull.Value, CObj(criteria.Sdoss_description_affich_prog))
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_description_affich_prog_autre", SqlDbType.VarChar).Value =
                        If(String.IsNullOrEmpty(criteria.Sdoss_description_affich_prog_autre), System.DBNull.Value, CObj(criteria.Sdoss_description_affich_prog_autre))
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_maintien_realise_par", SqlDbType.Int).Value =
                        If(criteria.Sdoss_maintien_realise_par.HasValue, criteria.Sdoss_maintien_realise_par.Value, System.DBNull.Value)
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_description_affich_maintien", SqlDbType.VarChar).Value =
                        If(String.IsNullOrEmpty(criteria.Sdoss_description_affich_maintien), System.DBNull.Value, CObj(criteria.Sdoss_description_affich_maintien))
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_maintien_affich_liste", SqlDbType.VarChar).Value =
                        If(String.IsNullOrEmpty(criteria.Sdoss_maintien_affich_liste), System.DBNull.Value, CObj(criteria.Sdoss_maintien_affich_liste))
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_date_donnee", SqlDbType.DateTime).Value =
                        If(criteria.Sdoss_date_donnee.HasValue, criteria.Sdoss_date_donnee.Value, System.DBNull.Value)
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_nbr_membre_comite", SqlDbType.Int).Value =
                        If(criteria.Sdoss_nbr_membre_comite.HasValue, criteria.Sdoss_nbr_membre_comite.Value, System.DBNull.Value)
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_presence_assoc", SqlDbType.Bit).Value =
                        If(criteria.Sdoss_presence_assoc.HasValue, criteria.Sdoss_presence_assoc.Value, System.DBNull.Value)
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_modif_étapes", SqlDbType.Bit).Value =
                        If(criteria.Sdoss_modif_étapes.HasValue, criteria.Sdoss_modif_étapes.Value, System.DBNull.Value)
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_precision_modif_etape", SqlDbType.VarChar).Value =
                        If(String.IsNullOrEmpty(criteria.Sdoss_precision_modif_etape), System.DBNull.Value, CObj(criteria.Sdoss_precision_modif_etape))
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_nom_assoc_accredite", SqlDbType.VarChar, 75).Value =
                        If(String.IsNullOrEmpty(criteria.Sdoss_nom_assoc_accredite), System.DBNull.Value, CObj(criteria.Sdoss_nom_assoc_accredite))

                    ' This filter has no matching parameter in Insert. Its value comes from a
                    ' Nullable criterion sent as a Bit.
                    commandeSQL.SelectCommand.Parameters.Add("@sdoss_comite_equite_salariale", SqlDbType.Bit).Value =
                        If(criteria.sdoss_comite_equite_salariale.HasValue, criteria.sdoss_comite_equite_salariale.Value, System.DBNull.Value)
                    ' Fill appends to rows already present in the table. If the table defines a
                    ' primary key, incoming rows with a matching key refresh the existing ones;
                    ' otherwise repeated calls add duplicates. Because the connection is already
                    ' open, the adapter leaves it open, which is why it is closed explicitly
                    ' below.
                    commandeSQL.Fill(sourceDataset.Sous_dossier)
                End Using

                ' Fermeture de la connexion
                connexionBD.Close()
            End Using

            ' Tri par défaut de la vue
            sourceDataset.Sous_dossier.DefaultView.Sort = "Sous_dossierID ASC"
        End Sub

        ''' <summary>
        ''' Sends every column of updatedElement to dbo.UpdateSous_dossier, with the key identifying
        ''' the record. Optional columns use the same Is…Null to DBNull mapping as Insert, so a
        ''' column cleared in the row is written as NULL rather than skipped. Nothing is written
        ''' back into the row, and its RowState is not changed by this method.
        ''' </summary>
        Public Overrides Sub Update(ByVal updatedElement As Sous_dossierDataSet.Sous_dossierRow)
            ' Ouverture de la base de données
            Using connexionBD As SqlConnection = Connexion
                ' Ouverture de la connexion
                connexionBD.Open()

                ' Création de l'objet command
                Using commandeSQL As SqlCommand = New SqlCommand("dbo.UpdateSous_dossier", connexionBD)
                    commandeSQL.CommandType = CommandType.StoredProcedure

                    ' Alimentation des paramètres de la commande
                    commandeSQL.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = updatedElement.Sous_dossierID
                    ' The key above and DossierID here are read without null checks, so both must
                    ' hold values. Otherwise the typed row accessor throws before anything is
                    ' sent.
                    commandeSQL.Parameters.Add("@dossierID", SqlDbType.Int).Value = updatedElement.DossierID
                    ' Same optional-column mapping and size limits as the matching Insert
                    ' parameters.
                    commandeSQL.Parameters.Add("@sdoss_date_effective", SqlDbType.DateTime).Value = If(updatedElement.Issdoss_date_effectiveNull, System.DBNull.Value, CObj(updatedElement.sdoss_date_effective))
                    commandeSQL.Parameters.Add("@sdoss_type", SqlDbType.VarChar, 6).Value = If(updatedElement.Issdoss_typeNull, System.DBNull.Value, CObj(updatedElement.sdoss_type))
                    commandeSQL.Parameters.Add("@sdoss_taille_entreprise", SqlDbType.Int).Value = If(updatedElement.Issdoss_taille_entrepriseNull, System.DBNull.Value, CObj(updatedElement.sdoss_taille_entreprise))
                    commandeSQL.Parameters.Add("@sdoss_date_delai_real", SqlDbType.DateTime).Value = If(updatedElement.Issdoss_date_delai_realNull, System.DBNull.Value, CObj(updatedElement.sdoss_date_delai_real))
                    commandeSQL.Parameters.Add("@sdoss_mode_evaluation", SqlDbType.Int).Value = If(updatedElement.Issdoss_mode_evaluationNull, System.DBNull.Value, CObj(updatedElement.sdoss_mode_evaluation))
                    commandeSQL.Parameters.Add("@sdoss_methode_estimation", SqlDbType.Int).Value = If(updatedElement.Issdoss_methode_estimationNull, System.DBNull.Value, CObj(updatedElement.sdoss_methode_estimation))
                    commandeSQL.Parameters.Add("@sdoss_date_premier_versement", SqlDbType.DateTime).Value = If(updatedElement.Issdoss_date_premier_versementNull, System.DBNull.Value, CObj(updatedElement.sdoss_date_premier_versement))
                    commandeSQL.Parameters.Add("@sdoss_mode_versement", SqlDbType.Char, 1).Value = If(updatedElement.Issdoss_mode_versementNull, System.DBNull.Value, CObj(updatedElement.sdoss_mode_versement))
                    commandeSQL.Parameters.Add("@sdoss_date_avis_affich", SqlDbType.DateTime).Value = If(updatedElement.Issdoss_date_avis_affichNull, System.DBNull.Value, CObj(updatedElement.sdoss_date_avis_affich))
                    commandeSQL.Parameters.Add("@sdoss_moyens_avis_affich", SqlDbType.VarChar, 300).Value = If(updatedElement.Issdoss_moyens_avis_affichNull, System.DBNull.Value, CObj(updatedElement.sdoss_moyens_avis_affich))
                    commandeSQL.Parameters.Add("@sdoss_emis_avis_affich", SqlDbType.Bit).Value = If(updatedElement.Issdoss_emis_avis_affichNull, System.DBNull.Value, CObj(updatedElement.sdoss_emis_avis_affich))
                    commandeSQL.Parameters.Add("@sdoss_date_affich", SqlDbType.DateTime).Value = If(updatedElement.Issdoss_date_affichNull, System.DBNull.Value, CObj(updatedElement.sdoss_date_affich))
                    commandeSQL.Parameters.Add("@sdoss_date_nouv_affich", SqlDbType.DateTime).Value = If(updatedElement.Issdoss_date_nouv_affichNull, System.DBNull.Value, CObj(updatedElement.sdoss_date_nouv_affich))
                    commandeSQL.Parameters.Add("@sdoss_repond_affich", SqlDbType.VarChar).Value = If(updatedElement.Issdoss_repond_affichNull, System.DBNull.Value, CObj(updatedElement.sdoss_repond_affich))
                    commandeSQL.Parameters.Add("@sdoss_modif_nouv_affich", SqlDbType.Bit).Value = If(updatedElement.Issdoss_modif_nouv_affichNull, System.DBNull.Value, CObj(updatedElement.sdoss_modif_nouv_affich))
                    commandeSQL.Parameters.Add("@sdoss_precis_modif_nouv_affich", SqlDbType.VarChar).Value = If(updatedElement.Issdoss_precis_modif_nouv_affichNull, System.DBNull.Value, CObj(updatedElement.sdoss_precis_modif_nouv_affich))
                    commandeSQL.Parameters.Add("@sdoss_description_affich_10_49", SqlDbType.VarChar).Value = If(updatedElement.Issdoss_description_affich_10_49Null, System.DBNull.Value, CObj(updatedElement.sdoss_description_affich_10_49))
                    commandeSQL.Parameters.Add("@sdoss_description_affich_prog", SqlDbType.VarChar).Value = If(updatedElement.Issdoss_description_affich_progNull, System.DBNull.Value, CObj(updatedElement.sdoss_description_affich_prog))
                    commandeSQL.Parameters.Add("@sdoss_description_affich_prog_autre", SqlDbType.VarChar).Value = If(updatedElement.Issdoss_description_affich_prog_autreNull, System.DBNull.Value, CObj(updatedElement.sdoss_description_affich_prog_autre))
                    commandeSQL.Parameters.Add("@sdoss_maintien_realise_par", SqlDbType.Int).Value = If(updatedElement.Issdoss_maintien_realise_parNull, System.DBNull.Value, CObj(updatedElement.sdoss_maintien_realise_par))
                    commandeSQL.Parameters.Add("@sdoss_description_affich_maintien", SqlDbType.VarChar).Value = If(updatedElement.Issdoss_description_affich_maintienNull, System.DBNull.Value, CObj(updatedElement.sdoss_description_affich_maintien))
                    commandeSQL.Parameters.Add("@sdoss_maintien_affich_liste", SqlDbType.VarChar).Value = If(updatedElement.Issdoss_maintien_affich_listeNull, System.DBNull.Value, CObj(updatedElement.sdoss_maintien_affich_liste))
                    commandeSQL.Parameters.Add("@sdoss_date_donnee", SqlDbType.DateTime).Value = If(updatedElement.Issdoss_date_donneeNull, System.DBNull.Value, CObj(updatedElement.sdoss_date_donnee))
                    commandeSQL.Parameters.Add("@sdoss_nbr_membre_comite", SqlDbType.Int).Value = If(updatedElement.IsSdoss_nbr_membre_comiteNull, System.DBNull.Value, CObj(updatedElement.Sdoss_nbr_membre_comite))
                    commandeSQL.Parameters.Add("@sdoss_presence_assoc", SqlDbType.Bit).Value = If(updatedElement.IsSdoss_presence_assocNull, System.DBNull.Value, CObj(updatedElement.Sdoss_presence_assoc))
                    commandeSQL.Parameters.Add("@sdoss_modif_étapes", SqlDbType.Bit).Value = If(updatedElement.IsSdoss_modif_étapesNull, System.DBNull.Value, CObj(updatedElement.Sdoss_modif_étapes))
                    commandeSQL.Parameters.Add("@sdoss_precision_modif_etape", SqlDbType.VarChar).Value = If(updatedElement.IsSdoss_precision_modif_etapeNull, System.DBNull.Value, CObj(updatedElement.Sdoss_precision_modif_etape))
                    commandeSQL.Parameters.Add("@sdoss_nom_assoc_accredite", SqlDbType.VarChar, 75).Value = If(updatedElement.IsSdoss_nom_assoc_accrediteNull, System.DBNull.Value, CObj(updatedElement.Sdoss_nom_assoc_accredite))


                    ' The parameters from here to the end are sent only by Update. A record
                    ' created through Insert gets values for these columns only when it is later
                    ' updated, or from whatever the procedure does on insert.
                    commandeSQL.Parameters.Add("@Sdoss_mode_aff_actif", SqlDbType.Bit).Value = If(updatedElement.IsSdoss_mode_aff_actifNull, System.DBNull.Value, CObj(updatedElement.Sdoss_mode_aff_actif))
                    commandeSQL.Parameters.Add("@sdoss_date_premier_versement_exercice", SqlDbType.DateTime).Value = If(updatedElement.Issdoss_date_premier_versement_exerciceNull, System.DBNull.Value, CObj(updatedElement.sdoss_date_premier_versement_exercice))
                    commandeSQL.Parameters.Add("@sdoss_date_donnee_fin", SqlDbType.DateTime).Value = If(updatedElement.Issdoss_date_donnee_finNull, System.DBNull.Value, CObj(updatedElement.sdoss_date_donnee_fin))
                    commandeSQL.Parameters.Add("@sdoss_proces_parti", SqlDbType.Bit).Value = If(updatedElement.Issdoss_proces_partiNull, System.DBNull.Value, CObj(updatedElement.sdoss_proces_parti))
                    commandeSQL.Parameters.Add("@sdoss_obsv_proces_parti", SqlDbType.VarChar).Value = If(updatedElement.Issdoss_obsv_proces_partiNull, System.DBNull.Value, CObj(updatedElement.sdoss_obsv_proces_parti))
                    commandeSQL.Parameters.Add("@sdoss_affich_rens_addi", SqlDbType.Bit).Value = If(updatedElement.Issdoss_affich_rens_addiNull, System.DBNull.Value, CObj(updatedElement.sdoss_affich_rens_addi))
                    commandeSQL.Parameters.Add("@sdoss_obsv_rens_addi", SqlDbType.VarChar).Value = If(updatedElement.Issdoss_obsv_rens_addiNull, System.DBNull.Value, CObj(updatedElement.sdoss_obsv_rens_addi))
                    commandeSQL.Parameters.Add("@sdoss_infos_proces_parti", SqlDbType.VarChar).Value = If(updatedElement.Issdoss_infos_proces_partiNull, System.DBNull.Value, CObj(updatedElement.sdoss_infos_proces_parti))
                    ' Sent as VarChar with its length inferred from the value, using the row's own
                    ' null check like the other optional columns.
                    commandeSQL.Parameters.Add("@sdoss_comite_equite_salariale", SqlDbType.VarChar).Value = If(updatedElement.Issdoss_comite_equite_salarialeNull, System.DBNull.Value, CObj(updatedElement.sdoss_comite_equite_salariale))

                    ' The affected-row count returned by ExecuteNonQuery is not read. An ID that
                    ' matches no record therefore completes without any signal to the caller.
                    commandeSQL.ExecuteNonQuery()
                End Using
                ' Fermeture de la connexion
                connexionBD.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Deletes the record whose Sous_dossierID equals elementKey through
        ''' dbo.DeleteSous_dossier. Only the key is sent, and no row object or dataset is touched,
        ''' so the caller must remove any loaded copy of the row itself.
        ''' </summary>
        Public Overrides Sub Delete(ByVal elementKey As Integer)
            ' Ouverture de la base de données
            Using connexionBD As SqlConnection = Connexion
                ' Ouverture de la connexion
                connexionBD.Open()

                Using commandeSQL As SqlCommand = New SqlCommand("dbo.DeleteSous_dossier", connexionBD)
                    commandeSQL.CommandType = CommandType.StoredProcedure

                    ' Alimentation des paramètres de la commande
                    commandeSQL.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = elementKey
                    ' As with Update, the number of deleted rows is ignored. An unknown key
                    ' returns normally, and any constraint error raised by the procedure surfaces
                    ' as a SqlException. The Using blocks still dispose the command and connection
                    ' in that case.
                    commandeSQL.ExecuteNonQuery()
                End Using
                ' Fermeture de la connexion
                connexionBD.Close()
            End Using
        End Sub

#End Region

    End Class
End Namespace
