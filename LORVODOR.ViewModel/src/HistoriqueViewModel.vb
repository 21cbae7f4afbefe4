' Drives the history screen: the user picks a past sub-file from SousDossiers, and the setter of
' SousDossierSelectionne loads that sub-file's context and rebuilds the report list. Reports come
' from two sources: report nodes in the XML configuration, chosen by scenario and application
' state, and PDFs archived for that sub-file in Historique_Affichage. For sub-files in state CD or
' CA, a second list of detailed lump-sum reports is built beside the first, one per completed
' indemnity calculation. Each report's selection change is relayed as a RapportSelectionnes
' change, which merges and sorts the selected items of both lists.
Imports LORVODOR.Model
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires
Imports LORVODOR.ViewModel.DataContext
Imports System.Xml.Serialization
Imports System.Xml.XPath
Imports System.Text
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Linq

Partial Public Class HistoriqueViewModel
    Inherits Base.ViewModelBase

#Region "Constructeurs"

    ''' <summary>
    ''' When an ID is given, only the context is loaded here. SousDossierSelectionne stays Nothing,
    ''' so Rapports stays Nothing until a sub-file is picked.
    ''' </summary>
    Sub New(mainContext As MainWindowDataContext, pIdSousDossier As Integer?)
        MyBase.New(mainContext)

        If pIdSousDossier.HasValue Then
            ChargerContexte(pIdSousDossier.Value)
        End If

        AfficherRapportsOutilCalculSommeForfaitaire = False
    End Sub

#End Region

