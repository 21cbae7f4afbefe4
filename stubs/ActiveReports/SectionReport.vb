' Stand-in for GrapeCity ActiveReports (GrapeCity.ActiveReports): a section report that reads the .rpx subset of
' README.md, binds it to its data source and lays its sections out as pages of text. No scripts, no drawing.
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.Xml
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class ReportException
    Inherits Exception

    Public Sub New(message As String)
        MyBase.New(message)
    End Sub
End Class

Public Class PageSettings
    Public Property PaperKind As PaperKind = PaperKind.Letter
    Friend Property Paysage As Boolean
    Friend Property Marge As Single = 0.5F
End Class

Public Class SectionReport

    ''' <summary>
    ''' This FetchEventArgs has no EOF member, unlike ActiveReports, where a handler sets EOF to
    ''' drive an unbound run. Here rows come only from DataSource.
    ''' </summary>
    Public Class FetchEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub FetchEventHandler(sender As Object, eArgs As FetchEventArgs)

    ''' <summary>Levé pour chaque ligne de la source, après que les champs ont pris ses valeurs.</summary>
    Public Event FetchData As FetchEventHandler

    Public ReadOnly Property PageSettings As New PageSettings()
    Public ReadOnly Property Document As New Global.GrapeCity.ActiveReports.Document.SectionDocument()
    Public ReadOnly Property Sections As New SectionCollection()
    Public ReadOnly Property Fields As New Data.FieldCollection()
    ''' <summary>DataTable, DataView ou liste d'objets (une ligne par élément); Nothing : le détail s'imprime une fois.</summary>
    Public Property DataSource As Object

    Private _page As Page
    Private _largeur, _hauteur, _y, _hautCorps, _bas As Single

#Region "Mise en page (.rpx)"
    Public Sub LoadLayout(lecteur As XmlReader)
        Dim racine As XElement = XDocument.Load(lecteur).Root
        Sections.Clear()
        If Attribut(racine, "PaperKind") <> "" Then
            PageSettings.PaperKind = CType([Enum].Parse(GetType(PaperKind), Attribut(racine, "PaperKind"), True), PaperKind)
        End If
        PageSettings.Paysage = Attribut(racine, "Orientation").Equals("Landscape", StringComparison.OrdinalIgnoreCase)
        ' One Margin attribute serves all four sides here, whereas ActiveReports keeps separate
        ' left, right, top and bottom margins.
        PageSettings.Marge = Nombre(racine, "Margin", 0.5F)
        For Each elementSection As XElement In racine.Elements("Sections").Elements("Section")
            Dim section As Section = If(Attribut(elementSection, "Type") = "Detail", New Detail(), New Section())
            section.Name = Attribut(elementSection, "Name")
            section.Type = Attribut(elementSection, "Type")
            section.Height = Nombre(elementSection, "Height", 0)
            For Each elementControle As XElement In elementSection.Elements("Control")
                Dim controle As ARControl = CreerControle(elementControle)
                If controle IsNot Nothing Then
                    section.Controls.Add(controle)
                End If
            Next
            Sections.Add(section)
        Next
    End Sub

    Private Shared Function CreerControle(element As XElement) As ARControl
        Dim controle As ARControl
        Select Case Attribut(element, "Type")
            Case "AR.Label"
                controle = New Label()
            Case "AR.Field"
                controle = New TextBox With {.DataField = Attribut(element, "DataField"), .OutputFormat = Attribut(element, "OutputFormat")}
            Case "AR.SubReport"
                controle = New SubReport()
            Case "AR.Chart"
                controle = New ChartControl()
            Case Else
                ' Controls of any other type are skipped without error here, whereas ActiveReports
                ' loads every control type it defines.
                Return Nothing
        End Select
        controle.Name = Attribut(element, "Name")
        controle.Left = Nombre(element, "Left", 0)
        controle.Top = Nombre(element, "Top", 0)
        controle.Width = Nombre(element, "Width", 0)
        controle.Height = Nombre(element, "Height", 0)
        controle.Visible = Not Attribut(element, "Visible").Equals("False", StringComparison.OrdinalIgnoreCase)
        Dim etiquette As Label = TryCast(controle, Label)
        If etiquette IsNot Nothing Then
            etiquette.Text = Attribut(element, "Text")
            Dim gras As Boolean = Attribut(element, "FontBold").Equals("True", StringComparison.OrdinalIgnoreCase)
            If gras OrElse Attribut(element, "FontSize") <> "" Then
                etiquette.Font = New Drawing.Font("Arial", Nombre(element, "FontSize", 10), If(gras, Drawing.FontStyle.Bold, Drawing.FontStyle.Regular))
            End If
            If Attribut(element, "Alignment") <> "" Then
                etiquette.Alignment = CType([Enum].Parse(GetType(TextAlignment), Attribut(element, "Alignment"), True), TextAlignment)
            End If
            If Attribut(element, "VerticalAlignment") <> "" Then
                etiquette.VerticalAlignment = CType([Enum].Parse(GetType(VerticalTextAlignment), Attribut(element, "VerticalAlignment"), True), VerticalTextAlignment)
            End If
        End If
        Return controle
    End Function

    Private Shared Function Attribut(element As XElement, nom As String) As String
        Return If(element.Attribute(nom)?.Value, "")
    End Function

    Private Shared Function Nombre(element As XElement, nom As String, defaut As Single) As Single
        Return If(Attribut(element, nom) = "", defaut, Single.Parse(Attribut(element, nom), CultureInfo.InvariantCulture))
    End Function
