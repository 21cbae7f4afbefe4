' Stand-in for GrapeCity ActiveReports (GrapeCity.ActiveReports.Document): the pages a report run produces.
' A page holds positioned text only (inches from the top-left corner); Export.Pdf.Section.PdfExport writes it.
Imports System.Collections.ObjectModel
Imports System.Drawing

Namespace Document

    Public Class SectionDocument
        Public ReadOnly Property Pages As New Section.PagesCollection()
    End Class

    Namespace Section

        Public Enum TextAlignment
            Left
            Center
            Right
        End Enum

        Public Enum VerticalTextAlignment
            Top
            Middle
            Bottom
        End Enum

        Public Class PagesCollection
            Inherits Collection(Of Page)

            Public Sub AddRange(pages As IEnumerable(Of Page))
                For Each page As Page In pages.ToList()
                    Add(page)
                Next
            End Sub
        End Class

        ''' <summary>Une page : ses dimensions en pouces et les textes placés dessus.</summary>
        Public Class Page
            Public ReadOnly Property Width As Single
            Public ReadOnly Property Height As Single
            Public Property Font As Font
            Friend ReadOnly Property Textes As New List(Of TextePlace)

            Friend Sub New(largeur As Single, hauteur As Single)
                Me.Width = largeur
                Me.Height = hauteur
            End Sub

            ''' <summary>
            ''' The format argument is ignored here, and both the width and the height come from the
            ''' character-count estimate. ActiveReports, by contrast, measures with the font's real
            ''' metrics.
            ''' </summary>
            Public Function MeasureParagraphHeight(texte As String, largeur As Single, police As Font, format As StringFormat) As SizeF
                Dim taille As Single = TextePlace.TaillePolice(police)
                Dim lignes As List(Of String) = TextePlace.Couper(texte, largeur, taille, TextePlace.EstGras(police))
                Dim plusLongue As Single = lignes.Select(Function(l) TextePlace.LargeurApprochee(l, taille, TextePlace.EstGras(police))).DefaultIfEmpty(0).Max()
                Return New SizeF(plusLongue, lignes.Count * TextePlace.HauteurLigne(taille, 0))
            End Function

            ''' <summary>
            ''' The height argument is ignored here, so text runs on for however many lines it wraps
            ''' to. ActiveReports, by contrast, lays the text out within the given rectangle.
            ''' </summary>
            Public Sub DrawText(texte As String, x As Single, y As Single, largeur As Single, hauteur As Single)
                Dim taille As Single = TextePlace.TaillePolice(Font)
                Textes.Add(New TextePlace With {.X = x, .Y = y, .Largeur = largeur, .Taille = taille, .Gras = TextePlace.EstGras(Font),
                    .Interligne = TextePlace.HauteurLigne(taille, 0), .Lignes = TextePlace.Couper(texte, largeur, taille, TextePlace.EstGras(Font))})
            End Sub
        End Class

        ''' <summary>
        ''' Un bloc de texte placé : X, Y, Largeur et Interligne en pouces, Taille en points. Les largeurs de texte
        ''' sont approchées (0,55 em par caractère) pour couper les lignes; l'export centre avec la vraie police.
        ''' </summary>
        Friend Class TextePlace
            Public X As Single
            Public Y As Single
            Public Largeur As Single
            Public Taille As Single
            Public Gras As Boolean
            Public Interligne As Single
            Public Alignement As TextAlignment
            Public Lignes As List(Of String)

            Public Function Deplacer(dx As Single, dy As Single) As TextePlace
                Dim copie As TextePlace = DirectCast(MemberwiseClone(), TextePlace)
                copie.X += dx
                copie.Y += dy
                Return copie
            End Function

            Public Shared Function TaillePolice(police As Font) As Single
                Return If(police Is Nothing, 10.0F, police.SizeInPoints)
            End Function

            Public Shared Function EstGras(police As Font) As Boolean
                Return police IsNot Nothing AndAlso police.Bold
            End Function

            Public Shared Function HauteurLigne(taille As Single, espacement As Single) As Single
                Return (taille * 1.2F + espacement) / 72.0F
            End Function

            Public Shared Function LargeurApprochee(texte As String, taille As Single, gras As Boolean) As Single
                Return texte.Length * taille * If(gras, 0.6F, 0.55F) / 72.0F
            End Function

            ''' <summary>Coupe aux sauts de ligne, puis aux mots pour tenir dans la largeur (0 : sans limite).</summary>
            Public Shared Function Couper(texte As String, largeur As Single, taille As Single, gras As Boolean) As List(Of String)
                Dim lignes As New List(Of String)
                For Each paragraphe As String In If(texte, "").Replace(vbCrLf, vbLf).Split(CChar(vbLf))
                    Dim ligne As String = ""
                    For Each mot As String In paragraphe.Split(" "c)
                        Dim essai As String = If(ligne = "", mot, ligne & " " & mot)
                        If ligne <> "" AndAlso largeur > 0 AndAlso LargeurApprochee(essai, taille, gras) > largeur Then
                            lignes.Add(ligne)
                            ligne = mot
                        Else
                            ligne = essai
                        End If
                    Next
                    lignes.Add(ligne)
                Next
                Return lignes
            End Function
        End Class

    End Namespace

End Namespace
