' Reads and writes job category rows of a sub-file through stored procedures, using one connection
' per call. Each data method gets a fresh SqlConnection from the inherited Connexion, maps row
' columns or input-object properties onto typed parameters, and turns null row columns into
' DBNull.Value. Write methods push values produced by the database, such as new IDs and assigned
' category numbers, back into the caller's row, so the same object stays current after the call.
' Two methods chain procedures on one open connection: Insert adds the row and then asks for its
' number, and the spread-gap update saves the entered gap before recomputing it. The counting and
' validation methods return the single scalar that their procedure yields.
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.Categorie_EmploiDataSet
Imports LORVODOR.Data
Imports LORVODOR.Utilitaires
Imports System.Data.SqlClient

''' <summary>
''' Adds procedure-backed operations on top of the base class. Each one opens and disposes its own
''' connection, so the methods can be called in any order and independently of one another.
''' </summary>
Public Class Categorie_Emploi
    Inherits Base.Categorie_Emploi_Base

    ''' <summary>
    ''' The dossier identifier is passed unchanged to the base constructor, and nothing else is set
    ''' up here.
    ''' </summary>
    Sub New(ByVal dossierID As Integer)
        MyBase.new(dossierID)
    End Sub

    ''' <summary>
    ''' Permet d'associer/copier la catégorie d'un autre sous dossier de maintien
    ''' Gère la cohérence entre le taux horaire,l'échelle salariale par rapport au "sous dossier de maintien" lié
    ''' </summary>
    ''' <param name="pIntrant"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AssocierCategorie(ByVal pIntrant As IntrantAssocierCategorie) As Categorie_EmploiDataSet.Categorie_EmploiRow

        ' The Using blocks dispose the command and the connection even when the procedure raises
        ' an error. In that case the row is returned unchanged, because the ID is only assigned
        ' after ExecuteNonQuery succeeds.
        Using cn As SqlConnection = Connexion()
            cn.Open()
            Using cmd As New SqlCommand("V2_DupliqueCategorie", cn)

                cmd.CommandType = CommandType.StoredProcedure

                ' The destination sub-file and the category number come from the row being
                ' associated, while the source maintenance sub-file comes from the input object,
                ' so the caller must fill both before calling.
                cmd.Parameters.Add("@SousDossierIDDest", SqlDbType.Int).Value = pIntrant.DonneCategorieEmploi.Sous_dossierID
                cmd.Parameters.Add("@NumeroCategorie", SqlDbType.Int).Value = pIntrant.DonneCategorieEmploi.categ_num
                cmd.Parameters.Add("@SousDossierIDMaintien", SqlDbType.Int).Value = pIntrant.IdSousDossierMaintien
                ' Each flag goes through the same pattern: if the typed column is null the
                ' procedure receives DBNull.Value, otherwise it receives the Boolean. CObj gives
                ' both branches of If the type Object so that either value can be assigned to the
                ' parameter.
                cmd.Parameters.Add("@categ_resp_semb", SqlDbType.Bit).Value = If(pIntrant.DonneCategorieEmploi.Iscateg_resp_sembNull = False, _
                                                                                  CObj(pIntrant.DonneCategorieEmploi.categ_resp_semb), _
                                                                                  DBNull.Value)
                cmd.Parameters.Add("@categ_meme_echelle", SqlDbType.Bit).Value = If(pIntrant.DonneCategorieEmploi.Iscateg_meme_echelleNull = False, _
                                                                                     CObj(pIntrant.DonneCategorieEmploi.categ_meme_echelle), _
                                                                                     DBNull.Value)
                cmd.Parameters.Add("@categ_progression", SqlDbType.Bit).Value = If(pIntrant.DonneCategorieEmploi.Iscateg_progressionNull = False, _
                                                                                    CObj(pIntrant.DonneCategorieEmploi.categ_progression), _
                                                                                    DBNull.Value)
                cmd.Parameters.Add("@categ_taux_unique", SqlDbType.Bit).Value = If(pIntrant.DonneCategorieEmploi.Iscateg_taux_uniqueNull = False, _
                                                                                    CObj(pIntrant.DonneCategorieEmploi.categ_taux_unique), _
                                                                                    DBNull.Value)
                cmd.Parameters.Add("@categ_flex_av_semb", SqlDbType.Bit).Value = If(pIntrant.DonneCategorieEmploi.Iscateg_flex_av_sembNull = False, _
                                                                                     CObj(pIntrant.DonneCategorieEmploi.categ_flex_av_semb), _
                                                                                     DBNull.Value)
                ' The integer result comes back through the procedure's RETURN value rather than a
                ' result set, so the parameter is declared with ReturnValue direction and can only
                ' be read after execution.
                cmd.Parameters.Add("@Result", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                cmd.ExecuteNonQuery()

                ' The returned value becomes the row's categ_empl_ID. Convert.ToInt32 accepts any
                ' numeric type the return parameter holds.
                pIntrant.DonneCategorieEmploi.categ_empl_ID = Convert.ToInt32(cmd.Parameters("@Result").Value)
            End Using

            cn.Close()
        End Using
        ' The same row instance that arrived in pIntrant is returned, now carrying the ID assigned
        ' by the procedure, so callers holding either reference see the change.
        Return pIntrant.DonneCategorieEmploi
    End Function

    ''' <summary>
    ''' Permet de savoir si l'on a des catégories d'emploi manquante, si c'est le cas, on retourne 
    ''' les catégories manquantes
    ''' </summary>
    ''' <param name="pIntrant"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ObtenirCategorieEmploiManquante(ByVal pIntrant As IntrantObtenirCategorieEmploiManquante) As ExtrantObtenirCategorieEmploiManquante

        ' The result object is created before the query, so its list is only set once the reader
        ' has been consumed.
        Dim Retour As New ExtrantObtenirCategorieEmploiManquante

        Using cn As SqlConnection = Connexion()
            cn.Open()

            Using cmd As New SqlCommand("V2_ObtenirCategorieManquante", cn)

                cmd.CommandType = CommandType.StoredProcedure
                ' Only the sub-file identifier is sent, and the procedure decides which categories
                ' count as missing.
                cmd.Parameters.Add("@IdSousDossier", SqlDbType.Int).Value = pIntrant.IdSousDossier

                ' The reader stays open on this connection while ToList walks its rows. The list
                ' is built before the command and the connection are disposed, so the returned
                ' objects do not depend on the reader afterwards.
                Dim dr As SqlDataReader = cmd.ExecuteReader()

                Retour.ListeCategorieEmploi = dr.ToList(Of CategorieEmploiComplet)()
            End Using

            cn.Close()
        End Using

        Return Retour

    End Function

    ''' <summary>
    ''' Asks the procedure to recompute the spread gap for a sub-file, either for one category or
    ''' with NULL as the category number. No result is read back, so callers must reload the rows to
    ''' see the effect.
    ''' </summary>
    Public Sub CalculerEcartEtalement(ByVal pIntrant As IntrantCalculerEcartEtalement)

        Using cn As SqlConnection = Me.Connexion()
            cn.Open()
            Using cmd As New SqlCommand("V2_CalculerEcartEtalement", cn)

                ' The parameter value is typed Object so that it can hold either DBNull.Value or
                ' the Integer category number. An empty NumeroCategorieEmploi, for example
                ' Nothing, leaves it at DBNull.Value.
                Dim NumCategorie As Object = DBNull.Value

                If pIntrant.NumeroCategorieEmploi.HasValue Then
                    NumCategorie = pIntrant.NumeroCategorieEmploi.Value
                End If

                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@IdSousDossier", SqlDbType.Int).Value = pIntrant.IdSousDossier
                cmd.Parameters.Add("@NoCategorieEmploi", SqlDbType.Int).Value = NumCategorie
                cmd.ExecuteNonQuery()
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Saves the entered gap and payment count for one category, then recomputes the spread on the
    ''' same connection. For example, with EcartEtalement empty, both columns are sent as NULL and
    ''' the recomputation step is skipped entirely. With a value, the values are saved first and
    ''' V2_CalculerEcartEtalement then runs for that category number.
    ''' </summary>
    Public Sub MiseAjourEcartEtalementCategorieEmploi(ByVal pIntrant As IntrantMiseAjourEcartEtalementCategorieEmploi)

        Using laConnexion As SqlConnection = Me.Connexion()
            laConnexion.Open()

            Using sqlCommand As New SqlClient.SqlCommand("dbo.V2_MAJCategorieEmploi", laConnexion)
                sqlCommand.CommandType = CommandType.StoredProcedure
                sqlCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = pIntrant.IdSousDossier
                sqlCommand.Parameters.Add("@categ_num", SqlDbType.Int).Value = pIntrant.NumeroCategorie
                ' Whether the payment count is sent depends only on whether the gap has a value.
                ' NombreVersement is not checked on its own, so it is sent with the gap or cleared
                ' with it.
                If pIntrant.EcartEtalement.HasValue Then
                    sqlCommand.Parameters.Add("@categ_nbr_versement_exercice", SqlDbType.Int).Value = pIntrant.NombreVersement
                    sqlCommand.Parameters.Add("@categ_ecart_saisi_exercice", SqlDbType.Decimal).Value = pIntrant.EcartEtalement
                Else
                    sqlCommand.Parameters.Add("@categ_nbr_versement_exercice", SqlDbType.Int).Value = DBNull.Value
                    sqlCommand.Parameters.Add("@categ_ecart_saisi_exercice", SqlDbType.Decimal).Value = DBNull.Value
                End If

                sqlCommand.ExecuteNonQuery()
            End Using


            ' The same condition as the update is tested again, so the recomputation runs only
            ' after a gap value has been written. It reuses the open connection instead of calling
            ' CalculerEcartEtalement, which would open a second one.
            If pIntrant.EcartEtalement.HasValue Then
                Using cmd As New SqlCommand("V2_CalculerEcartEtalement", laConnexion)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.Add("@IdSousDossier", SqlDbType.Int).Value = pIntrant.IdSousDossier
                    ' Unlike CalculerEcartEtalement, the category number here is always concrete
                    ' and never NULL, so only that category is targeted.
                    cmd.Parameters.Add("@NoCategorieEmploi", SqlDbType.Int).Value = pIntrant.NumeroCategorie
                    cmd.ExecuteNonQuery()
                End Using
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Renames a category across the maintenance sub-file by sending the maintenance sub-file ID,
    ''' the new name and the category number. Which rows the procedure touches is decided entirely
    ''' by the procedure.
    ''' </summary>
    Public Sub MiseAjourTousNomCategorie(ByVal pIntrant As IntrantMiseAjourTousNomCategorie)

        Using laConnexion As SqlConnection = Me.Connexion()
            laConnexion.Open()

            Using sqlCommand As New SqlClient.SqlCommand("dbo.V2_MAJTousNomCategorieEmploi", laConnexion)
                sqlCommand.CommandType = CommandType.StoredProcedure

                sqlCommand.Parameters.Add("@sousDossierMaintienId", SqlDbType.Int).Value = pIntrant.IdSousDossierMaintien
                ' The 75-character size matches the one used for categ_nom in Insert, so a name
                ' accepted here has the same length limit as one set at creation.
                sqlCommand.Parameters.Add("@NomCategorieEmploi", SqlDbType.VarChar, 75).Value = pIntrant.NomCategorieEmploi
                sqlCommand.Parameters.Add("@NumeroCategorieEmploi", SqlDbType.Int).Value = pIntrant.NumeroCategorie

                sqlCommand.ExecuteNonQuery()
            End Using
        End Using

    End Sub