#End Region

#Region "Exécution"
    ''' <summary>
    ''' Produit les pages : l'en-tête de page en haut de chaque page, les sections d'avant le détail une fois,
    ''' le détail par ligne, les sections d'après une fois, le pied de page en bas de chaque page.
    ''' Lève ReportException si un contrôle dépasse la largeur du papier, sauf en PaperKind.Custom qui élargit la page.
    ''' </summary>
    Public Sub Run()
        Dim marge As Single = PageSettings.Marge
        _largeur = 8.5F
        ' Every paper kind other than Legal and Custom gets Letter's 8.5 × 11 in here, A4
        ' included. ActiveReports, by contrast, uses each kind's own size.
        _hauteur = If(PageSettings.PaperKind = PaperKind.Legal OrElse PageSettings.PaperKind = PaperKind.Custom, 14.0F, 11.0F)
        If PageSettings.Paysage Then
            Dim largeur As Single = _largeur
            _largeur = _hauteur
            _hauteur = largeur
        End If
        Dim droite As Single = Sections.SelectMany(Function(s) s.Controls).Select(Function(c) c.Left + c.Width).DefaultIfEmpty(0).Max()
        If droite > _largeur - 2 * marge Then
            If PageSettings.PaperKind <> PaperKind.Custom Then
                Throw New ReportException(String.Format(CultureInfo.InvariantCulture, "Le rapport ({0} po) dépasse la largeur du papier {1}.", droite, PageSettings.PaperKind))
            End If
            _largeur = droite + 2 * marge
        End If

        Document.Pages.Clear()
        _page = Nothing
        For Each bande As Bande In ProduireBandes()
            Placer(bande)
        Next
        If _page Is Nothing Then
            NouvellePage()
        End If
        TerminerPage()
    End Sub

    Private Iterator Function ProduireBandes() As IEnumerable(Of Bande)
        Dim detail As Section = Sections.FirstOrDefault(Function(s) s.Type = "Detail")
        Dim autres As List(Of Section) = Sections.Where(Function(s) s.Type <> "Detail" AndAlso s.Type <> "PageHeader" AndAlso s.Type <> "PageFooter").ToList()
        For Each section As Section In autres.Where(Function(s) detail Is Nothing OrElse Sections.IndexOf(s) < Sections.IndexOf(detail))
            Yield RendreSection(section)
        Next
        If detail IsNot Nothing Then
            For Each ligne As IDictionary(Of String, Object) In Lignes()
                If ligne IsNot Nothing Then
                    For Each valeur As KeyValuePair(Of String, Object) In ligne
                        Fields.Poser(valeur.Key, valeur.Value)
                    Next
                End If
                RaiseEvent FetchData(Me, New FetchEventArgs())
                Yield RendreSection(detail)
            Next
            For Each section As Section In autres.Where(Function(s) Sections.IndexOf(s) > Sections.IndexOf(detail))
                Yield RendreSection(section)
            Next
        End If
    End Function

    Private Iterator Function Lignes() As IEnumerable(Of IDictionary(Of String, Object))
        Dim source As IEnumerable = If(TypeOf DataSource Is DataTable, DirectCast(DataSource, DataTable).Rows, TryCast(DataSource, IEnumerable))
        If source Is Nothing Then
            Yield If(DataSource Is Nothing, Nothing, ValeursDe(DataSource))
            Return
        End If
        For Each element As Object In source
            Yield ValeursDe(element)
        Next
    End Function

    Private Shared Function ValeursDe(element As Object) As IDictionary(Of String, Object)
        Dim ligne As DataRow = If(TypeOf element Is DataRowView, DirectCast(element, DataRowView).Row, TryCast(element, DataRow))
        If ligne IsNot Nothing Then
            Return ligne.Table.Columns.Cast(Of DataColumn)().ToDictionary(Function(c) c.ColumnName, Function(c) ligne(c))
        End If
        Return element.GetType().GetProperties().Where(Function(p) p.GetIndexParameters().Length = 0).ToDictionary(Function(p) p.Name, Function(p) p.GetValue(element, Nothing))
    End Function

    Private Function RendreSection(section As Section) As Bande
        section.DeclencherFormat()
        Dim bande As New Bande With {.Hauteur = section.Height}
        For Each controle As ARControl In section.Controls.Where(Function(c) c.Visible).ToList()
            ' Controls that are neither a SubReport nor a Label produce no text here and add
            ' nothing to the band height.
            If TypeOf controle Is SubReport Then
                Dim sousRapport As SectionReport = DirectCast(controle, SubReport).Report
                If sousRapport IsNot Nothing Then
                    bande.Ajouter(sousRapport.RendreSousRapport(), controle.Left, controle.Top)
                End If
            ElseIf TypeOf controle Is Label Then
                Dim etiquette As Label = DirectCast(controle, Label)
                Dim taille As Single = TextePlace.TaillePolice(etiquette.Font)
                Dim texte As New TextePlace With {.X = etiquette.Left, .Y = etiquette.Top, .Largeur = etiquette.Width, .Taille = taille,
                    .Gras = TextePlace.EstGras(etiquette.Font), .Interligne = TextePlace.HauteurLigne(taille, etiquette.LineSpacing), .Alignement = etiquette.Alignment}
                texte.Lignes = TextePlace.Couper(etiquette.TexteAffiche(Me), etiquette.Width, taille, texte.Gras)
                Dim hauteurTexte As Single = texte.Lignes.Count * texte.Interligne
                Dim reste As Single = Math.Max(0, etiquette.Height - hauteurTexte)
                texte.Y += If(etiquette.VerticalAlignment = VerticalTextAlignment.Bottom, reste, If(etiquette.VerticalAlignment = VerticalTextAlignment.Middle, reste / 2, 0))
                bande.Textes.Add(texte)
                bande.Hauteur = Math.Max(bande.Hauteur, etiquette.Top + Math.Max(etiquette.Height, hauteurTexte))
            End If
        Next
        Return bande
    End Function

    ''' <summary>Un sous-rapport s'imprime d'un bloc, ses sections l'une sous l'autre (sans en-tête ni pied de page).</summary>
    Friend Function RendreSousRapport() As Bande
        Dim resultat As New Bande()
        For Each bande As Bande In ProduireBandes()
            resultat.Ajouter(bande, 0, resultat.Hauteur)
        Next
        Return resultat
    End Function