#Region "Proprietes"
    ''' <summary>
    ''' Holds the sub-file row that CategoriesMasculine and ObtenirRapportsCourants read.
    ''' ChargerContexte must have run before either is used.
    ''' </summary>
    Private Property ContexteHistorique As ContexteHistorique = Nothing

    Private _categoriesMasculine As V_categ_reslt_renmr_globlDataSet.V_categ_reslt_renmr_globlDataTable
    Private _rapports As HistoriqueViewModel.RapportHistorique()
    ''' <summary>
    ''' Starts as an empty array rather than Nothing, so the selection properties can enumerate it
    ''' before any lump-sum report is loaded.
    ''' </summary>
    Private _rapportsDetaillesOutilCalculSommeForfaitaire As HistoriqueViewModel.RapportHistorique() = New HistoriqueViewModel.RapportHistorique() {}
    Private _afficherRapportsOutilCalculSommeForfaitaire As Boolean
    Private _historiques As Historique_AffichageDataSet.Historique_AffichageDataTable
    Private _sousDossiers As V_historiqueDataSet.V_historiqueDataTable
    Private _sousDossierSelectionne As V_historiqueDataSet.V_historiqueRow

    ''' <summary>
    ''' Origine d'un rapport de la liste : Autre vient de la configuration et sera produit,
    ''' DeHistorique est un PDF archivé (Historique_Affichage). La page nomme ce dernier Standard
    ''' quand elle vérifie que le fichier existe encore.
    ''' </summary>
    Public Enum TypeRapport
        Autre
        DeHistorique
        Standard = DeHistorique
    End Enum

    ''' <summary>
    ''' The report list is shown once a sub-file is selected.
    ''' </summary>
    Public ReadOnly Property PanelListeRapportVisibility As System.Windows.Visibility
        Get
            Return If(EstSousDossierSelectionne, System.Windows.Visibility.Visible, System.Windows.Visibility.Collapsed)
        End Get
    End Property

    ''' <summary>
    ''' The lump-sum reports are shown only for the sub-files that have them.
    ''' </summary>
    Public ReadOnly Property PanelListeRapportSommeForfaitaireVisibility As System.Windows.Visibility
        Get
            Return If(AfficherRapportsOutilCalculSommeForfaitaire, System.Windows.Visibility.Visible, System.Windows.Visibility.Collapsed)
        End Get
    End Property

    ''' <summary>
    ''' Loaded lazily for the current sub-file and dossier, filtered to the predominant decision
    ''' category "M". The setter of SousDossierSelectionne clears the cache so the next read reloads
    ''' it.
    ''' </summary>
    Public ReadOnly Property CategoriesMasculine As V_categ_reslt_renmr_globlDataSet.V_categ_reslt_renmr_globlDataTable
        Get
            If _categoriesMasculine Is Nothing Then
                Dim service As New V_categ_reslt_renmr_globl(ContexteHistorique.SousDossier.DossierID)
                _categoriesMasculine = service.GetData(New V_categ_reslt_renmr_globlCritere With {.Sous_dossierID = ContexteHistorique.SousDossier.Sous_dossierID, .Categ_decis_predomin = "M"})
            End If
            Return _categoriesMasculine
        End Get
    End Property

    Public ReadOnly Property Rapports As HistoriqueViewModel.RapportHistorique()
        Get
            Return _rapports
        End Get
    End Property

    Public ReadOnly Property RapportsDetaillesOutilCalculSommeForfaitaire As HistoriqueViewModel.RapportHistorique()
        Get
            Return _rapportsDetaillesOutilCalculSommeForfaitaire
        End Get
    End Property

    Public Property AfficherRapportsOutilCalculSommeForfaitaire As Boolean
        Get
            Return _afficherRapportsOutilCalculSommeForfaitaire
        End Get
        Set(value As Boolean)
            If value <> _afficherRapportsOutilCalculSommeForfaitaire Then
                _afficherRapportsOutilCalculSommeForfaitaire = value
                OnPropertyChanged(New PropertyChangedEventArgs("AfficherRapportsOutilCalculSommeForfaitaire"))
                OnPropertyChanged(New PropertyChangedEventArgs("PanelListeRapportSommeForfaitaireVisibility"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Counts the selected detailed reports and compares that count with the total. An empty list
    ''' gives 0 = 0 and so returns True.
    ''' </summary>
    Public ReadOnly Property EstTouslesRapportsSommeForfaitaireSelectionnes As Boolean
        Get
            Dim rapports = (From r In RapportsDetaillesOutilCalculSommeForfaitaire
                            Where r.EstSelectionne
                            Select r).ToArray()

            Return rapports.Count = RapportsDetaillesOutilCalculSommeForfaitaire.Count

        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing rather than an empty array when nothing is selected or the main list is
    ''' empty. When the lump-sum panel is shown, the selected detailed reports are merged in with
    ''' Union. Example: 3 main reports with 1 selected and 2 detailed reports with both selected
    ''' give 3 items, sorted by the ordering Rapport provides.
    ''' </summary>
    Public ReadOnly Property RapportSelectionnes As LORVODOR.Data.Entites.LORVODOR3.x.xml.Rapport()
        Get
            If Not AfficherRapportsOutilCalculSommeForfaitaire Then
                If Rapports IsNot Nothing AndAlso Rapports.Count > 0 Then
                    Dim selection = (From r In Rapports
                                     Where r.EstSelectionne
                                     Select CType(r, Data.Entites.LORVODOR3.x.xml.Rapport)).ToArray()

                    Array.Sort(selection)
                    Return If(selection.Count <= 0, Nothing, selection)
                Else
                    Return Nothing
                End If
            Else
                If Rapports IsNot Nothing AndAlso Rapports.Count > 0 Then
                    Dim selection = (From r In Rapports
                                     Where r.EstSelectionne
                                     Select CType(r, Data.Entites.LORVODOR3.x.xml.Rapport)).Union(
                        (From r In RapportsDetaillesOutilCalculSommeForfaitaire
                         Where r.EstSelectionne
                         Select CType(r, Data.Entites.LORVODOR3.x.xml.Rapport))).ToArray()

                    Array.Sort(selection)
                    Return If(selection.Count <= 0, Nothing, selection)
                Else
                    Return Nothing
                End If
            End If
        End Get
    End Property

    Public ReadOnly Property EstSousDossierSelectionne As Boolean
        Get
            Return SousDossierSelectionne IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' Loaded once for the whole dossier across all its sub-files and never reset.
    ''' historiqueSousDossier narrows it to the selected sub-file.
    ''' </summary>
    Public ReadOnly Property Historiques As LORVODOR.Data.Entites.Historique_AffichageDataSet.Historique_AffichageDataTable
        Get
            If _historiques Is Nothing Then
                Dim service As New Historique_Affichage(MainContext.DossiersID)
                _historiques = service.GetData(New Historique_AffichageCritere())
            End If
            Return _historiques
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing when no sub-file is selected, which tells ObtenirRapportsCourants to add no
    ''' archived PDFs.
    ''' </summary>
    Private ReadOnly Property historiqueSousDossier As LORVODOR.Data.Entites.Historique_AffichageDataSet.Historique_AffichageRow()
        Get
            If SousDossierSelectionne IsNot Nothing Then
                Return (From h In Historiques
                        Where h.sous_dossier_ID = SousDossierSelectionne.Sous_dossierID
                        Select h).ToArray()
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Compares the merged selection count with the size of every list shown. Example: with the
    ''' lump-sum panel on, 4 main and 2 detailed reports need 6 selected items to return True.
    ''' </summary>
    Public ReadOnly Property EstTouslesRapportsSelectionnees As Boolean
        Get
            If Not AfficherRapportsOutilCalculSommeForfaitaire Then
                If RapportSelectionnes Is Nothing OrElse RapportSelectionnes.Count <> Rapports.Count Then
                    Return False
                End If

                Return True
            Else
                If RapportSelectionnes Is Nothing OrElse RapportSelectionnes.Count <> Rapports.Count + RapportsDetaillesOutilCalculSommeForfaitaire.Count Then
                    Return False
                End If

                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Sorting and filtering act only on DefaultView, so the table keeps every row. The view lists
    ''' the most recent ordre2 first and hides rows missing an effective date or ordre2.
    ''' </summary>
    Public ReadOnly Property SousDossiers As LORVODOR.Data.Entites.V_historiqueDataSet.V_historiqueDataTable
        Get
            If _sousDossiers Is Nothing Then
                Dim service As New V_historique(MainContext.DossiersID)
                _sousDossiers = service.GetData(New V_historiqueCritere())
                _sousDossiers.DefaultView.Sort = "ordre2 desc"
                _sousDossiers.DefaultView.RowFilter = "sdoss_date_effective is not null AND ordre2 is not null"
            End If
            Return _sousDossiers
        End Get
    End Property

    Protected Overrides Sub AmorcerProprietes()
    End Sub

    ''' <summary>
    ''' The order of steps matters. The field is assigned before the reports are rebuilt because
    ''' historiqueSousDossier reads SousDossierSelectionne, and ChargerContexte runs first because
    ''' ObtenirRapportsCourants reads ContexteHistorique.
    ''' </summary>
    Public Property SousDossierSelectionne As V_historiqueDataSet.V_historiqueRow
        Get
            Return _sousDossierSelectionne
        End Get
        Set(value As V_historiqueDataSet.V_historiqueRow)
            If value IsNot _sousDossierSelectionne Then
                _sousDossierSelectionne = value
                _categoriesMasculine = Nothing
                If value IsNot Nothing Then
                    ChargerContexte(value.Sous_dossierID)
                    _rapports = ObtenirRapportsCourants.ToArray()
                Else
                    _rapports = Nothing
                End If
                OnPropertyChanged(New PropertyChangedEventArgs("CategoriesMasculine"))
                OnPropertyChanged(New PropertyChangedEventArgs("Rapports"))
                ' Raised here because ObtenirRapportsCourants may replace the detailed array. When
                ' the value is Nothing, that array and the panel flag keep their previous values.
                OnPropertyChanged(New PropertyChangedEventArgs("RapportsDetaillesOutilCalculSommeForfaitaire"))
                OnPropertyChanged(New PropertyChangedEventArgs("SousDossierSelectionne"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstSousDossierSelectionne"))
                OnPropertyChanged(New PropertyChangedEventArgs("PanelListeRapportVisibility"))
                ' Picking a sub-file only changes what is displayed, so the changed-state flag is
                ' passed False.
                SetEstEtatChange(False)
            End If
        End Set
    End Property

    Protected Overrides Sub AssignerProprietesSpecifique()
    End Sub

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "Historique"
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()
    End Sub

    Protected Overrides Sub InitierClasse()
    End Sub

    ''' <summary>
    ''' The screen only reads history: there is nothing to save, delete or validate, so these
    ''' overrides return fixed values.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean
        Return True
    End Function

    Protected Overrides ReadOnly Property ProprietesListe As List(Of String)
        Get
            Return Nothing
        End Get
    End Property

    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

    Default Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds the scenario set, queries the configuration, then appends the archived PDFs. The
    ''' config reports come out sorted by ordre, and the archived ones follow after them unsorted.
    ''' </summary>
    Private Function ObtenirRapportsCourants() As List(Of RapportHistorique)
        Dim scenarios As New List(Of LORVODOR.ViewModel.Enums.Scenario.ScenarioValeur)
        scenarios.AddRange(MainContext.Scenarios)
        ' Always added, so the scenario list is never empty and the StringBuilder below is always
        ' created.
        scenarios.Add(Enums.Scenario.ScenarioValeur.ecartAcessible)

        ' With no sub-file type, no state-specific scenario is added and the lump-sum panel is
        ' hidden.
        If Not ContexteHistorique.SousDossier.Issdoss_typeNull Then
            Select Case ContexteHistorique.EtatApplication
                Case EnumEtatApplication.AU
                    scenarios.Add(Enums.Scenario.ScenarioValeur.ecartEtalement)
                    scenarios.Add(Enums.Scenario.ScenarioValeur.ajustementsRequis)

                    AfficherRapportsOutilCalculSommeForfaitaire = False

                Case EnumEtatApplication.CD, EnumEtatApplication.CA
                    scenarios.Add(Enums.Scenario.ScenarioValeur.modaliteVersementMaintien)
                    scenarios.Add(Enums.Scenario.ScenarioValeur.evolutionEcartsSalariaux)
                    scenarios.Add(Enums.Scenario.ScenarioValeur.outilDeCalculSommeForfaitaireSommaire)

                    ' Filled before the flag is set to True, so the panel's visibility
                    ' notification finds the detailed list already loaded.
                    ObtenirRapportsDetaillesOutilsDeCalculSommeForfaitaire(ContexteHistorique.SousDossier.Sous_dossierID)
                    AfficherRapportsOutilCalculSommeForfaitaire = True

                    ' Safe to call here, since sdoss_type was checked for null above.
                    If EstNouvelAffichage(ContexteHistorique.SousDossier) Then
                        scenarios.Add(Enums.Scenario.ScenarioValeur.evolutionEcartsSalariauxNouvelAffichage)
                    End If

                Case EnumEtatApplication.CB
                    scenarios.Add(Enums.Scenario.ScenarioValeur.journalisation)
                    scenarios.Add(Enums.Scenario.ScenarioValeur.modaliteVersementExerciceInitial)

                    AfficherRapportsOutilCalculSommeForfaitaire = False

            End Select
        Else
            AfficherRapportsOutilCalculSommeForfaitaire = False
        End If

        ' Joins one path per scenario into an XPath union. Scenarios A and B give
        ' "//rapport[parent::scenario[@id='A']] | //rapport[parent::scenario[@id='B']]", with each
        ' enum formatted as its member name.
        Dim requete As Text.StringBuilder = Nothing

        For Each item As Enums.Scenario.ScenarioValeur In scenarios
            If requete IsNot Nothing Then
                requete.Append(" | ")
            Else
                requete = New StringBuilder
            End If
            requete.AppendFormat("//rapport[parent::scenario[@id='{0}']]", item)
        Next

        Dim navigateur = MainContext.ConfigXML.CreateNavigator()

        ''Sort par l'ordre
        Dim expression As XPathExpression = XPathExpression.Compile(requete.ToString())
        ' The numeric sort covers the whole union, so reports from different scenarios interleave
        ' by their ordre value.
        expression.AddSort("@ordre", XmlSortOrder.Ascending, XmlCaseOrder.None, "", XmlDataType.Number)
        Dim xpathIterator As XPathNodeIterator = navigateur.Select(expression)

        Dim rapports As New List(Of HistoriqueViewModel.RapportHistorique)

        While xpathIterator.MoveNext()
            Dim r As New RapportHistorique(DirectCast(xpathIterator.Current.UnderlyingObject, Xml.XmlNode))
            rapports.Add(r)
            AddHandler r.PropertyChanged, AddressOf Rapport_PropertyChanged
        End While

        ' Archived PDFs are typed DeHistorique and point to a file in the display-reports
        ' directory.
        If historiqueSousDossier IsNot Nothing Then
            ' On est en mode historique, afficher les rapports dans le sousDossier.
            ' Chercher dans la BD les rapports pour ce sous_dossier
            For Each histo In historiqueSousDossier
                Dim rapport As HistoriqueViewModel.RapportHistorique = Nothing

                ' With a rapportID, the report takes its definition from the configuration.
                ' Without one, it is labelled with the PDF file name and keyed by histo_ID.
                If Not histo.IsrapportIDNull Then
                    rapport = New HistoriqueViewModel.RapportHistorique(histo.rapportID, MainContext.ConfigXML)
                Else ' Les afficheurs actuels n'ont pas de rapportID
                    rapport = New HistoriqueViewModel.RapportHistorique

                    rapport.Libelle = histo.histo_nom_pdf_rap_affich
                    rapport.RapportID = histo.histo_ID.ToString()
                End If


                rapport.TypeRapport = HistoriqueViewModel.TypeRapport.DeHistorique
                rapport.Path = IO.Path.Combine(Fichiers.RepertoiresLORVODOR.Rapports_Affichage, histo.histo_nom_pdf_rap_affich)
                rapports.Add(rapport)
                AddHandler rapport.PropertyChanged, AddressOf Rapport_PropertyChanged
            Next
        End If

        Return rapports
    End Function

    ''' <summary>
    ''' True when the sub-file type string contains "N" anywhere.
    ''' </summary>
    Private Function EstNouvelAffichage(sousDossier As Data.Entites.Sous_dossierDataSet.Sous_dossierRow) As Boolean
        Return sousDossier.sdoss_type.Contains("N")
    End Function

    ''' <summary>
    ''' Replaces the detailed array without raising any change notification of its own; the
    ''' SousDossierSelectionne setter raises it afterward.
    ''' </summary>
    Public Sub ObtenirRapportsDetaillesOutilsDeCalculSommeForfaitaire(sousDossierId As Integer)
        Dim scenario = Enums.Scenario.ScenarioValeur.outilDeCalculSommeForfaitaireDetaille

        'Recuperer les rapports de la configuration
        Dim requete = New Text.StringBuilder()
        requete.AppendFormat("//rapport[parent::scenario[@id='{0}']]", scenario)

        Dim navigateur = MainContext.ConfigXML.CreateNavigator()
        Dim expression = XPathExpression.Compile(requete.ToString())
        expression.AddSort("@ordre", XmlSortOrder.Ascending, XmlCaseOrder.None, "", XmlDataType.Number)
        Dim xpathIterator As XPathNodeIterator = navigateur.Select(expression)
        ' Moves the iterator onto the first matching config node by ordre. Every calculation's
        ' report below is built from that same node.
        xpathIterator.MoveNext()

        Dim rapports = New List(Of HistoriqueViewModel.RapportHistorique)()

        Dim calculs = ObtenirCalculsIndemnitesComplets(sousDossierId)

        For Each calcul In calculs
            Dim rapport As New HistoriqueViewModel.RapportHistorique(DirectCast(xpathIterator.Current.UnderlyingObject, Xml.XmlNode))
            rapport.Libelle = ObtenirNomRapport(calcul)
            rapport.ID = calcul.IndemniteID.Value
            ' Suffixes the indemnity ID so each entry gets its own key. A config RapportID of R
            ' with IndemniteID 42 becomes "R_42".
            rapport.RapportID &= "_" & calcul.IndemniteID.Value.ToString()
            rapports.Add(rapport)
            AddHandler rapport.PropertyChanged, AddressOf Rapport_PropertyChanged
        Next

        _rapportsDetaillesOutilCalculSommeForfaitaire = rapports.ToArray()
    End Sub

    ''' <summary>
    ''' The number is zero-padded to three digits: 7 gives "007 - &lt;category&gt; -
    ''' &lt;holder&gt;".
    ''' </summary>
    Private Function ObtenirNomRapport(calcul As CalculIndemnite) As String

        Dim numero As String = calcul.NumeroIndemnite.ToString("D3")

        Return numero & " - " & calcul.NomCategorieEmploi & " - " & calcul.NomTitulaire
    End Function

    ''' <summary>
    ''' Returns an empty list when the sub-file has no first payment date, which leaves no detailed
    ''' reports.
    ''' </summary>
    Protected Function ObtenirCalculsIndemnitesComplets(sousDossierId As Integer) As List(Of LORVODOR.Data.Entites.CalculIndemnite)
        Dim contexteDynamique = New ContexteDynamique(sousDossierId, MainContext.DossiersID)

        If Not contexteDynamique.SousDossierCourant.Issdoss_date_premier_versementNull Then
            Dim serviceIndemnite As IServiceCalculIndemnite
            serviceIndemnite = New ServiceCalculIndemnite(MainContext.DossiersID)

            Dim retour = serviceIndemnite.ObtenirCalculIndemnite(New LORVODOR.Data.Entites.IntrantObtenirCalculIndemnite With {
                                                                    .IdSousDossier = sousDossierId
                                                                })

            ' Sorted by indemnity number first. Where keeps that order, so the detailed reports
            ' follow the numbering.
            Dim calculTous = New List(Of LORVODOR.Data.Entites.CalculIndemnite)(retour.ListeCalculIndemnite.OrderBy(Function(calcul) calcul.NumeroIndemnite))

            ' Keeps only the calculations whose EstACalculer is False.
            Return calculTous.Where(Function(c) c.EstACalculer = False).ToList()
        Else
            Return New List(Of CalculIndemnite)()
        End If
    End Function

    ''' <summary>
    ''' Forwards only selection changes, so bindings re-read the merged RapportSelectionnes.
    ''' </summary>
    Private Sub Rapport_PropertyChanged(sender As Object, e As PropertyChangedEventArgs)
        If e.PropertyName = "EstSelectionne" Then
            OnPropertyChanged(New PropertyChangedEventArgs("RapportSelectionnes"))

            SetEstEtatChange(False)
        End If
    End Sub

    Private Sub ChargerContexte(pIdSousDossierHistorique As Integer)
        Dim service As New Sous_dossier(MainContext.DossiersID)
        ' First throws InvalidOperationException if no sub-file row matches the ID.
        ContexteHistorique = New ContexteHistorique(service.GetData(New Sous_dossierCritere() With {.Sous_dossierID = pIdSousDossierHistorique}).First())

    End Sub

#End Region

    Partial Public Class RapportHistorique
        Inherits LORVODOR.Data.Entites.LORVODOR3.x.xml.Rapport

        ''' <summary>
        ''' A Rapport with the UI state the history screen needs: a selection flag, an active flag,
        ''' its origin and the path of an archived PDF.
        ''' </summary>
        Private _estSelectionne As Boolean
        Private _estActif As Boolean = True

        Sub New()
        End Sub

        Sub New(xml As Xml.XmlNode)
            MyBase.New(xml)
        End Sub

        Sub New(nomRapport As String, definition As Xml.XmlDocument)
            MyBase.New(nomRapport, definition)
        End Sub

        Public Property EstSelectionne As Boolean
            Get
                Return _estSelectionne
            End Get
            Set(value As Boolean)
                ' Raises the event on every assignment, even with an unchanged value, so
                ' Rapport_PropertyChanged runs each time.
                _estSelectionne = value
                OnPropertyChanged(New PropertyChangedEventArgs("EstSelectionne"))
            End Set
        End Property

        Public Property EstActif As Boolean
            Get
                Return _estActif
            End Get
            Set(value As Boolean)
                _estActif = value
                OnPropertyChanged(New PropertyChangedEventArgs("EstActif"))
            End Set
        End Property

        ''' <summary>
        ''' Defaults to Autre for configuration reports. Path stays empty unless
        ''' ObtenirRapportsCourants sets it for an archived PDF.
        ''' </summary>
        Public Property TypeRapport As HistoriqueViewModel.TypeRapport = HistoriqueViewModel.TypeRapport.Autre

        Public Property Path As String = String.Empty

    End Class

End Class
