' Builds the PDF reports for one sub-file from a sorted list of report definitions, writing each
' PDF and a trace log into the temporary folder and recording every PDF path by report ID.
' Executer drives the run, reuses a PDF already listed in the display history when allowed, and
' otherwise picks one of two paths. Reports flagged for a variable column count are built and run
' by dedicated routines that interleave page sets, append event details and number the pages. All
' other reports go through InitialiserRapport, which loads an RPX layout, fills it from
' ProviderDataSource or a stored procedure, wires per-row sub-report handlers and recurses into
' declared sub-reports. The Parametres dictionary carries values from each FetchData handler to
' the matching Format handler for the same record.
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.Utilitaires
Imports LORVODOR.Utilitaires.Fichiers
Imports LORVODOR.Utilitaires.Enumerations.AffichageRapportsEnum
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.ViewModel.DataContext.DataContext
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.ViewModel.Routine.Base
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Xml

Namespace Routine
    ''' <summary>
    ''' Generates every report in ListeRapport as a PDF in RepertoiresLORVODOR.Tempo, records each path
    ''' in RapportGeneres, and logs the run to a file in the same folder.
    ''' </summary>
    Public Class GenererRapport
        Inherits LORVODOR.ViewModel.Routine.Base.Routine_Base

        ''' <summary>
        ''' Lazily created map from report ID to generated PDF path. The key "Rapports" is used for
        ''' the combined document. It is filled both by fresh exports and by history hits, so
        ''' callers see one entry per produced report either way.
        ''' </summary>
        Public ReadOnly Property RapportGeneres() As Dictionary(Of String, String)
            Get
                If _rapportGeneres Is Nothing Then
                    _rapportGeneres = New Dictionary(Of String, String)()
                End If
                Return Me._rapportGeneres
            End Get
        End Property
        Private _rapportGeneres As Dictionary(Of String, String)
        ''' <summary>
        ''' Created in the constructor from the main window's IDs. It supplies the current sub-file,
        ''' the current and previous maintenance sub-files and the dossier ID used by the gap,
        ''' spreading and compensation services below.
        ''' </summary>
        Private ContexteDynamique As ContexteDynamique = Nothing

        ''' <summary>
        ''' Only chooses which success result Executer reports (print versus open); nothing in this
        ''' class prints.
        ''' </summary>
        Public Property ExecuterImpression() As Boolean = False
        ''' <summary>
        ''' Read by Historiques: when False, the history table is never loaded and every report is
        ''' regenerated.
        ''' </summary>
        Public Property ValiderAvecHistorique() As Boolean = False

        ''' <summary>
        ''' The getter returns False and the setter keeps nothing. As a result, Executer exports
        ''' each standard report as its own PDF, and the combined SectionReport built there receives
        ''' no pages.
        ''' </summary>
        Public Property EstCombinaisonPermise As Boolean
            Get
                Return False
            End Get
            Set
            End Set
        End Property

        ''' <summary>
        ''' The end-of-run dialog is switched off for this routine. The dynamic context is built
        ''' right away because the SousDossierID setter writes through to it.
        ''' </summary>
        Public Sub New(mainWindowDataContext As MainWindowDataContext)
            MyBase.New(mainWindowDataContext)
            Me.AfficherDialogueFin = False

            Me.ContexteDynamique = New ContexteDynamique(mainWindowDataContext.SousDossierID, mainWindowDataContext.DossiersID)
        End Sub

        Private _textR2 As String
        Public Property TextR2() As String
            Get
                Return Me._textR2
            End Get
            Set(ByVal value As String)
                Me._textR2 = Value
            End Set
        End Property

        Private _listeRapport As LORVODOR3.x.xml.Rapport()
        ''' <summary>
        ''' Report definitions to generate. Executer sorts this array in place, so callers see it
        ''' reordered afterwards; Nothing entries are skipped.
        ''' </summary>
        Public Property ListeRapport() As LORVODOR3.x.xml.Rapport()
            Get
                Return _listeRapport
            End Get
            Set(value As LORVODOR3.x.xml.Rapport())
                _listeRapport = value
            End Set
        End Property

        Private _providerDataSource As DataSet
        ''' <summary>
        ''' Preloaded tables, keyed by stored-procedure name. When a report's DataSource names a
        ''' table held here, that table is used instead of querying the database. The table
        ''' GetV_AffichageSousDossier is also read directly for signature reports and for the end
        ''' date of the last gap interval.
        ''' </summary>
        Public Property ProviderDataSource() As DataSet
            Get
                Return _providerDataSource
            End Get
            Set(value As DataSet)
                _providerDataSource = value
            End Set
        End Property

        Private _sousDossierID As Integer
        ''' <summary>
        ''' A value of 0 or less means "not set": the getter then falls back to the main window's
        ''' sub-file ID and caches it. Setting the property also updates
        ''' ContexteDynamique.IdSousDossier, so the context and the SQL parameters stay on the same
        ''' sub-file.
        ''' </summary>
        Public Property SousDossierID() As Integer
            Get
                If Me._sousDossierID <= 0 Then
                    Me._sousDossierID = Me.MainWindowDataContext.SousDossierID
                End If
                Return Me._sousDossierID
            End Get
            Set(ByVal value As Integer)
                Me._sousDossierID = Value
                Me.ContexteDynamique.IdSousDossier = value
            End Set
        End Property

        Private _sousDossier As V_historiqueDataSet.V_historiqueRow
        Public Property SousDossier() As V_historiqueDataSet.V_historiqueRow
            Get
                Return Me._sousDossier
            End Get
            Set(ByVal value As V_historiqueDataSet.V_historiqueRow)
                Me._sousDossier = value
            End Set
        End Property

        Private _parametres As Dictionary(Of String, String)
        ''' <summary>
        ''' Shared scratch space between the FetchData and Format handlers of the
        ''' EcartsSalariauxMetInd and OutilDeCalcul reports. Keys are parameter names without the
        ''' "@" prefix, and values are strings that AssignerSubReport turns into Int SQL parameters.
        ''' </summary>
        Private ReadOnly Property Parametres() As Dictionary(Of String, String)
            Get
                If _parametres Is Nothing Then
                    _parametres = New Dictionary(Of String, String)()
                End If
                Return _parametres
            End Get
        End Property

        Private _historiques As Historique_AffichageDataSet.Historique_AffichageDataTable
        ''' <summary>
        ''' Loaded at most once, on the first read while ValiderAvecHistorique is True. It reads
        ''' every display-history row for the dossier through an empty criteria object; the
        ''' filtering by sub-file happens later in ValiderSiRapportPasDejaGenere.
        ''' </summary>
        Private ReadOnly Property Historiques() As Historique_AffichageDataSet.Historique_AffichageDataTable
            Get
                If _historiques Is Nothing AndAlso ValiderAvecHistorique Then
                    Dim serviceHistorique As New LORVODOR.Model.Historique_Affichage(MainWindowDataContext.DossiersID)
                    _historiques = serviceHistorique.GetData(New Historique_AffichageCritere())
                End If
                Return _historiques
            End Get
        End Property

        ''' <summary>
        ''' Each report either comes from history or is built, run and exported. The first exception
        ''' is logged and rethrown, which stops the loop; PDFs already written stay on disk and in
        ''' RapportGeneres. The result code is set only when every report succeeds.
        ''' </summary>
        Public Overrides Sub Executer()
            Try
                With Trace.Listeners
                    ' Removes any existing listeners so the trace output of this run goes only to
                    ' the log file opened below.
                    .Clear()
                    'Chargement du fichier où sera enregistré le log de l'impression
                    Using journal = New System.IO.FileStream(Path.Combine(RepertoiresLORVODOR.Tempo, $"rapport_{DateTime.Now.ToString("yyyy-MM-dd_HHmmss")}.log"), System.IO.FileMode.Create, System.IO.FileAccess.Write)
                        ' The listener writes to the FileStream owned by the Using block. Once the
                        ' block closes it, the Finally clause clears the listeners so no later
                        ' trace call writes to a closed stream.
                        .Add(New TextWriterTraceListener(journal))
                        ' Flushes after every write, so the log already holds the steps up to a
                        ' failure before the exception leaves the method.
                        Trace.AutoFlush = True
                        Trace.WriteLine("Début de la génération des rapports")

                        ' Sorts ListeRapport in place with the default comparer, so the output
                        ' order follows however the report definitions compare to each other.
                        TrierLaListeDesRapportsCourantsSelonLeurOrdre()
                        Dim documentCombine = New SectionReport()
                        'Création de tous les rapports pour l'audience
                        For Each rapportDefn In ListeRapport
                            If rapportDefn Is Nothing Then
                                Continue For
                            End If
                            Try
                                'Si le rapport est déjà généré et existe dans la table d'historique, il n'est donc pas regénéré
                                Dim nomPDF As String = Nothing
                                ' Sets nomPDF and records the path only when a matching history
                                ' row exists and its file is still on disk. An empty result means
                                ' the report must be generated.
                                ValiderSiRapportPasDejaGenere(rapportDefn, nomPDF)
                                If String.IsNullOrEmpty(nomPDF) Then

                                    'Imprime la section en cours
                                    Trace.WriteLine(rapportDefn.Uri.ToString())
                                    Trace.Indent()

                                    Trace.WriteLine("Initialisation ...")
                                    Dim documentNonCombine As SectionReport

                                    ' Variable-column reports are already run and assembled inside
                                    ' their builder, so their document is exported as is, without
                                    ' calling Imprimer.
                                    If rapportDefn.AttributsSpeciaux.Contains("impressionNbColonnesVariable") Then
                                        documentNonCombine = ImprimerRapportsNombreColonnesVariable(rapportDefn)
                                        ExporterRapportAuFormatPDF(documentNonCombine.Document, rapportDefn.RapportID)
                                    Else
                                        documentNonCombine = InitialiserRapport(rapportDefn)
                                        ' Runs the report on Legal paper, retrying on custom paper
                                        ' if the engine rejects it, before its pages can be
                                        ' exported or copied.
                                        Imprimer(documentNonCombine)

                                        If EstCombinaisonPermise Then
                                            Trace.WriteLine("Importation dans le document combiné au format PDF ...")
                                            documentCombine.Document.Pages.AddRange(documentNonCombine.Document.Pages)
                                        Else
                                            ' Each export stamps its file name to the second and
                                            ' adds the report ID to RapportGeneres; a second
                                            ' definition with the same ID makes Dictionary.Add
                                            ' throw.
                                            ExporterRapportAuFormatPDF(documentNonCombine.Document, rapportDefn.RapportID)
                                        End If
                                    End If


                                End If

                            Catch ex As Exception
                                Trace.Write(ex.ToString)
                                Trace.WriteLine("")
                                ' Rethrowing here ends the whole run at the first failing report.
                                ' The outer handler rethrows again and the Finally detaches the
                                ' log listener.
                                Throw ex
                            End Try
                            ' Balances the Indent done for generated reports. A report taken from
                            ' history reaches this line without having indented.
                            Trace.Unindent()
                        Next

                        ' Writes the combined PDF, under the key "Rapports", only when at least
                        ' one page was copied into it.
                        If documentCombine.Document.Pages.Count > 0 Then
                            ExporterRapportAuFormatPDF(documentCombine.Document, "Rapports", TypeImpressionRapport.Combinee)
                        End If
                    End Using

                    ' The flag only selects the success code handed back through SetResultat; the
                    ' choice between printing and opening is left to the consumer of that result.
                    If Me.ExecuterImpression Then
                        Me.SetResultat(ResultatOperation.ResultatEnum.SuccesAvecImpresionDocument)
                    Else
                        Me.SetResultat(ResultatOperation.ResultatEnum.SuccesAvecOuvertureDocument)
                    End If
                End With

            Catch ex As Exception
                Throw ex
            Finally
                ' Runs on success and on failure, detaching the file listener once its stream is
                ' closed.
                Trace.Listeners.Clear()
            End Try
        End Sub

#Region "Fonctions d'impression de base"
        'Méthode d'impression de la section en cours
        Private Sub Imprimer(tmpSectionReport As SectionReport)
            Try
                ' The first attempt always uses Legal size. A ReportException from Run sends
                ' control to the handler, which switches to a custom paper size and runs the same
                ' report once more; a second failure propagates to Executer.
                tmpSectionReport.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Legal

                Trace.WriteLine("Execution ...")
                tmpSectionReport.Run()
            Catch ex As ReportException
                tmpSectionReport.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Custom

                Trace.WriteLine("Execution avec un papier au format personalisé ...")
                tmpSectionReport.Run()
            End Try
        End Sub

