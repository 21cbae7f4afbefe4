Imports System.IO
Imports System.Xml
Imports LORVODOR.AssistantRecuperationBD
Imports LORVODOR.AssistantRecuperationBD.HelperClass
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires
Imports LORVODOR.Utilitaires.Fichiers
Imports LORVODOR.ViewModel.Routine
Imports Xunit

''' <summary>
''' The recovery assistant without its window: the search for .mdf files, the .lorvodor archive and
''' the history file assistantRecuperation.xml (read and written in the current directory). Each test works in
''' its own folder, made the current directory, and gives back the current directory and XDG_DATA_HOME.
''' </summary>
<Collection("BaseDeDonnees")>
Public Class RecuperationTests
    Implements IDisposable

    Private ReadOnly _racine As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
    Private ReadOnly _repertoireCourant As String = Environment.CurrentDirectory
    Private ReadOnly _xdgDataHome As String = Environment.GetEnvironmentVariable("XDG_DATA_HOME")

    Public Sub New()
        Environment.CurrentDirectory = _racine
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = _repertoireCourant
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", _xdgDataHome)
        Directory.Delete(_racine, True)
    End Sub

    ''' <summary>For every user the search starts three levels above LocalAppData (here XDG_DATA_HOME).</summary>
    Private Function Rechercher() As AssistantRecuperation
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(_racine, "u", ".local", "share"))
        Dim assistant As New AssistantRecuperation With {.EstRecherchePourTousLesUtilisateur = True}
        assistant.Rechercher()
        Return assistant
    End Function

    <Fact>
    Public Sub Rechercher_GardeLesFichiersLORVODOR()
        ' The same name in two users' folders is listed once; each file was saved in 2020 and read since.
        For Each f In {"u/Dossiers/LORVODOR1.mdf", "v/LORVODOR1.mdf", "v/LORVODOR2.mdf", "v/Autre.mdf"}
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(_racine, f)))
            File.WriteAllText(Path.Combine(_racine, f), "")
            File.SetLastWriteTime(Path.Combine(_racine, f), #2020-01-02#)
            File.SetLastAccessTime(Path.Combine(_racine, f), #2024-05-06#)
        Next
        Dim fichiers = Rechercher().Fichiers
        Assert.Equal({"LORVODOR1", "LORVODOR2"}, fichiers.Select(Function(f) f.NomFichier).OrderBy(Function(n) n).ToArray())
        Assert.All(fichiers, Sub(f) Assert.Equal(#2020-01-02#, f.DateDernierEnregistrement))
    End Sub

    ''' <summary>
    ''' The export packs the .mdf, Version and dossier.xml, removes the two temporary files and records the success; Importer
    ''' takes the archive's version and goes as far as attaching the .mdf, which needs Windows file ACLs (not under Mono).
    ''' </summary>
    <Fact>
    Public Sub Recuperer_Export_ArchiveEtHistorique()
        Dim mdf As String = Path.Combine(_racine, "LORVODOR7.mdf")
        File.WriteAllBytes(mdf, {1, 2, 3})
        Dim entreprise As String = "Acme " & Guid.NewGuid().ToString("N")
        Dim assistant As New AssistantRecuperation With {
            .FormatDestination = AssistantRecuperation.TypeDestination.ExportAuFormatLORVODOR,
            .CheminDestination = _racine, .NomFichierFormatLORVODOR = "LORVODOR7.lorvodor",
            .FichierSelection = New Fichier With {.Emplacement = mdf, .NomFichier = "LORVODOR7", .NomEntreprise = entreprise}}

        assistant.Recuperer()

        Dim sortie As String = Path.Combine(_racine, "sortie")
        Zip.ExtraireFichiers(Path.Combine(_racine, "LORVODOR7.lorvodor"), sortie, FileAccess.Read)
        Assert.Equal(New Byte() {1, 2, 3}, File.ReadAllBytes(Path.Combine(sortie, "LORVODOR7.mdf")))
        Assert.Equal("3.0.0.1", File.ReadAllText(Path.Combine(sortie, "Version")))
        Dim dossier As New XmlDocument
        dossier.Load(Path.Combine(sortie, "dossier.xml"))
        Assert.Equal(entreprise, dossier.SelectSingleNode("//doss_nom_entreprise").InnerText)
        Assert.False(File.Exists(Path.Combine(_racine, "dossier.xml")))
        Dim historique As New XmlDocument
        historique.Load(Path.Combine(_racine, "assistantRecuperation.xml"))
        Assert.Equal("succès", historique.SelectSingleNode("assistantRecuperation/recuperations/recuperation[nomFichier='LORVODOR7']/etat").InnerText)

        Dim contexte As New ViewModel.DataContext.MainWindowDataContext("3.1.2.0")
        Try
            Assert.Throws(Of PlatformNotSupportedException)(Sub() Call New ImporterDossier(contexte) With {.Chemin = _racine, .NomFichier = "LORVODOR7.lorvodor"}.Executer())
        Finally
            For Each inscrit In New Model.Dossiers().GetData(New DossiersCritere With {.Doss_nom_entreprise = entreprise})
                Call New SupprimerDossier(contexte) With {.Dossier = inscrit}.Executer()
            Next
            File.Delete(Path.Combine(RepertoiresLORVODOR.Dossiers, "LORVODOR7.mdf"))
        End Try
    End Sub

    ''' <summary>A failed recovery is rethrown and still recorded, and a later search shows the file's recovery date.</summary>
    <Fact>
    Public Sub Recuperer_Echec_EstJournaliseEtDateRelue()
        Dim mdf As String = Path.Combine(_racine, "u", "LORVODOR8.mdf")
        Dim assistant As New AssistantRecuperation With {
            .FormatDestination = AssistantRecuperation.TypeDestination.ExportAuFormatLORVODOR,
            .CheminDestination = _racine, .NomFichierFormatLORVODOR = "x.lorvodor",
            .FichierSelection = New Fichier With {.Emplacement = mdf, .NomFichier = "LORVODOR8", .NomEntreprise = "Acme"}}

        Assert.ThrowsAny(Of IOException)(Sub() assistant.Recuperer())

        Dim historique As New XmlDocument
        historique.Load(Path.Combine(_racine, "assistantRecuperation.xml"))
        Assert.Equal("échec", historique.SelectSingleNode("//recuperation[nomFichier='LORVODOR8']/etat").InnerText)
        Directory.CreateDirectory(Path.GetDirectoryName(mdf))
        File.WriteAllText(mdf, "")
        Assert.NotNull(Rechercher().Fichiers.Single().DateRecuperation)
    End Sub

End Class