#Region " Insert(newElement) "

    ''' <summary>
    ''' Ajoute un élément dans la base de donnée
    ''' </summary>
    ''' <param name="newElement">La row contenant les données à ajouter</param>
    ''' <remarks></remarks>
    Public Overrides Sub Insert(ByVal newElement As Categorie_EmploiRow)

        ' Runs two procedures in sequence on one connection. The add returns the new primary key,
        ' and UpdateCategorie_EmploiNum then receives that key and returns the category number.
        ' Both values are written back into newElement, so the caller's row ends up with its ID
        ' and its number.
        Using laConnexion As SqlConnection = Me.Connexion()
            laConnexion.Open()

            Using sqlCommand As New SqlClient.SqlCommand("dbo.AjouterCategorie_Emploi", laConnexion)
                sqlCommand.CommandType = CommandType.StoredProcedure
                ' Sous_dossierID, categ_nom and categ_taux_horaire are read without a null test,
                ' so they must be set in the row, because typed DataSet accessors throw when the
                ' column holds DBNull.
                sqlCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = newElement.Sous_dossierID
                ' categ_num may be null at this point, since the second procedure below supplies
                ' the number that the row finally keeps.
                sqlCommand.Parameters.Add("@categ_num", SqlDbType.Int).Value = If(newElement.Iscateg_numNull = False, CObj(newElement.categ_num), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_nom", SqlDbType.VarChar, 75).Value = newElement.categ_nom
                sqlCommand.Parameters.Add("@categ_taux_horaire", SqlDbType.Decimal).Value = newElement.categ_taux_horaire

                sqlCommand.Parameters.Add("@categ_ecart_calc_dollar", SqlDbType.Decimal).Value = If(newElement.Iscateg_ecart_calc_dollarNull = False, CObj(newElement.categ_ecart_calc_dollar), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_ecart_calc_pourcen", SqlDbType.Decimal).Value = If(newElement.Iscateg_ecart_calc_pourcenNull = False, CObj(newElement.categ_ecart_calc_pourcen), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_nbr_versement", SqlDbType.Int).Value = If(newElement.Iscateg_nbr_versementNull = False, CObj(newElement.categ_nbr_versement), DBNull.Value)

                sqlCommand.Parameters.Add("@categ_choix_mod_ind", SqlDbType.Int).Value = If(newElement.Iscateg_choix_mod_indNull = False, CObj(newElement.categ_choix_mod_ind), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_resp_semb", SqlDbType.Bit).Value = If(newElement.Iscateg_resp_sembNull = False, CObj(newElement.categ_resp_semb), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_taux_unique", SqlDbType.Bit).Value = If(newElement.Iscateg_taux_uniqueNull = False, CObj(newElement.categ_taux_unique), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_meme_echelle", SqlDbType.Bit).Value = If(newElement.Iscateg_meme_echelleNull = False, CObj(newElement.categ_meme_echelle), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_progression", SqlDbType.Bit).Value = If(newElement.Iscateg_progressionNull = False, CObj(newElement.categ_progression), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_flex_av_semb", SqlDbType.Bit).Value = If(newElement.Iscateg_flex_av_sembNull = False, CObj(newElement.categ_flex_av_semb), DBNull.Value)
                ' No size is given for this VarChar, so the parameter size follows the length of
                ' the string actually supplied.
                sqlCommand.Parameters.Add("@categ_justification", SqlDbType.VarChar).Value = If(newElement.Iscateg_justificationNull = False, CObj(newElement.categ_justification), DBNull.Value)

                sqlCommand.Parameters.Add("@categ_nbr_femme", SqlDbType.Int).Value = If(newElement.Iscateg_nbr_femmeNull = False, CObj(newElement.categ_nbr_femme), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_nbr_homme", SqlDbType.Int).Value = If(newElement.Iscateg_nbr_hommeNull = False, CObj(newElement.categ_nbr_homme), DBNull.Value)
                ' These single-character codes are sent as Char(1) and stay NULL when the row
                ' column is null. Their meaning is defined by the database, not here.
                sqlCommand.Parameters.Add("@categ_stereotype", SqlDbType.Char, 1).Value = If(newElement.Iscateg_stereotypeNull = False, CObj(newElement.categ_stereotype), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_historique", SqlDbType.Char, 1).Value = If(newElement.Iscateg_historiqueNull = False, CObj(newElement.categ_historique), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_pourcen_effectif", SqlDbType.Char, 1).Value = If(newElement.Iscateg_pourcen_effectifNull = False, CObj(newElement.categ_pourcen_effectif), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_decis_predomin", SqlDbType.Char, 1).Value = If(newElement.Iscateg_decis_predominNull = False, CObj(newElement.categ_decis_predomin), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_just_decis_predomin", SqlDbType.VarChar, 300).Value = If(newElement.Iscateg_just_decis_predominNull = False, CObj(newElement.categ_just_decis_predomin), DBNull.Value)

                'Ajout Sp3
                sqlCommand.Parameters.Add("@categ_valeur_pontg", SqlDbType.Int).Value = If(newElement.Iscateg_valeur_pontgNull = False, CObj(newElement.categ_valeur_pontg), DBNull.Value)
                ' The benefit group reference is optional: a null column sends NULL instead of an
                ' ID.
                sqlCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(newElement.Isgroupe_avantage_idNull = False, CObj(newElement.groupe_avantage_id), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_remun_flexible", SqlDbType.Decimal).Value = If(newElement.Iscateg_remun_flexibleNull = False, CObj(newElement.categ_remun_flexible), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_avantage_pecun", SqlDbType.Decimal).Value = If(newElement.Iscateg_avantage_pecunNull = False, CObj(newElement.categ_avantage_pecun), DBNull.Value)

                sqlCommand.Parameters.Add("@categ_ecart_autorise", SqlDbType.Decimal).Value = If(newElement.Iscateg_ecart_autoriseNull = False, CObj(newElement.categ_ecart_autorise), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_just_ecart_autorise", SqlDbType.VarChar, 300).Value = If(newElement.Iscateg_just_ecart_autoriseNull = False, CObj(newElement.categ_just_ecart_autorise), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_ecart_calc_exercice", SqlDbType.Decimal).Value = If(newElement.Iscateg_ecart_calc_exerciceNull = False, CObj(newElement.categ_ecart_calc_exercice), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_nbr_versement_exercice", SqlDbType.Int).Value = If(newElement.Iscateg_nbr_versement_exerciceNull = False, CObj(newElement.categ_nbr_versement_exercice), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_ecart_saisi_exercice", SqlDbType.Decimal).Value = If(newElement.Iscateg_taux_compar_exerciceNull = False, CObj(newElement.categ_ecart_saisi_exercice), DBNull.Value)

                ' DirectCast only unboxes, so the procedure's first column must come back as an
                ' Int32. A decimal or bigint scalar would fail the cast, unlike the
                ' Convert.ToInt32 used in AssocierCategorie.
                newElement.categ_empl_ID = DirectCast(sqlCommand.ExecuteScalar(), Integer)
            End Using

            ' This step must follow the add because it needs the categ_empl_ID that was just
            ' assigned. If the add throws, this step never runs and the row keeps no ID.
            Using sqlCommand As New SqlClient.SqlCommand("dbo.UpdateCategorie_EmploiNum", laConnexion)
                sqlCommand.CommandType = CommandType.StoredProcedure
                sqlCommand.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = newElement.categ_empl_ID
                ' The category number returned here overwrites whatever categ_num the row carried
                ' before the insert.
                newElement.categ_num = DirectCast(sqlCommand.ExecuteScalar(), Integer)
            End Using

            laConnexion.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Ajoute un élément dans la base de donnée pour la conversion de la V1
    ''' </summary>
    ''' <param name="newElement">La row contenant les données à ajouter</param>
    ''' <remarks></remarks>
    Public Sub InsertConversion(ByVal newElement As Categorie_EmploiRow)

        ' Sends the same procedure the same parameter list as Insert but stops after the add, so
        ' only categ_empl_ID is written back and the row's categ_num is left as supplied. Any
        ' parameter added to or removed from Insert has to be mirrored here, since both call
        ' AjouterCategorie_Emploi.
        Using laConnexion As SqlConnection = Me.Connexion()
            laConnexion.Open()

            Using sqlCommand As New SqlClient.SqlCommand("dbo.AjouterCategorie_Emploi", laConnexion)
                sqlCommand.CommandType = CommandType.StoredProcedure
                sqlCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = newElement.Sous_dossierID
                sqlCommand.Parameters.Add("@categ_num", SqlDbType.Int).Value = If(newElement.Iscateg_numNull = False, CObj(newElement.categ_num), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_nom", SqlDbType.VarChar, 75).Value = newElement.categ_nom
                sqlCommand.Parameters.Add("@categ_taux_horaire", SqlDbType.Decimal).Value = newElement.categ_taux_horaire

                sqlCommand.Parameters.Add("@categ_ecart_calc_dollar", SqlDbType.Decimal).Value = If(newElement.Iscateg_ecart_calc_dollarNull = False, CObj(newElement.categ_ecart_calc_dollar), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_ecart_calc_pourcen", SqlDbType.Decimal).Value = If(newElement.Iscateg_ecart_calc_pourcenNull = False, CObj(newElement.categ_ecart_calc_pourcen), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_nbr_versement", SqlDbType.Int).Value = If(newElement.Iscateg_nbr_versementNull = False, CObj(newElement.categ_nbr_versement), DBNull.Value)

                sqlCommand.Parameters.Add("@categ_choix_mod_ind", SqlDbType.Int).Value = If(newElement.Iscateg_choix_mod_indNull = False, CObj(newElement.categ_choix_mod_ind), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_resp_semb", SqlDbType.Bit).Value = If(newElement.Iscateg_resp_sembNull = False, CObj(newElement.categ_resp_semb), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_taux_unique", SqlDbType.Bit).Value = If(newElement.Iscateg_taux_uniqueNull = False, CObj(newElement.categ_taux_unique), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_meme_echelle", SqlDbType.Bit).Value = If(newElement.Iscateg_meme_echelleNull = False, CObj(newElement.categ_meme_echelle), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_progression", SqlDbType.Bit).Value = If(newElement.Iscateg_progressionNull = False, CObj(newElement.categ_progression), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_flex_av_semb", SqlDbType.Bit).Value = If(newElement.Iscateg_flex_av_sembNull = False, CObj(newElement.categ_flex_av_semb), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_justification", SqlDbType.VarChar).Value = If(newElement.Iscateg_justificationNull = False, CObj(newElement.categ_justification), DBNull.Value)

                sqlCommand.Parameters.Add("@categ_nbr_femme", SqlDbType.Int).Value = If(newElement.Iscateg_nbr_femmeNull = False, CObj(newElement.categ_nbr_femme), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_nbr_homme", SqlDbType.Int).Value = If(newElement.Iscateg_nbr_hommeNull = False, CObj(newElement.categ_nbr_homme), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_stereotype", SqlDbType.Char, 1).Value = If(newElement.Iscateg_stereotypeNull = False, CObj(newElement.categ_stereotype), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_historique", SqlDbType.Char, 1).Value = If(newElement.Iscateg_historiqueNull = False, CObj(newElement.categ_historique), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_pourcen_effectif", SqlDbType.Char, 1).Value = If(newElement.Iscateg_pourcen_effectifNull = False, CObj(newElement.categ_pourcen_effectif), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_decis_predomin", SqlDbType.Char, 1).Value = If(newElement.Iscateg_decis_predominNull = False, CObj(newElement.categ_decis_predomin), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_just_decis_predomin", SqlDbType.VarChar, 300).Value = If(newElement.Iscateg_just_decis_predominNull = False, CObj(newElement.categ_just_decis_predomin), DBNull.Value)

                'Ajout Sp3
                sqlCommand.Parameters.Add("@categ_valeur_pontg", SqlDbType.Int).Value = If(newElement.Iscateg_valeur_pontgNull = False, CObj(newElement.categ_valeur_pontg), DBNull.Value)
                sqlCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(newElement.Isgroupe_avantage_idNull = False, CObj(newElement.groupe_avantage_id), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_remun_flexible", SqlDbType.Decimal).Value = If(newElement.Iscateg_remun_flexibleNull = False, CObj(newElement.categ_remun_flexible), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_avantage_pecun", SqlDbType.Decimal).Value = If(newElement.Iscateg_avantage_pecunNull = False, CObj(newElement.categ_avantage_pecun), DBNull.Value)

                sqlCommand.Parameters.Add("@categ_ecart_autorise", SqlDbType.Decimal).Value = If(newElement.Iscateg_ecart_autoriseNull = False, CObj(newElement.categ_ecart_autorise), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_just_ecart_autorise", SqlDbType.VarChar, 300).Value = If(newElement.Iscateg_just_ecart_autoriseNull = False, CObj(newElement.categ_just_ecart_autorise), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_ecart_calc_exercice", SqlDbType.Decimal).Value = If(newElement.Iscateg_ecart_calc_exerciceNull = False, CObj(newElement.categ_ecart_calc_exercice), DBNull.Value)
                sqlCommand.Parameters.Add("@categ_nbr_versement_exercice", SqlDbType.Int).Value = If(newElement.Iscateg_nbr_versement_exerciceNull = False, CObj(newElement.categ_nbr_versement_exercice), DBNull.Value)
                'Changement de type à la demande du générateur
                sqlCommand.Parameters.Add("@categ_ecart_saisi_exercice", SqlDbType.Decimal).Value = If(newElement.Iscateg_taux_compar_exerciceNull = False, CObj(newElement.categ_ecart_saisi_exercice), DBNull.Value)

                ' As in Insert, the scalar must be a boxed Int32 for DirectCast to succeed.
                newElement.categ_empl_ID = DirectCast(sqlCommand.ExecuteScalar(), Integer)
            End Using

            laConnexion.Close()
        End Using

    End Sub

#End Region



#Region " GetNombreCategorieSansDecision(ByVal critere As Categorie_EmploiCritere) "

    ''' <summary>
    ''' Retourne le nombre de catégorie qui n'ont pas de décision prise
    ''' </summary>
    ''' <param name="critere"></param>
    ''' <returns></returns>
    ''' <remarks>Le critère doit contenir le sous_dossierID</remarks>
    Public Function GetNombreCategorieSansDecision(ByVal critere As Categorie_EmploiCritere) As Integer
        ' Only critere.Sous_dossierID is read from the criteria, and every other field of the
        ' object is ignored.
        Dim retVal As Integer = 0

        Using laConnexion As SqlConnection = Me.Connexion()
            laConnexion.Open()

            Using sqlCommand As New SqlClient.SqlCommand("dbo.GetNombreCategorieSansDecision", laConnexion)
                sqlCommand.CommandType = CommandType.StoredProcedure
                sqlCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = critere.Sous_dossierID
                ' The count is returned exactly as the procedure yields it, and it must be an
                ' Int32 for the DirectCast to work.
                retVal = DirectCast(sqlCommand.ExecuteScalar(), Integer)
            End Using
            laConnexion.Close()
        End Using
        Return retVal
    End Function

#End Region

#Region " GetNombreCategoriePredominance(ByVal critere As Categorie_EmploiCritere) "

    ''' <summary>
    ''' Retourne le nombre de catégorie selon un type de décision spécifique
    ''' </summary>
    ''' <param name="critere"></param>
    ''' <returns></returns>
    ''' <remarks>Le critère doit contenir le sous_dossierID et le type de décision</remarks>
    Public Function GetNombreCategoriePredominance(ByVal critere As Categorie_EmploiCritere) As Integer
        ' Counts categories of a sub-file that have a given decision code. Both Sous_dossierID and
        ' Categ_decis_predomin must be set on the criteria.
        Dim retVal As Integer = 0

        Using laConnexion As SqlConnection = Me.Connexion()
            laConnexion.Open()

            Using sqlCommand As New SqlClient.SqlCommand("dbo.GetNombreCategoriePredominance", laConnexion)
                sqlCommand.CommandType = CommandType.StoredProcedure
                sqlCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = critere.Sous_dossierID
                ' No size is given for this Char, so the size comes from the supplied value. It
                ' matches the one-character categ_decis_predomin code that Insert stores.
                sqlCommand.Parameters.Add("@categ_decis_predomin", SqlDbType.Char).Value = critere.Categ_decis_predomin
                retVal = DirectCast(sqlCommand.ExecuteScalar(), Integer)
            End Using
            laConnexion.Close()
        End Using
        Return retVal
    End Function

#End Region

#Region " ValiderNiveauxFormationCategorie(ByVal sous_dossierID) "

    ''' <summary>
    ''' Retourne le nombre de catégorie avec niveau de formation non comparable
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ValiderNiveauxFormationCategorie(ByVal sous_dossierID As Integer) As Boolean
        ' The scalar is converted to a Boolean: a bit or a non-zero integer gives True, zero gives
        ' False, and an empty result returned as Nothing also yields False through
        ' Convert.ToBoolean.
        Dim retVal As Boolean = False

        Using laConnexion As SqlConnection = Me.Connexion()
            laConnexion.Open()

            Using sqlCommand As New SqlClient.SqlCommand("dbo.GetValiderNiveauxFormationCategorie", laConnexion)
                sqlCommand.CommandType = CommandType.StoredProcedure
                sqlCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = sous_dossierID
                ' A DBNull scalar would make Convert.ToBoolean throw, so the procedure is expected
                ' to return a non-null value whenever it returns a row.
                retVal = Convert.ToBoolean(sqlCommand.ExecuteScalar())
            End Using
            laConnexion.Close()
        End Using
        Return retVal
    End Function

#End Region

#Region " GetNbPonderationNullMethodeAutreSousDossier(ByVal sous_dossierID As Integer) "

    ''' <summary>
    ''' Retourne le nombre d'items pour lesquels le choix a été fait d'utiliser une autre méthode en regard d'un autre sous-dossier 
    ''' pour déterminer les pointages des want Réf: Const_Autre ds le comp
    ''' mais on utilise les pointages d'un autre sous-dossier 
    ''' Et lorvodor pointages sont nuls
    ''' </summary>
    ''' <param name="sous_dossierID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetNbPonderationNullMethodeAutreSousDossier(ByVal sous_dossierID As Integer) As Integer
        ' The sub-file ID is the only input, and the count comes straight from
        ' GetNbPointageNullMethodeAutreSousDossier.
        Dim retVal As Integer = 0

        Using laConnexion As SqlConnection = Me.Connexion()
            laConnexion.Open()

            Using sqlCommand As New SqlClient.SqlCommand("dbo.GetNbPointageNullMethodeAutreSousDossier", laConnexion)
                sqlCommand.CommandType = CommandType.StoredProcedure
                sqlCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = sous_dossierID
                ' The result must be an Int32 for DirectCast, as with the other counting methods
                ' in this class.
                retVal = DirectCast(sqlCommand.ExecuteScalar(), Integer)
            End Using
            laConnexion.Close()
        End Using
        Return retVal
    End Function

#End Region

#Region " GetNbCategorieChoixModaliteNulle(ByVal sous_dossierID As Integer) "

    ''' <summary>
    ''' Retourne le nombre de catégories pour lesquelles il manque le choix de modalité
    ''' </summary>
    ''' <param name="sous_dossierID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetNbCategorieChoixModaliteNulle(ByVal sous_dossierID As Integer) As Integer
        ' Returns the count of categories of the sub-file that lack a modality choice, as computed
        ' by the procedure. The method only reads and never changes data.
        Dim retVal As Integer = 0

        Using laConnexion As SqlConnection = Me.Connexion()
            laConnexion.Open()

            Using sqlCommand As New SqlClient.SqlCommand("dbo.GetNbCategorieChoixModaliteNulle", laConnexion)
                sqlCommand.CommandType = CommandType.StoredProcedure
                sqlCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = sous_dossierID
                retVal = DirectCast(sqlCommand.ExecuteScalar(), Integer)
            End Using
            laConnexion.Close()
        End Using
        Return retVal
    End Function

#End Region

#Region " GetNbCategorieEcartNull(ByVal sous_dossierID As Integer) "

    ''' <summary>
    ''' Retourne le nombre de catégories dont l'écart est nul
    ''' </summary>
    ''' <param name="sous_dossierID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetNbCategorieEcartNull(ByVal sous_dossierID As Integer) As Integer
        ' Returns the count of the sub-file's categories whose gap is null, as computed by the
        ' procedure. It follows the same single-scalar pattern and Int32 requirement as the other
        ' counters.
        Dim retVal As Integer = 0

        Using laConnexion As SqlConnection = Me.Connexion()
            laConnexion.Open()

            Using sqlCommand As New SqlClient.SqlCommand("dbo.GetNbCategorieEcartNull", laConnexion)
                sqlCommand.CommandType = CommandType.StoredProcedure
                sqlCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = sous_dossierID
                retVal = DirectCast(sqlCommand.ExecuteScalar(), Integer)
            End Using
            laConnexion.Close()
        End Using
        Return retVal
    End Function

#End Region


#Region " Delete(elementKey) "

    ''' <summary>
    ''' Supprime un élément de la base de donnée avec la clé primaire
    ''' </summary>
    ''' <param name="elementKey">La clé primaire de l'élément à supprimer</param>
    ''' <remarks></remarks>
    Public Overrides Sub Delete(ByVal elementKey As Integer)

        ' Deletes by primary key only. The affected-row count from ExecuteNonQuery is discarded,
        ' so an ID that matches no row raises no error here.
        Using laConnexion As SqlConnection = Me.Connexion()
            laConnexion.Open()

            Using sqlCommand As New SqlClient.SqlCommand("dbo.SupprimerCategorie_Emploi", laConnexion)
                sqlCommand.CommandType = CommandType.StoredProcedure
                sqlCommand.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = elementKey
                sqlCommand.ExecuteNonQuery()
            End Using

            laConnexion.Close()
        End Using

    End Sub

#End Region

End Class
