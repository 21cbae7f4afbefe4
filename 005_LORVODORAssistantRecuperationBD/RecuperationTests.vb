Imports System.IO
Imports System.Xml
Imports LORVODOR.AssistantRecuperationBD
Imports LORVODOR.AssistantRecuperationBD.HelperClass
Imports LORVODOR.Utilitaires
Imports Xunit

''' <summary>
''' The recovery assistant without its window: the search for .mdf files, the .lorvodor archive and
''' the history file assistantRecuperation.xml (read and written in the current directory).
''' </summary>
<Collection("RepertoireCourant")>
Public Class RecuperationTests

    Private Shared Function Preparer() As String
        Dim racine As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(racine)
        Environment.CurrentDirectory = racine
        Return racine
    End Function

    ''' <summary>For every user the search starts three levels above LocalAppData and keeps the LORVODOR* files.</summary>
    <Fact>
    Public Sub Rechercher_TousLesUtilisateurs_GardeLesFichiersLORVODOR()
        Dim racine As String = Preparer()
        For Each f In {"u/Dossiers/LORVODOR1.mdf", "v/LORVODOR2.mdf", "v/Autre.mdf"}
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(racine, f)))
            File.WriteAllText(Path.Combine(racine, f), "")
        Next
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(racine, "u", ".local", "share"))

        Dim assistant As New AssistantRecuperation With {.EstRecherchePourTousLesUtilisateur = True}
        assistant.Rechercher()

        Assert.Equal({"LORVODOR1", "LORVODOR2"}, assistant.Fichiers.Select(Function(f) f.NomFichier).OrderBy(Function(n) n).ToArray())
        Assert.Equal("Sélectionnez le fichier à récupérer.", assistant.InstructionRecherche)
        Assert.Null(assistant.Fichiers(0).DateRecuperation)
    End Sub

    ''' <summary>The export packs the .mdf, Version and dossier.xml, removes the two temporary files and records the success.</summary>
    <Fact>
    Public Sub Recuperer_Export_ArchiveEtHistorique()
        Dim racine As String = Preparer()
        Dim mdf As String = Path.Combine(racine, "LORVODOR7.mdf")
        File.WriteAllBytes(mdf, {1, 2, 3})
        Dim assistant As New AssistantRecuperation With {
            .FormatDestination = AssistantRecuperation.TypeDestination.ExportAuFormatLORVODOR,
            .CheminDestination = racine, .NomFichierFormatLORVODOR = "LORVODOR7.lorvodor",
            .FichierSelection = New Fichier With {.Emplacement = mdf, .NomFichier = "LORVODOR7", .NomEntreprise = "Acme", .NomGroupe = "Nord"}}

        assistant.Recuperer()

        Zip.ExtraireFichiers(Path.Combine(racine, "LORVODOR7.lorvodor"), Path.Combine(racine, "sortie"), FileAccess.Read)
        Assert.Equal({1, 2, 3}, File.ReadAllBytes(Path.Combine(racine, "sortie", "LORVODOR7.mdf")).Select(Function(b) CInt(b)).ToArray())
        Assert.Equal("3.0.0.1", File.ReadAllText(Path.Combine(racine, "sortie", "Version")))
        Dim dossier As New XmlDocument
        dossier.Load(Path.Combine(racine, "sortie", "dossier.xml"))
        Assert.Equal("Acme", dossier.SelectSingleNode("//doss_nom_entreprise").InnerText)
        Assert.Equal("Nord", dossier.SelectSingleNode("//doss_nom_groupe").InnerText)
        Assert.False(File.Exists(Path.Combine(racine, "Version")))
        Assert.False(File.Exists(Path.Combine(racine, "dossier.xml")))
        Dim historique As New XmlDocument
        historique.Load(Path.Combine(racine, "assistantRecuperation.xml"))
        Assert.Equal("succès", historique.SelectSingleNode("assistantRecuperation/recuperations/recuperation[nomFichier='LORVODOR7']/etat").InnerText)
    End Sub

    ''' <summary>A failed recovery is rethrown and still recorded, and a later search shows the file's recovery date.</summary>
    <Fact>
    Public Sub Recuperer_Echec_EstJournaliseEtDateRelue()
        Dim racine As String = Preparer()
        Directory.CreateDirectory(Path.Combine(racine, "u"))
        Dim assistant As New AssistantRecuperation With {
            .FormatDestination = AssistantRecuperation.TypeDestination.ExportAuFormatLORVODOR,
            .CheminDestination = racine, .NomFichierFormatLORVODOR = "x.lorvodor",
            .FichierSelection = New Fichier With {.Emplacement = Path.Combine(racine, "u", "LORVODOR8.mdf"), .NomFichier = "LORVODOR8", .NomEntreprise = "Acme"}}

        Assert.Throws(Of FileNotFoundException)(Sub() assistant.Recuperer())

        Dim historique As New XmlDocument
        historique.Load(Path.Combine(racine, "assistantRecuperation.xml"))
        Assert.Equal("échec", historique.SelectSingleNode("//recuperation[nomFichier='LORVODOR8']/etat").InnerText)
        File.WriteAllText(Path.Combine(racine, "u", "LORVODOR8.mdf"), "")
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(racine, "u", "a", "b"))
        Dim suivant As New AssistantRecuperation With {.EstRecherchePourTousLesUtilisateur = True}
        suivant.Rechercher()
        Assert.NotNull(suivant.Fichiers.Single().DateRecuperation)
    End Sub

End Class
