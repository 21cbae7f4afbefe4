Imports System.Data.SqlClient
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.Utilitaires
Imports Xunit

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

''' <summary>The catalog and the dossier databases through the program's code (each test makes and removes its own dossier).</summary>
<Collection("BaseDeDonnees")>
Public Class BaseDeDonneesTests
    Private ReadOnly _fixture As BaseDeDonneesFixture

    Public Sub New(fixture As BaseDeDonneesFixture)
        _fixture = fixture
    End Sub

    ''' <summary>A new dossier (Dossiers.Insert, through CreerBaseDonneeDossier) with its first sub-file, as CreerDossier does.</summary>
    Private Shared Function CreerDossier(sdossType As String) As DossiersDataSet.DossiersRow
        Dim table As New DossiersDataSet.DossiersDataTable()
        Dim dossier = table.NewDossiersRow()
        dossier.DossiersID = -1
        dossier.doss_nom_entreprise = "Test " & Guid.NewGuid().ToString("N").Substring(0, 8)
        dossier.doss_nom_groupe = "Groupe"
        dossier.doss_path_dossier = ""
        dossier.doss_Nom_BD = ""
        table.AddDossiersRow(dossier)
        Call New Dossiers().Insert(dossier)

        Dim sousDossiers As New Sous_dossierDataSet.Sous_dossierDataTable()
        Dim sousDossier = sousDossiers.NewSous_dossierRow()
        sousDossier.Sous_dossierID = -1
        sousDossier.DossierID = dossier.DossiersID
        sousDossier.sdoss_type = sdossType
        sousDossier.sdoss_taille_entreprise = 2
        sousDossier.sdoss_mode_evaluation = 1
        sousDossier.Sdoss_modif_étapes = True
        sousDossiers.AddSous_dossierRow(sousDossier)
        Call New Sous_dossier(dossier.DossiersID).Insert(sousDossier)
        Return New Dossiers().GetData(New DossiersCritere With {.DossiersID = dossier.DossiersID}).Single()
    End Function

    ''' <summary>As SupprimerDossier: the database, then the catalog row.</summary>
    Private Shared Sub SupprimerDossier(dossier As DossiersDataSet.DossiersRow)
        Using bd As New Utilitaires.BD()
            bd.DeleteDB(dossier.doss_Nom_BD)
        End Using
        Call New Dossiers().Delete(dossier.DossiersID)
    End Sub

    Private Shared Function NombreSousDossiers(dossierID As Integer) As Integer
        Return New Sous_dossier(dossierID).GetData(New Sous_dossierCritere With {.DossierID = dossierID}).Count
    End Function

    <Fact>
    Public Sub ValiderConfigurationSQLMinimale_CatalogueAuVersionEtFrancais()
        Assert.Contains(_fixture.Resultat, {Utilitaires.BD.ResultatValidationConfiguration.BdCrees, Utilitaires.BD.ResultatValidationConfiguration.Reussis})
        Assert.Equal("3.1.2.0", Utilitaires.BD.GetNoVersionBDProgiciLORVODOR())
        Assert.Equal(Utilitaires.BD.DEFAULT_COLLATION, Utilitaires.BD.GetCollation("ProgicielLORVODOR"))
        ' A second start finds everything in place.
        Using bd As New Utilitaires.BD()
            Assert.Equal(Utilitaires.BD.ResultatValidationConfiguration.Reussis, bd.ValiderConfigurationSQLMinimale(True))
        End Using
    End Sub

    <Fact>
    Public Sub GetDomaineValeur_DomaineSansEgardALaCasse()
        Dim commun = New DomaineValeur().GetData(New DomaineValeurCritere With {.Domaine = "Commun"})
        Assert.Contains(commun, Function(m) m.ID = "NAV-999999")
        Assert.Contains(commun, Function(m) m.ID = "MA" AndAlso m.Message.Contains("{0}"))
        Assert.Contains(New DomaineValeur().GetData(New DomaineValeurCritere With {.Domaine = "categorie_emploi"}), Function(m) m.ID = "OUV-000007")
        Assert.Contains(New DomaineValeur().GetData(New DomaineValeurCritere With {.Domaine = "Categorie_Emploi"}), Function(m) m.ID = "OUV-000007")
    End Sub

    <Fact>
    Public Sub CreerDossier_BaseDuModeleEtPremierSousDossier()
        Dim dossier = CreerDossier("EA1")
        Try
            Assert.True(dossier.DossiersID > 0)
            Dim nomBD As String = New LORVODOR.BD.Main().GetDossierNomBd(dossier.DossiersID)
            Assert.StartsWith("LORVODOR_", nomBD)
            Assert.Equal("3.1.2.0", Utilitaires.BD.GetNoVersionBDSousDossier(nomBD))
            Assert.Equal(nomBD, dossier.doss_Nom_BD)
            Dim sd = New Sous_dossier(dossier.DossiersID).GetData(New Sous_dossierCritere With {.DossierID = dossier.DossiersID}).Single()
            Assert.Equal("EA1", sd.sdoss_type)
            Assert.True(sd.Sdoss_modif_étapes)
        Finally
            SupprimerDossier(dossier)
        End Try
    End Sub

    <Fact>
    Public Sub SupprimerDossier_RetireBaseEtInscription()
        Dim dossier = CreerDossier("EA")
        SupprimerDossier(dossier)
        Using bd As New Utilitaires.BD()
            Assert.False(bd.EstBdExistante(dossier.doss_Nom_BD))
        End Using
        Assert.Empty(New Dossiers().GetData(New DossiersCritere With {.DossiersID = dossier.DossiersID}))
    End Sub

    ''' <summary>Export and import at the database level: a backup restored over the dossier brings back its content.</summary>
    <Fact>
    Public Sub BackupPuisRestore_RendLeContenuSauvegarde()
        Dim dossier = CreerDossier("EA")
        Dim fichier As String = IO.Path.Combine(IO.Path.GetTempPath(), dossier.doss_Nom_BD & ".bak")
        Try
            Using bd As New Utilitaires.BD()
                Assert.True(bd.BackupDB(dossier.doss_Nom_BD, fichier))
                Dim sousDossier As New Sous_dossier(dossier.DossiersID)
                Dim copie = sousDossier.DupliquerSousDossier(sousDossier.GetData(New Sous_dossierCritere With {.DossierID = dossier.DossiersID}).Single().Sous_dossierID, "ENA")
                Assert.Equal("ENA", copie.sdoss_type)
                Assert.Equal(2, NombreSousDossiers(dossier.DossiersID))
                Assert.True(bd.RestoreDB(dossier.doss_Nom_BD, fichier))
            End Using
            Assert.Equal(1, NombreSousDossiers(dossier.DossiersID))
        Finally
            IO.File.Delete(fichier)
            SupprimerDossier(dossier)
        End Try
    End Sub

    ''' <summary>Schema upgrade (MiseAJourBDDossier's steps): an older dossier runs the 3.1.2.0 folder and gets the new version.</summary>
    <Fact>
    Public Sub MettreAJourBD_DossierAnterieurPasseA3120()
        Dim dossier = CreerDossier("M1A")
        Try
            Assert.True(Utilitaires.BD.UpdateNoVersionBDSousDossier(dossier.doss_Nom_BD, "3.1.1.1"))
            Dim dossierVersion As String = IO.Path.Combine(Fichiers.RepertoiresLORVODOR.Main, "modele", "3.1.2.0")
            For Each f As String In IO.Directory.GetFiles(dossierVersion)
                Utilitaires.BD.MettreAJourBD(f, dossier.doss_Nom_BD)
            Next
            Utilitaires.BD.UpdateNoVersionBDSousDossier(dossier.doss_Nom_BD, IO.Path.GetFileName(dossierVersion))
            Assert.Equal("3.1.2.0", Utilitaires.BD.GetNoVersionBDSousDossier(dossier.doss_Nom_BD))
            Assert.False(Utilitaires.BD.EstMethodePaireEtEtalement(dossier.doss_Nom_BD))
        Finally
            SupprimerDossier(dossier)
        End Try
    End Sub

    ''' <summary>J42: the migration from the full server runs through (the stand-in is both servers).</summary>
    <Fact>
    Public Sub MigrerDossiers_SeTermine()
        Using bd As New Utilitaires.BD()
            bd.MigrerDossiers()
        End Using
    End Sub
End Class