#End Region

        Private Sub TrierLaListeDesRapportsCourantsSelonLeurOrdre()
            ' Array.Sort uses the element type's IComparable implementation, so Rapport must be
            ' comparable. A Nothing array makes this call throw before any report is processed.
            Array.Sort(ListeRapport)
        End Sub

        ''' <summary>
        ''' Returns the found path through the ByRef argument and leaves it untouched (Nothing from
        ''' the caller) when history is off, no row matches, or the archived file is missing.
        ''' </summary>
        Private Sub ValiderSiRapportPasDejaGenere(rapportDefinition As LORVODOR3.x.xml.Rapport, ByRef nomFichier As String)
            If Historiques IsNot Nothing Then
                ' A row matches when its stored PDF name equals the report's label, or its
                ' non-null rapportID equals the report ID. In both cases it must also belong to
                ' the current SousDossierID. Only the first match is used.
                Dim historique As Historique_AffichageDataSet.Historique_AffichageRow = (From h In Historiques _
                    Where (h.histo_nom_pdf_rap_affich = rapportDefinition.Libelle OrElse (Not h.IsrapportIDNull() AndAlso h.rapportID = rapportDefinition.RapportID)) AndAlso h.sous_dossier_ID = Me.SousDossierID _
                    Select h).FirstOrDefault()
                If historique IsNot Nothing Then
                    Trace.WriteLine("Le rapport est extrait à partir de l'historique")
                    ' History rows store a bare file name, resolved against the report-display
                    ' folder rather than the temporary folder used for new exports.
                    Dim cheminHistorique As String = Path.Combine(RepertoiresLORVODOR.Rapports_Affichage, historique.histo_nom_pdf_rap_affich)
                    If File.Exists(cheminHistorique) Then
                        nomFichier = cheminHistorique
                        Trace.WriteLine(nomFichier)
                        ' The history path is recorded under the report ID exactly like a fresh
                        ' export, so consumers of RapportGeneres cannot tell the two apart.
                        RapportGeneres.Add(rapportDefinition.RapportID, nomFichier)
                    End If
                End If
            End If
        End Sub

        'Méthode d'expoitation de rapport au format PDF
        Private Sub ExporterRapportAuFormatPDF(ByVal documentRapport As GrapeCity.ActiveReports.Document.SectionDocument, ByVal identifiantFichier As String, Optional ByVal typeImpression As TypeImpressionRapport = TypeImpressionRapport.Simple)
            ' The type argument only changes the log wording; the file name always comes from
            ' identifiantFichier, for example "Rapports" for the combined document.
            If typeImpression = TypeImpressionRapport.Combinee Then
                Trace.WriteLine("Exportation au format PDF des rapports combinés ...")
            Else
                Trace.WriteLine("Exportation au format PDF ...")
            End If

            'Section doit utiliser un export PDF par section
            Dim exportPDF As Export.Pdf.Section.PdfExport = New Export.Pdf.Section.PdfExport()

            'Exportation du dossier en cours
            Dim nomFichier As String = Path.Combine(RepertoiresLORVODOR.Tempo, $"{identifiantFichier}_{DateTime.Now.ToString("yyyy-MM-dd_HHmmss")}.pdf")
            exportPDF.Export(documentRapport, nomFichier)
            ' The key is the report ID, or "Rapports" for the combined document, and Add throws on
            ' a repeated key. The value is the full path under RepertoiresLORVODOR.Tempo, stamped to
            ' the second.
            RapportGeneres.Add(identifiantFichier, nomFichier)
        End Sub

        ''' <summary>
        ''' Distinguishes a single report export (default) from the combined document export in
        ''' ExporterRapportAuFormatPDF's log message.
        ''' </summary>
        Public Enum TypeImpressionRapport
            Simple = 0
            Combinee = 1
        End Enum

        ''' <summary>
        ''' Appends the pages of each already-run report, in list order, to a new report. The
        ''' sources must have been run or their Pages collection contributes nothing.
        ''' </summary>
        Private Function ConcatenerDocuments(documents As List(Of SectionReport)) As SectionReport
            'Création d'une instance de rapport combiné
            Dim documentCombineRapports As SectionReport = New SectionReport

            'Ajout de tous les documents à combiner
            For Each outRapport As SectionReport In documents
                documentCombineRapports.Document.Pages.AddRange(outRapport.Document.Pages)
            Next

            Return documentCombineRapports
        End Function

#Region "Routines de traitement des rapports ayant un nombre de colonnes variables"

        ''' <summary>
        ''' Runs every page-report, then interleaves their pages by page index. With two reports of
        ''' three pages each, the result is A1, B1, A2, B2, A3, B3, so each printed row group shows
        ''' its columns in sequence. The number of pages taken is set by the first report, so every
        ''' other report needs at least as many pages. The list is never empty here because callers
        ''' always produce one report or more.
        ''' </summary>
        Private Function ImprimerEtAssemblerRapportNombreColonnesVariable(listeRapports As List(Of SectionReport), Optional debutNumeroDePage As Integer = 0) As SectionReport

            For Each rapport As SectionReport In listeRapports
                rapport.Run()
            Next

            Dim sectionCombine As New SectionReport
            For numPageRapportSource As Integer = 0 To listeRapports.First().Document.Pages.Count - 1
                For numPageAssemblage As Integer = 0 To listeRapports.Count - 1
                    ' The outer loop picks the page index and the inner loop the report, which
                    ' places the column groups for the same data rows next to each other.
                    sectionCombine.Document.Pages.Add(listeRapports(numPageAssemblage).Document.Pages(numPageRapportSource))
                Next
            Next

            Return sectionCombine
        End Function

        ''' <summary>
        ''' Stamps "n / total" on every page after all pages are assembled. In a 12-page document,
        ''' the third page reads "3 / 12".
        ''' </summary>
        Private Sub PaginerDocument(rapport As SectionReport)
            Dim numeroPage As Integer = 0
            Dim nombrePages As Integer = rapport.Document.Pages.Count
            For Each page As GrapeCity.ActiveReports.Document.Section.Page In rapport.Document.Pages
                numeroPage += 1
                Dim texte As String = $"{numeroPage} / " + nombrePages.ToString()
                Dim sizeData As SizeF = New SizeF()
                page.Font = New Font("Arial", 10, FontStyle.Regular)
                sizeData = page.MeasureParagraphHeight(texte, page.Width, page.Font, StringFormat.GenericTypographic)
                ' Draws the page number near the bottom-right corner, 0.65 from the right edge and
                ' 0.61 from the bottom in page units, using the size measured for the text in
                ' Arial 10.
                Dim xPosition As Single = CSng(page.Width - 0.65)
                Dim yPosition As Single = CSng(page.Height - 0.61)
                page.DrawText(texte, xPosition, yPosition, sizeData.Width, sizeData.Height)
            Next
        End Sub

        ''' <summary>
        ''' En fonction du rapport à imprimer initialise le document à retourner
        ''' </summary>
        Private Function ImprimerRapportsNombreColonnesVariable(rapportDefinition As LORVODOR3.x.xml.Rapport) As SectionReport
            ' Only three RapportID families have a variable-column builder. Any other ID flagged
            ' impressionNbColonnesVariable yields an empty report, and Executer still exports that
            ' empty report.
            Select Case rapportDefinition.RapportID
                Case "EvolutionEcartsSalariaux"
                    Return ImprimerRapportEvolutionEcartsSalariaux(rapportDefinition)
                Case "EvolutionEcartsSalariauxNouvelAffichage"
                    Return ImprimerRapportEvolutionEcartsSalariauxNouvelAffichage(rapportDefinition)
                Case "MaintienEmployeurSeul", "MaintienAssociation", "MaintienComite"
                    Return ImprimerRapportMaintien(rapportDefinition)
                Case Else
                    Return New SectionReport

            End Select
        End Function

#End Region

        ''' <summary>
        ''' The five IDs matched first get dedicated builders that bypass the generic data loading.
        ''' Every other ID goes through the layout, data-source, sub-report path below. The method
        ''' calls itself for each declared sub-report, so nested definitions are handled
        ''' depth-first.
        ''' </summary>
        Private Function InitialiserRapport(rapportDefn As LORVODOR3.x.xml.Rapport) As SectionReport
            Select Case True
                Case rapportDefn.RapportID = "EcartDuEtalement"
                    Return InitialiserRapportEcartDuEtalement(rapportDefn)
                Case rapportDefn.RapportID.StartsWith("OutilDeCalculSommeForfaitaire")
                    Return InitialiserRapportSommeForfaitaire(rapportDefn)
                Case rapportDefn.RapportID = "ajustements"
                    Return InitialiserRapportAjustements(rapportDefn)
                Case rapportDefn.RapportID = "ListeEvenements"
                    Return InitialiserRapportListeEvenements(rapportDefn)
                Case rapportDefn.RapportID = "ResultatEvaluationMaintient"
                    Return InitialiserRapportResultatEvaluationMaintient(rapportDefn)
            End Select

            Dim donnees As DataTable = Nothing
            ' A table in ProviderDataSource with the same name as the definition's DataSource
            ' takes precedence, and no database call is made for that report.
            If ProviderDataSource IsNot Nothing AndAlso ProviderDataSource.Tables.Contains(rapportDefn.DataSource) Then
                donnees = ProviderDataSource.Tables(rapportDefn.DataSource)
            End If

            Dim rapport As New SectionReport()
            ' The layout path comes from the definition's Uri; a missing or invalid file throws
            ' from the reader or LoadLayout and aborts the run through Executer.
            Using lecteur As New XmlTextReader(rapportDefn.Uri.ToString())
                Trace.WriteLine(String.Format("Chargement du rapport {0}", rapportDefn.Uri.ToString()))
                rapport.LoadLayout(lecteur)
            End Using

            If rapportDefn.AttributsSpeciaux.Contains("validerEcart") Then
                Dim serviceCategories As New LORVODOR.Model.V_categ_Reslt(MainWindowDataContext.DossiersID)
                serviceCategories.GetData(New V_categ_ResltCritere With {.Sous_dossierID = SousDossierID})
            End If

            ' A database query is made only when no preloaded table was found and the definition
            ' names a procedure. Without a DataSource the report keeps no data source at all.
            If donnees Is Nothing AndAlso Not String.IsNullOrEmpty(rapportDefn.DataSource) Then
                Dim serviceRapports As New LORVODOR.Model.Rapports(New LORVODOR.BD.Entreprise(MainWindowDataContext.DossiersID))
                Dim parametresSql As New List(Of SqlParameter)
                ' Most procedures take only the sub-file ID; the cases below either append to this
                ' list, clear it, or replace it completely.
                parametresSql.Add(New SqlParameter("@sous_dossierID", SqlDbType.Int) With {.Value = SousDossierID})

                Select Case rapportDefn.RapportID
                    Case "CaracteristiquesDeLEntreprise"
                        ' This procedure is called with no parameters at all.
                        parametresSql.Clear()
                    Case "EcartsSalariauxSommaire"
                        parametresSql.Add(New SqlParameter("@rCarrecourbe", SqlDbType.Char, 15) With {.Value = TextR2})
                    Case "EcartsSalariauxMetGlobale"
                        parametresSql.Add(New SqlParameter("@rCarrecourbe", SqlDbType.Char, 15) With {.Value = TextR2})
                        Dim parametresGraphique As New List(Of SqlParameter)
                        parametresGraphique.Add(New SqlParameter("@sous_dossierID", SqlDbType.Int) With {.Value = SousDossierID})
                        Dim donneesGraphique As DataTable = serviceRapports.GetData("GetV_estimationDesEcartsGraphique", parametresGraphique.ToArray())
                        ' The chart in ReportFooterSection1 is bound to its own query, separate
                        ' from the report's main data, and is left untouched if the control lookup
                        ' returns Nothing.
                        Dim graphique As ChartControl = CType(rapport.Sections("ReportFooterSection1").Controls("ChartControl1"), ChartControl)
                        If graphique IsNot Nothing Then
                            graphique.DataSource = donneesGraphique
                        End If
                    Case "NiveauxCategoriesFormation"
                        parametresSql.Add(New SqlParameter("@criter_just_ID", SqlDbType.Int) With {.Value = SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Formation})
                    Case "NiveauxCategoriesExperience"
                        parametresSql.Add(New SqlParameter("@criter_just_ID", SqlDbType.Int) With {.Value = SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Experience})
                    Case "NiveauxCategoriesDexterite"
                        parametresSql.Add(New SqlParameter("@criter_just_ID", SqlDbType.Int) With {.Value = SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Dexterite})
                    Case "NiveauxCategoriesImputabilite"
                        parametresSql.Add(New SqlParameter("@criter_just_ID", SqlDbType.Int) With {.Value = SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Imputabilite})
                    Case "NiveauxCategoriesCommunication"
                        parametresSql.Add(New SqlParameter("@criter_just_ID", SqlDbType.Int) With {.Value = SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Communication})
                    Case "NiveauxCategoriesSupervision"
                        parametresSql.Add(New SqlParameter("@criter_just_ID", SqlDbType.Int) With {.Value = SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Supervision})
                    Case "NiveauxCategoriesEffortIntellectuel"
                        parametresSql.Add(New SqlParameter("@criter_just_ID", SqlDbType.Int) With {.Value = SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.EffortIntellectuel})
                    Case "NiveauxCategoriesConcentration"
                        parametresSql.Add(New SqlParameter("@criter_just_ID", SqlDbType.Int) With {.Value = SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Concentration})
                    Case "NiveauxCategoriesEffortPhysique"
                        parametresSql.Add(New SqlParameter("@criter_just_ID", SqlDbType.Int) With {.Value = SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.EffortPhysique})
                    Case "NiveauxCategoriesInconvenient"
                        parametresSql.Add(New SqlParameter("@criter_just_ID", SqlDbType.Int) With {.Value = SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Inconvenient})
                    Case "Categories"
                        parametresSql.Add(New SqlParameter("@categ_decis_predomin", SqlDbType.Char, 1) With {.Value = DBNull.Value})
                    Case "CategoriesFemAjustements", "ModaliteVersement"
                        parametresSql.Add(New SqlParameter("@categ_decis_predomin", SqlDbType.Char, 1) With {.Value = "F"})
                    Case "Signature", "SignatureComite", "SignatureConjoint"
                        ' The three signature reports are driven by sub-file attributes instead of
                        ' the sub-file ID. Those attributes are read from the first row of
                        ' GetV_AffichageSousDossier, preloaded or queried, so that row must exist.
                        Dim nombreMembresComite As Integer = 0
                        Dim maintienRealisePar As Integer = 0
                        Dim dateDelaiRealisation As Date = Date.MinValue
                        Dim sousDossierAffichage As DataTable = Nothing
                        If ProviderDataSource IsNot Nothing AndAlso ProviderDataSource.Tables.Contains("GetV_AffichageSousDossier") Then
                            sousDossierAffichage = ProviderDataSource.Tables("GetV_AffichageSousDossier")
                        Else
                            sousDossierAffichage = serviceRapports.GetData("GetV_AffichageSousDossier", parametresSql.ToArray())
                        End If
                        ' Null committee-member counts and null or empty maintenance-by codes fall
                        ' back to 0. The type and company size are converted with no null check.
                        ' The deadline date is read but not passed on.
                        Dim codeTypeSousDossier As String = Convert.ToString(sousDossierAffichage.Rows(0)("sdoss_type"))
                        Dim tailleEntreprise As Integer = Convert.ToInt32(sousDossierAffichage.Rows(0)("sdoss_taille_entreprise"))
                        If Not IsDBNull(sousDossierAffichage.Rows(0)("sdoss_nbr_membre_comite")) Then
                            nombreMembresComite = Convert.ToInt32(sousDossierAffichage.Rows(0)("sdoss_nbr_membre_comite"))
                        End If
                        If Not IsDBNull(sousDossierAffichage.Rows(0)("sdoss_maintien_realise_par")) AndAlso Not String.IsNullOrEmpty(sousDossierAffichage.Rows(0)("sdoss_maintien_realise_par").ToString()) Then
                            maintienRealisePar = Convert.ToInt32(sousDossierAffichage.Rows(0)("sdoss_maintien_realise_par"))
                        End If
                        dateDelaiRealisation = Convert.ToDateTime(sousDossierAffichage.Rows(0)("sdoss_date_delai_real"))

                        ' The signature procedure receives only these four attribute parameters;
                        ' the sub-file ID added earlier is removed.
                        parametresSql.Clear()
                        parametresSql.Add(New SqlParameter("@sdoss_type", SqlDbType.NVarChar, 6) With {.Value = codeTypeSousDossier})
                        parametresSql.Add(New SqlParameter("@sdoss_taille_entreprise", SqlDbType.Int) With {.Value = tailleEntreprise})
                        parametresSql.Add(New SqlParameter("@sdoss_nbr_membre_comite", SqlDbType.Int) With {.Value = nombreMembresComite})
                        parametresSql.Add(New SqlParameter("@sdoss_maintien_realise_par", SqlDbType.Int) With {.Value = maintienRealisePar})
                    Case "EcartsSalariauxMetInd"
                        ' These handlers build sub-reports for each detail record: FetchData
                        ' stores the current row's keys in Parametres and Format reads them back,
                        ' so both must stay attached together.
                        AddHandler rapport.FetchData, AddressOf EcartsSalariauxMetInd_FetchData
                        AddHandler CType(rapport.Sections("DetailSection"), Detail).Format, AddressOf EcartsSalariauxMetIndDetail_Format
                        parametresSql.Add(New SqlParameter("@rCarrecourbe", SqlDbType.Char, 15) With {.Value = TextR2})
                    Case "OutilDeCalcul"
                        AddHandler rapport.FetchData, AddressOf OutilDeCalcul_FetchData
                        AddHandler CType(rapport.Sections("DetailSection"), Detail).Format, AddressOf OutilDeCalcul_Format
                End Select

                ' Called with the parameter list as shaped by the Select above.
                donnees = serviceRapports.GetData(rapportDefn.DataSource, parametresSql.ToArray())
            End If

            If donnees IsNot Nothing Then
                ' DefaultView.Sort takes a DataView sort expression from the definition; ToTable
                ' then materialises a sorted copy, which becomes the data source, while donnees
                ' itself keeps its original row order.
                If Not String.IsNullOrEmpty(rapportDefn.DataSourceSort) Then
                    donnees.DefaultView.Sort = rapportDefn.DataSourceSort
                End If
                ' ModifierTitreRapport replaces the sub-file type description for event sub-files
                ' before binding.
                rapport.DataSource = ModifierTitreRapport(donnees.DefaultView.ToTable())

                ' For the sub-file display procedure, a flag column is added to the bound copy,
                ' and its first row is set from whether a wage gap exists in any category for the
                ' current maintenance sub-file. The check is made on donnees, but the column lands
                ' only on the copy.
                If rapportDefn.DataSource = "GetV_AffichageSousDossier" AndAlso Not donnees.Columns.Contains("SommeForfaitaireDoitEtreVersee") AndAlso donnees.Rows.Count > 0 Then
                    CType(rapport.DataSource, DataTable).Columns.Add("SommeForfaitaireDoitEtreVersee")
                    Dim serviceEcart As New LORVODOR.Model.ServiceEcartSalaire(Me.ContexteDynamique.IdDossier)
                    Dim ecartPresent As Boolean = serviceEcart.EstEcartSalarialPresent(New IntrantEstEcartSalarialPresent With {
                        .IdSousDossierMaintient = Me.ContexteDynamique.SousDossierCourant.Sous_dossierID,
                        .CategorieEcartCalcul = EnumCategorieEcartCalcul.Tous})
                    CType(rapport.DataSource, DataTable).Rows(0)("SommeForfaitaireDoitEtreVersee") = ecartPresent
                End If
            Else
                rapport.DataSource = Nothing
            End If

            ' Each sub-report definition names a section and a SubReport control in this layout,
            ' and receives a report built by the same method, data and nested sub-reports
            ' included. A wrong section or control name throws here.
            For Each sousRapportDefn As LORVODOR3.x.xml.Rapport In rapportDefn.SousRapport
                Dim sousRapport As SubReport = CType(rapport.Sections(sousRapportDefn.Section).Controls(sousRapportDefn.TargetControl), SubReport)
                sousRapport.Report = InitialiserRapport(sousRapportDefn)
            Next

            Return rapport
        End Function

        ''' <summary>
        ''' Nothing to release: reports are produced and exported inside Executer.
        ''' </summary>
        Public Overrides Sub Finaliser()
        End Sub

        Public Overrides ReadOnly Property TraitementCompleteDescription As String
            Get
                Return MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-961000")
            End Get
        End Property

        Public Overrides ReadOnly Property TraitementDescription As String
            Get
                Return MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-960000")
            End Get
        End Property

        ''' <summary>
        ''' For V-type sub-files, the type description in sdoss_type_desc is rewritten on every row
        ''' using the value derived from the first row's code. Any other code, or an empty table, is
        ''' returned unchanged. AcceptChanges then marks the rows as unmodified.
        ''' </summary>
        Private Function ModifierTitreRapport(tableDonnees As DataTable) As Object
            Dim table As DataTable = tableDonnees
            If table.Rows.Count > 0 AndAlso table.Columns.Contains("sdoss_type") Then
                Dim codeTypeSousDossier As String = table.Rows(0)("sdoss_type").ToString()
                ' This assignment requires an sdoss_type_desc column whenever sdoss_type starts
                ' with "V".
                If codeTypeSousDossier.StartsWith("V") Then
                    Dim description As String = ObtenirTypeSousDossier(codeTypeSousDossier)
                    For Each ligne As DataRow In table.Rows
                        ligne("sdoss_type_desc") = description
                    Next
                End If
            End If
            table.AcceptChanges()
            Return table
        End Function

        ''' <summary>
        ''' Called for each record before that record's detail section is formatted. Removing the
        ''' keys first lets Add succeed on every row, because this report never clears Parametres.
        ''' </summary>
        Private Sub EcartsSalariauxMetInd_FetchData(sender As Object, e As SectionReport.FetchEventArgs)
            If Parametres.ContainsKey("categ_empl_ID") Then
                Parametres.Remove("categ_empl_ID")
            End If
            If Parametres.ContainsKey("Paire") Then
                Parametres.Remove("Paire")
            End If
            ' Null field values turn into empty strings here only if Value is not Nothing; a
            ' missing field in the data makes this throw.
            Parametres.Add("categ_empl_ID", CType(sender, SectionReport).Fields("categ_empl_ID").Value.ToString())
            Parametres.Add("Paire", CType(sender, SectionReport).Fields("Paire").Value.ToString())
        End Sub

        ''' <summary>
        ''' Builds two sub-reports per detail row from the keys stored by FetchData. When the
        ''' category is empty, both SubReport controls keep whatever report they had.
        ''' </summary>
        Private Sub EcartsSalariauxMetIndDetail_Format(sender As Object, e As EventArgs)
            Dim sectionDetail As Detail = CType(sender, Detail)
            If Parametres("categ_empl_ID") <> String.Empty Then
                Dim sousRapport As New SectionReport()
                ' Layout paths are relative to the process working directory, unlike main reports
                ' which use their definition's Uri.
                Using lecteur As New XmlTextReader("Layouts\SubReportEcartsSalariauxMetInd.rpx")
                    Trace.WriteLine(String.Format("Chargement du rapport {0}", "SubReportEcartsSalariauxMetInd.rpx"))
                    sousRapport.LoadLayout(lecteur)
                End Using

                Dim serviceRapports As New LORVODOR.Model.Rapports(New LORVODOR.BD.Entreprise(MainWindowDataContext.DossiersID))
                Dim parametresSql As New List(Of SqlParameter)
                parametresSql.Add(New SqlParameter("@sous_dossierID", SqlDbType.Int) With {.Value = SousDossierID})
                ' The category string must parse as an integer; a non-numeric value throws and
                ' stops the whole run.
                parametresSql.Add(New SqlParameter("@categ_empl_ID", SqlDbType.Int) With {.Value = Integer.Parse(Parametres("categ_empl_ID"))})
                sousRapport.DataSource = serviceRapports.GetData("GetV_ecartsSalariauxMetInd", parametresSql.ToArray())

                ' The table sub-report goes into the control named "Detail"; the chart sub-report
                ' goes into "Graphique" below.
                Dim controleSousRapport As SubReport = CType(sectionDetail.Controls("Detail"), SubReport)
                controleSousRapport.Report = sousRapport

                sousRapport = New SectionReport()
                Using lecteurGraphique As New XmlTextReader("Layouts\SubReportEcartsSalariauxMetIndGraphique.rpx")
                    Trace.WriteLine(String.Format("Chargement du rapport {0}", "SubReportEcartsSalariauxMetIndGraphique.rpx"))
                    sousRapport.LoadLayout(lecteurGraphique)
                End Using

                parametresSql = New List(Of SqlParameter)
                parametresSql.Add(New SqlParameter("@sous_dossierID", SqlDbType.Int) With {.Value = SousDossierID})
                parametresSql.Add(New SqlParameter("@categ_empl_ID", SqlDbType.Int) With {.Value = Integer.Parse(Parametres("categ_empl_ID"))})

                Dim graphique As ChartControl = CType(sousRapport.Sections("DetailSection").Controls("ChartControl1"), ChartControl)
                graphique.DataSource = serviceRapports.GetData("GetV_ecartsSalariauxMetIndGraphique", parametresSql.ToArray())
                ' Any non-empty Paire value hides the chart, which still gets its data source
                ' bound.
                If Parametres("Paire") <> String.Empty Then
                    graphique.Visible = False
                End If

                controleSousRapport = CType(sectionDetail.Controls("Graphique"), SubReport)
                controleSousRapport.Report = sousRapport
            End If
        End Sub

        ''' <summary>
        ''' Assembles the maintenance report from fixed parts in this order: opening (the requested
        ''' ID), "MaintientMilieu", the gap table when gaps exist, then the closing part. The
        ''' closing ID is the requested ID plus "Fin", so "MaintienComite" uses "MaintienComiteFin".
        ''' Every part is run before concatenation and the whole result is numbered once.
        ''' </summary>
        Private Function ImprimerRapportMaintien(rapportDefinition As LORVODOR3.x.xml.Rapport) As SectionReport
            Dim rapportDebut As SectionReport = InitialiserRapport(rapportDefinition)
            Imprimer(rapportDebut)

            Dim definitionMilieu As LORVODOR3.x.xml.Rapport = ObtenirRapportDefinition("MaintientMilieu")
            Dim rapportMilieu As SectionReport = InitialiserRapport(definitionMilieu)
            Imprimer(rapportMilieu)

            ' The closing part is run here even though it is placed after the optional table
            ' below.
            Dim definitionFin As LORVODOR3.x.xml.Rapport = ObtenirRapportDefinition(rapportDefinition.RapportID & "Fin")
            Dim rapportFin As SectionReport = InitialiserRapport(definitionFin)
            Imprimer(rapportFin)

            Dim rapportTableau As SectionReport = Nothing
            Dim ecartsPresents As Boolean = ValiderEcartsSalariauxPresents()
            ' The table is built only when the gap service reports at least one event category
            ' with a gap; otherwise the document goes straight from the middle part to the end
            ' part.
            If ecartsPresents Then
                Dim definitionTableau As LORVODOR3.x.xml.Rapport = ObtenirRapportDefinition("ResultatEvaluationMaintientTableau")
                rapportTableau = ImprimerTableauEcartsSalariaux(definitionTableau)
            End If

            Dim documents As New List(Of SectionReport)
            documents.Add(rapportDebut)
            documents.Add(rapportMilieu)
            If ecartsPresents Then
                documents.Add(rapportTableau)
            End If
            documents.Add(rapportFin)

            ' Pagination runs on the concatenated document, so numbers count across all parts.
            Dim rapportCombine As SectionReport = ConcatenerDocuments(documents)
            PaginerDocument(rapportCombine)
            Return rapportCombine
        End Function

        Private Function ValiderEcartsSalariauxPresents() As Boolean
            Dim service As New LORVODOR.Model.ServiceEcartSalaire(MainWindowDataContext.DossiersID)
            Dim resultat As ExtrantObtenirEcartSalaireEvenement = service.ObtenirEcartSalaireEvenement(New IntrantObtenirEcartSalaireEvenement With {
                .IdSousDossier = Me.ContexteDynamique.SousDossierCourant.Sous_dossierID,
                .ExclureEvenementSansEcart = True,
                .ExclureCategorieSansEcart = True})
            ' Events and categories without a gap are excluded from the query, so an empty or
            ' Nothing list means no gap to report.
            If IsNothing(resultat.ListeEvenementCategorie) OrElse resultat.ListeEvenementCategorie.Count <= 0 Then
                Return False
            End If
            Return True
        End Function

        ''' <summary>
        ''' Builds a definition by name from the application's configuration XML, for parts that are
        ''' not in ListeRapport.
        ''' </summary>
        Public Function ObtenirRapportDefinition(nomRapport As String) As LORVODOR3.x.xml.Rapport
            Return New LORVODOR3.x.xml.Rapport(nomRapport, MainWindowDataContext.ConfigXML)
        End Function

        Private Function ImprimerTableauEcartsSalariaux(rapportDefn As LORVODOR3.x.xml.Rapport) As SectionReport
            ' Passing True for both exclusion flags keeps only events and categories that have a
            ' gap, matching the check made by ValiderEcartsSalariauxPresents.
            Dim donnees As ExtrantObtenirEcartSalaireEvenementPourRapport = ObtenirDonneesEcartsSalariaux(Me.ContexteDynamique.IdSousDossier, True, True)
            Dim libelleTypeSousDossier As String = ObtenirTypeSousDossier(Me.ContexteDynamique.SousDossierCourant.sdoss_type)
            Dim rapports As List(Of SectionReport) = InitialiserTableauEvolutionEcartsSalariaux(rapportDefn, donnees.TableEvenementCategorie, ObtenirIntervallesDatesPourEntetesColonnes(donnees.ListeEvenementCategorie), libelleTypeSousDossier)
            Return ImprimerEtAssemblerRapportNombreColonnesVariable(rapports, 0)
        End Function

        ''' <summary>
        ''' Same page generation as the evolution report, but with the table column layout that
        ''' prints both dates of each interval.
        ''' </summary>
        Private Function InitialiserTableauEvolutionEcartsSalariaux(rapportDefn As LORVODOR3.x.xml.Rapport, donnees As DataTable, listeDateEntetes As List(Of IntervalleDates), libelleTypeSousDossier As String) As List(Of SectionReport)
            Return GenererRapportEvolutionEcartsSalariaux(rapportDefn, donnees, listeDateEntetes, libelleTypeSousDossier, AddressOf AjouterUnGroupeDeColonnesPourTableau, "")
        End Function

        ''' <summary>
        ''' Lays out up to seven date columns for one page and, on the last page, a total column
        ''' right after them. Its positions start at 3.08 with a 1.366 step. The "continued on next
        ''' page" note is hidden only on the last page.
        ''' </summary>
        Private Sub AjouterUnGroupeDeColonnesPourTableau(rapport As SectionReport, entetes As List(Of IntervalleDates), numeroPage As Integer, inclureTotalEcart As Boolean)
            Dim nomPageHeader As String = "PageHeaderSection1"
            Dim nomDetailHeader As String = "DetailSection1"
            Dim positionsX As List(Of Double) = New List(Of Double) From {3.08, 4.446, 5.812, 7.178, 8.544, 9.91, 11.276}

            If entetes.Count > 0 Then
                For index As Integer = 0 To entetes.Count - 1
                    AjouterColonneTableau(index, rapport, positionsX(index), entetes(index).PremiereDateImpression, entetes(index).SecondeDateImpression, numeroPage, nomPageHeader, nomDetailHeader)
                Next
            End If

            If inclureTotalEcart Then
                ' The total goes into the first free slot after this page's dates.
                ' GenererRapportEvolutionEcartsSalariaux leaves at most six dates on the last
                ' page, so the index stays within the seven positions.
                AjouterColonneTotalEcartTableau(entetes.Count, rapport, positionsX(entetes.Count), nomPageHeader, nomDetailHeader)
                rapport.Sections(nomPageHeader).Controls("NoteSuitePageSuivante").Visible = False
            End If
        End Sub

        ''' <summary>
        ''' Adds the four header labels for one interval column together with a data text box bound
        ''' to the page-offset EcartSalarial field.
        ''' </summary>
        Private Sub AjouterColonneTableau(numeroColonne As Integer, rapport As SectionReport, xPosition As Double, dateEnteteDebut As String, dateEnteteFin As String, numeroPage As Integer, Optional nomPageHeader As String = "PageHeaderSection1", Optional nomDetailHeader As String = "DetailSection1")
            AjouterColonneDetailsAvecTitre(numeroColonne, rapport, xPosition, CreerLabelsEnteteTableau(xPosition, dateEnteteDebut, dateEnteteFin), 0.033F, numeroPage, nomPageHeader, nomDetailHeader)
        End Sub

        ''' <summary>
        ''' Places the total title higher (0.852) than the evolution layout does, to line up with
        ''' this layout's four-line date headers.
        ''' </summary>
        Private Sub AjouterColonneTotalEcartTableau(numeroColonne As Integer, rapport As SectionReport, xPosition As Double, nomPageHeader As String, nomDetailHeader As String)
            AjouterColonneTotalEcartDetails(numeroColonne, rapport, xPosition, 0.852F, 0.033F, nomPageHeader, nomDetailHeader)
        End Sub

        ''' <summary>
        ''' Stacks four labels vertically: a regular title, the bold start date, "au" and the bold
        ''' end date. The loop below gives them the same left position, line spacing and centred
        ''' alignment.
        ''' </summary>
        Private Function CreerLabelsEnteteTableau(xPosition As Double, dateEnteteDebut As String, dateEnteteFin As String) As List(Of Label)
            Dim labels As New List(Of Label)

            Dim labelTitre As New Label()
            labelTitre.Text = "Écart salarial pour" & vbCrLf & "la période du"
            labelTitre.Font = New Font("Arial", 10, FontStyle.Regular)
            labelTitre.Top = 0.784F
            labelTitre.Height = 0.376F
            labelTitre.Width = 1.2F
            labels.Add(labelTitre)

            Dim labelDateDebut As New Label()
            labelDateDebut.Text = dateEnteteDebut
            labelDateDebut.Font = New Font("Arial", 10, FontStyle.Bold)
            labelDateDebut.Top = 1.16F
            labelDateDebut.Height = 0.191F
            labelDateDebut.Width = 1.2F
            labels.Add(labelDateDebut)

            Dim labelAu As New Label()
            labelAu.Text = "au"
            labelAu.Font = New Font("Arial", 10, FontStyle.Regular)
            labelAu.Top = 1.33F
            labelAu.Height = 0.176F
            labelAu.Width = 1.2F
            labels.Add(labelAu)

            Dim labelDateFin As New Label()
            labelDateFin.Text = dateEnteteFin
            labelDateFin.Font = New Font("Arial", 10, FontStyle.Bold)
            labelDateFin.Top = 1.512F
            labelDateFin.Height = 0.191F
            labelDateFin.Width = 1.2F
            labels.Add(labelDateFin)

            For Each labelEntete As Label In labels
                labelEntete.Left = CSng(xPosition)
                labelEntete.LineSpacing = 1.8F
                labelEntete.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Top
                labelEntete.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Center
            Next

            Return labels
        End Function

        ''' <summary>
        ''' Refreshes the two keys for the current record. The Format handler clears the whole
        ''' dictionary after each row, so on later rows the removal is skipped and the Adds still
        ''' succeed.
        ''' </summary>
        Private Sub OutilDeCalcul_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs)
            If Parametres.ContainsKey("groupe_avantage_id") Then
                Parametres.Remove("groupe_avantage_id")
                Parametres.Remove("sous_dossierID")
            End If

            Dim groupeAvantageId As String = ""
            ' A Nothing field value is stored as an empty string, which makes the Format handler
            ' skip building sub-reports for that row.
            If CType(sender, SectionReport).Fields("groupe_avantage_id").Value IsNot Nothing Then
                groupeAvantageId = CType(sender, SectionReport).Fields("groupe_avantage_id").Value.ToString()
            End If
            Parametres.Add("groupe_avantage_id", groupeAvantageId)
            Parametres.Add("sous_dossierID", SousDossierID.ToString())
        End Sub

        Private Sub OutilDeCalcul_Format(sender As Object, e As EventArgs)
            ' All sub-reports for one benefit group are built here. Before each AssignerSubReport
            ' call, ChangerParametre sets the shared keys that call will read. Every step only
            ' works if the values set just before it are the right ones, so reordering these lines
            ' changes which rows each sub-report shows.
            If Parametres("groupe_avantage_id") <> String.Empty Then
                Dim sectionDetail As Detail = CType(sender, Detail)

                AssignerSubReport("SubReportOCListCategoriesDuGroupe", "SubReportOCListCategoriesDuGroupe", "GetV_categories_groupe_avantage", sectionDetail, "groupe_avantage_id", "sous_dossierID")
                AssignerSubReport("SubReportOCHeuresNormales", "SubReportOCHeuresNormales", "GetV_periode_hrs_norm_renum", sectionDetail, "groupe_avantage_id")

                ' Type 2 selects the rows for the hours sub-report. Its detail section then
                ' receives the vacation, leave, other, break and sick sub-reports below.
                ChangerParametre("type_avantage_id", "2")
                Dim rapportHeuresCP As SectionReport = AssignerSubReport("SubReportOCHeuresCP", "SubReportOCHeuresCP", "GetV_grp_avntg_ss_t_avntg_enregistree", sectionDetail, "type_avantage_id", "groupe_avantage_id")
                ' Nested sub-reports are attached to the detail section of the hours sub-report
                ' just built, not to this report's detail section.
                Dim detailHeuresCP As Detail = CType(rapportHeuresCP.Sections("DetailSection"), Detail)
                AssignerSubReport("SubReportOCHeuresCPVacances", "SubReportOCHeuresCPVacances", "GetV_heuresCPVacances", detailHeuresCP, "groupe_avantage_id")
                AssignerSubReport("SubReportOCHeuresCPConges", "SubReportOCHeuresCPConges", "GetV_heuresCPConges", detailHeuresCP, "groupe_avantage_id")

                ' A Nothing sous_type_avntg_id becomes DBNull in AssignerSubReport. Together with
                ' estAutre "1", it feeds the "Autres" variant of a layout that is shared with the
                ' sick-leave variant below.
                ChangerParametre("sous_type_avntg_id", Nothing)
                ChangerParametre("estAutre", "1")
                AssignerSubReport("SubReportOCHeuresCPMaladieEtAutres", "SubReportOCHeuresCPAutres", "GetV_heuresCPMaladieEtAutres", detailHeuresCP, "groupe_avantage_id", "sous_type_avntg_id", "estAutre")
                AssignerSubReport("SubReportOCHeuresCPPauses", "SubReportOCHeuresCPPauses", "GetV_heuresCPPauses", detailHeuresCP, "groupe_avantage_id")

                ' The same layout and procedure are reused with a specific sub-type and estAutre
                ' "0" to fill the sick-leave control.
                ChangerParametre("sous_type_avntg_id", "4")
                ChangerParametre("estAutre", "0")
                AssignerSubReport("SubReportOCHeuresCPMaladieEtAutres", "SubReportOCHeuresCPMaladie", "GetV_heuresCPMaladieEtAutres", detailHeuresCP, "groupe_avantage_id", "sous_type_avntg_id", "estAutre")

                ' Type 3 switches to the flexible-pay sub-report. Its detail section receives four
                ' sub-type variants and one "other" variant, each sharing a layout and the
                ' GetV_remunFlex procedure.
                ChangerParametre("type_avantage_id", "3")
                Dim rapportRemunerationFlexible As SectionReport = AssignerSubReport("SubReportOCRF", "SubReportOCRF", "GetV_grp_avntg_ss_t_avntg_enregistree", sectionDetail, "type_avantage_id", "groupe_avantage_id")
                Dim detailRemunerationFlexible As Detail = CType(rapportRemunerationFlexible.Sections("DetailSection"), Detail)

                ChangerParametre("sous_type_avntg_id", "11")
                ChangerParametre("estAutre", "0")
                AssignerSubReport("SubReportOCRFCommPourbALaPiece", "SubReportOCRFCommissions", "GetV_remunFlex", detailRemunerationFlexible, "groupe_avantage_id", "sous_type_avntg_id", "estAutre")

                ChangerParametre("sous_type_avntg_id", "12")
                ChangerParametre("estAutre", "0")
                AssignerSubReport("SubReportOCRFCommPourbALaPiece", "SubReportOCRFPourboires", "GetV_remunFlex", detailRemunerationFlexible, "groupe_avantage_id", "sous_type_avntg_id", "estAutre")

                ChangerParametre("sous_type_avntg_id", "13")
                ChangerParametre("estAutre", "0")
                AssignerSubReport("SubReportOCRFCommPourbALaPiece", "SubReportOCRFALaPiece", "GetV_remunFlex", detailRemunerationFlexible, "groupe_avantage_id", "sous_type_avntg_id", "estAutre")

                ChangerParametre("sous_type_avntg_id", "14")
                ChangerParametre("estAutre", "0")
                AssignerSubReport("SubReportOCRFBonisAutres", "SubReportOCRFBonis", "GetV_remunFlex", detailRemunerationFlexible, "groupe_avantage_id", "sous_type_avntg_id", "estAutre")

                ChangerParametre("sous_type_avntg_id", Nothing)
                ChangerParametre("estAutre", "1")
                AssignerSubReport("SubReportOCRFBonisAutres", "SubReportOCRFAutres", "GetV_remunFlex", detailRemunerationFlexible, "groupe_avantage_id", "sous_type_avntg_id", "estAutre")

                ' This last sub-report uses only the group ID, so the type and sub-type keys left
                ' in the dictionary are ignored.
                AssignerSubReport("SubReportOCAvantagePecun", "SubReportOCAvantagePecun", "GetV_AvantagePecun", sectionDetail, "groupe_avantage_id")
            End If
            ' Runs for every row, including rows with an empty group, so the next FetchData starts
            ' from an empty dictionary.
            Parametres.Clear()
        End Sub

        ''' <summary>
        ''' Loads a layout from the working directory's Layouts folder and, when a procedure is
        ''' named, fills it with only the Parametres entries listed in parametresUtilises. Every
        ''' value is sent as an Int parameter named "@" plus the key. The built report is returned
        ''' so a caller can attach deeper sub-reports to its sections.
        ''' </summary>
        Private Function AssignerSubReport(nomLayOutSubReport As String, nomSubReport As String, nomProcedureStockee As String, detailSection As Detail, ParamArray parametresUtilises As String()) As SectionReport
            Dim sousRapport As New SectionReport()
            ' -1 means "no query made": the sub-report is then still attached, because only an
            ' actual zero-row result hides the control.
            Dim nombreLignes As Integer = -1

            Using lecteur As New XmlTextReader(String.Format("Layouts\{0}.rpx", nomLayOutSubReport))
                Trace.WriteLine(String.Format("Chargement du rapport {0}.rpx", nomSubReport))
                sousRapport.LoadLayout(lecteur)
            End Using

            If Not String.IsNullOrEmpty(nomProcedureStockee) Then
                Dim serviceRapports As New LORVODOR.Model.Rapports(New LORVODOR.BD.Entreprise(MainWindowDataContext.DossiersID))
                Dim parametresSql As New List(Of SqlParameter)
                For Each parametre As KeyValuePair(Of String, String) In Parametres
                    ' Keys not in the dictionary are silently left out, so the procedure then
                    ' receives fewer parameters than listed.
                    If parametresUtilises.Contains(parametre.Key) Then
                        ' Nothing values become DBNull. Strings such as "2" are sent under an Int
                        ' parameter type.
                        parametresSql.Add(New SqlParameter("@" & parametre.Key, SqlDbType.Int) With {.Value = IIf(parametre.Value IsNot Nothing, parametre.Value, DBNull.Value)})
                    End If
                Next
                sousRapport.DataSource = serviceRapports.GetData(nomProcedureStockee, parametresSql.ToArray())
                nombreLignes = CType(sousRapport.DataSource, DataTable).Rows.Count
            End If

            Dim controleSousRapport As SubReport = CType(detailSection.Controls(nomSubReport), SubReport)
            ' A query returning no rows hides the target control instead of attaching an empty
            ' report.
            If nombreLignes <> 0 Then
                controleSousRapport.Report = sousRapport
            Else
                controleSousRapport.Visible = False
            End If

            Return sousRapport
        End Function

        ''' <summary>
        ''' Replaces or creates a key. Remove returns False for a missing key without throwing, so
        ''' this works for both cases.
        ''' </summary>
        Private Sub ChangerParametre(keyParam As String, valeur As String)
            Parametres.Remove(keyParam)
            Parametres.Add(keyParam, valeur)
        End Sub

        ''' <summary>
        ''' Builds the evolution report with every event and category included, interleaves its
        ''' page-reports, appends the event-detail pages and numbers everything.
        ''' </summary>
        Private Function ImprimerRapportEvolutionEcartsSalariaux(rapportDefn As LORVODOR3.x.xml.Rapport) As SectionReport
            Dim donnees As ExtrantObtenirEcartSalaireEvenementPourRapport = ObtenirDonneesEcartsSalariaux(Me.ContexteDynamique.IdSousDossier, False, False)
            Dim libelleTypeSousDossier As String = ObtenirTypeSousDossier(Me.ContexteDynamique.SousDossierCourant.sdoss_type)
            Dim rapports As List(Of SectionReport) = InitialiserRapportEvolutionEcartsSalariaux(rapportDefn, donnees.TableEvenementCategorie, ObtenirIntervallesDatesPourEntetesColonnes(donnees.ListeEvenementCategorie), libelleTypeSousDossier)
            Dim rapport As SectionReport = ImprimerEtAssemblerRapportNombreColonnesVariable(rapports, 0)
            ' The event-detail pages come after the interleaved gap pages and are included in the
            ' page count.
            AjouterSectionInformationsSurEvenements(rapport, donnees.ListeEvenementCategorie, libelleTypeSousDossier)
            PaginerDocument(rapport)
            Return rapport
        End Function

        ''' <summary>
        ''' For codes starting with "V", the label comes from the current maintenance sub-file's
        ''' event type followed by the "V" common message filled with its event date as yyyy-MM-dd.
        ''' Other codes are described directly. A Nothing code throws at StartsWith.
        ''' </summary>
        Private Function ObtenirTypeSousDossier(idTypeSousDossier As String) As String
            Dim description As String = String.Empty
            If idTypeSousDossier.StartsWith("V") Then
                description = TypeSousDossier.DescriptionSousDossier(Me.ContexteDynamique.SousDossierMaintienCourant.TypeMaintientEvenement, MainWindowDataContext, False)
                description &= String.Format(String.Format(MainWindowDataContext.GetDomaineValeurMessageCommun("V"), Me.ContexteDynamique.SousDossierMaintienCourant.DateEvenement.ToString("yyyy-MM-dd")))
            Else
                description = TypeSousDossier.DescriptionSousDossier(idTypeSousDossier, MainWindowDataContext, False)
            End If
            Return description
        End Function

        ''' <summary>
        ''' Builds and runs the event-detail report, then moves its pages onto the end of the given,
        ''' already assembled document.
        ''' </summary>
        Private Sub AjouterSectionInformationsSurEvenements(rapport As SectionReport, listeEvenementCategorie As List(Of EvenementCategorie), libelleTypeSousDossier As String)
            rapport.Document.Pages.AddRange(InitialiserSectionInfoEvenementsPourEcartsSalariaux(listeEvenementCategorie, libelleTypeSousDossier).Document.Pages)
        End Sub

        ''' <summary>
        ''' Uses the evolution column layout, which prints only each interval's start date.
        ''' </summary>
        Private Function InitialiserRapportEvolutionEcartsSalariaux(rapportDefn As LORVODOR3.x.xml.Rapport, donnees As DataTable, listeDateEntetes As List(Of IntervalleDates), libelleTypeSousDossier As String) As List(Of SectionReport)
            Return GenererRapportEvolutionEcartsSalariaux(rapportDefn, donnees, listeDateEntetes, libelleTypeSousDossier, AddressOf AjouterUnGroupeDeColonnes, "")
        End Function

        ''' <summary>
        ''' Splits the date columns into pages of seven and loads a fresh layout for each page. It
        ''' adds that page's columns through the supplied layout method and attaches the declared
        ''' sub-reports. Every page-report is bound to the same data table; the returned list is
        ''' meant for ImprimerEtAssemblerRapportNombreColonnesVariable.
        ''' </summary>
        Private Function GenererRapportEvolutionEcartsSalariaux(rapportDefn As LORVODOR3.x.xml.Rapport, donnees As DataTable, listeDateEntetes As List(Of IntervalleDates), libelleTypeSousDossier As String, MethodeAjoutColonne As Action(Of SectionReport, List(Of IntervalleDates), Integer, Boolean), Optional sousTitreRapport As String = "") As List(Of SectionReport)
            Dim rapports As New List(Of SectionReport)
            Dim maxColonnesParPage As Integer = 7
            Dim nombreColonnes As Integer = listeDateEntetes.Count + 1
            ' The +1 reserves a slot for the total column. With 6 dates there is 1 page (6 dates
            ' plus the total). With 7 dates there are 2 pages: 7 dates, then a page holding only
            ' the total. With 13 dates, 14 / 7 gives 2 pages: 7 dates, then 6 dates plus the
            ' total.
            Dim nombrePages As Integer = CInt(Math.Ceiling(nombreColonnes / maxColonnesParPage))

            For numeroPage As Integer = 1 To nombrePages
                ' Each page needs its own layout instance because columns are added to its
                ' sections directly.
                Dim rapport As SectionReport = ChargerSectionXmlDuRapport(rapportDefn)
                Dim groupeColonnes As List(Of IntervalleDates) = ExtraireGroupeDeColonnes(numeroPage, listeDateEntetes, maxColonnesParPage)

                ' Only the last page gets the total column and hides the continuation note.
                If numeroPage = nombrePages Then
                    MethodeAjoutColonne.Invoke(rapport, groupeColonnes, numeroPage, True)
                Else
                    MethodeAjoutColonne.Invoke(rapport, groupeColonnes, numeroPage, False)
                End If

                For Each sousRapportDefn As LORVODOR3.x.xml.Rapport In rapportDefn.SousRapport
                    Dim sousRapport As SubReport = CType(rapport.Sections(sousRapportDefn.Section).Controls(sousRapportDefn.TargetControl), SubReport)
                    sousRapport.Report = ChargerSectionXmlDuRapport(sousRapportDefn)
                    ' Only the sub-report with ID "EnteteRapport" receives the dossier
                    ' identification fields and the optional subtitle; other sub-reports are
                    ' loaded from their layout alone.
                    If sousRapportDefn.RapportID = "EnteteRapport" Then
                        DefinirChampsIdentificationDossier(sousRapport.Report, libelleTypeSousDossier)
                        If sousTitreRapport IsNot "" Then
                            DefinirSousTitreRapport(sousRapport.Report, sousTitreRapport)
                        End If
                    End If
                Next

                ' Binding the same table to every page lets each page pick different
                ' EcartSalarialN columns from the same rows, which keeps rows aligned when pages
                ' are interleaved.
                rapport.DataSource = donnees
                rapports.Add(rapport)
            Next

            Return rapports
        End Function

        ''' <summary>
        ''' Loads the event-detail layout and its header sub-report from fixed relative paths. It
        ''' sets identification fields from the current sub-file type, binds the first category's
        ''' events, sets the subtitle field and runs the report so its pages can be appended.
        ''' </summary>
        Private Function InitialiserSectionInfoEvenementsPourEcartsSalariaux(listeEvenementCategorie As List(Of EvenementCategorie), libelleTypeSousDossier As String) As SectionReport
            Dim cheminRapport As String = "Layouts/EvolutionEcartsSalariauxEvenements.rpx"
            Dim cheminEntete As String = "Layouts/SrEvolutionEcartSalariauxEntete.rpx"

            Dim rapport As New SectionReport()
            Using lecteur As New XmlTextReader(cheminRapport)
                Trace.WriteLine(String.Format("Chargement du rapport {0}", cheminRapport))
                rapport.LoadLayout(lecteur)
            End Using

            Dim sousRapport As SubReport = CType(rapport.Sections("PageHeaderSection1").Controls("SrEvolutionEcartSalariauxEntete"), SubReport)
            Dim rapportEntete As New SectionReport()
            Using lecteurEntete As New XmlTextReader(cheminEntete)
                Trace.WriteLine(String.Format("Chargement du rapport {0}", cheminEntete))
                rapportEntete.LoadLayout(lecteurEntete)
            End Using
            sousRapport.Report = rapportEntete
            DefinirChampsIdentificationDossier(sousRapport.Report, ObtenirTypeSousDossier(Me.ContexteDynamique.SousDossierCourant.sdoss_type))

            ' Only the first category's event list is shown. With no category, the report runs
            ' without a data source.
            If listeEvenementCategorie IsNot Nothing AndAlso listeEvenementCategorie.Count > 0 Then
                Dim premiereCategorie As EvenementCategorie = listeEvenementCategorie.First()
                rapport.DataSource = premiereCategorie.ListeEcartSalaireEvenement
            End If

            DefinirSousTitreRapport(rapport, libelleTypeSousDossier)
            rapport.Run()
            Return rapport
        End Function

        ''' <summary>
        ''' Returns the slice of dates for a 1-based page. Page 2 with 7 per page covers indexes 7
        ''' to 13 and stops early at the end of the list, so a page beyond the data gets an empty
        ''' list.
        ''' </summary>
        Private Function ExtraireGroupeDeColonnes(indexGroupeColonnes As Integer, listeToutesLesDates As List(Of IntervalleDates), maxColonnesParPage As Integer) As List(Of IntervalleDates)
            Dim groupe As New List(Of IntervalleDates)
            Dim indexDebut As Integer = maxColonnesParPage * (indexGroupeColonnes - 1)
            Dim indexFin As Integer = indexDebut + maxColonnesParPage - 1

            For index As Integer = indexDebut To indexFin
                If index > listeToutesLesDates.Count - 1 Then
                    Return groupe
                End If
                Dim intervalle As IntervalleDates = listeToutesLesDates(index)
                groupe.Add(intervalle)
            Next

            Return groupe
        End Function

        ''' <summary>
        ''' Lays out up to seven date columns with positions starting at 3.5 and a 1.25 step, each
        ''' showing only its start date, then adds the total column on the last page.
        ''' </summary>
        Private Sub AjouterUnGroupeDeColonnes(rapport As SectionReport, entetes As List(Of IntervalleDates), numeroPage As Integer, inclureTotalEcart As Boolean)
            Dim nomPageHeader As String = "PageHeaderSection1"
            Dim nomDetailHeader As String = "DetailSection1"
            Dim positionsX As List(Of Double) = New List(Of Double) From {3.5, 4.75, 6.0, 7.25, 8.5, 9.75, 11.0}

            If entetes.Count > 0 Then
                For index As Integer = 0 To entetes.Count - 1
                    AjouterColonne(index, rapport, positionsX(index), entetes(index).PremiereDateImpression, numeroPage, nomPageHeader, nomDetailHeader)
                Next
            End If

            If inclureTotalEcart Then
                AjouterColonneTotalEcart(entetes.Count, rapport, positionsX(entetes.Count), nomPageHeader, nomDetailHeader)
                rapport.Sections(nomPageHeader).Controls("NoteSuitePageSuivante").Visible = False
            End If
        End Sub

        ''' <summary>
        ''' Passes the title and date label heights specific to the evolution layout (1.91 and
        ''' 2.235).
        ''' </summary>
        Private Sub AjouterColonne(numeroColonne As Integer, rapport As SectionReport, xPosition As Double, dateEntete As String, numeroPage As Integer, Optional nomPageHeader As String = "PageHeaderSection1", Optional nomDetailHeader As String = "DetailSection1")
            AjouterColonneDetailsAvecTitre(numeroColonne, rapport, xPosition, CreerLabelsEntete(xPosition, dateEntete, 1.91F, 2.235F), 0.033F, numeroPage, nomPageHeader, nomDetailHeader)
        End Sub

        ''' <summary>
        ''' The column number is passed on but not used for the total text box, which is always
        ''' named and bound EcartSalarialTotal.
        ''' </summary>
        Private Sub AjouterColonneTotalEcart(numeroColonne As Integer, rapport As SectionReport, xPosition As Double, Optional nomPageHeader As String = "PageHeaderSection1", Optional nomDetailHeader As String = "DetailSection1")
            AjouterColonneTotalEcartDetails(numeroColonne, rapport, xPosition, 1.65F, 0.033F, nomPageHeader, nomDetailHeader)
        End Sub

        ''' <summary>
        ''' Header labels go into the page header section and the data text box into the detail
        ''' section; both sections must exist in the layout under the given names.
        ''' </summary>
        Private Sub AjouterColonneDetailsAvecTitre(numeroColonne As Integer, rapport As SectionReport, xPosition As Double, labelsTitreEntete As List(Of Label), yPositionDonnee As Double, numeroPage As Integer, Optional nomPageHeader As String = "PageHeaderSection1", Optional nomDetailHeader As String = "DetailSection1")
            For Each labelTitre As Label In labelsTitreEntete
                rapport.Sections(nomPageHeader).Controls.Add(labelTitre)
            Next

            Dim boiteTexte As New TextBox()
            boiteTexte.Name = "EcartSalarial" & (numeroColonne + 1).ToString()
            boiteTexte.Text = "EcartSalarial" & (numeroColonne + 1).ToString()
            ' The name is local to the page, while the bound field follows the column's position
            ' across pages: on page 2, column index 0 is named EcartSalarial1 but reads
            ' EcartSalarial8 from the shared table.
            boiteTexte.DataField = "EcartSalarial" & ((numeroPage - 1) * 7 + numeroColonne + 1).ToString()
            boiteTexte.Left = CSng(xPosition)
            boiteTexte.Top = CSng(yPositionDonnee)
            boiteTexte.Height = 0.19F
            boiteTexte.Width = 1.2F
            boiteTexte.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Top
            boiteTexte.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Center
            rapport.Sections(nomDetailHeader).Controls.Add(boiteTexte)
        End Sub

        ''' <summary>
        ''' Returns the two evolution header labels: a regular title at yPositionEntete and the bold
        ''' date at yPositionEnteteDate, bottom-aligned. Both are 1.2 wide at the given left
        ''' position.
        ''' </summary>
        Private Function CreerLabelsEntete(xPosition As Double, dateEntete As String, yPositionEntete As Double, yPositionEnteteDate As Double) As List(Of Label)
            Dim labels As New List(Of Label)

            Dim labelTitre As New Label()
            labelTitre.Text = "Événement" & vbCrLf & " survenu le"
            labelTitre.Font = New Font("Arial", 10, FontStyle.Regular)
            labelTitre.Left = CSng(xPosition)
            labelTitre.Top = CSng(yPositionEntete)
            labelTitre.Height = 0.352F
            labelTitre.Width = 1.2F
            labelTitre.LineSpacing = 1.8F
            labelTitre.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Top
            labelTitre.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Center
            labels.Add(labelTitre)

            Dim labelDate As New Label()
            labelDate.Text = dateEntete
            labelDate.Font = New Font("Arial", 10, FontStyle.Bold)
            labelDate.Left = CSng(xPosition)
            labelDate.Top = CSng(yPositionEnteteDate)
            labelDate.Height = 0.253F
            labelDate.Width = 1.2F
            labelDate.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Bottom
            labelDate.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Center
            labels.Add(labelDate)

            Return labels
        End Function

        ''' <summary>
        ''' Adds the four-line bold title for the total column, bottom-aligned so it ends at the
        ''' same height as the date headers above the data, plus a text box bound to
        ''' EcartSalarialTotal in the detail section.
        ''' </summary>
        Private Sub AjouterColonneTotalEcartDetails(numeroColonne As Integer, rapport As SectionReport, xPosition As Double, yPositionEntete As Double, yPositionBoiteTexte As Double, Optional nomPageHeader As String = "PageHeaderSection1", Optional nomDetailHeader As String = "DetailSection1")
            Dim labelTitre As New Label()
            labelTitre.Text = "Écart salarial" & vbCrLf & "en date de" & vbCrLf & "l'évaluation " & vbCrLf & "du maintien"
            labelTitre.Font = New Font("Arial", 10, FontStyle.Bold)
            labelTitre.Left = CSng(xPosition)
            labelTitre.Top = CSng(yPositionEntete)
            labelTitre.Height = 0.855F
            labelTitre.Width = 1.2F
            labelTitre.LineSpacing = 1.8F
            labelTitre.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Bottom
            labelTitre.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Center
            rapport.Sections(nomPageHeader).Controls.Add(labelTitre)

            Dim boiteTexte As New TextBox()
            boiteTexte.Name = "EcartSalarialTotal"
            boiteTexte.Text = "EcartSalarialTotal"
            boiteTexte.DataField = "EcartSalarialTotal"
            boiteTexte.Left = CSng(xPosition)
            boiteTexte.Top = CSng(yPositionBoiteTexte)
            boiteTexte.Height = 0.19F
            boiteTexte.Width = 1.2F
            boiteTexte.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Top
            boiteTexte.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Center
            rapport.Sections(nomDetailHeader).Controls.Add(boiteTexte)
        End Sub

        ''' <summary>
        ''' Builds one interval per event of the first category. Each interval runs from that
        ''' event's date to the day before the next event's date. The last interval ends 90 days
        ''' after the display date. Events on day 1 and day 40 give day 1 to day 39, then day 40 to
        ''' display date + 90.
        ''' </summary>
        Private Function ObtenirIntervallesDatesPourEntetesColonnes(pListeEvenementCategorie As List(Of EvenementCategorie)) As List(Of IntervalleDates)
            Dim dateFinAffichage As Date
            Dim intervalles As New List(Of IntervalleDates)

            ' A preloaded display table overrides the context's display date; its first row must
            ' exist and hold a date.
            If ProviderDataSource IsNot Nothing AndAlso ProviderDataSource.Tables.Contains("GetV_AffichageSousDossier") Then
                Dim sousDossierAffichage As DataTable = ProviderDataSource.Tables("GetV_AffichageSousDossier")
                Dim dateAffichage As Date = Convert.ToDateTime(sousDossierAffichage.Rows(0)("sdoss_date_affich"))
                dateFinAffichage = dateAffichage.AddDays(90)
            Else
                dateFinAffichage = Me.ContexteDynamique.SousDossierCourant.sdoss_date_affich.AddDays(90)
            End If

            Dim intervalle As IntervalleDates
            ' With no category or no events, the list is empty and the reports show only the total
            ' column.
            If pListeEvenementCategorie.Any() AndAlso pListeEvenementCategorie.First().ListeEcartSalaireEvenement.Any() Then
                For index As Integer = 0 To pListeEvenementCategorie.First().ListeEcartSalaireEvenement.Count - 1
                    Dim dateDebut As Date = pListeEvenementCategorie.First().ListeEcartSalaireEvenement(index).DateEvenement
                    Dim dateFin As Date = If(index + 1 < pListeEvenementCategorie.First().ListeEcartSalaireEvenement.Count,
                                             pListeEvenementCategorie.First().ListeEcartSalaireEvenement(index + 1).DateEvenement.AddDays(-1),
                                             dateFinAffichage)
                    ' IntervalleDates is a structure, so Add stores a copy and reusing the same
                    ' local variable across iterations keeps earlier entries intact.
                    intervalle.premiereDate = dateDebut
                    intervalle.secondeDate = dateFin
                    intervalles.Add(intervalle)
                Next
            End If

            Return intervalles
        End Function

        ''' <summary>
        ''' Chooses the percentage variant of the gap query when the payment mode is "%", and the
        ''' amount variant otherwise.
        ''' </summary>
        Private Function ObtenirDonneesEcartsSalariaux(pIdSousDossier As Integer, pExclureEvenementSansEcart As Boolean, pExclureCategorieSansEcart As Boolean) As ExtrantObtenirEcartSalaireEvenementPourRapport
            Dim service As LORVODOR.Model.IServiceEcartSalaire = New LORVODOR.Model.ServiceEcartSalaire(MainWindowDataContext.DossiersID)
            ' The payment mode is read from the main window's sub-file, whichever sub-file ID is
            ' passed, including for the previous maintenance sub-file.
            Dim modeVersement As String = MainWindowDataContext.SousDossier.sdoss_mode_versement

            If modeVersement = "%" Then
                Return service.ObtenirEcartSalaireEvenementPourRapportPourcentage(New IntrantObtenirEcartSalaireEvenement With {
                    .IdSousDossier = pIdSousDossier,
                    .ExclureEvenementSansEcart = pExclureEvenementSansEcart,
                    .ExclureCategorieSansEcart = pExclureCategorieSansEcart})
            End If

            Return service.ObtenirEcartSalaireEvenementPourRapport(New IntrantObtenirEcartSalaireEvenement With {
                .IdSousDossier = pIdSousDossier,
                .ExclureEvenementSansEcart = pExclureEvenementSansEcart,
                .ExclureCategorieSansEcart = pExclureCategorieSansEcart})
        End Function

        ''' <summary>
        ''' Builds two blocks and concatenates them: the current sub-file's gap pages plus event
        ''' details, then the previous maintenance sub-file's gap pages plus event details. The
        ''' previous block's subtitle is its type label followed by " - Affichage". Page numbering
        ''' runs once across both blocks.
        ''' </summary>
        Private Function ImprimerRapportEvolutionEcartsSalariauxNouvelAffichage(rapportDefn As LORVODOR3.x.xml.Rapport) As SectionReport
            Dim donneesCourantes As ExtrantObtenirEcartSalaireEvenementPourRapport = ObtenirDonneesEcartsSalariaux(Me.ContexteDynamique.IdSousDossier, False, False)
            Dim donneesPrecedentes As ExtrantObtenirEcartSalaireEvenementPourRapport = ObtenirDonneesEcartsSalariaux(Me.ContexteDynamique.SousDossierMaintientPrecedent.Sous_dossierID, False, False)
            Dim libelleTypeSousDossier As String = ObtenirTypeSousDossier(Me.ContexteDynamique.SousDossierCourant.sdoss_type)

            Dim rapportsCourants As List(Of SectionReport) = InitialiserRapportEvolutionEcartsSalariauxAffichage(rapportDefn, libelleTypeSousDossier, libelleTypeSousDossier, donneesCourantes.TableEvenementCategorie, ObtenirIntervallesDatesPourEntetesColonnes(donneesCourantes.ListeEvenementCategorie))
            Dim documentCourant As SectionReport = ImprimerEtAssemblerRapportNombreColonnesVariable(rapportsCourants, 0)
            AjouterDetailsDesEvenements(documentCourant, libelleTypeSousDossier, libelleTypeSousDossier, donneesCourantes.ListeEvenementCategorie)

            ' Both blocks keep the current sub-file's type label in their identification fields;
            ' only the subtitle tells the previous block apart.
            Dim sousTitrePrecedent As String = ObtenirTypeSousDossier(Me.ContexteDynamique.SousDossierMaintientPrecedent.sdoss_type) & " - Affichage"
            Dim rapportsPrecedents As List(Of SectionReport) = InitialiserRapportEvolutionEcartsSalariauxAffichage(rapportDefn, libelleTypeSousDossier, sousTitrePrecedent, donneesPrecedentes.TableEvenementCategorie, ObtenirIntervallesDatesPourEntetesColonnes(donneesPrecedentes.ListeEvenementCategorie))
            Dim documentPrecedent As SectionReport = ImprimerEtAssemblerRapportNombreColonnesVariable(rapportsPrecedents, documentCourant.Document.Pages.Count)
            AjouterDetailsDesEvenements(documentPrecedent, libelleTypeSousDossier, sousTitrePrecedent, donneesPrecedentes.ListeEvenementCategorie)

            Dim documents As New List(Of SectionReport)
            documents.Add(documentCourant)
            documents.Add(documentPrecedent)

            Dim documentCombine As SectionReport = ConcatenerDocuments(documents)
            PaginerDocument(documentCombine)
            Return documentCombine
        End Function

        ''' <summary>
        ''' Appends the run event-detail pages after the given document's gap pages.
        ''' </summary>
        Private Sub AjouterDetailsDesEvenements(documentRapport As SectionReport, libelleTypeSousDossier As String, sousTitreRapport As String, listeEvenementCategorie As List(Of EvenementCategorie))
            documentRapport.Document.Pages.AddRange(InitialiserRapportEvenementsPourEcartsSalariaux(listeEvenementCategorie, libelleTypeSousDossier, sousTitreRapport).Document.Pages)
        End Sub

        ''' <summary>
        ''' Uses the new-display column layout and passes the subtitle for the header sub-report.
        ''' </summary>
        Private Function InitialiserRapportEvolutionEcartsSalariauxAffichage(rapportDefn As LORVODOR3.x.xml.Rapport, libelleTypeSousDossier As String, sousTitreRapport As String, donnees As DataTable, listeDateEntetes As List(Of IntervalleDates)) As List(Of SectionReport)
            Return GenererRapportEvolutionEcartsSalariaux(rapportDefn, donnees, listeDateEntetes, libelleTypeSousDossier, AddressOf AjouterUnGroupeDeColonnesNouvelAffichage, sousTitreRapport)
        End Function

        ''' <summary>
        ''' Same structure as the older event-detail builder, with the new-display layouts. Here the
        ''' header sub-report receives both the identification fields and the subtitle, and a
        ''' missing category binds an empty list instead of leaving the report unbound.
        ''' </summary>
        Private Function InitialiserRapportEvenementsPourEcartsSalariaux(listeEvenementCategorie As List(Of EvenementCategorie), libelleTypeSousDossier As String, sousTitreRapport As String) As SectionReport
            Dim cheminRapport As String = "Layouts/EvolutionEcartsSalariauxNouvelAffichageEvenements.rpx"
            Dim cheminEntete As String = "Layouts/SrEvolutionEcartSalariauxNouvelAffichageEntete.rpx"

            Dim rapport As New SectionReport()
            Using lecteur As New XmlTextReader(cheminRapport)
                Trace.WriteLine(String.Format("Chargement du rapport {0}", cheminRapport))
                rapport.LoadLayout(lecteur)
            End Using

            Dim sousRapport As SubReport = CType(rapport.Sections("PageHeaderSection1").Controls("SrEvolutionEcartSalariauxNouvelAffichageEntete"), SubReport)
            Dim rapportEntete As New SectionReport()
            Using lecteurEntete As New XmlTextReader(cheminEntete)
                Trace.WriteLine(String.Format("Chargement du rapport {0}", cheminEntete))
                rapportEntete.LoadLayout(lecteurEntete)
            End Using
            sousRapport.Report = rapportEntete
            DefinirChampsIdentificationDossier(sousRapport.Report, libelleTypeSousDossier)
            DefinirSousTitreRapport(sousRapport.Report, sousTitreRapport)

            Dim premiereCategorie As EvenementCategorie = listeEvenementCategorie.FirstOrDefault()
            Dim ecarts As List(Of EcartSalaireEvenement) = If(premiereCategorie IsNot Nothing, premiereCategorie.ListeEcartSalaireEvenement, New List(Of EcartSalaireEvenement)())
            rapport.DataSource = ecarts
            rapport.Run()
            Return rapport
        End Function

        ''' <summary>
        ''' Exposes the subtitle to the layout as the field SousTitreAffichage; the layout decides
        ''' where it appears.
        ''' </summary>
        Private Sub DefinirSousTitreRapport(rapport As SectionReport, sousTitre As String)
            Dim champ As GrapeCity.ActiveReports.Data.Field = CreerChampsRapportDynamiquement("SousTitreAffichage", GrapeCity.ActiveReports.Data.FieldTypeEnum.String)
            champ.Value = sousTitre
            rapport.Fields.Add(champ)
        End Sub

        ''' <summary>
        ''' New-display variant. The column number passed on already includes the page offset, so
        ''' page 2's first column is numbered 7 and bound to EcartSalarial8. Date positions follow
        ''' the evolution layout.
        ''' </summary>
        Private Sub AjouterUnGroupeDeColonnesNouvelAffichage(rapport As SectionReport, entetes As List(Of IntervalleDates), numeroPage As Integer, inclureTotalEcart As Boolean)
            Dim nomPageHeader As String = "PageHeaderSection1"
            Dim nomDetailHeader As String = "DetailSection1"
            Dim positionsX As List(Of Double) = New List(Of Double) From {3.5, 4.75, 6.0, 7.25, 8.5, 9.75, 11.0}

            For index As Integer = 0 To entetes.Count - 1
                AjouterColonneNouvelAffichage((numeroPage - 1) * 7 + index, rapport, positionsX(index), entetes(index).PremiereDateImpression, nomPageHeader, nomDetailHeader)
            Next

            If inclureTotalEcart Then
                AjouterColonneTotalEcartNouvelAffichage(entetes.Count, rapport, positionsX(entetes.Count), nomPageHeader, nomDetailHeader)
                rapport.Sections(nomPageHeader).Controls("NoteSuitePageSuivante").Visible = False
            End If
        End Sub

        ''' <summary>
        ''' Title and date labels sit lower (2.816 and 3.141) than in the older evolution layout.
        ''' </summary>
        Private Sub AjouterColonneNouvelAffichage(numeroColonne As Integer, rapport As SectionReport, xPosition As Double, dateEntete As String, Optional nomPageHeader As String = "PageHeaderSection1", Optional nomDetailHeader As String = "DetailSection1")
            AjouterColonneDetails(numeroColonne, rapport, xPosition, dateEntete, 2.816F, 3.141F, 0.033F, nomPageHeader, nomDetailHeader)
        End Sub

        Private Sub AjouterColonneTotalEcartNouvelAffichage(numeroColonne As Integer, rapport As SectionReport, xPosition As Double, Optional nomPageHeader As String = "PageHeaderSection1", Optional nomDetailHeader As String = "DetailSection1")
            AjouterColonneTotalEcartDetails(numeroColonne, rapport, xPosition, 2.556F, 0.033F, nomPageHeader, nomDetailHeader)
        End Sub

        ''' <summary>
        ''' Builds the two header labels inline and a text box whose name and bound field both use
        ''' the page-offset column number.
        ''' </summary>
        Private Sub AjouterColonneDetails(numeroColonne As Integer, rapport As SectionReport, xPosition As Double, dateEntete As String, yPositionEntete As Double, yPositionEnteteDate As Double, yPositionBoiteTexte As Double, Optional nomPageHeader As String = "PageHeaderSection1", Optional nomDetailHeader As String = "DetailSection1")
            Dim labelTitre As New Label()
            labelTitre.Text = "Événement" & vbCrLf & " survenu le"
            labelTitre.Font = New Font("Arial", 10, FontStyle.Regular)
            labelTitre.Left = CSng(xPosition)
            labelTitre.Top = CSng(yPositionEntete)
            labelTitre.Height = 0.352F
            labelTitre.Width = 1.2F
            labelTitre.LineSpacing = 1.8F
            labelTitre.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Top
            labelTitre.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Center
            rapport.Sections(nomPageHeader).Controls.Add(labelTitre)

            Dim labelDate As New Label()
            labelDate.Text = dateEntete
            labelDate.Font = New Font("Arial", 10, FontStyle.Bold)
            labelDate.Left = CSng(xPosition)
            labelDate.Top = CSng(yPositionEnteteDate)
            labelDate.Height = 0.253F
            labelDate.Width = 1.2F
            labelDate.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Bottom
            labelDate.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Center
            rapport.Sections(nomPageHeader).Controls.Add(labelDate)

            Dim boiteTexte As New TextBox()
            boiteTexte.Name = "EcartSalarial" & (numeroColonne + 1).ToString()
            boiteTexte.Text = "EcartSalarial" & (numeroColonne + 1).ToString()
            ' Name, Text and DataField all use the column number across pages, which the caller
            ' offsets by page: page 1 uses EcartSalarial1 to EcartSalarial7, page 2 starts at
            ' EcartSalarial8.
            boiteTexte.DataField = "EcartSalarial" & (numeroColonne + 1).ToString()
            boiteTexte.Left = CSng(xPosition)
            boiteTexte.Top = CSng(yPositionBoiteTexte)
            boiteTexte.Height = 0.19F
            boiteTexte.Width = 1.2F
            ' The format shows two decimals with thousands separators and a per-hour dollar
            ' suffix.
            boiteTexte.OutputFormat = "#,##0.00  $/h"
            boiteTexte.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Top
            boiteTexte.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Center
            rapport.Sections(nomDetailHeader).Controls.Add(boiteTexte)
        End Sub

        ''' <summary>
        ''' The spreading report is loaded from its definition's layout only; its data, dynamic
        ''' column headers and identification fields are set here instead of through the generic
        ''' path.
        ''' </summary>
        Private Function InitialiserRapportEcartDuEtalement(rapportDefn As LORVODOR3.x.xml.Rapport) As SectionReport
            Dim rapport As SectionReport = ChargerSectionXmlDuRapport(rapportDefn)
            ChargerDonneesEtalement(rapport)
            DefinirChampsIdentificationDossier(rapport, ObtenirTypeSousDossier(Me.ContexteDynamique.SousDossierCourant.sdoss_type))
            Return rapport
        End Function

        ''' <summary>
        ''' Queries spreading data for the current sub-file and the current maintenance sub-file.
        ''' </summary>
        Private Sub ChargerDonneesEtalement(rapport As SectionReport)
            Dim service As LORVODOR.Model.IServiceEcartEtalement = New LORVODOR.Model.ServiceEcartEtalement(MainWindowDataContext.DossiersID)
            Dim resultat As ExtrantObtenirEcartEtalementEvenement = service.ObtenirEcartEtalementEvenement(New IntrantObtenirEcartEtalementEvenement With {
                .IdSousDossierEvenement = Me.ContexteDynamique.SousDossierCourant.Sous_dossierID,
                .IdSousDossierMaintient = Me.ContexteDynamique.SousDossierMaintienCourant.SousDossierMaintienID})

            If resultat.EstDatePremierVersementPresent Then
                rapport.DataSource = resultat.ListeEcartEtalement
                ' Header dates and column visibility come from the first item's first-payment and
                ' event dates. When the service reports that a first-payment date exists, the list
                ' must therefore hold an item with a non-null DatePremierVersement.
                DefinirEntetesColonnesVersementsEtalement(rapport, resultat.ZoneDateVersement, resultat.ListeEcartEtalement(0).DatePremierVersement.Value, resultat.ListeEcartEtalement(0).DateEvenement)
            Else
                ' Without a first-payment date, the report gets an empty list and generic headers
                ' "date 1" to "date 5"; no visibility fields are added.
                rapport.DataSource = New List(Of EcartEtalement)()
                DefinirEntetesColonnesVersementsEtalement(rapport)
            End If
        End Sub

        ''' <summary>
        ''' Placeholder headers for exactly five payment columns, each reading "Versement dû le"
        ''' over "date N".
        ''' </summary>
        Private Sub DefinirEntetesColonnesVersementsEtalement(rapport As SectionReport)
            Dim champ As GrapeCity.ActiveReports.Data.Field
            For index As Integer = 0 To 4
                champ = CreerChampsRapportDynamiquement("EnteteDate" & (index + 1).ToString(), GrapeCity.ActiveReports.Data.FieldTypeEnum.String)
                champ.Value = String.Format("Versement dû le {0}{1}", Environment.NewLine, "date " & (index + 1).ToString())
                rapport.Fields.Add(champ)
            Next
        End Sub

        ''' <summary>
        ''' One EnteteDateN header per display date from the zone. Each EstVisibleColonneN field is
        ''' True when payment N falls strictly after the event date. Payments two to five are read
        ''' through .Value, so they must not be null.
        ''' </summary>
        Private Sub DefinirEntetesColonnesVersementsEtalement(rapport As SectionReport, zone As ZoneDateVersement, datePremierVersement As Date, dateEvenement As Date)
            Dim champ As GrapeCity.ActiveReports.Data.Field
            For index As Integer = 0 To zone.DatesPourAffichage.Count - 1
                champ = CreerChampsRapportDynamiquement("EnteteDate" & (index + 1).ToString(), GrapeCity.ActiveReports.Data.FieldTypeEnum.String)
                champ.Value = String.Format("Versement dû le {0}{1}", Environment.NewLine, zone.DatesPourAffichage(index))
                rapport.Fields.Add(champ)
            Next

            rapport.Fields.Add(CreerChampsRapportDynamiquement("EstVisibleColonne1", zone.DateVersement1 > dateEvenement, GrapeCity.ActiveReports.Data.FieldTypeEnum.Boolean))
            rapport.Fields.Add(CreerChampsRapportDynamiquement("EstVisibleColonne2", zone.DateVersement2.Value > dateEvenement, GrapeCity.ActiveReports.Data.FieldTypeEnum.Boolean))
            rapport.Fields.Add(CreerChampsRapportDynamiquement("EstVisibleColonne3", zone.DateVersement3.Value > dateEvenement, GrapeCity.ActiveReports.Data.FieldTypeEnum.Boolean))
            rapport.Fields.Add(CreerChampsRapportDynamiquement("EstVisibleColonne4", zone.DateVersement4.Value > dateEvenement, GrapeCity.ActiveReports.Data.FieldTypeEnum.Boolean))
            rapport.Fields.Add(CreerChampsRapportDynamiquement("EstVisibleColonne5", zone.DateVersement5.Value > dateEvenement, GrapeCity.ActiveReports.Data.FieldTypeEnum.Boolean))
        End Sub

        ''' <summary>
        ''' IDs starting with OutilDeCalculSommeForfaitaireDetaille show one compensation
        ''' calculation, chosen by the definition's ID, with its parts in sub-reports. Other IDs
        ''' with this prefix show the summary of all calculated compensations, with payment-date
        ''' headers.
        ''' </summary>
        Private Function InitialiserRapportSommeForfaitaire(rapportDefn As LORVODOR3.x.xml.Rapport) As SectionReport
            Dim rapport As SectionReport = ChargerSectionXmlDuRapport(rapportDefn)
            Dim libelleTypeSousDossier As String = ObtenirTypeSousDossier(Me.ContexteDynamique.SousDossierCourant.sdoss_type)

            If rapportDefn.RapportID.StartsWith("OutilDeCalculSommeForfaitaireDetaille") Then
                Dim calcul As CalculIndemnite = ObtenirUnCalculIndemnite(rapportDefn.ID)
                ' The single calculation is wrapped in a one-item list so the report iterates over
                ' exactly one record; if none is found, that record is Nothing.
                rapport.DataSource = New List(Of CalculIndemnite)({calcul})
                DefinirChampsIdentificationDossier(rapport, libelleTypeSousDossier)

                For Each sousRapportDefn As LORVODOR3.x.xml.Rapport In rapportDefn.SousRapport
                    Dim sousRapport As SubReport = CType(rapport.Sections(sousRapportDefn.Section).Controls(sousRapportDefn.TargetControl), SubReport)
                    sousRapport.Report = InitialiserSousRapportSommeForfaitaireDetaillee(sousRapportDefn, calcul)
                Next
            Else
                ' The summary is empty when the sub-file has no first-payment date; the header
                ' fields are then also absent.
                rapport.DataSource = ObtenirCalculsIndemnitesPourRapportSommaire()
                DefinirEntetesColonnesDatesVersements(rapport)
                DefinirChampsIdentificationDossier(rapport, libelleTypeSousDossier)
            End If

            Return rapport
        End Function

        ''' <summary>
        ''' Adds one EnteteDateN field per display date, numbered from 1; without a first-payment
        ''' date no field is added.
        ''' </summary>
        Private Sub DefinirEntetesColonnesDatesVersements(rapport As SectionReport)
            Dim datesVersements As List(Of String) = ObtenirLesDatesDeVersements()
            Dim champ As GrapeCity.ActiveReports.Data.Field
            For index As Integer = 0 To datesVersements.Count - 1
                champ = CreerChampsRapportDynamiquement("EnteteDate" & (index + 1).ToString(), GrapeCity.ActiveReports.Data.FieldTypeEnum.String)
                champ.Value = datesVersements(index)
                rapport.Fields.Add(champ)
            Next
        End Sub

        ''' <summary>
        ''' Adds the fields shared by the identification headers: full company name, sub-file type
        ''' label, deadline date (empty when null) and effective date ("En édition" when null), both
        ''' as yyyy-MM-dd.
        ''' </summary>
        Private Sub DefinirChampsIdentificationDossier(rapport As SectionReport, libelleTypeSousDossier As String)
            DefinirNomEntreprisePourAffichage(rapport)

            Dim dateDelaiNulle As Boolean = Me.ContexteDynamique.SousDossierCourant.Issdoss_date_delai_realNull()
            Dim dateEffectiveNulle As Boolean = Me.ContexteDynamique.SousDossierCourant.Issdoss_date_effectiveNull()
            Dim dateDelaiRealisation As String = If(dateDelaiNulle, String.Empty, Me.ContexteDynamique.SousDossierCourant.sdoss_date_delai_real.Date.ToString("yyyy-MM-dd"))
            Dim dateEffective As String = If(dateEffectiveNulle, "En édition", Me.ContexteDynamique.SousDossierCourant.sdoss_date_effective.Date.ToString("yyyy-MM-dd"))

            Dim champType As GrapeCity.ActiveReports.Data.Field = CreerChampsRapportDynamiquement("TypeSousDossier", GrapeCity.ActiveReports.Data.FieldTypeEnum.String)
            champType.Value = libelleTypeSousDossier
            rapport.Fields.Add(champType)

            Dim champDelai As GrapeCity.ActiveReports.Data.Field = CreerChampsRapportDynamiquement("DateDelaiRealisation", GrapeCity.ActiveReports.Data.FieldTypeEnum.String)
            champDelai.Value = dateDelaiRealisation
            rapport.Fields.Add(champDelai)

            Dim champDateEffective As GrapeCity.ActiveReports.Data.Field = CreerChampsRapportDynamiquement("DateEffectiveAffichage", GrapeCity.ActiveReports.Data.FieldTypeEnum.String)
            champDateEffective.Value = dateEffective
            rapport.Fields.Add(champDateEffective)
        End Sub

        ''' <summary>
        ''' Joins the company name and the group name with a comma when a group exists: "Nom" and
        ''' "Groupe" give "Nom, Groupe". A null or empty group gives just the company name.
        ''' </summary>
        Private Sub DefinirNomEntreprisePourAffichage(rapport As SectionReport)
            Dim nomEntreprise As String = MainWindowDataContext.Dossier.doss_nom_entreprise
            Dim nomGroupe As String
            If MainWindowDataContext.Dossier.Isdoss_nom_groupeNull() Then
                nomGroupe = String.Empty
            Else
                nomGroupe = MainWindowDataContext.Dossier.doss_nom_groupe
            End If

            Dim nomComplet As String = CStr(IIf(String.IsNullOrEmpty(nomGroupe), nomEntreprise, nomEntreprise & ", " & nomGroupe))
            Dim champ As GrapeCity.ActiveReports.Data.Field = CreerChampsRapportDynamiquement("NomEntrepriseComplet", GrapeCity.ActiveReports.Data.FieldTypeEnum.String)
            champ.Value = nomComplet
            rapport.Fields.Add(champ)
        End Sub

        ''' <summary>
        ''' Fills one part of the detailed compensation report from the same calculation, by
        ''' sub-report ID; an unknown ID returns the layout without data.
        ''' </summary>
        Private Function InitialiserSousRapportSommeForfaitaireDetaillee(rapportDefn As LORVODOR3.x.xml.Rapport, calcul As CalculIndemnite) As SectionReport
            Dim rapport As SectionReport = ChargerSectionXmlDuRapport(rapportDefn)

            Select Case rapportDefn.RapportID
                Case "Evenements"
                    Dim evenements As New List(Of EvenementIndemnite)(calcul.ResultatCalculeIndemnite.ListeEvenements)
                    ' In "%" mode each event's gap is scaled by 100 before display, so 0.035 shows
                    ' as 3.5, matching the "Ajustement (%)" header set just after.
                    Select Case Me.ContexteDynamique.SousDossierCourant.sdoss_mode_versement
                        Case "%"
                            For Each evenement As EvenementIndemnite In evenements
                                evenement.EcartCalcul = evenement.EcartCalcul * 100
                            Next
                    End Select
                    rapport.DataSource = evenements
                    DefinirAffichageEvenementsSelonModeVersement(rapport)
                Case "PreferencesCalcul"
                    rapport.DataSource = New List(Of PreferencesCalcul)({calcul.ResultatCalculeIndemnite.PreferencesCalcul})
                    DefinirAffichagePreferencesSelonModeVersement(rapport)
                Case "Modalites"
                    rapport.DataSource = calcul.ResultatCalculeIndemnite.DonneesVersement
                Case "DetailVersements"
                    rapport.DataSource = calcul.ResultatCalculeIndemnite.DonneesIndemnite
                    DefinirAffichageVersementsSelonModeVersement(rapport)
                Case "Justifications"
                    rapport.DataSource = New List(Of ResultatCalculerIndemnite)({calcul.ResultatCalculeIndemnite})
            End Select

            Return rapport
        End Function

        ''' <summary>
        ''' Sets the IsModeVersementEnDollars field for the layout: True for "$", False for "%". Any
        ''' other mode adds the field with no value.
        ''' </summary>
        Private Sub DefinirAffichagePreferencesSelonModeVersement(rapport As SectionReport)
            Dim champ As GrapeCity.ActiveReports.Data.Field = CreerChampsRapportDynamiquement("IsModeVersementEnDollars", GrapeCity.ActiveReports.Data.FieldTypeEnum.Boolean)
            Select Case Me.ContexteDynamique.SousDossierCourant.sdoss_mode_versement
                Case "$"
                    champ.Value = True
                Case "%"
                    champ.Value = False
            End Select
            rapport.Fields.Add(champ)
        End Sub

        ''' <summary>
        ''' Sets the adjustment column header by payment mode. Modes other than "$" and "%" leave
        ''' the header without a value.
        ''' </summary>
        Private Sub DefinirAffichageEvenementsSelonModeVersement(rapport As SectionReport)
            Dim champ As GrapeCity.ActiveReports.Data.Field = CreerChampsRapportDynamiquement("EnteteColonneAjustement", GrapeCity.ActiveReports.Data.FieldTypeEnum.String)
            Select Case Me.ContexteDynamique.SousDossierCourant.sdoss_mode_versement
                Case "$"
                    champ.Value = "Ajustement ($)"
                Case "%"
                    champ.Value = "Ajustement (%)"
            End Select
            rapport.Fields.Add(champ)
        End Sub

        ''' <summary>
        ''' Sets both headers by payment mode: dollar mode multiplies by hours worked, percentage
        ''' mode by salary paid.
        ''' </summary>
        Private Sub DefinirAffichageVersementsSelonModeVersement(rapport As SectionReport)
            Dim champAjustement As GrapeCity.ActiveReports.Data.Field = CreerChampsRapportDynamiquement("EnteteColonneAjustement", GrapeCity.ActiveReports.Data.FieldTypeEnum.String)
            Dim champMultiplicateur As GrapeCity.ActiveReports.Data.Field = CreerChampsRapportDynamiquement("EnteteColonneMultiplicateur", GrapeCity.ActiveReports.Data.FieldTypeEnum.String)
            Select Case Me.ContexteDynamique.SousDossierCourant.sdoss_mode_versement
                Case "$"
                    champAjustement.Value = "Ajustement ($)"
                    champMultiplicateur.Value = "Heures travaillées"
                Case "%"
                    champAjustement.Value = "Ajustement (%)"
                    champMultiplicateur.Value = "    Salaire versé"
            End Select
            rapport.Fields.Add(champAjustement)
            rapport.Fields.Add(champMultiplicateur)
        End Sub

        ''' <summary>
        ''' Both overloads create a Field with the given name and FieldType String; the second also
        ''' assigns its value.
        ''' </summary>
        Private Function CreerChampsRapportDynamiquement(nomChamps As String, type As GrapeCity.ActiveReports.Data.FieldTypeEnum) As GrapeCity.ActiveReports.Data.Field
            Dim champ As New GrapeCity.ActiveReports.Data.Field()
            champ.FieldType = GrapeCity.ActiveReports.Data.FieldTypeEnum.String
            champ.Name = nomChamps
            Return champ
        End Function

        Private Function CreerChampsRapportDynamiquement(nomChamps As String, valeurChamps As Object, type As GrapeCity.ActiveReports.Data.FieldTypeEnum) As GrapeCity.ActiveReports.Data.Field
            Dim champ As New GrapeCity.ActiveReports.Data.Field()
            champ.FieldType = GrapeCity.ActiveReports.Data.FieldTypeEnum.String
            champ.Name = nomChamps
            champ.Value = valeurChamps
            Return champ
        End Function

        ''' <summary>
        ''' Loads a layout from the definition's Uri, with no data and no sub-reports; the callers
        ''' attach those themselves.
        ''' </summary>
        Private Function ChargerSectionXmlDuRapport(rapportDefn As LORVODOR3.x.xml.Rapport) As SectionReport
            Dim rapport As New SectionReport()
            Using lecteur As New XmlTextReader(rapportDefn.Uri.ToString())
                Trace.WriteLine(String.Format("Chargement du rapport {0}", rapportDefn.Uri.ToString()))
                rapport.LoadLayout(lecteur)
            End Using
            Return rapport
        End Function

        ''' <summary>
        ''' Returns calculations ordered by NumeroIndemnite, minus those still flagged as to be
        ''' calculated. It returns an empty list when the sub-file has no first-payment date.
        ''' </summary>
        Private Function ObtenirCalculsIndemnitesPourRapportSommaire() As List(Of CalculIndemnite)
            If Not Me.ContexteDynamique.SousDossierCourant.Issdoss_date_premier_versementNull() Then
                Dim service As LORVODOR.Model.IServiceCalculIndemnite = New LORVODOR.Model.ServiceCalculIndemnite(MainWindowDataContext.DossiersID)
                Dim idSousDossier As Integer = Me.ContexteDynamique.SousDossierCourant.Sous_dossierID
                Dim calculs As New List(Of CalculIndemnite)(service.ObtenirCalculIndemnite(New IntrantObtenirCalculIndemnite With {.IdSousDossier = idSousDossier}).ListeCalculIndemnite.OrderBy(Function(calcul) calcul.NumeroIndemnite))
                Return calculs.Where(Function(c) Not c.EstACalculer).ToList()
            End If
            Return New List(Of CalculIndemnite)()
        End Function

        ''' <summary>
        ''' Filters the service call by both the sub-file and the compensation ID; returns Nothing
        ''' when nothing matches.
        ''' </summary>
        Private Function ObtenirUnCalculIndemnite(idIndemnite As Integer) As CalculIndemnite
            Dim service As LORVODOR.Model.IServiceCalculIndemnite = New LORVODOR.Model.ServiceCalculIndemnite(MainWindowDataContext.DossiersID)
            Dim idSousDossier As Integer = Me.ContexteDynamique.SousDossierCourant.Sous_dossierID
            Return service.ObtenirCalculIndemnite(New IntrantObtenirCalculIndemnite With {.IdSousDossier = idSousDossier, .IdIndemnite = idIndemnite}).ListeCalculIndemnite.FirstOrDefault()
        End Function

        ''' <summary>
        ''' The display dates come from a ZoneDateVersement built from the sub-file's first-payment
        ''' date; the list is empty when that date is null.
        ''' </summary>
        Private Function ObtenirLesDatesDeVersements() As List(Of String)
            If Not Me.ContexteDynamique.SousDossierCourant.Issdoss_date_premier_versementNull() Then
                Dim datePremierVersement As Date = Me.ContexteDynamique.SousDossierCourant.sdoss_date_premier_versement
                Return New ZoneDateVersement(datePremierVersement).DatesPourAffichage
            End If
            Return New List(Of String)()
        End Function

        ''' <summary>
        ''' The adjustments report is bound to the payment-calculation view for the current sub-file
        ''' and receives the identification fields.
        ''' </summary>
        Private Function InitialiserRapportAjustements(rapportDefn As LORVODOR3.x.xml.Rapport) As SectionReport
            Dim rapport As SectionReport = ChargerSectionXmlDuRapport(rapportDefn)
            ChargerDonneesAjustements(rapport)
            DefinirChampsIdentificationDossier(rapport, ObtenirTypeSousDossier(Me.ContexteDynamique.SousDossierCourant.sdoss_type))
            Return rapport
        End Function

        Private Sub ChargerDonneesAjustements(rapport As SectionReport)
            Dim service As New LORVODOR.Model.V_categ_CalculDesVersements(MainWindowDataContext.DossiersID)
            rapport.DataSource = service.GetData(New V_categ_CalculDesVersementsCritere With {.Sous_dossierID = Me.ContexteDynamique.SousDossierCourant.Sous_dossierID})
        End Sub

        Private Function InitialiserRapportListeEvenements(rapportDefn As LORVODOR3.x.xml.Rapport) As SectionReport
            Dim rapport As SectionReport = ChargerSectionXmlDuRapport(rapportDefn)
            ChargerDonneesEvenements(rapport)
            Return rapport
        End Function

        ''' <summary>
        ''' Only events and categories with a gap are requested. The EvenementsPresents field is
        ''' "True" with the first category's events bound. It is "False" with no data source when
        ''' nothing is returned.
        ''' </summary>
        Private Sub ChargerDonneesEvenements(rapport As SectionReport)
            Dim champ As GrapeCity.ActiveReports.Data.Field
            Dim service As New LORVODOR.Model.ServiceEcartSalaire(MainWindowDataContext.DossiersID)
            Dim resultat As ExtrantObtenirEcartSalaireEvenement = service.ObtenirEcartSalaireEvenement(New IntrantObtenirEcartSalaireEvenement With {
                .IdSousDossier = Me.ContexteDynamique.SousDossierCourant.Sous_dossierID,
                .ExclureEvenementSansEcart = True,
                .ExclureCategorieSansEcart = True})

            If Not IsNothing(resultat.ListeEvenementCategorie) AndAlso resultat.ListeEvenementCategorie.Count > 0 Then
                champ = CreerChampsRapportDynamiquement("EvenementsPresents", "True", GrapeCity.ActiveReports.Data.FieldTypeEnum.String)
                rapport.DataSource = resultat.ListeEvenementCategorie.First().ListeEcartSalaireEvenement
            Else
                champ = CreerChampsRapportDynamiquement("EvenementsPresents", "False", GrapeCity.ActiveReports.Data.FieldTypeEnum.Boolean)
            End If
            rapport.Fields.Add(champ)
        End Sub

        Private Function InitialiserRapportResultatEvaluationMaintient(rapportDefn As LORVODOR3.x.xml.Rapport) As SectionReport
            Dim rapport As SectionReport = ChargerSectionXmlDuRapport(rapportDefn)
            ChargerDonneesResultatEvaluationMaintient(rapport)
            Return rapport
        End Function

        ''' <summary>
        ''' Exposes whether wage gaps exist as the EvenementsPresents field, "True" or "False",
        ''' without binding any data; the layout reacts to the field.
        ''' </summary>
        Private Sub ChargerDonneesResultatEvaluationMaintient(rapport As SectionReport)
            Dim champ As GrapeCity.ActiveReports.Data.Field
            Dim ecartsPresents As Boolean = ValiderEcartsSalariauxPresents()
            If ecartsPresents Then
                champ = CreerChampsRapportDynamiquement("EvenementsPresents", "True", GrapeCity.ActiveReports.Data.FieldTypeEnum.String)
            Else
                champ = CreerChampsRapportDynamiquement("EvenementsPresents", "False", GrapeCity.ActiveReports.Data.FieldTypeEnum.Boolean)
            End If
            rapport.Fields.Add(champ)
        End Sub

        ''' <summary>
        ''' One column header interval: the start and end dates of a gap period. The printed forms
        ''' use yyyy-MM-dd with the invariant culture, so headers do not depend on the machine's
        ''' regional settings.
        ''' </summary>
        Private Structure IntervalleDates
            Public premiereDate As Date
            Public secondeDate As Date

            Public ReadOnly Property PremiereDateImpression() As String
                Get
                    Return premiereDate.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
                End Get
            End Property

            Public ReadOnly Property SecondeDateImpression() As String
                Get
                    Return secondeDate.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
                End Get
            End Property
        End Structure

    End Class
End Namespace
