Imports System.IO
Imports LORVODOR.Utilitaires
Imports LORVODOR.Utilitaires.Fichiers
Imports Xunit

''' <summary>
''' Checks helpers from LORVODOR.Utilitaires: a zip round trip for .lorvodor archives, removal of
''' special characters from text, and the RemoveAt and Add extensions on a plain array.
''' </summary>
Public Class UtilitairesTests

    ''' <summary>The .lorvodor export packs the dossier's files and the import unpacks them.</summary>
    <Fact>
    Public Sub Zip_AjouterPuisExtraire_RendLesFichiers()
        Dim dossier As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(dossier)
        Dim bd As String = Path.Combine(dossier, "LORVODOR1.bak")
        Dim vide As String = Path.Combine(dossier, "vide.pdf")
        ' The 10000 bytes cycle through 0 to 250, so a truncated or shifted copy would not compare
        ' equal.
        File.WriteAllBytes(bd, Enumerable.Range(0, 10000).Select(Function(i) CByte(i Mod 251)).ToArray())
        File.WriteAllBytes(vide, New Byte() {})
        Dim archive As String = Path.Combine(dossier, "dossier.lorvodor")

        Zip.AjouterFichier(bd, archive)
        Zip.AjouterFichier(vide, archive)
        ' The same file is added a second time, and the extracted copy must still match the
        ' original bytes.
        Zip.AjouterFichier(bd, archive)
        Dim sortie As String = Path.Combine(dossier, "sortie")
        Zip.ExtraireFichiers(archive, sortie, FileAccess.Read)

        Assert.Equal(File.ReadAllBytes(bd), File.ReadAllBytes(Path.Combine(sortie, "LORVODOR1.bak")))
        ' A zero-length file must come back as an empty file rather than go missing.
        Assert.Empty(File.ReadAllBytes(Path.Combine(sortie, "vide.pdf")))
    End Sub

    <Fact>
    Public Sub RetirerCaracteresSpeciaux_GardeLettresEtChiffres()
        ' The apostrophe, the space and the accented é are all dropped.
        Assert.Equal("Jeancaf", [String].RetirerCaracteresSpeciaux("Jean's café"))
        Assert.Equal("Cie2", [String].RetirerCaracteresSpeciaux("Cie #2"))
    End Sub

    <Fact>
    Public Sub ArrayModule_RetireEtAjoute()
        Dim valeurs() As Integer = {1, 2, 3}
        ' Removing index 1 from {1, 2, 3} drops the value 2, and Add then appends 4 at the end.
        valeurs.RemoveAt(1)
        valeurs.Add(4)
        Assert.Equal({1, 3, 4}, valeurs)
        ' Index 3 is past the end of the three remaining elements.
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() valeurs.RemoveAt(3))
    End Sub
End Class
