Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.Utilitaires.Fichiers
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Routine
Imports Xunit
Imports Resultat = LORVODOR.ViewModel.Enums.ResultatOperation.ResultatEnum

''' <summary>
''' The start-up validation, run once for every test class of the collection "BaseDeDonnees": it creates the
''' catalog ProgicielLORVODOR from main\progicielLORVODOR.sql when PostgreSQL (behind the SQL Server stand-in) has none.
''' </summary>
Public Class BaseDeDonneesFixture
    Public ReadOnly Property Resultat As Utilitaires.BD.ResultatValidationConfiguration

    Public Sub New()
        Using bd As New Utilitaires.BD()
            Resultat = bd.ValiderConfigurationSQLMinimale(True)
        End Using
    End Sub
End Class

<CollectionDefinition("BaseDeDonnees")>
Public Class BaseDeDonneesCollection
    Implements ICollectionFixture(Of BaseDeDonneesFixture)
End Class

''' <summary>The catalog and the dossier jobs through the program's routines (each test makes and removes its own dossiers).</summary>
<Collection("BaseDeDonnees")>
Public Class BaseDeDonneesTests
    Private ReadOnly _fixture As BaseDeDonneesFixture

    Public Sub New(fixture As BaseDeDonneesFixture)
        _fixture = fixture
    End Sub

    ''' <summary>The program's context, with the dossier opened when one is given.</summary>
    Private Shared Function Contexte(Optional dossiersID As Integer = 0) As DataContext.MainWindowDataContext
        Return New DataContext.MainWindowDataContext("3.1.2.0") With {.DossiersID = dossiersID}
    End Function

    ''' <summary>The routine CreerDossier with a new dossier and its first sub-file, as the sub-file page gives them.</summary>
    Private Shared Function CreerDossier(Optional type As String = "EA") As DossiersDataSet.DossiersRow
        Dim dossier = New DossiersDataSet.DossiersDataTable().NewDossiersRow()
        dossier.DossiersID = -1
        dossier.doss_nom_entreprise = "Test " & Guid.NewGuid().ToString("N").Substring(0, 8)
        dossier.doss_nom_groupe = "Groupe"
        dossier.doss_path_dossier = ""
        dossier.doss_Nom_BD = ""
        dossier.Table.Rows.Add(dossier)
        Dim sousDossier = New Sous_dossierDataSet.Sous_dossierDataTable().NewSous_dossierRow()
        sousDossier.Sous_dossierID = -1
        sousDossier.DossierID = -1
        sousDossier.sdoss_type = type
        sousDossier.sdoss_taille_entreprise = 1
        sousDossier.sdoss_date_delai_real = Date.Today
        sousDossier.Sdoss_modif_étapes = True
        sousDossier.Table.Rows.Add(sousDossier)

        Dim routine As New CreerDossier(Contexte()) With {.Dossier = dossier, .SousDossier = sousDossier}
        routine.Executer()
        Assert.Equal(Resultat.Success, routine.Resultat)
        Return New Dossiers().GetData(New DossiersCritere With {.DossiersID = dossier.DossiersID}).Single()
    End Function

    Private Shared Sub SupprimerDossier(dossier As DossiersDataSet.DossiersRow)
        Dim routine As New SupprimerDossier(Contexte()) With {.Dossier = dossier}
        routine.Executer()
    End Sub

    Private Shared Function SousDossiers(dossierID As Integer) As Sous_dossierDataSet.Sous_dossierDataTable
        Return New Sous_dossier(dossierID).GetData(New Sous_dossierCritere With {.DossierID = dossierID})
    End Function

    ''' <summary>
    ''' Start-up: LocalDB is found; the loader's routine Migrer makes no 3.0 folder where 3.0 never was, and asks the
    ''' migration question only when the check finds dossiers to move and "ne plus demander" is off (asking shows the
    ''' window, whose PresentationFramework Mono lacks); then the main window's validation.
    ''' </summary>
    <Fact>
    Public Sub ValiderConfigurationSQLMinimale_CatalogueAuVersionEtFrancais()
        Assert.True(Utilitaires.BD.EstLocalDBInstalle())
        Dim migrer As New View.Helper.Migrer(Nothing)
        Dim reglages As Object = GetType(View.Helper.Migrer).Assembly.GetType("LORVODOR.View.My.MySettings").GetProperty("Default").GetValue(Nothing)
        reglages.NePlusDemanderMigration = False
        Global.LORVODOR.Utilitaires.My.MySettings.Default.VersionMigration = ""
        migrer.Executer()
        Assert.False(IO.Directory.Exists(RepertoiresLORVODOR.RacineCommunAppDataAncienneVersion))
        ' A dossier on SQL Server 2008's instance, as its setup registers it (Mono's registry): the check now says yes.
        Dim instances = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Microsoft SQL Server\Instance Names\SQL")
        Dim dossier = CreerDossier()
        Try
            instances.SetValue("PROGICIELCES", "MSSQL10.PROGICIELCES")
            reglages.NePlusDemanderMigration = True
            migrer.Executer()
            reglages.NePlusDemanderMigration = False
            Assert.Contains("PresentationFramework", Record.Exception(AddressOf migrer.Executer).Message)
        Finally
            instances.DeleteValue("PROGICIELCES")
            SupprimerDossier(dossier)
        End Try
        Assert.True(Utilitaires.BD.TesterConnexion())
        Assert.Contains(_fixture.Resultat, {Utilitaires.BD.ResultatValidationConfiguration.BdCrees, Utilitaires.BD.ResultatValidationConfiguration.Reussis})
        Assert.Equal("3.1.2.0", Utilitaires.BD.GetNoVersionBDProgicielLORVODOR())
        Assert.Equal(Utilitaires.BD.DEFAULT_COLLATION, Utilitaires.BD.GetCollation("ProgicielLORVODOR"))
        Assert.True(New MiseAJourBDProgiciel(Contexte()).EstAJour)
        ' A second start finds everything in place.
        Using bd As New Utilitaires.BD()
            Assert.Equal(Utilitaires.BD.ResultatValidationConfiguration.Reussis, bd.ValiderConfigurationSQLMinimale(True))
        End Using
    End Sub

    <Fact>
    Public Sub GetDomaineValeur_CommunEtDomaineSansEgardALaCasse()
        Dim contexte = BaseDeDonneesTests.Contexte()
        Assert.Equal("Le traitement est terminé.", New MiseAJourBDProgiciel(contexte).TraitementCompleteDescription)
        Assert.Equal("Évaluation du maintien 2 – affichage", Enums.TypeSousDossier.DescriptionSousDossier("M2A", contexte, False))
        Assert.Equal("Évaluation du maintien 12 – affichage", Enums.TypeSousDossier.DescriptionSousDossier("M12A", contexte, False))
        Assert.Contains(New DomaineValeur().GetData(New DomaineValeurCritere With {.Domaine = "categorie_emploi"}), Function(m) m.ID = "OUV-000007")
        Assert.Contains(New DomaineValeur().GetData(New DomaineValeurCritere With {.Domaine = "Categorie_Emploi"}), Function(m) m.ID = "OUV-000007")
    End Sub

    <Fact>
    Public Sub CreerDossier_BaseDuModeleEtNomDejaPris()
        Dim dossier = CreerDossier()
        Try
            Assert.Equal(dossier.doss_Nom_BD, New LORVODOR.BD.Main().GetDossierNomBd(dossier.DossiersID))
            Assert.StartsWith("LORVODOR_", dossier.doss_Nom_BD)
            Assert.Equal("3.1.2.0", Utilitaires.BD.GetNoVersionBDSousDossier(dossier.doss_Nom_BD))
            Dim sousDossier = SousDossiers(dossier.DossiersID).Single()
            Assert.Equal("EA", sousDossier.sdoss_type)
            Assert.True(sousDossier.Sdoss_modif_étapes)

            ' A new dossier under a name already taken (whatever its case) is refused on the sub-file page.
            Dim page As New SousDossierViewModel(Contexte(), Nothing) With {.NomEntreprise = dossier.doss_nom_entreprise.ToUpper(), .NomGroupe = "groupe"}
            Assert.Equal(page.GetDomaineValeurMessage("OUV-010000"), page.Item("NomEntreprise"))
        Finally
            SupprimerDossier(dossier)
        End Try
    End Sub

    ''' <summary>Opening a dossier of an earlier version runs the scripts of Main\modele\3.1.2.0 on it.</summary>
    <Fact>
    Public Sub OuvrirDossier_MetAJourUnDossierAnterieur()
        Dim dossier = CreerDossier()
        Try
            Utilitaires.BD.UpdateNoVersionBDSousDossier(dossier.doss_Nom_BD, "3.1.1.0")
            Dim contexte = BaseDeDonneesTests.Contexte()
            Dim routine As New OuvrirDossier(contexte, dossier.DossiersID)
            routine.Executer()
            routine.Finaliser()
            Assert.Equal("3.1.2.0", Utilitaires.BD.GetNoVersionBDSousDossier(dossier.doss_Nom_BD))
            Assert.Equal(dossier.doss_Nom_BD, contexte.Dossier.doss_Nom_BD)
        Finally
            SupprimerDossier(dossier)
        End Try
    End Sub

    ''' <summary>The exported .lorvodor of a dossier with a closed sub-file comes back, over the dossier of the same name only when asked.</summary>
    <Fact>
    Public Sub ExporterPuisImporter_RemplaceLeDossierDemande()
        Dim dossier = CreerDossier()
        Dim importe As DossiersDataSet.DossiersRow = Nothing
        Dim chemin As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Try
            Dim sousDossier As New Sous_dossier(dossier.DossiersID)
            Assert.Equal("ENA", sousDossier.DupliquerSousDossier(SousDossiers(dossier.DossiersID).Single().Sous_dossierID).sdoss_type)
            Dim contexte = BaseDeDonneesTests.Contexte()
            contexte.DossiersID = dossier.DossiersID
            Dim exporter As New ExporterDossier(contexte) With {.Chemin = chemin}
            exporter.Executer()

            Dim importer As New ImporterDossier(BaseDeDonneesTests.Contexte()) With {.Chemin = chemin, .NomFichier = exporter.NomFichier}
            importer.Executer()
            Assert.Equal(Resultat.DossierExistant, importer.Resultat)

            importer = New ImporterDossier(BaseDeDonneesTests.Contexte()) With {.Chemin = chemin, .NomFichier = exporter.NomFichier, .EcraserSousDossier = True}
            importer.Executer()
            Assert.Equal(Resultat.SuccesAvecNavigationDossier, importer.Resultat)
            importe = importer.DossierImporte
            Assert.NotEqual(dossier.DossiersID, importe.DossiersID)
            Assert.Equal({"EA", "ENA"}, SousDossiers(importe.DossiersID).Select(Function(sd) sd.sdoss_type))
            Assert.All(SousDossiers(importe.DossiersID), Sub(sd) Assert.Equal(importe.DossiersID, sd.DossierID))
            Using bd As New Utilitaires.BD()
                Assert.False(bd.EstBdExistante(dossier.doss_Nom_BD))
            End Using
        Finally
            SupprimerDossier(If(importe, dossier))
            IO.Directory.Delete(chemin, True)
        End Try
    End Sub

    <Fact>
    Public Sub ImporterDossier_RefuseUneAutreVersion()
        Dim chemin As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Try
            Dim version As String = IO.Path.Combine(chemin, Utilitaires.BD.NOM_FICHIER_VERSION)
            IO.File.WriteAllText(version, "2.9.0.0")
            Utilitaires.Zip.AjouterFichier(version, IO.Path.Combine(chemin, "ancien.lorvodor"))
            Dim importer As New ImporterDossier(Contexte()) With {.Chemin = chemin, .NomFichier = "ancien.lorvodor"}
            importer.Executer()
            Assert.Equal(Resultat.ErreurImportVersionIncompatible, importer.Resultat)
        Finally
            IO.Directory.Delete(chemin, True)
        End Try
    End Sub

    ''' <summary>SupprimerDossier drops the dossier's database and its catalog row.</summary>
    <Fact>
    Public Sub SupprimerDossier_RetireBaseEtInscription()
        Dim dossier = CreerDossier()
        SupprimerDossier(dossier)
        Using bd As New Utilitaires.BD()
            Assert.False(bd.EstBdExistante(dossier.doss_Nom_BD))
        End Using
        Assert.Empty(New Dossiers().GetData(New DossiersCritere With {.DossiersID = dossier.DossiersID}))
    End Sub

    ''' <summary>J7a: stepping back deletes the closed sub-file and gives its type back to the open one; the page allows it from two sub-files on.</summary>
    <Fact>
    Public Sub ReculerSousDossier_RouvreLeProcessusPrecedent()
        Dim dossier = CreerDossier()
        Try
            Assert.False(New ReculerSousDossierViewModel(BaseDeDonneesTests.Contexte(dossier.DossiersID)).EstRetourArrierePossible)
            Dim ouvert = New Sous_dossier(dossier.DossiersID).DupliquerSousDossier(SousDossiers(dossier.DossiersID).Single().Sous_dossierID)
            Dim contexte = BaseDeDonneesTests.Contexte(dossier.DossiersID)
            Assert.True(New ReculerSousDossierViewModel(contexte).EstRetourArrierePossible)
            Dim routine As New ReculerSousDossier(contexte)
            routine.Executer()
            Assert.Equal(Resultat.Success, routine.Resultat)
            Dim reste = SousDossiers(dossier.DossiersID).Single()
            Assert.Equal(ouvert.Sous_dossierID, reste.Sous_dossierID)
            Assert.Equal("EA", reste.sdoss_type)
        Finally
            SupprimerDossier(dossier)
        End Try
    End Sub

    ''' <summary>J7b: deleting the current maintenance sub-file removes it with its events and reopens the previous one.</summary>
    <Fact>
    Public Sub SupprimerSousDossier_RetireLeMaintienEtSesEvenements()
        Dim dossier = CreerDossier()
        Try
            Dim ea = SousDossiers(dossier.DossiersID).Single()
            Assert.False(New ReculerSousDossierViewModel(BaseDeDonneesTests.Contexte(dossier.DossiersID)).EstRefaireAffichagePossible)
            Dim maintien = New Sous_dossier(dossier.DossiersID).DupliquerSousDossier(ea.Sous_dossierID, "M1A")
            Call New ServiceGestionEvenement(dossier.DossiersID).EnregistrerEvenement(New IntrantEnregistrerEvenement With {.IdSousDossierSource = maintien.Sous_dossierID,
                .Evenement = New Evenement With {.TitreEvenement = "Fusion", .Description = "", .DateEvenement = Date.Today, .SousDossierMaintienID = maintien.Sous_dossierID}})
            Assert.Equal(3, SousDossiers(dossier.DossiersID).Count)
            Dim contexte = BaseDeDonneesTests.Contexte(dossier.DossiersID)
            Assert.Equal(maintien.Sous_dossierID, contexte.SousDossierMaintienCourantID.Value)
            Dim routine As New SupprimerSousDossier(contexte)
            routine.Executer()
            Dim reste = SousDossiers(dossier.DossiersID).Single()
            Assert.Equal(ea.Sous_dossierID, reste.Sous_dossierID)
            Assert.True(reste.Issdoss_date_effectiveNull)
        Finally
            SupprimerDossier(dossier)
        End Try
    End Sub

    ''' <summary>
    ''' Closing the sub-file archives its posting report (Rapports_Affichage and the display history), opens the next
    ''' sub-file and saves a backup .lorvodor (the workflow file and layouts are read from the current directory).
    ''' </summary>
    <Fact>
    Public Sub FermerDossier_ArchiveLeRapportOuvreLeSuivantEtSauvegarde()
        Dim dossier = CreerDossier()
        Dim fichiers As New List(Of String)
        Try
            Dim contexte = BaseDeDonneesTests.Contexte(dossier.DossiersID)
            Dim ea = contexte.SousDossier
            Dim routine As New FermerDossier(contexte, ea, "Exercice")
            routine.Executer()

            Assert.Equal(Resultat.SuccesAvecNavigationOuverture, routine.Resultat)
            Assert.Equal({"EA", "ENA"}, SousDossiers(dossier.DossiersID).Select(Function(sd) sd.sdoss_type))
            ' The step-back page now offers to redo the posting ("Supprimer": the new display goes, the exercise reopens).
            Assert.True(New ReculerSousDossierViewModel(BaseDeDonneesTests.Contexte(dossier.DossiersID)).EstRefaireAffichagePossible)
            Dim rapport = New Historique_Affichage(dossier.DossiersID).GetData(New Historique_AffichageCritere With {.Sous_dossier_ID = ea.Sous_dossierID}).Single()
            Assert.Equal("10_49AffichageSansCEPF", rapport.rapportID)
            fichiers.Add(IO.Path.Combine(RepertoiresLORVODOR.Rapports_Affichage, rapport.histo_nom_pdf_rap_affich))
            fichiers.Add(IO.Directory.GetFiles(RepertoiresLORVODOR.Sauvegarde, "EA *.lorvodor").Single(Function(f) routine.TraitementCompleteDescription.Contains(f)))
            Assert.All(fichiers, Sub(f) Assert.True(IO.File.Exists(f)))
        Finally
            fichiers.ForEach(Sub(f) IO.File.Delete(f))
            SupprimerDossier(dossier)
        End Try
    End Sub

    ''' <summary>
    ''' The sub-file page saves edited company information through CreerDossier in update mode; an empty name is
    ''' refused and so is a new size for a maintenance sub-file (NAV-140000); a new name is confirmed first (NAV-170000), and
    ''' the reload after the save keeps the sub-file's own steps. Switching to the initial exercise clears the evaluation
    ''' date, and is refused beside a sub-file without a type (NAV-120000). (On an initial exercise sub-file the page
    ''' reaches a setter whose signature holds WPF's MessageBoxButton, which does not load under Mono.)
    ''' </summary>
    <Fact>
    Public Sub SousDossier_ModifieLesInformationsDeLEntreprise()
        Dim dossier = CreerDossier("M1A")
        Try
            Dim contexte = BaseDeDonneesTests.Contexte(dossier.DossiersID)
            ' As the page's handler on step 2_1: the routine CreerDossier with the page's rows (EstModeCreation False), run as MainWindow runs it.
            Assert.True(contexte.Naviguer("2_1"))
            Dim page As New SousDossierViewModel(contexte, Sub(ByRef d As DossiersDataSet.DossiersRow, ByRef sd As Sous_dossierDataSet.Sous_dossierRow)
                                                               Dim routine As New CreerDossier(contexte) With {.Dossier = d, .SousDossier = sd}
                                                               routine.Executer()
                                                               routine.Finaliser()
                                                           End Sub)
            ' A new name is first put to the user (NAV-170000), as the page's preview handler does; No keeps the old one.
            Dim questions As New List(Of String)
            page.PreviewPropertyChangedHandler = Sub(s, p)
                                                     questions.Add(p.PropertyName)
                                                     p.Cancel = CStr(p.Value).EndsWith("ltée")
                                                 End Sub
            page.NomEntreprise = dossier.doss_nom_entreprise & " ltée"
            Assert.Equal(dossier.doss_nom_entreprise, page.NomEntreprise)
            page.TailleEntreprise = Enums.TailleEntreprise.TailleEntrepriseEnum.De50A99
            Assert.Equal(Enums.TailleEntreprise.TailleEntrepriseEnum.De10A49, page.TailleEntreprise)
            page.NomEntreprise = ""
            Assert.False(page.Sauvegarder())
            Assert.Equal(page.GetDomaineValeurMessage("OUV-000001"), page.Item("NomEntreprise"))

            page.NomEntreprise = dossier.doss_nom_entreprise & " inc."
            Assert.Equal(3, questions.Count)
            Assert.True(page.Sauvegarder())
            ' The save reloads the dossier, which keeps the steps of its own maintenance sub-file.
            Assert.Equal("2_1", contexte.IDEtapeCourante)
            Assert.Contains("501", contexte.EtapesHierarchiques.Select(Function(e) e.EtapeID))
            Dim modifie = New Dossiers().GetData(New DossiersCritere With {.DossiersID = dossier.DossiersID}).Single()
            Assert.Equal(dossier.doss_nom_entreprise & " inc.", modifie.doss_nom_entreprise)
            Assert.Equal(dossier.doss_Nom_BD, modifie.doss_Nom_BD)
            Assert.Equal("M1A", SousDossiers(dossier.DossiersID).Single().sdoss_type)

            ' Switching the maintenance to the initial exercise clears its evaluation date.
            Assert.Equal(Date.Today, page.DateEvaluationMaintient.Value)
            page.ActiviteARealiser = Enums.ActiviteARealiser.ActiviteARealiserEnum.ExerciceInitial
            Assert.Null(page.DateEvaluationMaintient)
            ' Beside a closed sub-file without a type, the M1A sub-file is refused that switch (NAV-120000).
            Dim sansType = New Sous_dossier(dossier.DossiersID).DupliquerSousDossier(SousDossiers(dossier.DossiersID).Single().Sous_dossierID, fermerSousDossierSource:=False)
            sansType.Setsdoss_typeNull()
            sansType.sdoss_date_effective = Date.Today
            Call New Sous_dossier(dossier.DossiersID).Update(sansType)
            page = New SousDossierViewModel(BaseDeDonneesTests.Contexte(dossier.DossiersID), Nothing)
            Dim refus As New List(Of String)
            AddHandler page.PropertyException, Sub(s, e) refus.Add(e.Message)
            page.ActiviteARealiser = Enums.ActiviteARealiser.ActiviteARealiserEnum.ExerciceInitial
            Assert.Equal({page.GetDomaineValeurMessage("NAV-120000")}, refus)
        Finally
            SupprimerDossier(dossier)
        End Try
    End Sub

    ''' <summary>
    ''' At start-up an empty catalog gets back, from the backup XML, the dossiers whose database still exists, with
    ''' their sub-files attached to the new catalog row; a dossier whose database is gone stays out.
    ''' </summary>
    <Fact>
    Public Sub VerifierDossiers_RetablitLeCatalogueVide()
        Dim dossier = CreerDossier()
        Dim supprime = CreerDossier()
        SupprimerDossier(supprime)
        Dim retabli As DossiersDataSet.DossiersRow = Nothing
        Try
            Dim catalogue As New Dossiers()
            For Each d In catalogue.GetData(New DossiersCritere())
                catalogue.Delete(d.DossiersID)
            Next
            Contexte().VerifierDossiers()
            retabli = catalogue.GetData(New DossiersCritere With {.Doss_Nom_BD = dossier.doss_Nom_BD}).Single()
            Assert.Equal(retabli.DossiersID, SousDossiers(retabli.DossiersID).Single().DossierID)
            Assert.Empty(catalogue.GetData(New DossiersCritere With {.Doss_Nom_BD = supprime.doss_Nom_BD}))
        Finally
            SupprimerDossier(If(retabli, dossier))
        End Try
    End Sub

    ''' <summary>
    ''' BD.MigrerDossiers goes through every LORVODOR database of the server; one whose dossier belongs to another
    ''' Windows account stays where it is, with its catalog row, and so does one that has no catalog row. (A dossier of
    ''' the current account would be moved, which needs Windows file ACLs: not under Mono.)
    ''' </summary>
    <Fact>
    Public Sub MigrerDossiers_LaisseLeDossierDUnAutreCompte()
        Dim dossier = CreerDossier()
        Dim sansInscription = CreerDossier()
        Try
            dossier.doss_user_nt = "AUTRE\usager"
            Call New Dossiers().Update(dossier)
            ' A database without its catalog row has no known owner: it is passed over and the run goes on.
            Call New Dossiers().Delete(sansInscription.DossiersID)
            Using bd As New Utilitaires.BD()
                bd.MigrerDossiers()
                Assert.True(bd.EstBdExistante(dossier.doss_Nom_BD))
                Assert.True(bd.EstBdExistante(sansInscription.doss_Nom_BD))
            End Using
            Dim apres = New Dossiers().GetData(New DossiersCritere With {.DossiersID = dossier.DossiersID}).Single()
            Assert.Equal({dossier.doss_Nom_BD, "AUTRE\usager"}, {apres.doss_Nom_BD, apres.doss_user_nt})
        Finally
            SupprimerDossier(sansInscription)
            SupprimerDossier(dossier)
        End Try
    End Sub
End Class
