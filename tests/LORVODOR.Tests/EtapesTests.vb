Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.DataContext
Imports Xunit

''' <summary>
''' The step pages' jobs through the model classes (LORVODOR.Model), each test on a new dossier made as CreerDossier makes one
''' (maintenance sub-file M1A), removed afterwards.
''' </summary>
<Collection("BaseDeDonnees")>
Public Class EtapesTests
    Implements IDisposable

    Private ReadOnly _dossier As DossiersDataSet.DossiersRow
    Private ReadOnly _id As Integer
    Private ReadOnly _sd As Integer

    Public Sub New(fixture As BaseDeDonneesFixture)
        Dim table As New DossiersDataSet.DossiersDataTable()
        _dossier = table.NewDossiersRow()
        _dossier.DossiersID = -1
        _dossier.doss_nom_entreprise = "Étapes " & Guid.NewGuid().ToString("N").Substring(0, 8)
        _dossier.doss_path_dossier = ""
        _dossier.doss_Nom_BD = ""
        table.AddDossiersRow(_dossier)
        Call New Dossiers().Insert(_dossier)
        _id = _dossier.DossiersID
        Dim sousDossier = New Sous_dossierDataSet.Sous_dossierDataTable().NewSous_dossierRow()
        sousDossier.DossierID = _id
        sousDossier.sdoss_type = "M1A"
        sousDossier.sdoss_mode_evaluation = 1
        Call New Sous_dossier(_id).Insert(sousDossier)
        _sd = sousDossier.Sous_dossierID
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Using bd As New Utilitaires.BD()
            bd.DeleteDB(New LORVODOR.BD.Main().GetDossierNomBd(_id))
        End Using
        Call New Dossiers().Delete(_id)
    End Sub

    Private Function Categorie(nom As String, Optional predominance As String = Nothing, Optional sd As Integer = 0) As Categorie_EmploiDataSet.Categorie_EmploiRow
        Dim ligne = New Categorie_EmploiDataSet.Categorie_EmploiDataTable().NewCategorie_EmploiRow()
        ligne.Sous_dossierID = If(sd = 0, _sd, sd)
        ligne.categ_nom = nom
        ligne.categ_taux_horaire = 20D
        If predominance IsNot Nothing Then ligne.categ_decis_predomin = predominance
        Call New Categorie_Emploi(_id).Insert(ligne)
        Return ligne
    End Function

    Private Function Emploi(titre As String, categorie As Integer?, titulaire As String) As EmploisDataSet.EmploisRow
        Dim ligne = New EmploisDataSet.EmploisDataTable().NewEmploisRow()
        ligne.Sous_dossierID = _sd
        If categorie.HasValue Then ligne.categ_empl_ID = categorie.Value
        ligne.empl_titre = titre
        If titulaire IsNot Nothing Then ligne.empl_titulaire = titulaire
        ligne.empl_sexe = "F"
        ligne.empl_taux_horaire = 20D
        Call New Emplois(_id).Insert(ligne)
        Return ligne
    End Function

    Private Function Evenement(titre As String, dateEvenement As Date) As Evenement
        Dim service As New ServiceGestionEvenement(_id)
        service.EnregistrerEvenement(New IntrantEnregistrerEvenement With {.IdSousDossierSource = _sd,
            .Evenement = New Evenement With {.TitreEvenement = titre, .Description = "", .DateEvenement = dateEvenement, .SousDossierMaintienID = _sd}})
        Return service.ObtenirListeEvenement(New IntrantObtenirListeEvenement With {.SousDossierMaintienID = _sd}).ListeEvenements.Single(Function(e) e.TitreEvenement = titre)
    End Function

    ''' <summary>Jobs and the first step check: jobs are numbered in their sub-file; a job without category blocks (NAV-190000),
    ''' and so does a sub-file without category, whatever the other sub-files hold (NAV-200000).</summary>
    <Fact>
    Public Sub Emplois_NumerotesEtNonAssignesComptes()
        Dim commis = Categorie("Commis")
        Dim premier = Emploi("Commis", commis.categ_empl_ID, "Tremblay")
        Dim second = Emploi("Aide", Nothing, Nothing)
        Dim emplois As New Emplois(_id)
        Assert.Equal({1, 2}, {premier.empl_Num, second.empl_Num})
        Assert.Equal(1, emplois.GetNombreEmploisNonAssignes(New EmploisCritere With {.Sous_dossierID = _sd}))

        second.categ_empl_ID = commis.categ_empl_ID
        emplois.Update(second)
        Assert.Equal(0, emplois.GetNombreEmploisNonAssignes(New EmploisCritere With {.Sous_dossierID = _sd}))
        emplois.Delete(premier.empl_id)
        Assert.Equal("Aide", emplois.GetData(New EmploisCritere With {.Sous_dossierID = _sd}).Single().empl_titre)

        ' The check of the method-choice step: with no category left in the sub-file, those of another sub-file (an
        ' event's) do not count (NAV-200000).
        emplois.Delete(second.empl_id)
        Call New Categorie_Emploi(_id).Delete(commis.categ_empl_ID)
        Categorie("Commis", sd:=Evenement("Hausse", New Date(2021, 5, 1)).SousDossierID)
        Dim sousDossier As New Sous_dossier(_id)
        Dim sd = sousDossier.GetData(New Sous_dossierCritere With {.Sous_dossierID = _sd}).Single()
        sd.sdoss_taille_entreprise = 1 : sd.sdoss_date_delai_real = New Date(2021, 12, 31)
        sousDossier.Update(sd)
        Dim page As New ChoixMethodeViewModel(New MainWindowDataContext("3.1.2.0") With {.DossiersID = _id})
        Assert.Equal(page.GetDomaineValeurMessage("NAV-200000"), page.ValiderEtape(Nothing).Message.Trim())
    End Sub

    ''' <summary>Categories are numbered; deleting one frees its jobs.</summary>
    <Fact>
    Public Sub Categories_NumeroteesEtSuppressionLibereEmplois()
        Dim categories As New Categorie_Emploi(_id)
        Dim commis = Categorie("Commis")
        Dim aide = Categorie("Aide")
        Emploi("Aide", aide.categ_empl_ID, Nothing)
        Assert.Equal({1, 2}, {commis.categ_num, aide.categ_num})

        categories.Delete(aide.categ_empl_ID)
        Assert.Equal(1, New Emplois(_id).GetNombreEmploisNonAssignes(New EmploisCritere With {.Sous_dossierID = _sd}))
        Assert.Equal("Commis", categories.GetData(New Categorie_EmploiCritere With {.Sous_dossierID = _sd}).Single().categ_nom)
    End Sub

    ''' <summary>
    ''' In an event: the categories of the maintenance missing from the event's sub-file (a new category does not take
    ''' their number), and a rename reaching both sub-files.
    ''' </summary>
    <Fact>
    Public Sub Categories_ManquantesEtRenommeesDansLEvenement()
        Dim categories As New Categorie_Emploi(_id)
        Categorie("Commis")
        Dim aide = Categorie("Aide")
        Dim ev = Evenement("Hausse", New Date(2021, 5, 1))
        categories.Delete(categories.GetData(New Categorie_EmploiCritere With {.Sous_dossierID = ev.SousDossierID, .Categ_num = aide.categ_num}).Single().categ_empl_ID)

        Dim manquantes = categories.ObtenirCategorieEmploiManquante(New IntrantObtenirCategorieEmploiManquante With {.IdSousDossier = ev.SousDossierID}).ListeCategorieEmploi
        Assert.Equal("Aide", manquantes.Single().NomCategorieEmploi)
        Assert.Equal(20D, manquantes.Single().TauxHoraire)
        Assert.Equal(3, Categorie("Préposé", sd:=ev.SousDossierID).categ_num)

        categories.MiseAjourTousNomCategorie(New IntrantMiseAjourTousNomCategorie With {.IdSousDossierMaintien = _sd, .NumeroCategorie = 1, .NomCategorieEmploi = "Commis principal"})
        Assert.Equal(2, categories.GetData(New Categorie_EmploiCritere With {.Categ_nom = "Commis principal"}).Count)
    End Sub

    ''' <summary>Sex predominance and its check: undecided categories block (NAV-210000), then the count of each decision (NAV-220000 when none is M).</summary>
    <Fact>
    Public Sub Predominance_CategoriesSansDecisionPuisParSexe()
        Dim categories As New Categorie_Emploi(_id)
        Dim commis = Categorie("Commis")
        Categorie("Technicien", "M")
        Dim critere As New Categorie_EmploiCritere With {.Sous_dossierID = _sd}
        Assert.Equal(1, categories.GetNombreCategorieSansDecision(critere))

        commis.categ_decis_predomin = "F"
        categories.Update(commis)
        Assert.Equal(0, categories.GetNombreCategorieSansDecision(critere))
        Assert.Equal(1, categories.GetNombreCategoriePredominance(New Categorie_EmploiCritere With {.Sous_dossierID = _sd, .Categ_decis_predomin = "F"}))
        Assert.Equal(0, categories.GetNombreCategoriePredominance(New Categorie_EmploiCritere With {.Sous_dossierID = _sd, .Categ_decis_predomin = "N"}))
    End Sub

    ''' <summary>Levels, weights and the points they give; an incomplete evaluation fails its check (NAV-250000).</summary>
    <Fact>
    Public Sub Evaluation_PonderationEtPointsDesCategories()
        Dim commis = Categorie("Commis", "F")
        Dim categories As New Categorie_Emploi(_id)
        Dim contexte As New MainWindowDataContext("3.1.2.0") With {.DossiersID = _id}
        ' As the weighting page: a weight and its justification typed in each row of the grid, then the total.
        Using page As New PonderationViewModel(contexte)
            For Each ligne As DataRowView In page.SousFacteurs
                ligne("Ponderation_valeur") = If(CInt(ligne("criter_just_ID")) = 1, 19, 9)
                ligne("Ponderation_just_texte") = "Selon les tâches"
            Next
            Assert.Equal(100, page.TotalPonderation)
            Assert.True(page.Sauvegarder())
        End Using
        Dim evaluations As New Evaluation_Justification(_id)
        For critere As Integer = 1 To 9
            Dim e = New Evaluation_JustificationDataSet.Evaluation_JustificationDataTable().NewEvaluation_JustificationRow()
            e.categ_emplo_ID = commis.categ_empl_ID : e.criter_just_ID = critere : e.evaluation_just_valeur = 2
            evaluations.Insert(e)
        Next
        Assert.False(categories.ValiderNiveauxFormationCategorie(_sd))
        ' As the evaluation page in quick mode by category: the row selected, the level chosen in a sub-factor's panel.
        Using page As New EvaluationCategoriesViewModel(contexte) With {.ModeSaisieAssistant = False, .ModeSaisieRapideParSousFacteur = False}
            page.CategorieSelectionne = page.Categories.Single()
            page.Inconvenient = 2
            Assert.True(page.Sauvegarder())
        End Using
        Assert.True(categories.ValiderNiveauxFormationCategorie(_sd))
        Assert.Equal("Selon les tâches", New Ponderation_Justification(_id).GetData(New Ponderation_JustificationCritere With {.Sous_dossier_ID = _sd}).First().Ponderation_just_texte)
        Assert.True(New Sous_dossier(_id).ValiderPonderationSousDossier(_sd))
        Assert.Equal(2, New VueCategorieEmplois_Evaluation_JustificationCrossTab(_id).GetData(New vueCategorieEmplois_Evaluation_JustificationCrossTabCritere With {.Sous_dossierID = _sd}).Single()("Formation"))

        ' Weight 19 % = 190 points over Formation's 7 levels: level 2 = 54; 9 % = 90 points: level 2 of 7 = 26, of 5 = 36.
        Dim formation = New VueGetPonderationSousDossier(_id).GetData(New vueGetPonderationSousDossierCritere With {.Sous_DossierID = _sd}).First()
        Assert.Equal({27, 54, 190}, {formation.Ponderation_1, formation.Ponderation_2, formation.Maximum})
        Dim points = New V_categ_eval_point(_id).GetData(New V_categ_eval_pointCritere With {.Sous_dossierID = _sd}).Single()
        Assert.Equal(54, points.Formation)
        Assert.Equal(54 + 26 + 36 * 8, points.Total_pointage)
    End Sub

    ''' <summary>
    ''' The evaluation as the page drives it: the level list follows the sub-factor chosen, and a level picked in the quick entry by
    ''' category is the one stored.
    ''' </summary>
    <Fact>
    Public Sub Evaluation_NiveauxDuSousFacteurChoisiEtSaisieParCategorie()
        Dim commis = Categorie("Commis", "F")
        Dim vm As New EvaluationCategoriesViewModel(New MainWindowDataContext("3.1.2.0") With {.DossiersID = _id})
        vm.CriterJustIdSelectionne = Enums.SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Formation
        Assert.Equal(7, vm.NiveauxFormation.Length)
        vm.CriterJustIdSelectionne = Enums.SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Dexterite
        Assert.Equal(5, vm.NiveauxFormation.Length)

        vm.ModeSaisieAssistant = False
        vm.ModeSaisieRapideParSousFacteur = False
        vm.NiveauSousFacteurSelectionne = vm.NiveauxFormation(3)
        Dim stocke = New Evaluation_Justification(_id).GetData(New Evaluation_JustificationCritere With {.Categ_emplo_ID = commis.categ_empl_ID, .Criter_just_ID = 3}).Single()
        Assert.Equal(4, stocke.evaluation_just_valeur)
    End Sub

    ''' <summary>The checks before a save: weights missing or not totalling 100, no end-of-event choice, an authorised gap without justification.</summary>
    <Fact>
    Public Sub Validations_PonderationFinEvenementEcartAutorise()
        Categorie("Commis", "F")
        Dim contexte As New MainWindowDataContext("3.1.2.0") With {.DossiersID = _id}
        Dim ponderation As New PonderationViewModel(contexte)
        Assert.False(ponderation.Sauvegarder())
        For Each ligne As DataRowView In ponderation.SousFacteurs
            ligne("Ponderation_valeur") = If(CInt(ligne("criter_just_ID")) = 1, 14, 9)
        Next
        Assert.Equal(95, ponderation.TotalPonderation)
        Assert.False(ponderation.Sauvegarder())
        Assert.Contains(ponderation.GetDomaineValeurMessage("PON-000002"), ponderation.Error)

        Assert.False(New FinEvenementViewModel(contexte).Sauvegarder())

        Dim remuneration As New RemunerationGlobaleViewModel(contexte)
        remuneration.Categories.Single().categ_ecart_autorise = 1.5D
        Assert.False(remuneration.Sauvegarder())
    End Sub

    ''' <summary>A benefit group, its normal hours entered in the tool's inputs, and its paid hours not worked (holidays,
    ''' breaks, other leave entered in its grid) as hours a year.</summary>
    <Fact>
    Public Sub OutilDeCalcul_HeuresChomeesPayeesDuGroupe()
        Dim groupe = New Groupe_avantageDataSet.Groupe_avantageDataTable().NewGroupe_avantageRow()
        groupe.nom_group_avantage = "Bureau"
        groupe.Sous_dossierID = _sd
        Call New Groupe_avantage(_id, _sd).Insert(groupe)
        Assert.Equal(1, groupe.num_group_avantage)
        Dim g As Integer = groupe.Groupe_avantage_id

        Dim outil As New OutilDeCalculViewModel(New MainWindowDataContext("3.1.2.0") With {.DossiersID = _id})
        outil.TabAffiche = OutilDeCalculViewModel.Tabs.TabHeuresNormales
        outil.GroupAvantageSelectionne = groupe
        outil.HrsNormDesc = "Année" : outil.NombrHrsJour = 7.5D : outil.NombrJrsSemaine = 5D : outil.NombrSemAn = 52D
        Assert.True(outil.Sauvegarder())
        Dim conge = New CongeDataSet.CongeDataTable().NewCongeRow()
        conge.Groupe_avantage_id = g
        For i As Integer = 1 To 15 : conge("ferie_vac" & i.ToString("00")) = i <= 8 : Next
        Call New Conge(_id, g, _sd).Insert(conge)
        Dim pause = New PauseDataSet.PauseDataTable().NewPauseRow()
        pause.Groupe_avantage_id = g : pause.pause_debut_quart = 15 : pause.pause_repas = 0 : pause.pause_fin_quart = 15
        Call New Pause(_id, g, _sd).Insert(pause)
        ' Other leave, as its group box does: "Autres" chosen, a line added to the grid and filled.
        outil.TabAffiche = OutilDeCalculViewModel.Tabs.TabHeuresChomeesEtPayees
        outil.SousTypeAvantageCPSelectionne = outil.SousTypesAvantagesHeuresChomeesEtPayees.Single(Function(st) st.Sous_type_avntg_id < 0)
        Assert.Empty(outil.AutreConge)
        outil.AjouterAutreConge()
        outil.AutreConge(0).Autre_conge_desc = "Déménagement" : outil.AutreConge(0).Autre_conge_nbr_jrs = 2D
        Assert.True(outil.Sauvegarder())

        Assert.Equal(1950D, New V_periode_hrs_norm_renum(_id).GetData(New V_periode_hrs_norm_renumCritere With {.Groupe_avantage_id = g}).Single().Nombr_hrs_an)
        Dim heures = New V_Hre_chome_paye(_id).GetData(New V_Hre_chome_payeCritere With {.Groupe_avantage_id = g})
        Assert.Equal(60D, heures.Single(Function(h) h.Sous_type_avntg_id = 3).Nb_hres)
        Assert.Equal("Pauses", heures.Single(Function(h) h.Sous_type_avntg_id = 5).Grp_avntg_ss_t_avntg_Desc)
        Assert.Equal(15D, heures.Single(Function(h) h.Sous_type_avntg_id = 6).Nb_hres)
        Assert.Equal(3, New V_Sommaire_Remun_AVP(_id).GetData(New V_Sommaire_Remun_AVPCritere With {.Groupe_avantage_id = g}).Count)

        ' "Supprimer" with "Autres" still chosen, when no other-leave row counts 365 days.
        Assert.True(outil.Supprimer())
    End Sub

    ''' <summary>Insurance tab: a life insurance added and saved as the tab does, read back in its detail and master grids;
    ''' the retirement tab's "Autres" deleted with nothing stored; the group tab: the category assigned to the group, which
    ''' keeps its name, is saved.</summary>
    <Fact>
    Public Sub OutilDeCalcul_AssuranceAjouteeRelueParSesGrilles()
        Dim groupe = New Groupe_avantageDataSet.Groupe_avantageDataTable().NewGroupe_avantageRow()
        groupe.nom_group_avantage = "Bureau"
        groupe.Sous_dossierID = _sd
        Call New Groupe_avantage(_id, _sd).Insert(groupe)
        Dim commis = Categorie("Commis")
        Dim vm As New OutilDeCalculViewModel(New MainWindowDataContext("3.1.2.0") With {.DossiersID = _id})
        vm.TabAffiche = OutilDeCalculViewModel.Tabs.TabAssurances
        vm.GroupAvantageSelectionne = groupe
        ' The category in no group yet is offered to the group.
        Assert.Equal("Commis", vm.CategoriesDisponibles.Single().categ_nom)
        Assert.Empty(vm.CategoriesAssignes)
        vm.SousTypeAvantageAssSelectionne = vm.SousTypesAvantagesAssurances.Single(Function(s) s.Sous_type_avntg_id = 20)
        Assert.Empty(vm.AvantagesValPecuniairesAssUserControl)
        vm.AjouterAssurance()
        vm.AvantagesValPecuniairesAssUserControl(0).avp_typeDonnees = 1
        vm.AvantagesValPecuniairesAssUserControl(0).avp_valeur = 2.5D
        Assert.True(vm.Sauvegarder())

        Dim vie = vm.AvantagesValPecuniairesAssUserControl.Single()
        Assert.True(vie.avp_id > 0)
        Assert.Equal(2.5D, vie.avp_valeur)
        Assert.Equal(20, vm.AvantagesValPecuniairesAss.Single().Sous_type_avntg_id)

        ' The retirement tab: "Supprimer" on "Autres" when no retirement is stored.
        vm.TabAffiche = OutilDeCalculViewModel.Tabs.TabRetraite
        vm.SousTypeAvantageRTSelectionne = vm.SousTypesAvantagesRetraite.Single(Function(s) s.Sous_type_avntg_id < 0)
        Assert.Empty(vm.AvantagesValPecuniairesRTUserControl)
        Assert.True(vm.Supprimer())

        ' The group keeps its own name: it is no duplicate of itself (OCC-000002).
        vm.TabAffiche = OutilDeCalculViewModel.Tabs.TabGroupeVise
        vm.GroupAvantageSelectionne = vm.GroupesAvantages.Single(Function(g) g.nom_group_avantage = "Bureau")
        vm.AssignerCategorie(commis.categ_empl_ID)
        Assert.True(vm.Sauvegarder())
        Assert.Equal(groupe.Groupe_avantage_id, New Categorie_Emploi(_id).GetData(New Categorie_EmploiCritere With {.Sous_dossierID = _sd}).Single().groupe_avantage_id)
    End Sub

    ''' <summary>The posting page saves who carried out the maintenance and the committee it names, replacing the sub-file's.</summary>
    <Fact>
    Public Sub Comite_RemplaceDuSousDossier()
        Dim comite As New Comite(_id)
        Dim membre = New ComiteDataSet.ComiteDataTable().NewComiteRow()
        membre.Sous_dossierID = _sd : membre.ComiteNomMembre = "Gagnon" : membre.ComiteRepresentant = "Employeur"
        comite.Insert(membre)
        ' As the page: a committee chosen, its number of members typed, then each member's name and side in the grid.
        Using page As New AffichageViewModel(New MainWindowDataContext("3.1.2.0") With {.DossiersID = _id})
            page.MaintientRealisePar = Enums.RealisationMaintient.RealisationMaintienLACEtat.comiteFormel
            page.NbMembreComite = 2
            page.Comite(0).ComiteNomMembre = "Roy" : page.Comite(0).ComiteRepresentant = "Employeur"
            page.Comite(1).ComiteNomMembre = "Côté" : page.Comite(1).ComiteRepresentant = "Personnes salariées"
            Assert.True(page.Sauvegarder())
        End Using
        Assert.Equal({"Roy", "Côté"}, comite.GetData(New ComiteCritere With {.Sous_dossierID = _sd}).Select(Function(m) m.ComiteNomMembre))
        Assert.Equal(2, New Sous_dossier(_id).GetData(New Sous_dossierCritere With {.Sous_dossierID = _sd}).Single().sdoss_maintien_realise_par)
    End Sub

    ''' <summary>Events get the next code, end (Fermé) with their end date, carry their method, and are deleted.</summary>
    <Fact>
    Public Sub Evenements_CodeFinMethodeEtSuppression()
        Dim service As New ServiceGestionEvenement(_id)
        Dim premier = Evenement("Hausse", New Date(2021, 5, 1))
        Dim second = Evenement("Fusion", New Date(2022, 1, 1))
        Assert.Equal({1, 2}, {premier.NumeroEvenement, second.NumeroEvenement})
        Assert.Equal("Ouvert", premier.StatutEvenement)
        Assert.Equal("M1A", premier.TypeMaintientEvenement)

        premier.DateFinEvenement = New Date(2021, 12, 31)
        service.EnregistrerEvenement(New IntrantEnregistrerEvenement With {.Evenement = premier})
        ' The end-of-event page of the open event: the new-event choice saved leads back to the events step.
        Dim contexte As New MainWindowDataContext("3.1.2.0") With {.DossiersID = _id, .EvenementEnCours = second}
        Using page As New FinEvenementViewModel(contexte) With {.EstNouvelEvenement = True}
            Assert.True(page.Sauvegarder())
        End Using
        Assert.Equal("507", contexte.IDEtapeCourante)
        Dim sousDossier As New Sous_dossier(_id)
        Dim sd = sousDossier.GetData(New Sous_dossierCritere With {.Sous_dossierID = second.SousDossierID}).Single()
        sd.sdoss_mode_evaluation = 2
        sousDossier.Update(sd)
        Dim liste = service.ObtenirListeEvenement(New IntrantObtenirListeEvenement With {.SousDossierMaintienID = _sd}).ListeEvenements
        Assert.Equal({"Fermé", "Ouvert"}, liste.Select(Function(e) e.StatutEvenement))
        Assert.Equal(2, liste.Last().ModeCalculSelectionne)

        Assert.Equal("Fusion", service.SupprimerEvenement(New IntrantSupprimerEvenement With {.IdSousDossier = premier.SousDossierID, .SousDossierMaintienID = _sd}).ListeEvenements.Single().TitreEvenement)

        ' "Réactiver" with the event row selected turns the maintenance's event mode back on.
        Dim maintien = sousDossier.GetData(New Sous_dossierCritere With {.Sous_dossierID = _sd}).Single()
        maintien.Sdoss_mode_aff_actif = True
        sousDossier.Update(maintien)
        Call New GestionEvenementViewModel(contexte).ReactiverModeEvenement()
        Assert.False(sousDossier.GetData(New Sous_dossierCritere With {.Sous_dossierID = _sd}).Single().Sdoss_mode_aff_actif)
        Assert.True(New GestionEvenementViewModel(New MainWindowDataContext("3.1.2.0") With {.DossiersID = _id}).EstModeEvenement)
    End Sub

    ''' <summary>Holders of the categories, a lump-sum calculation kept and removed, the gaps of the events by category; a kept
    ''' calculation with no result yet calculated.</summary>
    <Fact>
    Public Sub CalculIndemnite_TitulairesCalculsEtEcartsDesEvenements()
        Dim commis = Categorie("Commis", "F")
        Emploi("Commis", commis.categ_empl_ID, "Tremblay")
        Emploi("Commis", commis.categ_empl_ID, "Gagnon")
        Dim service As New ServiceCalculIndemnite(_id)
        Dim categories = service.ObtenirCategorieEmploi(New IntrantObtenirCategorieEmploi With {.IdSousDossier = _sd}).ListeCategorieEmplois
        Assert.Equal({"Gagnon", "Tremblay"}, categories.Single().ListeTitulaires)

        service.EnregistrerCalculIndemnite(New IntrantEnregistrerCalculIndemnite With {.CalculIndemnite = New CalculIndemnite With {.SousDossierID = _sd, .NumeroCategorieEmploi = 1, .NomTitulaire = "Gagnon", .ContenuXML = "<ResultatCalculerIndemnite />"}})
        Dim calcul = service.ObtenirCalculIndemnite(New IntrantObtenirCalculIndemnite With {.IdSousDossier = _sd}).ListeCalculIndemnite.Single()
        Assert.Equal("Commis", calcul.NomCategorieEmploi)
        Assert.True(calcul.EstACalculer)

        Dim ev = Evenement("Hausse", New Date(2021, 5, 1))
        Dim categorieEvenement As New Categorie_Emploi(_id)
        Dim ligne = categorieEvenement.GetData(New Categorie_EmploiCritere With {.Sous_dossierID = ev.SousDossierID}).Single()
        ligne.categ_ecart_calc_dollar = 1.25D : ligne.categ_ecart_calc_pourcen = 0.06D
        categorieEvenement.Update(ligne)
        Dim ecart = service.ObtenirEvenementIndemnite(New IntrantObtenirEvenementIndemnite With {.SousDossierMaintienID = _sd, .ModeVersement = "$"}).ListeEvenementsIndemnite.Single()
        Assert.Equal({1.25D, 1D}, {ecart.EcartCalcul, CDec(ecart.NumeroCategorieEmploi)})

        service.SupprimerCalculIndemnite(New IntrantSupprimerCalculIndemnite With {.IdIndemnite = calcul.IndemniteID.Value})
        Assert.Empty(service.ObtenirCalculIndemnite(New IntrantObtenirCalculIndemnite With {.IdSousDossier = _sd}).ListeCalculIndemnite)

        ' A calculation kept with no result yet (no XML) gives no result when calculated.
        service.EnregistrerCalculIndemnite(New IntrantEnregistrerCalculIndemnite With {.CalculIndemnite = New CalculIndemnite With {.SousDossierID = _sd, .NumeroCategorieEmploi = 1, .NomTitulaire = "Tremblay"}})
        Dim sansResultat = service.ObtenirCalculIndemnite(New IntrantObtenirCalculIndemnite With {.IdSousDossier = _sd}).ListeCalculIndemnite.Single()
        Assert.Null(service.CalculerIndemnite(New IntrantCalculerIndemnite With {.IdSousDossier = _sd, .IdIndemnite = sansResultat.IndemniteID.Value, .DatePremierVersement = New Date(2022, 1, 1), .ModeVersement = "$"}).ResultatCalculerIndemnite)
    End Sub

    ''' <summary>Step checks on the gap steps: points not entered (NAV-350000), modality missing (NAV-360000), gap not computed.</summary>
    <Fact>
    Public Sub VerificationsEtapes_PointsModaliteEtEcart()
        Dim categories As New Categorie_Emploi(_id)
        Dim commis = Categorie("Commis", "F")
        Categorie("Technicien", "M")
        Assert.Equal({2, 1, 1}, {categories.GetNbPonderationNullMethodeAutreSousDossier(_sd), categories.GetNbCategorieChoixModaliteNulle(_sd), categories.GetNbCategorieEcartNull(_sd)})

        commis.categ_valeur_pontg = 300 : commis.categ_choix_mod_ind = 1 : commis.categ_ecart_calc_dollar = 0.5D
        categories.Update(commis)
        Assert.Equal({1, 0, 0}, {categories.GetNbPonderationNullMethodeAutreSousDossier(_sd), categories.GetNbCategorieChoixModaliteNulle(_sd), categories.GetNbCategorieEcartNull(_sd)})

        ' The saved first payment date cleared on the modality and payment pages: it stays empty and the modality page does not save.
        Dim contexte As New MainWindowDataContext("3.1.2.0") With {.DossiersID = _id}
        contexte.SousDossier.sdoss_date_premier_versement = New Date(2024, 6, 1)
        Call New Sous_dossier(_id).Update(contexte.SousDossier)
        Dim modalites As New ModalitesViewModel(contexte)
        modalites.DatePremierVersement = Nothing
        Assert.Null(modalites.DatePremierVersement)
        Assert.False(modalites.Sauvegarder())
        Dim versements As New CalculDesVersementsViewModel(contexte)
        versements.DatePremierVersement = Nothing
        Assert.Null(versements.DatePremierVersement)
    End Sub

End Class
