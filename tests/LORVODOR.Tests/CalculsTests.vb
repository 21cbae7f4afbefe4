Imports System.Data.SqlClient
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports Xunit

''' <summary>A dossier made by the program (Dossiers.Insert) for the computation tests, removed at the end.</summary>
Public Class DossierCalculsFixture
    Implements IDisposable

    Public ReadOnly Dossier As DossiersDataSet.DossiersRow

    Public Sub New()
        Dim table As New DossiersDataSet.DossiersDataTable()
        Dossier = table.NewDossiersRow()
        Dossier.doss_nom_entreprise = "Calculs " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dossier.doss_path_dossier = ""
        Dossier.doss_Nom_BD = ""
        table.AddDossiersRow(Dossier)
        Call New Dossiers().Insert(Dossier)
        Dossier.doss_Nom_BD = New LORVODOR.BD.Main().GetDossierNomBd(Dossier.DossiersID)
    End Sub

    ''' <summary>Runs SQL on the dossier database (setup of the inputs); the value of the first column of the first row.</summary>
    Public Function Sql(texte As String, ParamArray valeurs As Object()) As Object
        Using cn As SqlConnection = New LORVODOR.BD.Entreprise(Dossier.DossiersID).Connexion
            cn.Open()
            Using cmd As New SqlCommand(texte, cn)
                For i As Integer = 0 To valeurs.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, valeurs(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>A sub-file of the dossier and its job categories (number, hourly rate, predominance, points).</summary>
    Public Function SousDossier(type As String, ParamArray categories As Object()()) As Integer
        Dim id As Integer = CInt(Sql("INSERT INTO dbo.sous_dossier (dossierid, sdoss_type, sdoss_mode_versement) VALUES (@p0, @p1, '$') RETURNING sous_dossierid", Dossier.DossiersID, type))
        For Each c In categories
            Sql("INSERT INTO dbo.categorie_emploi (sous_dossierid, categ_num, categ_nom, categ_taux_horaire, categ_decis_predomin, categ_valeur_pontg) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
                id, c(0), "Catégorie " & c(0).ToString(), c(1), c(2), c(3))
        Next
        Return id
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Using bd As New Utilitaires.BD()
            bd.DeleteDB(Dossier.doss_Nom_BD)
        End Using
        Call New Dossiers().Delete(Dossier.DossiersID)
    End Sub
End Class

''' <summary>The pay-equity computations of the dossier database (50-calculs.sql) through the program's model classes.</summary>
<Collection("BaseDeDonnees")>
Public Class CalculsTests
    Implements IClassFixture(Of DossierCalculsFixture)

    Private ReadOnly _d As DossierCalculsFixture
    Private ReadOnly _id As Integer

    Public Sub New(fixture As DossierCalculsFixture)
        _d = fixture
        _id = fixture.Dossier.DossiersID
    End Sub

    ''' <summary>8 h x 5 d x 50 wk = 2000 h (8 h a day, 40 h a week). Vacations 2 wk = 80 h (4 %), 5 holidays = 40 h
    ''' (2 %), breaks 30 min on (2000 - 120) / 8 = 235 days worked = 117.5 h (5.875 %), a bonus of 1000 $ = 0.50 $/h, life
    ''' insurance 5 % and RRSP 0.40 $/h. At 20 $/h: flexible 0.50, benefits 20 x 11.875 % + 1.00 + 0.40 = 3.775 -> 3.78,
    ''' global pay 20 + 0.50 + 3.78 - 0.25 allowed = 24.03.</summary>
    <Fact>
    Public Sub CalculerRemunGlobale_OutilDeCalculEtSommaire()
        Dim s As Integer = _d.SousDossier("EA")
        Dim g As Integer = CInt(_d.Sql("INSERT INTO dbo.groupe_avantage (nom_group_avantage, sous_dossierid) VALUES ('Tous', @p0) RETURNING groupe_avantage_id", s))
        _d.Sql("INSERT INTO dbo.categorie_emploi (sous_dossierid, categ_num, categ_nom, categ_taux_horaire, groupe_avantage_id, categ_ecart_autorise) VALUES (@p0, 1, 'Commis', 20, @p1, 0.25)", s, g)
        _d.Sql("INSERT INTO dbo.periode_hrs_norm_renum (groupe_avantage_id, hrs_norm_desc, nombr_hrs_jour, nombr_jrs_semaine, nombr_sem_an) VALUES (@p0, 'Année', 8, 5, 50);" &
               "INSERT INTO dbo.conge VALUES (@p0, true, true, true, true, true, false, false, false, false, false, false, false, false, false, false);" &
               "INSERT INTO dbo.pause VALUES (@p0, 15, 0, 15);" &
               "INSERT INTO dbo.avantage_val_pecuniaire (groupe_avantage_id, sous_type_avntg_id, avp_typedonnees, avp_valeur) VALUES (@p0, 20, 1, 5), (@p0, 29, 2, 0.40)", g)
        Dim vac As Integer = CInt(_d.Sql("INSERT INTO dbo.vacances_annuelles (groupe_avantage_id, sous_type_avntg_idsous, vac_nbr_an_representatif) VALUES (@p0, 2, 10) RETURNING vac_an_id", g))
        _d.Sql("INSERT INTO dbo.vacance_service (vac_an_id, vac_nbr_an_min, vac_nbr_an_max, vac_nbr_sem) VALUES (@p0, 1, 10, 2)", vac)
        Dim rf As Integer = CInt(_d.Sql("INSERT INTO dbo.remuneration_flexible (groupe_avantage_id, sous_type_avntg_id, remun_nbr_period, renum_type_period, remun_typedonnees) VALUES (@p0, 14, 1, '0', 0) RETURNING remun_flex_id", g))
        _d.Sql("INSERT INTO dbo.remun_flex_periode (remun_flex_id, remun_num_period, remun_mnt_period) VALUES (@p0, 0, 1000)", rf)

        Call New Avantage_val_pecuniaire(_id, g, s).CalculerRemunGlobale()

        Dim cat = New V_categ_reslt_renmr_globl(_id).GetData(New V_categ_reslt_renmr_globlCritere With {.Sous_dossierID = s}).Single()
        Assert.Equal(0.5D, cat.categ_remun_flexible)
        Assert.Equal(3.78, cat.avant_pecn, 6)
        Assert.Equal(24.03, cat.Renum_global, 6)
        Dim sommaire = New V_Sommaire_Remun_AVP(_id).GetData(New V_Sommaire_Remun_AVPCritere With {.Groupe_avantage_id = g})
        Assert.Equal(5.88D, sommaire.Single(Function(l) l.Description = "Pauses").Pourcentage)
        Assert.Equal(4D, sommaire.Single(Function(l) l.Description = "Vacances").Pourcentage)
    End Sub

    ''' <summary>LORVODOR evaluation method (points from the evaluation: formation and experience weighted 35, 50 points
    ''' a level, at levels 3, 3, 4 and 5): female 300 points at 26 $/h; male (300, 29), (400, 33), (500, 39). Male line: m = 1000 / 20000 = 0.05,
    ''' b = 101/3 - 0.05 x 400 = 13.6667, so 28.6667 at 300 points (gap 2.67); pair 29 (gap 3); point value
    ''' 300 x 101 / 1200 = 25.25 (no gap, "-"); rule of three with the closest male category 29 x 300 / 300 = 29.</summary>
    <Fact>
    Public Sub EstimationDesEcarts_MethodesGlobaleEtIndividuelles()
        Dim s As Integer = _d.SousDossier("EA", {1, 26, "F", 0}, {2, 29, "M", 0}, {3, 33, "M", 0}, {4, 39, "M", 0})
        _d.Sql("UPDATE dbo.sous_dossier SET sdoss_mode_evaluation = 1 WHERE sous_dossierid = @p0;" &
               "INSERT INTO dbo.ponderation_justification (criter_just_id, sous_dossier_id, ponderation_valeur) VALUES (1, @p0, 35), (2, @p0, 35);" &
               "INSERT INTO dbo.evaluation_justification (categ_emplo_id, criter_just_id, evaluation_just_valeur)" &
               " SELECT c.categ_empl_id, f.id, n.niveau FROM dbo.categorie_emploi c CROSS JOIN (VALUES (1), (2)) AS f(id)" &
               " JOIN (VALUES (1, 3), (2, 3), (3, 4), (4, 5)) AS n(num, niveau) ON n.num = c.categ_num WHERE c.sous_dossierid = @p0", s)

        Call New Categ_reslt_calcl(_id).CalculerTout(s)
        Dim resultat = New Categ_reslt_calcl(_id).GetData(New Categ_reslt_calclCritere With {.Sous_dossierID = s}).First()
        Assert.Equal(0.05, resultat.methd_globl_m, 9)
        Assert.Equal(13.666667, resultat.methd_globl_b, 5)

        Dim f = New V_categ_Reslt(_id).GetData(New V_categ_ResltCritere With {.Sous_dossierID = s}).Single()
        Assert.Equal(26D, f.Renum_glob)
        Assert.Equal(300, f.categ_valeur_pontg)
        Assert.Equal(28.666667, f.methd_globl_taux_calcl, 5)
        Assert.Equal(2.67, f.Ecart_methd_globl)
        Assert.Equal(3.0, f.Ecart_methd_inv_paire)
        Assert.Equal(25.25, f.M_ind_point, 9)
        Assert.Equal("-", f.Ecart_methd_inv_valPointAffiche)
        Assert.Equal(29.0, f.Regle_trois, 9)
        Assert.Equal("2 - Catégorie 2", f.comparateurRegle3Long)
        Assert.True(New Categ_reslt_calcl(_id).GetIsMethodeGlobaleDispo(s))
    End Sub

    ''' <summary>One male category: no male line, so the global method is not available; the pair still is.</summary>
    <Fact>
    Public Sub EstimationDesEcarts_UneSeuleCategorieMasculine_PasDeMethodeGlobale()
        Dim s As Integer = _d.SousDossier("EA", {1, 26, "F", 300}, {2, 29, "M", 300})
        Assert.False(New Categ_reslt_calcl(_id).GetIsMethodeGlobaleDispo(s))
        Dim f = New V_categ_Reslt(_id).GetData(New V_categ_ResltCritere With {.Sous_dossierID = s}).Single()
        Assert.True(f.IsEcart_methd_globlNull())
        Assert.Equal(3.0, f.Ecart_methd_inv_paire)
    End Sub

    ''' <summary>An exercise pays a gap of 3.00 $/h (10 %) in 4 yearly payments of 0.75; a maintenance (the twelfth) pays its
    ''' gap once, and its report data names it by its whole number.</summary>
    <Fact>
    Public Sub CalculDesVersements_ExerciceEnVersementsEgauxMaintienEnUn()
        Dim e As Integer = _d.SousDossier("EA", {1, 20, "F", 300})
        _d.Sql("UPDATE dbo.categorie_emploi SET categ_ecart_calc_dollar = 3, categ_ecart_calc_pourcen = 0.1, categ_nbr_versement = 4 WHERE sous_dossierid = @p0", e)
        Dim m As Integer = _d.SousDossier("M12A", {1, 20, "F", 300})
        _d.Sql("UPDATE dbo.categorie_emploi SET categ_ecart_calc_dollar = 2 WHERE sous_dossierid = @p0", m)

        Dim exercice = New V_categ_CalculDesVersements(_id).GetData(New V_categ_CalculDesVersementsCritere With {.Sous_dossierID = e}).Single()
        Assert.Equal(0.75D, exercice.calcul_versement)
        Assert.Equal(0.75D, exercice.Versement_4)
        Assert.True(exercice.IsVersement_5Null())
        Assert.Equal("0.75 $", exercice.VersementAffiche_1)
        Assert.Equal(10D, exercice.categ_ecart_calc_pourcen)
        Dim maintien = New V_categ_CalculDesVersements(_id).GetData(New V_categ_CalculDesVersementsCritere With {.Sous_dossierID = m}).Single()
        Assert.Equal(1, maintien.categ_nbr_versement)
        Assert.Equal(2D, maintien.Versement_1)
        Dim affichage = New Rapports(New LORVODOR.BD.Entreprise(_id)).GetData("GetV_AffichageSousDossier", {New SqlParameter("@sous_dossierID", SqlDbType.Int) With {.Value = m}})
        Assert.Equal("Évaluation du maintien 12 – affichage", affichage.Rows(0)("sdoss_type_desc"))
    End Sub

    ''' <summary>An event of 2022-01-15 under a maintenance whose exercise paid from 2020-06-01; the exercise gap
    ''' of 1.00 $/h in 3 payments is 0.33, 0.33, 0.34 due 2020-06-01, 2021-06-01, 2022-06-01: only the last one is
    ''' still to pay at the event; the page refuses 0 payments for it (OUV-090200). A category of the maintenance is associated
    ''' again to the event (V2_DupliqueCategorie).</summary>
    <Fact>
    Public Sub Evenement_EcartEtalementEtCategorieAssociee()
        Dim m As Integer = _d.SousDossier("M1A", {1, 20, "F", 300}, {2, 25, "M", 300})
        _d.Sql("UPDATE dbo.sous_dossier SET sdoss_date_premier_versement_exercice = '2020-06-01' WHERE sous_dossierid = @p0", m)
        Dim evenements = New ServiceGestionEvenement(_id).EnregistrerEvenement(New IntrantEnregistrerEvenement With {.IdSousDossierSource = m,
            .Evenement = New Evenement With {.TitreEvenement = "Fusion", .Description = "", .DateEvenement = New Date(2022, 1, 15), .SousDossierMaintienID = m}}).ListeEvenements
        Dim v As Integer = evenements.Single().SousDossierID

        Dim categories As New Categorie_Emploi(_id)
        categories.MiseAjourEcartEtalementCategorieEmploi(New IntrantMiseAjourEcartEtalementCategorieEmploi With {.IdSousDossier = v, .NumeroCategorie = 1, .EcartEtalement = 1D, .NombreVersement = 3})
        Dim etalement = New ServiceEcartEtalement(_id).ObtenirEcartEtalementEvenement(New IntrantObtenirEcartEtalementEvenement With {.IdSousDossierEvenement = v, .IdSousDossierMaintient = m})
        Dim commis = etalement.ListeEcartEtalement.First()
        Assert.Equal({0.33D, 0.33D, 0.34D, 0D, 0D}, {commis.Versement1, commis.Versement2, commis.Versement3, commis.Versement4, commis.Versement5})
        Assert.Equal(New Date(2020, 6, 1), commis.DatePremierVersement.Value)
        Assert.Equal(0.34D, categories.GetData(New Categorie_EmploiCritere With {.Sous_dossierID = v}).Single(Function(c) c.categ_num = 1).categ_ecart_calc_exercice)

        Dim page As New LORVODOR.ViewModel.EcartEtalementViewModel(New LORVODOR.ViewModel.DataContext.MainWindowDataContext("3.1.2.0") With {.DossiersID = _id, .EvenementEnCours = evenements.Single()}, True)
        page.EcartSelectionne = page.ListeEcarts.First()
        Assert.True(page.EstCategorieEditable)
        page.EcartNbVersement = 0
        page.ActionMiseAJourCategorie = True
        Assert.False(page.Sauvegarder())
        Assert.Contains(page.GetDomaineValeurMessage("OUV-090200"), page.Error)

        _d.Sql("DELETE FROM dbo.categorie_emploi WHERE sous_dossierid = @p0 AND categ_num = 2", v)
        Dim ligne = New Categorie_EmploiDataSet.Categorie_EmploiDataTable().NewCategorie_EmploiRow()
        ligne.Sous_dossierID = v
        ligne.categ_num = 2
        ligne.categ_resp_semb = True
        Dim copie = categories.AssocierCategorie(New IntrantAssocierCategorie With {.DonneCategorieEmploi = ligne, .IdSousDossierMaintien = m})
        Dim relue = categories.GetData(New Categorie_EmploiCritere With {.Categ_empl_ID = copie.categ_empl_ID}).Single()
        Assert.Equal(v, relue.Sous_dossierID)
        Assert.Equal(25D, relue.categ_taux_horaire)
        Assert.True(relue.categ_resp_semb)
    End Sub

    ''' <summary>Gap tables of the reports: a maintenance with events of 2021-01-15 and 2022-01-15. Category 1 has
    ''' a gap of 1.50 $ at the second event only and 3.00 $ at the maintenance; category 2 never has one. The first event
    ''' and category 2 are left out: one row (1), one event column EcartSalarial1 = "1.50 $", EcartSalarialTotal = "3.00 $".</summary>
    <Fact>
    Public Sub EcartsSalariaux_RapportSansEvenementNiCategorieSansEcart()
        Dim m As Integer = _d.SousDossier("M1A", {1, 20, "F", 300}, {2, 25, "M", 300})
        Dim service As New ServiceGestionEvenement(_id)
        For Each annee In {2021, 2022}
            service.EnregistrerEvenement(New IntrantEnregistrerEvenement With {.IdSousDossierSource = m,
                .Evenement = New Evenement With {.TitreEvenement = "E" & annee, .Description = "", .DateEvenement = New Date(annee, 1, 15), .SousDossierMaintienID = m}})
        Next
        Dim v2 As Integer = service.ObtenirListeEvenement(New IntrantObtenirListeEvenement With {.SousDossierMaintienID = m}).ListeEvenements.Single(Function(e) e.DateEvenement.Year = 2022).SousDossierID
        _d.Sql("UPDATE dbo.categorie_emploi SET categ_ecart_calc_dollar = 3 WHERE sous_dossierid = @p0 AND categ_num = 1;" &
               "UPDATE dbo.categorie_emploi SET categ_ecart_calc_dollar = 1.5 WHERE sous_dossierid = @p1 AND categ_num = 1", m, v2)

        Dim ecarts As New ServiceEcartSalaire(_id)
        Dim table As DataTable = ecarts.ObtenirEcartSalaireEvenementPourRapport(New IntrantObtenirEcartSalaireEvenement With {
            .IdSousDossier = m, .ExclureEvenementSansEcart = True, .ExclureCategorieSansEcart = True}).TableEvenementCategorie
        Assert.Equal({"categ_num", "categ_nom", "EcartSalarial1", "EcartSalarialTotal"}, table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray())
        Dim ligne As DataRow = table.Rows.Cast(Of DataRow).Single()
        Assert.Equal({"1", "1.50 $", "3.00 $"}, {ligne("categ_num").ToString(), ligne("EcartSalarial1"), ligne("EcartSalarialTotal")})
        Assert.True(ecarts.EstEcartSalarialPresent(New IntrantEstEcartSalarialPresent With {.IdSousDossierMaintient = m, .CategorieEcartCalcul = EnumCategorieEcartCalcul.EcartExistant}))
    End Sub
End Class
