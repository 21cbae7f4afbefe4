' Checks, recalculates and stores indemnity calculations for a sub-file, where each calculation
' row carries a ResultatCalculerIndemnite that is saved as XML. Stored procedures load the
' calculations, the employment categories with their holders, and the events. CalculerIndemnite
' reloads one saved result and compares its stored preferences and events with the current ones.
' When they differ, it rebuilds the payment dates through CalculerPeriode, CalculerIndemnites,
' DeterminerProchaineDate and FusionnerIndemnite, then saves. ValiderCalculIndemnite runs the same
' kind of comparison over every calculation of the sub-file but only counts, deletes or rewrites
' rows. Each database method opens and closes its own connection from the inherited Connexion.
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires
Public Class ServiceCalculIndemnite : Inherits Base.ServiceBase2(Of LORVODOR.BD.Entreprise)
    Implements IServiceCalculIndemnite
    ''' <summary>
    ''' The dossier id is only forwarded to the base service, which supplies the Connexion used by
    ''' every query in this class.
    ''' </summary>
    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    ''' <summary>
    ''' Classifies every stored calculation of the sub-file and returns counters. A row counts as
    ''' inactive (and is optionally deleted), incomplete (never calculated), or invalid (optionally
    ''' rewritten), and is checked in that order with Continue For. Deleted rows are a subset of the
    ''' inactive count and updated rows a subset of the invalid count; rows that pass all three
    ''' checks are not counted beyond NombreCalculIndemnite.
    ''' </summary>
    Public Function ValiderCalculIndemnite(pIntrant As IntrantValiderCalculIndemnite) As ExtrantValiderCalculIndemnite Implements IServiceCalculIndemnite.ValiderCalculIndemnite

        Dim extrant = New ExtrantValiderCalculIndemnite
        ' Without a first payment date or a payment mode there is nothing to compare against, so
        ' every counter stays at its default.
        If pIntrant.DatePremierVersement = Date.MinValue OrElse String.IsNullOrWhiteSpace(pIntrant.ModeVersement) Then Return extrant

        ' "$" selects the Prorata mode and any other value selects Taux_Horaire; CalculerIndemnite
        ' and ObtenirEvenementIndemnite use the same mapping, so the mode compared below matches
        ' the one stored by a recalculation.
        Dim modeversement = CType(IIf(pIntrant.ModeVersement = "$", EnumModeCalculAjustement.Prorata, EnumModeCalculAjustement.Taux_Horaire), EnumModeCalculAjustement)
        '1. Obtenir les calculs d'indemnite 
        Dim listecalculs = ObtenirCalculIndemnite(New IntrantObtenirCalculIndemnite() With {
                          .DatePremierVersement = pIntrant.DatePremierVersement,
                          .IdSousDossier = pIntrant.IdSousDossier
                          })
        ' IdIndemnite is left unset here, so ObtenirCalculIndemnite sends a null id and the
        ' procedure is not narrowed to one calculation.
        extrant.NombreCalculIndemnite = listecalculs.ListeCalculIndemnite.Count
        '2. Obtenir les évènements selon la date de premier versements
        Dim listeEvenements = ObtenirEvenementIndemnite(New IntrantObtenirEvenementIndemnite() With {
                                                                           .ModeVersement = pIntrant.ModeVersement,
                                                                           .SousDossierMaintienID = pIntrant.IdSousDossier}).ListeEvenementsIndemnite
        '3. Obtenir les categories d'emplois pour verifier si elles existent encore 
        Dim listeCategorieEmploi = ObtenirCategorieEmploi(New IntrantObtenirCategorieEmploi() With {.IdSousDossier = pIntrant.IdSousDossier}).ListeCategorieEmplois
        ' Events were loaded once without a Titulaire, so no category filter was sent, and they
        ' are split per category inside the loop instead of querying once per calculation.
        For Each calculIndemnite In listecalculs.ListeCalculIndemnite
            Dim catemp = calculIndemnite.NumeroCategorieEmploi
            Dim nomcategorieemploi = calculIndemnite.NomCategorieEmploi
            ' Value throws if a loaded row has no IndemniteID, so every row returned by the
            ' procedure is expected to carry one.
            Dim idIndemnite = calculIndemnite.IndemniteID.Value
            Dim resultat = calculIndemnite.ResultatCalculeIndemnite
            'Segmenter la liste des Elements par categorie
            Dim evenements = listeEvenements.Where(Function(SD) SD.NumeroCategorieEmploi = catemp).ToList()

            '1. Voir si le titulaire est actifs  : Si il n'existe aucune categorie d'emploi a ce numerooun nom n'est pas le meme alors titulaire inactif
            If listeCategorieEmploi.Any(Function(SD) SD.NumeroCategorieEmploi = catemp OrElse SD.NomCategorieEmploi = nomcategorieemploi) = False Then
                extrant.NombreCalculInactif += 1
                'Si supprimer titulaire inactif     
                If pIntrant.SupprimeInactive Then
                    extrant.NombreCalculSupprime += 1
                    ' The deleted row is still in the list being enumerated; the list is in
                    ' memory, so deleting the database row does not disturb the loop.
                    SupprimerCalculIndemnite(New IntrantSupprimerCalculIndemnite With {.IdIndemnite = idIndemnite})
                End If
                Continue For
            End If

            '2. Voir si il y a un résulat de calcul : date calcul sans valeur il n'y a pas de calcul
            If calculIndemnite.DateCalcul Is Nothing Then
                extrant.NombreCalculIncomplet += 1
                Continue For
            End If

            '3. Si une difference existe, le calcul est invalide
            If (resultat.PreferencesCalcul.DatePremierVersement <> pIntrant.DatePremierVersement OrElse resultat.PreferencesCalcul.ModeCalculAjustement <> modeversement OrElse ComparerEvenement(evenements, resultat.ParametresCalculCourant.ListeEvenementsCourant, EnumResultatCalcul.Identique) <> EnumResultatCalcul.Identique) Then
                extrant.NombreCalculInvalide += 1
                If pIntrant.MettreAJourInvalide Then
                    extrant.NombreCalculMAJ += 1
                    ' The stored result is reserialized unchanged, not recalculated. Category
                    ' number, holder name and DateCalcul are left at their defaults, which
                    ' MettreAJourCalculIndemnite sends to the procedure as database nulls.
                    MettreAJourCalculIndemnite(New CalculIndemnite() With {
                                                   .IndemniteID = idIndemnite,
                                                   .ContenuXML = (New ServiceSerialisation).SerialiserXml(resultat, True, True)
                                                   })
                End If

            End If
        Next
        Return extrant
    End Function

    ''' <summary>
    ''' Deletes one calculation row by its id through a stored procedure; no other rows or counters
    ''' are touched.
    ''' </summary>
    Public Sub SupprimerCalculIndemnite(pIntrant As IntrantSupprimerCalculIndemnite) Implements IServiceCalculIndemnite.SupprimerCalculIndemnite
        Using connexion = Me.Connexion
            'Ouverture de la connexion
            connexion.Open()
            Using commande = New SqlClient.SqlCommand("V2_SupprimerCalculIndemnite", connexion)
                commande.CommandType = CommandType.StoredProcedure
                commande.Parameters.Add("@IndemniteID", SqlDbType.Int).Value = pIntrant.IdIndemnite
                commande.ExecuteNonQuery()
            End Using
            'Fermeture de la connexion
            connexion.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The reader returns one row per category and holder pair. A new CategorieEmploi is started
    ''' whenever the mapping helper reports a new instance, and each following row adds its holder
    ''' to the most recently added category, so rows of one category must arrive together.
    ''' </summary>
    Public Function ObtenirCategorieEmploi(pIntrant As IntrantObtenirCategorieEmploi) As ExtrantObtenirCategorieEmploi Implements IServiceCalculIndemnite.ObtenirCategorieEmploi
        Dim extrant = New ExtrantObtenirCategorieEmploi() With
                {.ListeCategorieEmplois = New List(Of CategorieEmploi)}
        Using connexion = Me.Connexion
            'Ouverture de la connexion
            connexion.Open()
            Using commande = New SqlClient.SqlCommand("V2_ObtenirCategorieEmploi", connexion)
                commande.CommandType = CommandType.StoredProcedure
                commande.Parameters.Add("@Sous_dossierID", SqlDbType.Int).Value = pIntrant.IdSousDossier
                'Lancement de la commande
                Dim donneesLues = commande.ExecuteReader()
                ' The ordinal is looked up once before the loop; the column must exist in the
                ' result set even when it holds no value.
                Dim indexTitulaire = donneesLues.GetOrdinal("titulaire")
                Dim structureEntite = donneesLues.InitialiserTransfert(Of CategorieEmploi)()
                While donneesLues.Read()
                    '1. Generer la categorie emploi
                    If (donneesLues.EstNouvelleInstance(Of CategorieEmploi)(structureEntite)) Then
                        extrant.ListeCategorieEmplois.Add(donneesLues.ObtenirInstance(Of CategorieEmploi)(structureEntite))
                        ' The holder list is created right after the category is added so the step
                        ' below can always append to Last.
                        extrant.ListeCategorieEmplois.Last.ListeTitulaires = New List(Of String)
                    End If
                    '2. Gerer l'ajout de titulaire
                    If donneesLues.IsDBNull(indexTitulaire) = False Then
                        Dim nomtitulaire = donneesLues.GetString(indexTitulaire)
                        ' Null holders are skipped and a name already in the list is not added
                        ' twice, so a category with no holders keeps an empty list.
                        If extrant.ListeCategorieEmplois.Last.ListeTitulaires.Any(Function(SD) SD = nomtitulaire) = False Then
                            extrant.ListeCategorieEmplois.Last.ListeTitulaires.Add(nomtitulaire)
                        End If

                    End If
                End While
            End Using
            'Fermeture de la connexion
            connexion.Close()
        End Using

        Return extrant

    End Function

    ''' <summary>
    ''' Loads calculations for a sub-file, optionally narrowed to one IndemniteID, and fills each
    ''' one's payment summary before returning it.
    ''' </summary>
    Public Function ObtenirCalculIndemnite(pIntrant As IntrantObtenirCalculIndemnite) As ExtrantObtenirCalculIndemnite Implements IServiceCalculIndemnite.ObtenirCalculIndemnite
        Dim extrant As New ExtrantObtenirCalculIndemnite

        Using connexion = Me.Connexion
            'Ouverture de la connexion
            connexion.Open()
            Using commande = New SqlClient.SqlCommand("V2_ObtenirCalculIndemnite", connexion)
                commande.CommandType = CommandType.StoredProcedure
                commande.Parameters.Add("@Sous_DossierID", SqlDbType.Int).Value = pIntrant.IdSousDossier
                ' IIf evaluates both branches and returns Object; an absent id is sent as DBNull
                ' rather than Nothing, because a parameter set to Nothing is not sent as a
                ' database null.
                commande.Parameters.Add("@IndemniteID", SqlDbType.Int).Value = IIf(pIntrant.IdIndemnite IsNot Nothing, pIntrant.IdIndemnite, DBNull.Value)
                'Lancement de la commande

                Dim donneesLues = commande.ExecuteReader()
                Dim structureEntite = donneesLues.InitialiserTransfert(Of CalculIndemnite)()
                extrant.ListeCalculIndemnite = New List(Of CalculIndemnite)
                Dim calculIndemnite As CalculIndemnite
                While donneesLues.Read
                    If donneesLues.EstNouvelleInstance(Of CalculIndemnite)(structureEntite) Then
                        calculIndemnite = donneesLues.ObtenirInstance(Of CalculIndemnite)(structureEntite)
                        ' Only the first row of each entity becomes a calculation;
                        ' CompleterCalculIndemnite copies the payment amounts and totals out of
                        ' its stored result.
                        extrant.ListeCalculIndemnite.Add(CompleterCalculIndemnite(calculIndemnite))
                    End If
                End While
            End Using

            'Fermeture de la connexion
            connexion.Close()
        End Using
        ' The payment date zone is built from the requested date even when no calculation was
        ' found.
        extrant.ZoneDateVersement = New ZoneDateVersement(pIntrant.DatePremierVersement)
        Return extrant
    End Function

    ''' <summary>
    ''' An existing id means the row is already stored and is updated; without an id a new row is
    ''' inserted.
    ''' </summary>
    Public Sub EnregistrerCalculIndemnite(pIntrant As IntrantEnregistrerCalculIndemnite) Implements IServiceCalculIndemnite.EnregistrerCalculIndemnite
        If pIntrant.CalculIndemnite.IndemniteID.HasValue Then
            MettreAJourCalculIndemnite(pIntrant.CalculIndemnite)
        Else
            AjouterCalculIndemnite(pIntrant.CalculIndemnite)
        End If
    End Sub

    ''' <summary>
    ''' Loads the indemnity events of a sub-file for one payment mode, optionally limited to one
    ''' employment category, and echoes the holder and the derived calculation mode back in the
    ''' result.
    ''' </summary>
    Public Function ObtenirEvenementIndemnite(pIntrant As IntrantObtenirEvenementIndemnite) As ExtrantObtenirEvenementIndemnite Implements IServiceCalculIndemnite.ObtenirEvenementIndemnite
        Dim extrant As New ExtrantObtenirEvenementIndemnite With {.Titulaire = pIntrant.Titulaire}
        extrant.ModeCalculAjustement = CType(IIf(pIntrant.ModeVersement = "$", EnumModeCalculAjustement.Prorata, EnumModeCalculAjustement.Taux_Horaire), EnumModeCalculAjustement)
        Using connexion = Me.Connexion
            connexion.Open()
            ' Declared without a type so it can hold either an Integer category number or
            ' DBNull.Value.
            Dim categorienumero
            ' A missing holder or a category number of zero or less sends a null category, so
            ' events of every category are returned; ValiderCalculIndemnite relies on this and
            ' filters by category itself.
            If pIntrant.Titulaire IsNot Nothing AndAlso pIntrant.Titulaire.NumeroCategorieEmploi > 0 Then
                categorienumero = pIntrant.Titulaire.NumeroCategorieEmploi
            Else
                categorienumero = DBNull.Value
            End If
            Using commande = New SqlClient.SqlCommand("V2_ObtenirEvenementIndemnite", connexion)
                commande.CommandType = CommandType.StoredProcedure
                commande.Parameters.Add("@IdSousDossierMaintient", SqlDbType.Int).Value = pIntrant.SousDossierMaintienID
                ' The mode travels as a single character, matching the "$" test used to pick the
                ' calculation mode.
                commande.Parameters.Add("@ModeVersement", SqlDbType.Char, 1).Value = pIntrant.ModeVersement
                commande.Parameters.Add("@NumeroCategorie", SqlDbType.Int).Value = categorienumero
                Dim donneesLues As SqlClient.SqlDataReader = commande.ExecuteReader()
                extrant.ListeEvenementsIndemnite = donneesLues.ToList(Of EvenementIndemnite)()
            End Using
            connexion.Close()
        End Using
        Return extrant
    End Function

    ''' <summary>
    ''' Recalculates one stored calculation. Its saved result is reloaded, the requested date and
    ''' mode are applied, events are reloaded for its category, and the state is decided from the
    ''' comparison. The payment dates are rebuilt unless the state is Identique, then payments and
    ''' the comparison snapshot are refreshed, and the result is optionally saved.
    ''' </summary>
    Public Function CalculerIndemnite(pIntrant As IntrantCalculerIndemnite) As ExtrantCalculerIndemnite Implements IServiceCalculIndemnite.CalculerIndemnite
        Dim extrant As New ExtrantCalculerIndemnite
        Dim resultatCalcul As New ResultatCalculerIndemnite

        '1. Récupérer les préférences de calcul
        Dim calculIndemniteExistant = Me.ObtenirCalculIndemnite(New IntrantObtenirCalculIndemnite With {.IdIndemnite = pIntrant.IdIndemnite, .IdSousDossier = pIntrant.IdSousDossier, .DatePremierVersement = pIntrant.DatePremierVersement}).ListeCalculIndemnite.FirstOrDefault
        ' A missing row, a row without a stored result, or a result without preferences returns an
        ' empty output, so callers must check ResultatCalculerIndemnite for Nothing.
        If calculIndemniteExistant Is Nothing OrElse calculIndemniteExistant.ResultatCalculeIndemnite Is Nothing Then Return extrant
        resultatCalcul = calculIndemniteExistant.ResultatCalculeIndemnite
        ' The holder is rebuilt from the row's own columns so that the event query below is
        ' filtered to this calculation's category.
        resultatCalcul.Titulaire = New Titulaire With {.NomCategorieEmploi = calculIndemniteExistant.NomCategorieEmploi, .NomTitulaire = calculIndemniteExistant.NomTitulaire, .NumeroCategorieEmploi = calculIndemniteExistant.NumeroCategorieEmploi}
        If resultatCalcul.PreferencesCalcul Is Nothing Then Return extrant

        resultatCalcul.PreferencesCalcul.DatePremierVersement = pIntrant.DatePremierVersement
        resultatCalcul.PreferencesCalcul.ModeCalculAjustement = CType(IIf(pIntrant.ModeVersement = "$", EnumModeCalculAjustement.Prorata, EnumModeCalculAjustement.Taux_Horaire), EnumModeCalculAjustement)
        ' Suggested hours are kept only in Prorata mode; in Taux_Horaire mode they are forced to 0
        ' before any payment is generated.
        resultatCalcul.PreferencesCalcul.NombreHeureSuggere = CType(IIf(resultatCalcul.PreferencesCalcul.ModeCalculAjustement = EnumModeCalculAjustement.Prorata, resultatCalcul.PreferencesCalcul.NombreHeureSuggere, 0), Decimal)

        resultatCalcul.ListeEvenements = ObtenirEvenementIndemnite(New IntrantObtenirEvenementIndemnite() With
                                                     {.SousDossierMaintienID = pIntrant.IdSousDossier,
                                                     .ModeVersement = pIntrant.ModeVersement,
                                                     .Titulaire = resultatCalcul.Titulaire}).ListeEvenementsIndemnite

        ' An empty but present list of indemnity data means nothing was ever generated, so the
        ' result is Nouveau. A Nothing list falls to the comparison branch instead.
        If resultatCalcul.DonneesIndemnite IsNot Nothing AndAlso resultatCalcul.DonneesIndemnite.Count = 0 Then
            extrant.ResultatCalcul = EnumResultatCalcul.Nouveau
        Else
            ' Preferences are compared first, and ComparerEvenement keeps that state when it is
            ' already DifferenceEvenement or Different, so events are compared only when the
            ' preferences gave another state.
            extrant.ResultatCalcul = resultatCalcul.PreferencesCalcul.ComparerEtatCalcul(resultatCalcul.ParametresCalculCourant.PreferenceCalculCourant)
            extrant.ResultatCalcul = Me.ComparerEvenement(resultatCalcul.ListeEvenements, resultatCalcul.ParametresCalculCourant.ListeEvenementsCourant, extrant.ResultatCalcul)
        End If
        resultatCalcul.ModeVersement = pIntrant.ModeVersement
        ' extrant holds the same object as resultatCalcul, so changes made through either name
        ' below affect the same data.
        extrant.ResultatCalculerIndemnite = resultatCalcul

        Select Case extrant.ResultatCalcul


            ' An unchanged calculation returns the previous payments as loaded. Payments and the
            ' snapshot are not rebuilt and nothing is saved, even when MettreAJour is set.
            Case EnumResultatCalcul.Identique
                '2. dans le cas ou les paramêtres de calcul n'ont pas changé il nous faut les annees de calculs
                '3. Si aucun changement, on retourne le resulat anterieur
                Return extrant

            Case EnumResultatCalcul.DifferenceEvenement
                ' Clearing first also empties resultatCalcul.DonneesIndemnite, which is the same
                ' object. FusionnerIndemnite therefore finds no old data and no agent multipliers
                ' are carried over into the rebuilt dates.
                extrant.ResultatCalculerIndemnite.DonneesIndemnite.Clear()
                extrant.ResultatCalculerIndemnite.DonneesIndemnite = CalculerIndemnites(resultatCalcul)

            Case Else
                ' In every other state the old data is still present, so FusionnerIndemnite copies
                ' the agent multipliers of old payment dates onto new entries with the same date.
                extrant.ResultatCalculerIndemnite.DonneesIndemnite = CalculerIndemnites(resultatCalcul)

        End Select

        ' Payments are recomputed from the new indemnity total, the number of payments and the
        ' first payment date.
        extrant.ResultatCalculerIndemnite.DonneesVersement = New DonneesVersement(extrant.ResultatCalculerIndemnite.DonneesIndemnite.IndemniteTotal, extrant.ResultatCalculerIndemnite.PreferencesCalcul.NombreVersement, extrant.ResultatCalculerIndemnite.PreferencesCalcul.DatePremierVersement)
        ' The snapshot of current events and preferences is what later comparisons in this method
        ' and in ValiderCalculIndemnite measure against.
        extrant.ResultatCalculerIndemnite.ParametresCalculCourant = New ParametresCalculCourant()
        extrant.ResultatCalculerIndemnite.ParametresCalculCourant.ListeEvenementsCourant = extrant.ResultatCalculerIndemnite.ListeEvenements
        extrant.ResultatCalculerIndemnite.ParametresCalculCourant.PreferenceCalculCourant = extrant.ResultatCalculerIndemnite.PreferencesCalcul

        ' A DifferenceEvenement result is returned without saving. Saving requires IdIndemnite to
        ' have a value, because Value throws otherwise.
        If pIntrant.MettreAJour AndAlso extrant.ResultatCalcul <> EnumResultatCalcul.DifferenceEvenement Then
            MettreAJourCalculIndemnite(New CalculIndemnite() With
                                           {.ContenuXML = (New ServiceSerialisation).SerialiserXml(extrant.ResultatCalculerIndemnite, True, True),
                                           .DateCalcul = Date.Now,
                                           .IndemniteID = pIntrant.IdIndemnite.Value})
        End If
        Return extrant
    End Function

    ''' <summary>
    ''' Updates one calculation row. Category numbers of zero or less, blank holder names, a missing
    ''' calculation date and blank XML are sent as database nulls.
    ''' </summary>
    Private Sub MettreAJourCalculIndemnite(calculIndemnite As CalculIndemnite)
        Using connexion = Me.Connexion
            'Ouverture de la connexion
            connexion.Open()
            Using commande = New SqlClient.SqlCommand("V2_MAJCalculIndemnite", connexion)
                commande.CommandType = CommandType.StoredProcedure
                commande.Parameters.Add("@categ_empl_num", SqlDbType.Int).Value = IIf(calculIndemnite.NumeroCategorieEmploi > 0, calculIndemnite.NumeroCategorieEmploi, DBNull.Value)
                commande.Parameters.Add("@indem_nom_titulaire", SqlDbType.VarChar, 70).Value = IIf(String.IsNullOrWhiteSpace(calculIndemnite.NomTitulaire), DBNull.Value, calculIndemnite.NomTitulaire)
                commande.Parameters.Add("@indem_date_calcul", SqlDbType.Date).Value = IIf(calculIndemnite.DateCalcul IsNot Nothing, calculIndemnite.DateCalcul, DBNull.Value)
                commande.Parameters.Add("@IndemniteID", SqlDbType.Int).Value = calculIndemnite.IndemniteID
                If String.IsNullOrWhiteSpace(calculIndemnite.ContenuXML) = False Then
                    commande.Parameters.Add("@indem_contenuXml", SqlDbType.Xml).Value = calculIndemnite.ContenuXML
                Else
                    commande.Parameters.Add("@indem_contenuXml", SqlDbType.Xml).Value = DBNull.Value
                End If
                'Lancement de la commande
                commande.ExecuteNonQuery()
            End Using
            'Fermeture de la connexion
            connexion.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Inserts a new calculation row. Unlike the update, the category number and holder name are
    ''' sent as given; only the date and XML are turned into nulls when absent.
    ''' </summary>
    Private Sub AjouterCalculIndemnite(calculIndemnite As CalculIndemnite)
        Using connexion = Me.Connexion
            'Ouverture de la connexion
            connexion.Open()
            Using commande = New SqlClient.SqlCommand("V2_AjoutCalculIndemnite", connexion)
                commande.CommandType = CommandType.StoredProcedure
                commande.Parameters.Add("@Sous_dossierID", SqlDbType.Int).Value = calculIndemnite.SousDossierID
                commande.Parameters.Add("@categ_empl_num", SqlDbType.Int).Value = calculIndemnite.NumeroCategorieEmploi
                commande.Parameters.Add("@indem_nom_titulaire", SqlDbType.VarChar, 70).Value = calculIndemnite.NomTitulaire
                commande.Parameters.Add("@indem_date_calcul", SqlDbType.Date).Value = IIf(calculIndemnite.DateCalcul IsNot Nothing, calculIndemnite.DateCalcul, DBNull.Value)
                If String.IsNullOrWhiteSpace(calculIndemnite.ContenuXML) = False Then
                    commande.Parameters.Add("@indem_contenuXml", SqlDbType.Xml).Value = calculIndemnite.ContenuXML
                Else
                    commande.Parameters.Add("@indem_contenuXml", SqlDbType.Xml).Value = DBNull.Value
                End If
                'Lancement de la commande
                commande.ExecuteNonQuery()
            End Using
            'Fermeture de la connexion
            connexion.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Returns the incoming state unchanged when it is already DifferenceEvenement or Different.
    ''' Otherwise the lists are compared position by position on gap, date and title, and the result
    ''' is Different on the first mismatch or on unequal counts, and Identique otherwise.
    ''' DifferenceEvenement is never produced here.
    ''' </summary>
    Private Function ComparerEvenement(listeEvenementActuel As List(Of EvenementIndemnite),
                                      listeEvenementCalcul As List(Of EvenementIndemnite),
                                      resultatCalcul As EnumResultatCalcul) As EnumResultatCalcul

        If (resultatCalcul = EnumResultatCalcul.DifferenceEvenement OrElse resultatCalcul = EnumResultatCalcul.Different) Then Return resultatCalcul
        If listeEvenementActuel.Count <> listeEvenementCalcul.Count Then Return EnumResultatCalcul.Different
        For i = 0 To listeEvenementActuel.Count - 1
            ' The match condition is written positively and the mismatch is handled in the Else
            ' branch.
            If (listeEvenementActuel(i).EcartCalcul = listeEvenementCalcul(i).EcartCalcul AndAlso listeEvenementActuel(i).DateEvenement = listeEvenementCalcul(i).DateEvenement AndAlso listeEvenementActuel(i).TitreEvenement = listeEvenementCalcul(i).TitreEvenement) Then
            Else
                Return EnumResultatCalcul.Different
            End If
        Next
        Return EnumResultatCalcul.Identique
    End Function


    ''' <summary>
    ''' Splits the time from the adjustment start date to the first payment date into periods, each
    ''' with the gap of the event that opens it. Events are read in list order, which is treated as
    ''' chronological. An empty event list yields no periods, so no payments are generated.
    ''' </summary>
    Private Function CalculerPeriode(pIntrant As ResultatCalculerIndemnite) As List(Of Periode)
        Dim resultat As New List(Of Periode)
        If pIntrant.ListeEvenements.Any = False Then Return resultat
        Dim premierEvenement = pIntrant.ListeEvenements(0)
        ' When the first event comes after the start date, a period with a gap of 0 fills the time
        ' before it.
        If premierEvenement.DateEvenement > pIntrant.PreferencesCalcul.DateDebutAjustement Then
            resultat.Add(New Periode With {.DateDebut = pIntrant.PreferencesCalcul.DateDebutAjustement, .EcartCalcul = 0, .DateFin = premierEvenement.DateEvenement})
        ElseIf premierEvenement.DateEvenement < pIntrant.PreferencesCalcul.DateDebutAjustement Then
            ' When events precede the start date, the last one on or before the start becomes the
            ' anchor. For example, with events on the 1st, 5th and 20th and a start on the 10th,
            ' the anchor is the 5th, so its gap applies from the start date.
            For Each item In pIntrant.ListeEvenements
                If item.DateEvenement > pIntrant.PreferencesCalcul.DateDebutAjustement Then
                    Exit For
                End If
                premierEvenement = item
            Next
        End If

        ' Events before the anchor are dropped. The anchor's period may begin before the start
        ' date, but CalculerIndemnites starts generating dates at the start date.
        Dim listeEvenement = pIntrant.ListeEvenements.Where(Function(SD) SD.DateEvenement >= premierEvenement.DateEvenement).ToList()
        For i As Integer = 0 To listeEvenement.Count - 1
            Dim temp = listeEvenement(i)
            Dim periodecourante = New Periode() With {
                .DateDebut = temp.DateEvenement,
                .EcartCalcul = temp.EcartCalcul,
                .DateFin = CDate(IIf(temp.DateEvenement <= pIntrant.PreferencesCalcul.DateDebutAjustement, pIntrant.PreferencesCalcul.DateDebutAjustement, temp.DateEvenement))}
            ' Each period ends where the next event begins, and the last one ends at the first
            ' payment date; the value set in the initializer is always replaced here.
            If i = listeEvenement.Count - 1 Then
                periodecourante.DateFin = pIntrant.PreferencesCalcul.DatePremierVersement
            Else
                periodecourante.DateFin = listeEvenement(i + 1).DateEvenement
            End If
            resultat.Add(periodecourante)

        Next
        ' Only the last period is flagged, so CalculerIndemnites can add a final entry on the
        ' first payment date.
        If resultat.Any Then
            resultat.Last().EstDernierePeriode = True
        End If
        Return resultat
    End Function

    ''' <summary>
    ''' Walks payment dates from the adjustment start through all periods with one cursor that is
    ''' never reset. A date equal to a boundary goes to the earlier period, since the While
    ''' condition uses &lt;=, and the next period resumes from the following date.
    ''' </summary>
    Private Function CalculerIndemnites(pResultatCalculIndemniteCourant As ResultatCalculerIndemnite) As DonneesIndemnite

        Dim listeperiode = CalculerPeriode(pResultatCalculIndemniteCourant)
        Dim resultat = New DonneesIndemnite()
        Dim datetempo As Date = pResultatCalculIndemniteCourant.PreferencesCalcul.DateDebutAjustement
        For Each periode In listeperiode
            While (datetempo <= periode.DateFin)
                resultat.Ajouter(New Indemnite(datetempo, pResultatCalculIndemniteCourant.PreferencesCalcul.NombreHeureSuggere, periode.EcartCalcul, pResultatCalculIndemniteCourant.ModeVersement))
                datetempo = DeterminerProchaineDate(datetempo, pResultatCalculIndemniteCourant.PreferencesCalcul.FrequenceVersement)
            End While
            ' When the payment frequency does not land exactly on the first payment date, an extra
            ' entry is added on that date using the last period's gap.
            If periode.EstDernierePeriode AndAlso resultat.Any AndAlso resultat.Last.DatePaie <> periode.DateFin Then
                resultat.Ajouter(New Indemnite(periode.DateFin, pResultatCalculIndemniteCourant.PreferencesCalcul.NombreHeureSuggere, periode.EcartCalcul, pResultatCalculIndemniteCourant.ModeVersement))
            End If

        Next
        ' Multipliers previously entered on matching dates are carried over to the new entries.
        Return FusionnerIndemnite(resultat, pResultatCalculIndemniteCourant.DonneesIndemnite)
    End Function

    ''' <summary>
    ''' 30 steps to month ends: a month-end such as the 31st goes to the end of the next month, and
    ''' a mid-month day such as the 10th goes to the end of its own month. 15 steps between the 15th
    ''' and month ends: the 15th goes to month end, a month end goes to the next 15th, a day after
    ''' the 15th goes to month end, and a day before it goes to the 15th. Any other value adds that
    ''' many days, for example 14 gives two weeks.
    ''' </summary>
    Private Function DeterminerProchaineDate(pDateCourante As Date, pFrequenceVersement As Integer) As Date
        Select Case pFrequenceVersement
            Case 30

                If pDateCourante.Month <> pDateCourante.AddDays(1).Month Then
                    Dim debutMoisSuivant As New Date(pDateCourante.Year, pDateCourante.Month, 1)
                    Return ((debutMoisSuivant.AddMonths(2)).AddDays(-1))
                Else
                    Dim debutMoisSuivant As New Date(pDateCourante.Year, pDateCourante.Month, 1)
                    Return ((debutMoisSuivant.AddMonths(1)).AddDays(-1))
                End If
            Case 15
                If pDateCourante.Day = 15 Then
                    Dim debutMois = New Date(pDateCourante.Year, pDateCourante.Month, 1)
                    Return ((debutMois.AddMonths(1)).AddDays(-1))

                ElseIf pDateCourante.Month <> pDateCourante.AddDays(1).Month Then
                    Return New Date(pDateCourante.AddDays(1).Year, pDateCourante.AddDays(1).Month, 15)
                ElseIf pDateCourante.Day > 15 Then
                    Dim debutMois = New Date(pDateCourante.Year, pDateCourante.Month, 1)
                    Return ((debutMois.AddMonths(1)).AddDays(-1))
                Else
                    Return New Date(pDateCourante.AddDays(1).Year, pDateCourante.AddDays(1).Month, 15)
                End If

            Case Else
                Return pDateCourante.AddDays(pFrequenceVersement)
        End Select
    End Function

    ''' <summary>
    ''' Walks both lists in ascending DatePaie order with one index into the old list. An old entry
    ''' with the same date gives its multiplier to the new one, older old entries are skipped, and a
    ''' later old entry waits for a later new date. For example, old dates A and C against new dates
    ''' A, B and C copy onto A and C only.
    ''' </summary>
    Private Function FusionnerIndemnite(pNouvelleDonneeIndemnite As DonneesIndemnite, pAnciennedonneesIndemnite As DonneesIndemnite) As DonneesIndemnite
        If pAnciennedonneesIndemnite Is Nothing OrElse pAnciennedonneesIndemnite.Any = False Then Return pNouvelleDonneeIndemnite

        Dim datePaieAncienne As Indemnite
        Dim index As Integer = 0
        Dim Count = pAnciennedonneesIndemnite.Count - 1
        For Each indemnite In pNouvelleDonneeIndemnite
            If index > Count Then Exit For
            datePaieAncienne = pAnciennedonneesIndemnite(index)
            If datePaieAncienne.DatePaie = indemnite.DatePaie Then
                indemnite.NombreAgentMultiplicateur = datePaieAncienne.NombreAgentMultiplicateur
                index += 1
            ElseIf (datePaieAncienne.DatePaie < indemnite.DatePaie) Then
                While datePaieAncienne.DatePaie < indemnite.DatePaie
                    index += 1
                    ' Exit For here leaves the outer For Each, because While is not a For loop;
                    ' once the old list is exhausted, no further new entries are examined.
                    If (index > Count) Then Exit For
                    datePaieAncienne = pAnciennedonneesIndemnite(index)
                End While
                If datePaieAncienne.DatePaie = indemnite.DatePaie Then
                    indemnite.NombreAgentMultiplicateur = datePaieAncienne.NombreAgentMultiplicateur
                    index += 1
                End If
            End If
        Next
        Return pNouvelleDonneeIndemnite
    End Function

    ''' <summary>
    ''' pIndex is 1-based. A position beyond the stored payments yields 0, so a calculation with
    ''' three payments reports 0 for payments 4 and 5.
    ''' </summary>
    Private Function RecupererVersement(calculIndemnite As CalculIndemnite, pIndex As Integer) As Decimal
        Dim resultat As Decimal = 0D
        If calculIndemnite.ResultatCalculeIndemnite.DonneesVersement.Count >= pIndex Then
            resultat = calculIndemnite.ResultatCalculeIndemnite.DonneesVersement(pIndex - 1).TotalAVerser
        End If
        Return resultat
    End Function

    ''' <summary>
    ''' Fills the summary fields only for a calculated row whose result has payments; other rows are
    ''' returned with those fields untouched.
    ''' </summary>
    Private Function CompleterCalculIndemnite(calculIndemnite As CalculIndemnite) As CalculIndemnite

        If calculIndemnite.DateCalcul IsNot Nothing AndAlso calculIndemnite.ResultatCalculeIndemnite IsNot Nothing AndAlso calculIndemnite.ResultatCalculeIndemnite.DonneesVersement IsNot Nothing Then

            calculIndemnite.Versement1 = RecupererVersement(calculIndemnite, 1)
            calculIndemnite.Versement2 = RecupererVersement(calculIndemnite, 2)
            calculIndemnite.Versement3 = RecupererVersement(calculIndemnite, 3)
            calculIndemnite.Versement4 = RecupererVersement(calculIndemnite, 4)
            calculIndemnite.Versement5 = RecupererVersement(calculIndemnite, 5)
            calculIndemnite.TotalVersements = calculIndemnite.ResultatCalculeIndemnite.DonneesVersement.VersementTotal
            calculIndemnite.IndemniteForfaitaire = calculIndemnite.ResultatCalculeIndemnite.DonneesIndemnite.IndemniteTotal
            calculIndemnite.NombreVersements = calculIndemnite.ResultatCalculeIndemnite.PreferencesCalcul.NombreVersement
        End If

        Return calculIndemnite
    End Function

End Class