#End Region

#Region "Pagination"
    Private Sub Placer(bande As Bande)
        If _page Is Nothing OrElse (_y + bande.Hauteur > _bas AndAlso _y > _hautCorps) Then
            NouvellePage()
        End If
        ' Une bande plus haute que la place restante se coupe entre ses textes.
        Dim decalage As Single = 0
        For Each texte As TextePlace In bande.Textes.OrderBy(Function(t) t.Y).ToList()
            If _y + texte.Y - decalage + texte.Lignes.Count * texte.Interligne > _bas AndAlso texte.Y - decalage > 0 Then
                NouvellePage()
                decalage = texte.Y
            End If
            _page.Textes.Add(texte.Deplacer(PageSettings.Marge, _y - decalage))
        Next
        _y += bande.Hauteur - decalage
    End Sub

    Private Sub NouvellePage()
        TerminerPage()
        _page = New Page(_largeur, _hauteur)
        Document.Pages.Add(_page)
        _y = PageSettings.Marge
        Dim entete As Section = Sections.FirstOrDefault(Function(s) s.Type = "PageHeader")
        If entete IsNot Nothing Then
            Dim bande As Bande = RendreSection(entete)
            _page.Textes.AddRange(bande.Textes.Select(Function(t) t.Deplacer(PageSettings.Marge, _y)))
            _y += bande.Hauteur
        End If
        _hautCorps = _y
        Dim pied As Section = Sections.FirstOrDefault(Function(s) s.Type = "PageFooter")
        _bas = _hauteur - PageSettings.Marge - If(pied Is Nothing, 0, pied.Height)
    End Sub

    Private Sub TerminerPage()
        Dim pied As Section = Sections.FirstOrDefault(Function(s) s.Type = "PageFooter")
        If _page IsNot Nothing AndAlso pied IsNot Nothing Then
            _page.Textes.AddRange(RendreSection(pied).Textes.Select(Function(t) t.Deplacer(PageSettings.Marge, _hauteur - PageSettings.Marge - pied.Height)))
        End If
    End Sub
#End Region

    ''' <summary>Le rendu d'une section : ses textes (positions relatives, en pouces) et sa hauteur.</summary>
    Friend Class Bande
        Public Hauteur As Single
        Public ReadOnly Textes As New List(Of TextePlace)

        Public Sub Ajouter(autre As Bande, dx As Single, dy As Single)
            Textes.AddRange(autre.Textes.Select(Function(t) t.Deplacer(dx, dy)))
            Hauteur = Math.Max(Hauteur, dy + autre.Hauteur)
        End Sub
    End Class

End Class
