' Stand-in for GrapeCity ActiveReports (GrapeCity.ActiveReports.Export.Pdf.Section): writes the text pages of a
' report run as a PDF through PdfPig, with an embedded TrueType font (Arial, DejaVu Sans or Liberation Sans).
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports GrapeCity.ActiveReports.Document.Section
Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Writer

Namespace Export.Pdf.Section

    Public Class PdfExport

        ''' <summary>Police normale et grasse trouvées sur la machine, ou Nothing.</summary>
        Private Shared ReadOnly Polices As String() = TrouverPolices()

        Public Sub Export(document As Global.GrapeCity.ActiveReports.Document.SectionDocument, fichier As String)
            Dim constructeur As New PdfDocumentBuilder()
            Dim normale, grasse As PdfDocumentBuilder.AddedFont
            If Polices IsNot Nothing Then
                normale = constructeur.AddTrueTypeFont(File.ReadAllBytes(Polices(0)))
                grasse = constructeur.AddTrueTypeFont(File.ReadAllBytes(Polices(1)))
            Else
                normale = constructeur.AddStandard14Font(Standard14Font.Helvetica)
                grasse = constructeur.AddStandard14Font(Standard14Font.HelveticaBold)
            End If

            ' Un document sans page donne une page blanche : un PDF en demande au moins une.
            Dim pages As List(Of Page) = If(document.Pages.Count > 0, document.Pages.ToList(), New List(Of Page) From {New Page(8.5F, 11.0F)})
            For Each page As Page In pages
                Dim pagePdf As PdfPageBuilder = constructeur.AddPage(page.Width * 72.0, page.Height * 72.0)
                For Each texte As TextePlace In page.Textes
                    ' The bold flag is the only thing that chooses between the two embedded fonts,
                    ' so the family and italic of the report's font are lost. ActiveReports, by
                    ' contrast, exports each text in its own font.
                    Dim police As PdfDocumentBuilder.AddedFont = If(texte.Gras, grasse, normale)
                    For index As Integer = 0 To texte.Lignes.Count - 1
                        Dim ligne As String = Nettoyer(texte.Lignes(index))
                        If ligne.Trim() = "" Then
                            Continue For
                        End If
                        Dim x As Double = texte.X * 72.0
                        If texte.Alignement <> TextAlignment.Left Then
                            Dim lettres = pagePdf.MeasureText(ligne, texte.Taille, New PdfPoint(0, 0), police)
                            Dim largeurLigne As Double = If(lettres.Count = 0, 0, lettres.Last().EndBaseLine.X)
                            x += (texte.Largeur * 72.0 - largeurLigne) * If(texte.Alignement = TextAlignment.Center, 0.5, 1.0)
                        End If
                        Dim y As Double = (page.Height - texte.Y - index * texte.Interligne) * 72.0 - texte.Taille
                        pagePdf.AddText(ligne, texte.Taille, New PdfPoint(x, y), police)
                    Next
                Next
            Next
            File.WriteAllBytes(fichier, constructeur.Build())
        End Sub

        ''' <summary>Les caractères de contrôle deviennent des espaces; sans police TrueType, seul l'ASCII s'écrit (accents ôtés).</summary>
        Private Shared Function Nettoyer(ligne As String) As String
            Dim propre As New String(ligne.Select(Function(c) If(Char.IsControl(c), " "c, c)).ToArray())
            If Polices IsNot Nothing Then
                Return propre
            End If
            Return New String(propre.Normalize(NormalizationForm.FormD).
                Where(Function(c) CharUnicodeInfo.GetUnicodeCategory(c) <> UnicodeCategory.NonSpacingMark).
                Select(Function(c) If(AscW(c) < 127, c, "?"c)).ToArray())
        End Function

        Private Shared Function TrouverPolices() As String()
            Dim dossiers As List(Of String) = {Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "/usr/share/fonts"}.
                Where(Function(d) d <> "" AndAlso Directory.Exists(d)).ToList()
            For Each paire As String() In {({"arial.ttf", "arialbd.ttf"}), ({"DejaVuSans.ttf", "DejaVuSans-Bold.ttf"}), ({"LiberationSans-Regular.ttf", "LiberationSans-Bold.ttf"})}
                Dim chemins As String() = paire.Select(Function(nom) dossiers.SelectMany(Function(d) Directory.GetFiles(d, nom, SearchOption.AllDirectories)).FirstOrDefault()).ToArray()
                If chemins.All(Function(c) c IsNot Nothing) Then
                    Return chemins
                End If
            Next
            Return Nothing
        End Function

    End Class

End Namespace
