Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
Imports LORVODOR.Model
Imports LORVODOR.Utilitaires.Fichiers
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.ViewModel.Routine
Imports UglyToad.PdfPig
Imports Xunit

''' <summary>
''' The workflow file (step menu, navigation, reports), the context help and the report PDFs, on a dossier made by the
''' program (CreerDossier: 10 to 49 employees, exercise EA) with a female category Commis and a male category Magasinier.
''' </summary>
<Collection("BaseDeDonnees")>
Public Class FluxTravailTests
    Implements IDisposable

    Private _dossier As DossiersDataSet.DossiersRow

    Public Sub Dispose() Implements IDisposable.Dispose
        If _dossier IsNot Nothing Then
            Call New SupprimerDossier(New MainWindowDataContext("3.1.2.0")) With {.Dossier = _dossier}.Executer()
        End If
    End Sub

    Private Function CreerDossier(Optional emploiSansCategorie As Boolean = False) As MainWindowDataContext
        Dim dossier = New DossiersDataSet.DossiersDataTable().NewDossiersRow()
        dossier.DossiersID = -1
        dossier.doss_nom_entreprise = "Flux " & Guid.NewGuid().ToString("N").Substring(0, 8)
        dossier.doss_path_dossier = ""
        dossier.doss_Nom_BD = ""
        dossier.Table.Rows.Add(dossier)
        Dim sousDossier = New Sous_dossierDataSet.Sous_dossierDataTable().NewSous_dossierRow()
        sousDossier.Sous_dossierID = -1
        sousDossier.DossierID = -1
        sousDossier.sdoss_type = "EA"
        sousDossier.sdoss_taille_entreprise = 1
        sousDossier.sdoss_date_delai_real = Date.Today
        sousDossier.Table.Rows.Add(sousDossier)
        Call New CreerDossier(New MainWindowDataContext("3.1.2.0")) With {.Dossier = dossier, .SousDossier = sousDossier}.Executer()
        _dossier = New Dossiers().GetData(New DossiersCritere With {.DossiersID = dossier.DossiersID}).Single()

        Dim contexte As New MainWindowDataContext("3.1.2.0") With {.DossiersID = _dossier.DossiersID}
        For Each categorie In {({"1", "Commis", "F"}), ({"2", "Magasinier", "M"})}
            Dim ligne = New Categorie_EmploiDataSet.Categorie_EmploiDataTable().NewCategorie_EmploiRow()
            ligne.Sous_dossierID = contexte.SousDossierID
            ligne.categ_num = CInt(categorie(0))
            ligne.categ_nom = categorie(1)
            ligne.categ_decis_predomin = categorie(2)
            ligne.categ_taux_horaire = 20D
            Call New Categorie_Emploi(_dossier.DossiersID).Insert(ligne)
        Next
        If emploiSansCategorie Then
            Dim emploi = New EmploisDataSet.EmploisDataTable().NewEmploisRow()
            emploi.Sous_dossierID = contexte.SousDossierID
            emploi.empl_titre = "Aide"
            emploi.empl_sexe = "F"
            emploi.empl_taux_horaire = 18D
            Call New Emplois(_dossier.DossiersID).Insert(emploi)
        End If
        Return contexte
    End Function

    ''' <summary>The words of a PDF, one space apart.</summary>
    Private Shared Function TextePdf(fichier As String) As String
        Using document = PdfDocument.Open(fichier)
            Return String.Join(" ", document.GetPages().SelectMany(Function(p) p.GetWords()).Select(Function(w) w.Text))
        End Using
    End Function

    ''' <summary>The title of a report: the large label of its layout.</summary>
    Private Shared Function Titre(rapport As Rapport) As String
        Return XDocument.Load(rapport.Uri.ToString()).Descendants("Control").First(Function(c) CStr(c.Attribute("FontSize")) = "14").Attribute("Text").Value
    End Function

    ''' <summary>With no dossier the menu is the home page, whose buttons lead to the hidden steps 1_2 to 1_5.</summary>
    <Fact>
    Public Sub Accueil_BoutonsVersLesEtapesCachees()
        Dim contexte As New MainWindowDataContext("3.1.2.0")
        Assert.Equal("1_1", contexte.IDEtapeCourante)
        Assert.Equal({"1_1", "1_2", "1_3", "1_4", "1_5"}, contexte.EtapesHierarchiques.Select(Function(e) e.EtapeID))
        For Each raccourci In {({"1_2", "Pages/OuvrirUnExemple.xaml"}), ({"1_3", "Pages/SousDossier.xaml"}), ({"1_4", "Pages/Dossier.xaml"}), ({"1_5", "Pages/Convertir.xaml"})}
            Assert.True(contexte.Naviguer(raccourci(0)))
            Assert.Equal(raccourci(1), contexte.UriEtapeCourante.ToString())
            Assert.Equal("cache", contexte.ArgsEtapeCourante)
        Next
    End Sub

    ''' <summary>Opening an example imports Main\Exemple*.lorvodor as an example dossier and opens it at its first step.</summary>
    <Theory>
    <InlineData(Enums.ExempleAOuvrirEnum.ExerciceInitial, "EA", "3_0")>
    <InlineData(Enums.ExempleAOuvrirEnum.EvaluationMaintien, "M1A", "5_0")>
    Public Sub OuvrirExemple_DossierExempleOuvert(exemple As Enums.ExempleAOuvrirEnum, type As String, etape As String)
        Dim contexte As New MainWindowDataContext("3.1.2.0") With {.ExempleAOuvrir = exemple}
        Dim routine As New OuvrirExemple(contexte)
        routine.Executer()
        routine.Finaliser()
        _dossier = contexte.Dossier
        Assert.Equal(Enums.ResultatOperation.ResultatEnum.SuccesAvecNavigationOuverture, routine.Resultat)
        Assert.True(_dossier.doss_estDossierExemple)
        Assert.Equal(type, contexte.SousDossier.sdoss_type)
        Assert.Equal(4, New Categorie_Emploi(contexte.DossiersID).GetData(New Categorie_EmploiCritere With {.Sous_dossierID = contexte.SousDossierID}).Count)
        Assert.Equal(etape, contexte.IDEtapeSuivante)
    End Sub

    ''' <summary>The menu of the exercise of 10 to 49 employees, its tabs, and a move refused by the check of the next page.</summary>
    <Fact>
    Public Sub Menu_EtapesDeLExerciceEtControleAvantDePasser()
        Dim contexte = CreerDossier(emploiSansCategorie:=True)
        Assert.Equal("2_1", contexte.IDEtapeCourante)
        Assert.Equal({"1_2", "1_3", "1_4", "1_5", "2_1", "3_0", "3_1", "3_2", "3_3", "3_4", "3_5", "3_6", "4_1", "4_2", "4_3", "4_4", "4_5"},
                     contexte.EtapesHierarchiques.Select(Function(e) e.EtapeID))
        Assert.Equal("4_5", contexte.IDEtapeAffichage)
        Assert.Equal("4_2_3", contexte.GetEtapeIDParTabIdUri("TabChoix", New Uri("Pages/CalculDesEcarts.xaml", UriKind.Relative)))

        ' The posting is the last step: there is no next one, so the move fails and the step stays.
        Assert.True(contexte.NaviguerAEtapeAffichage())
        Assert.Null(contexte.IDEtapeSuivante)
        Assert.False(contexte.PasserAEtapeSuivante())
        Assert.Equal("4_5", contexte.IDEtapeCourante)

        ' As MainWindow: the page of the target step validates it, and a message cancels the move.
        contexte.PreviewEtapeChangedHandler = Sub(s, e)
                                                  If e.Etape.Uri.ToString() = "Pages/predominancesexuelle.xaml" Then
                                                      Using page As New PredominanceSexuelleViewModel(contexte)
                                                          e.Cancel = page.ValiderEtape(e.Args) IsNot Nothing
                                                      End Using
                                                  End If
                                              End Sub
        Assert.True(contexte.Naviguer("3_2"))
        Assert.False(contexte.PasserAEtapeSuivante())
        Assert.Equal("3_2", contexte.IDEtapeCourante)
        Dim emplois As New Emplois(contexte.DossiersID)
        emplois.Delete(emplois.GetData(New EmploisCritere With {.Sous_dossierID = contexte.SousDossierID}).Single().empl_ID)
        Assert.True(contexte.PasserAEtapeSuivante())
        Assert.Equal("3_3", contexte.IDEtapeCourante)
        Assert.True(contexte.PasserAEtapePrecedente())
        Assert.Equal("3_2", contexte.IDEtapeCourante)
    End Sub

    ''' <summary>
    ''' Every step has its page help as MainWindow looks it up, as have the Rapports and Historique pages
    ''' opened at that step, and the PDFs it links or opens exist.
    ''' </summary>
    <Fact>
    Public Sub AideEnContexte_ChaqueEtapeEtSesPdf()
        Dim contexte As New MainWindowDataContext("3.1.2.0")
        Dim aide = contexte.AideEnContexteXML
        For Each noeud As XmlNode In contexte.ConfigXML.SelectNodes("//etape")
            Dim etape As New Etape(noeud)
            Dim requete As String = If(etape.TabId IsNot Nothing, "//pages/page[uri='{0}' and tabId='{1}']/aidePage",
                                    If(etape.OptionPage IsNot Nothing, "//pages/page[uri='{0}'and option='{2}']/aidePage", "//pages/page[uri='{0}']/aidePage"))
            For Each uri In {etape.Uri.ToString(), "Pages/rapport.xaml", "Pages/historique.xaml"}
                Assert.True(aide.SelectSingleNode(String.Format(requete, uri, etape.TabId, etape.OptionPage)) IsNot Nothing, etape.EtapeID & " " & uri)
            Next
            If etape.Uri.ToString() = "Pages/PdfBrowser.xaml" Then Assert.NotEmpty(TextePdf(Path.Combine(RepertoiresLORVODOR.AppPath, etape.Args)))
        Next
        Assert.Contains("dossier", aide.SelectSingleNode("//pages/page[uri='Pages/presentation.xaml']/aideEnContexte/aide[@id='btnCreerDossier']").InnerText)
        For Each lien As Match In Regex.Matches(aide.OuterXml, "\{cheminPDF\}/([\w.]+)")
            Assert.True(File.Exists(Path.Combine(RepertoiresLORVODOR.Aides, lien.Groups(1).Value)), lien.Value)
        Next
        Assert.Equal("Guide d'utilisation du progiciel", TextePdf(Path.Combine(RepertoiresLORVODOR.Aides, "Guide.pdf")))
    End Sub

    ''' <summary>
    ''' Every report the Reports page offers for this exercise, and those it offers once the weighting is done (ecartAcessible),
    ''' comes out as a PDF with its title and the dossier's data.
    ''' </summary>
    <Fact>
    Public Sub Rapports_UnPdfParRapportOffert()
        Dim contexte = CreerDossier()
        Dim rapports As Rapport() = New RapportViewModel(contexte).Rapports
        Assert.Contains(rapports, Function(r) r.RapportID = "NiveauxCategoriesInconvenient")
        rapports = rapports.Concat(contexte.ConfigXML.SelectNodes("//rapport[parent::scenario[@id='ecartAcessible']]").Cast(Of XmlNode).Select(Function(n) New Rapport(n))).ToArray()
        Dim routine As New GenererRapport(contexte) With {.ListeRapport = rapports, .TextR2 = "0,95"}
        routine.Executer()
        For Each rapport In rapports
            Assert.Contains(Titre(rapport), TextePdf(routine.RapportGeneres(rapport.RapportID)))
        Next
        Assert.Contains("Magasinier", TextePdf(routine.RapportGeneres("Categories")))
        Assert.Contains(_dossier.doss_nom_entreprise, TextePdf(routine.RapportGeneres("CaracteristiquesDeLEntreprise")))

        ' Once the gaps are reachable (here: the other evaluation method), the exercise's own reports come too, as in the history.
        contexte.SousDossier.sdoss_mode_evaluation = 2
        Dim offerts = New RapportViewModel(contexte).Rapports.Select(Function(r) r.RapportID)
        Assert.Contains("ModaliteVersement", offerts)
        Assert.DoesNotContain("EcartDuEtalement", offerts)
    End Sub

    ''' <summary>Every report of the workflow file has its layout, and each sub-report the control of its parent layout where it goes.</summary>
    <Fact>
    Public Sub Rapports_DefinitionsEtMisesEnPageConcordent()
        For Each noeud As XmlNode In New MainWindowDataContext("3.1.2.0").ConfigXML.SelectNodes("//rapport")
            Dim rapport As New Rapport(noeud)
            Dim miseEnPage = XDocument.Load(rapport.Uri.ToString())
            For Each sousRapport In rapport.SousRapport
                Assert.True(miseEnPage.Descendants("Section").Any(Function(s) CStr(s.Attribute("Name")) = sousRapport.Section AndAlso
                                s.Elements("Control").Any(Function(c) CStr(c.Attribute("Name")) = sousRapport.TargetControl)), rapport.RapportID & "/" & sousRapport.RapportID)
            Next
        Next
    End Sub

    ''' <summary>The evaluation check report, named by the page, lists the categories with their points.</summary>
    <Fact>
    Public Sub VerificationEvaluation_PointsDesCategories()
        Dim contexte = CreerDossier()
        Dim routine As New GenererRapport(contexte) With {.ListeRapport = {New Rapport("VerificationDeLEvaluationDesCategories", contexte.ConfigXML)}}
        routine.Executer()
        Dim texte = TextePdf(routine.RapportGeneres("VerificationDeLEvaluationDesCategories"))
        Assert.Contains("Vérification de l'évaluation des catégories", texte)
        Assert.Contains("Commis", texte)
        Assert.Contains("Total", texte)
    End Sub

    ''' <summary>The posting and notice reports of the sub-file, with the female categories and the signatures; the report of the changes.</summary>
    <Fact>
    Public Sub Affichage_RapportsDAffichageEtDAvis()
        Dim contexte = CreerDossier()
        Dim affichage As New AffichageViewModel(contexte)
        Dim rapports = {affichage.GetRapportDefAffichage(contexte.SousDossier, contexte.ConfigXML), affichage.GetRapportDefAvisAffichage(contexte.SousDossier, contexte.ConfigXML)}
        Assert.Equal({"10_49Affichage", "AvisAffichage"}, rapports.Select(Function(r) r.RapportID))
        Assert.Null(affichage.GetRapportDefNouvelAffichage(contexte.SousDossier, contexte.ConfigXML))
        Dim routine As New GenererRapport(contexte) With {.ListeRapport = rapports, .ValiderAvecHistorique = True, .SousDossierID = contexte.SousDossierID}
        routine.Executer()
        Dim texte = TextePdf(routine.RapportGeneres("10_49Affichage"))
        Assert.Contains(_dossier.doss_nom_entreprise, texte)
        Assert.Contains("Commis", texte)
        Assert.DoesNotContain("Magasinier", texte)
        Assert.Contains("Pour l'employeur", texte)
        Assert.Contains("Avis d'affichage", TextePdf(routine.RapportGeneres("AvisAffichage")))

        ' "Visualiser les modifications" on an exercise sub-file: its changes are logged, then the report of the changes printed.
        Assert.Equal(EnumEtatApplication.COMPL_2014, New ContexteHistorique(contexte.SousDossier).EtatApplication)
        affichage.Journaliser()
        routine = New GenererRapport(contexte) With {.ListeRapport = {New Rapport("RapportDesModifications", contexte.ConfigXML)}, .SousDossierID = contexte.SousDossierID}
        routine.Executer()
        Assert.Contains("Modifications", TextePdf(routine.RapportGeneres("RapportDesModifications")))
    End Sub

    ''' <summary>An archived posting is listed under its sub-file with its label, and printing it takes the archived PDF.</summary>
    <Fact>
    Public Sub Historique_AffichageArchiveReutilise()
        Dim contexte = CreerDossier()
        Dim nom As String = "10_49Affichage_" & _dossier.DossiersID & ".pdf"
        File.Copy(Path.Combine(RepertoiresLORVODOR.Aides, "Guide.pdf"), Path.Combine(RepertoiresLORVODOR.Rapports_Affichage, nom), True)
        Dim ligne = New Historique_AffichageDataSet.Historique_AffichageDataTable().NewHistorique_AffichageRow()
        ligne.sous_dossier_ID = contexte.SousDossierID
        ligne.histo_date_prod_rap_affich = Date.Now
        ligne.histo_nom_pdf_rap_affich = nom
        ligne.rapportID = "10_49Affichage"
        Call New Historique_Affichage(contexte.DossiersID).Insert(ligne)

        Dim historique As New HistoriqueViewModel(contexte, Nothing)
        historique.SousDossierSelectionne = historique.SousDossiers.Single(Function(s) s.Sous_dossierID = contexte.SousDossierID)
        Dim archive = historique.Rapports.Single(Function(r) r.TypeRapport = HistoriqueViewModel.TypeRapport.DeHistorique)
        Assert.Equal("Affichage des résultats (10 à 49 personnes salariées)", archive.Libelle)
        Dim routine As New GenererRapport(contexte) With {.ListeRapport = {archive}, .ValiderAvecHistorique = True, .SousDossierID = contexte.SousDossierID}
        routine.Executer()
        Assert.Equal(Path.Combine(RepertoiresLORVODOR.Rapports_Affichage, nom), routine.RapportGeneres("10_49Affichage"))

        ' Once the archived PDF is gone, the posting is generated again.
        File.Delete(Path.Combine(RepertoiresLORVODOR.Rapports_Affichage, nom))
        routine = New GenererRapport(contexte) With {.ListeRapport = {archive}, .ValiderAvecHistorique = True, .SousDossierID = contexte.SousDossierID}
        routine.Executer()
        Assert.StartsWith(RepertoiresLORVODOR.Tempo, routine.RapportGeneres("10_49Affichage"))

        ' The grid clearing its selection leaves no reports.
        historique.SousDossierSelectionne = Nothing
        Assert.Null(historique.Rapports)
    End Sub

End Class
