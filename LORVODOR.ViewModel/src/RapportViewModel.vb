' Builds the list of reports a user can pick from by selecting rapport nodes in the configuration
' XML whose parent scenario matches the active scenarios and the sub-file's application state, and
' tracks which of them are selected. AmorcerProprietes drives loading: it clears the lump-sum flag
' and calls ObtenirRapportCourants, which in the Equite and RMU states also builds one detailed
' report per completed indemnity calculation and sets that flag again. Each report is wrapped in
' RapportVisualisation, whose selection changes are relayed as a RapportSelectionnes change. The
' selection properties merge the regular and detailed lists according to the flag.
Imports System.ComponentModel
Imports System.Data
Imports System.Text
Imports System.Xml
Imports System.Xml.XPath
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
Imports LORVODOR.Data.Entites.DataExtensions
Imports LORVODOR.Model
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.ViewModel.Enums


Public Class RapportViewModel
    Inherits Base.ViewModelBase


    ''' <summary>
    ''' Adds a selectable flag to a report read from the configuration XML so a list can bind a
    ''' checkbox to it; setting the flag raises PropertyChanged, which the view model listens to.
    ''' </summary>
    Public Class RapportVisualisation
        Inherits LORVODOR.Data.Entites.LORVODOR3.x.xml.Rapport

        Public Sub New(ByVal xml As XmlNode)
            MyBase.New(xml)

            Me._estSelectionne = False
        End Sub

        Private _estSelectionne As Boolean

        Public Property EstSelectionne As Boolean
            Get
                Return Me._estSelectionne
            End Get
            Set(value As Boolean)
                Me._estSelectionne = value
                ' The name must stay "EstSelectionne", because Rapport_PropertyChanged filters on
                ' that exact string before re-announcing RapportSelectionnes.
                OnPropertyChanged(New PropertyChangedEventArgs("EstSelectionne"))
            End Set
        End Property

    End Class

    Public Sub New(mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
    End Sub

    ''' <summary>
    ''' ODP pour permettre la substitution dans les rapports
    ''' </summary>
    Public ReadOnly Property CategoriesMasculine As V_categ_reslt_renmr_globlDataSet.V_categ_reslt_renmr_globlDataTable
        Get
            ' The first read fixes the result to the sub-file current at that moment; every later
            ' read returns the cached table without querying again.
            If (Me._categoriesMasculine Is Nothing) Then

                Dim _service As New V_categ_reslt_renmr_globl(Me.MainContext.DossiersID)
                Dim critere As New Data.Entites.V_categ_reslt_renmr_globlCritere()
                critere.Sous_dossierID = Me.MainContext.SousDossierID

                ' Keeps only the categories whose predominant decision category is "M".
                critere.Categ_decis_predomin = "M"

                Me._categoriesMasculine = _service.GetData(critere)

            End If
            Return Me._categoriesMasculine
        End Get
    End Property

    Private _categoriesMasculine As Data.Entites.V_categ_reslt_renmr_globlDataSet.V_categ_reslt_renmr_globlDataTable

    Private _rapports() As RapportVisualisation
    Public ReadOnly Property Rapports() As RapportVisualisation()
        Get
            Return _rapports
        End Get
    End Property

    Private Sub ObtenirRapportCourants()
        Dim sql As StringBuilder = Nothing

        'trier les rapports selon l'état de l'application ainsi le rapport des taux horaires par rapport à ceux des maximums monétaires est affiché en premier dans la liste de disponibilité par exemple
        Dim list As New List(Of Enums.Scenario.ScenarioValeur)()
        list.AddRange(Me.MainContext.Scenarios)
        ' Always appended after the main context's scenarios, so the reports under
        ' rapportSeulement are always offered whatever else is active.
        list.Add(LORVODOR.ViewModel.Enums.Scenario.ScenarioValeur.rapportSeulement)

        ' The extra scenarios are added only when the weighting validation returns Nothing or the
        ' sub-file is evaluated with MethodeAutre.
        If Me.RMU_13_ValiderPonderationSousDossier(Nothing) Is Nothing OrElse Enums.ModeEvaluation.ToModeEvaluation(Me.MainContext.SousDossier.sdoss_mode_evaluation) = Enums.ModeEvaluation.ModeEval.MethodeAutre Then

            list.Add(LORVODOR.ViewModel.Enums.Scenario.ScenarioValeur.ecartAcessible)

            ' When the sub-file type is null, no state-specific scenario is added and
            ' ecartAcessible is the only extra one.
            If (Not Me.MainContext.SousDossier.Issdoss_typeNull()) Then
                Select Case New ContexteHistorique(Me.MainContext.SousDossier).EtatApplication

                    Case EnumEtatApplication.Harmonisation
                        list.Add(LORVODOR.ViewModel.Enums.Scenario.ScenarioValeur.ecartEtalement)
                        list.Add(LORVODOR.ViewModel.Enums.Scenario.ScenarioValeur.ajustementsRequis)

                    Case EnumEtatApplication.Equite, EnumEtatApplication.RMU
                        list.Add(LORVODOR.ViewModel.Enums.Scenario.ScenarioValeur.modaliteVersementMaintien)
                        list.Add(LORVODOR.ViewModel.Enums.Scenario.ScenarioValeur.evolutionEcartsSalariaux)
                        list.Add(LORVODOR.ViewModel.Enums.Scenario.ScenarioValeur.outilDeCalculSommeForfaitaireSommaire)
                        ' The detailed lump-sum reports are built here, and the flag set next
                        ' tells RapportSelectionnes and EstTouslesRapportsSelectionnees to include
                        ' them; in every other state the flag keeps the False value set by
                        ' AmorcerProprietes.
                        ObtenirRapportsDetaillesOutilsDeCalculSommeForfaitaire()
                        Me._afficherRapportsOutilCalculSommeForfaitaire = True


                    Case EnumEtatApplication.Implantation
                        list.Add(LORVODOR.ViewModel.Enums.Scenario.ScenarioValeur.modaliteVersementExerciceInitial)

                End Select

            End If
        End If

        ' Joins one XPath path per scenario with the union operator; with scenarios A and B this
        ' yields "//rapport[parent::scenario[@id='A']] | //rapport[parent::scenario[@id='B']]".
        ' AppendFormat writes the enum member name, so the id attribute must hold that name, not
        ' the numeric value.
        For Each scenarioId As Enums.Scenario.ScenarioValeur In list
            If sql IsNot Nothing Then
                sql.Append(" | ")
            Else
                sql = New StringBuilder()
            End If

            sql.AppendFormat("//rapport[parent::scenario[@id='{0}']]", scenarioId)

        Next

        Dim nav As XPathNavigator = Me.MainContext.ConfigXML.CreateNavigator()
        Dim expr As XPathExpression

        ' The list always holds at least rapportSeulement, so sql is never Nothing here. The
        ' numeric sort on @ordre puts 10 after 9 and orders the merged node set as a whole, not
        ' scenario by scenario.
        expr = XPathExpression.Compile(sql.ToString())
        expr.AddSort("@ordre", XmlSortOrder.Ascending, XmlCaseOrder.None, "", XmlDataType.Number)

        Dim iterator As XPathNodeIterator
        iterator = nav.Select(expr)

        Dim rs As New List(Of RapportVisualisation)

        While (iterator.MoveNext())

            'On peux extraire l'information du XML via le UnderlyingObject
            Dim xmlNode As XmlNode = CType(iterator.Current.UnderlyingObject, XmlNode)
            Dim rv As New RapportVisualisation(xmlNode)

            rs.Add(rv)

            ' Subscribing each wrapper makes a checkbox change refresh RapportSelectionnes; a
            ' reload builds new wrappers and replaces the whole array.
            AddHandler rv.PropertyChanged, AddressOf Rapport_PropertyChanged

        End While
        Me._rapports = rs.ToArray()

    End Sub

#Region "Rapports détaillés outil de calcul de somme forfaitaire"
    Private _rapportsDetaillesOutilCalculSommeForfaitaire As RapportVisualisation()

    ''' <summary>
    ''' Uses the detailed scenario's first rapport node as a template and copies it once per
    ''' completed indemnity calculation, so there are as many detailed reports as calculations, and
    ''' none when no first payment date is set.
    ''' </summary>
    Public Sub ObtenirRapportsDetaillesOutilsDeCalculSommeForfaitaire()
        Dim scenarioId As ViewModel.Enums.Scenario.ScenarioValeur = Scenario.ScenarioValeur.outilDeCalculSommeForfaitaireDetaille

        Dim nav As XPathNavigator = Me.MainContext.ConfigXML.CreateNavigator()
        Dim exprRapportsDetaillees As XPathExpression

        Dim sqlDetaille As New StringBuilder()

        sqlDetaille.AppendFormat("//rapport[parent::scenario[@id='{0}']]", scenarioId)
        exprRapportsDetaillees = XPathExpression.Compile(sqlDetaille.ToString())
        exprRapportsDetaillees.AddSort("@ordre", XmlSortOrder.Ascending, XmlCaseOrder.None, "", XmlDataType.Number)

        Dim iteratorRapportDetaille As XPathNodeIterator
        iteratorRapportDetaille = nav.Select(exprRapportsDetaillees)

        ' Positions the iterator on the first node in @ordre order; any later nodes of that
        ' scenario are not used.
        iteratorRapportDetaille.MoveNext()
        Dim rapportsDetaillesExtraction As New List(Of RapportVisualisation)


        Dim calculs = ObtenirCalculsIndemnitesComplets()

        'Ajouter les autres rapports pour imprimer tous les libellés détaillés
        For Each calcul In calculs
            ' Each pass builds a new wrapper over the same XML node, then overrides its label and
            ' identity. With template RapportID "R" and IndemniteID 42, RapportID becomes "R_42",
            ' which keeps the copies apart.
            Dim rv As New RapportVisualisation(CType(iteratorRapportDetaille.Current.UnderlyingObject, XmlNode))
            rv.Libelle = ObtenirNomRapport(calcul)
            rv.ID = calcul.IndemniteID.Value
            rv.RapportID = rv.RapportID & "_" & calcul.IndemniteID.Value.ToString()

            rapportsDetaillesExtraction.Add(rv)


            AddHandler rv.PropertyChanged, AddressOf Rapport_PropertyChanged
        Next


        Me._rapportsDetaillesOutilCalculSommeForfaitaire = rapportsDetaillesExtraction.ToArray()
    End Sub
    ''' <summary>
    ''' "D3" pads the number to three digits, so NumeroIndemnite 7 gives a label starting "007 - ";
    ''' larger numbers print in full.
    ''' </summary>
    Private Function ObtenirNomRapport(ByVal calcul As CalculIndemnite) As String
        Return calcul.NumeroIndemnite.ToString("D3") & " - " & calcul.NomCategorieEmploi & " - " & calcul.NomTitulaire

    End Function

    ''' <summary>
    ''' Returns an empty list without calling the service when the sub-file has no first payment
    ''' date. Otherwise the calculations are sorted by NumeroIndemnite, which fixes the order of the
    ''' detailed reports, and only those with EstACalculer = False are kept.
    ''' </summary>
    Protected Function ObtenirCalculsIndemnitesComplets() As List(Of CalculIndemnite)
        If Not Me.MainContext.SousDossier.Issdoss_date_premier_versementNull() Then
            Dim calculsIndemnites As List(Of CalculIndemnite)
            Dim _serviceCalculIndemnitesObtenir As IServiceCalculIndemnite = New ServiceCalculIndemnite(Me.MainContext.DossiersID)

            Dim intrant As New IntrantObtenirCalculIndemnite
            intrant.IdSousDossier = Me.MainContext.SousDossierID
            calculsIndemnites = New List(Of CalculIndemnite)(_serviceCalculIndemnitesObtenir.ObtenirCalculIndemnite(intrant).ListeCalculIndemnite.OrderBy(Function(calcul) calcul.NumeroIndemnite))
            Return calculsIndemnites.Where(Function(c) c.EstACalculer = False).ToList()

        Else
            Return New List(Of CalculIndemnite)

        End If

    End Function

    Public ReadOnly Property RapportsDetaillesOutilCalculSommeForfaitaire As RapportVisualisation()
        Get
            Return _rapportsDetaillesOutilCalculSommeForfaitaire
        End Get
    End Property

    Public ReadOnly Property AfficherRapportsOutilCalculSommeForfaitaire As Boolean
        Get
            Return _afficherRapportsOutilCalculSommeForfaitaire
        End Get
    End Property
    Private _afficherRapportsOutilCalculSommeForfaitaire As Boolean

    Public ReadOnly Property EstTouslesRapportsSommeForfaitaireSelectionnes As Boolean
        Get
            'on vérifie si les rapports détaillés sont tous sélectionnés

            Dim listeRapportsDetaillesSelectionnees = Me.RapportsDetaillesOutilCalculSommeForfaitaire.Where(Function(r) r.EstSelectionne = True).Select(Function(r) TryCast(r, LORVODOR.Data.Entites.LORVODOR3.x.xml.Rapport)).ToArray()
            ' With no detailed reports both counts are zero, so this returns True.
            Return listeRapportsDetaillesSelectionnees.Count() = RapportsDetaillesOutilCalculSommeForfaitaire.Count()

        End Get
    End Property

#End Region

#Region "Rapports (extraction)"

    ''' <summary>
    ''' Returns Nothing rather than an empty array when nothing is selected, so callers must test
    ''' for Nothing. Array.Sort orders the result with the comparison Rapport provides.
    ''' </summary>
    Public ReadOnly Property RapportSelectionnes As Data.Entites.LORVODOR3.x.xml.Rapport()
        Get
            If AfficherRapportsOutilCalculSommeForfaitaire = False Then

                Dim listeRapportsSelectionnees = Rapports.Where(Function(r) r.EstSelectionne = True).Select(Function(r) TryCast(r, LORVODOR.Data.Entites.LORVODOR3.x.xml.Rapport)).ToArray()
                Array.Sort(listeRapportsSelectionnees)
                If listeRapportsSelectionnees.Count() > 0 Then
                    Return listeRapportsSelectionnees
                Else
                    Return Nothing
                End If
            Else
                ' The LINQ Union drops items that compare equal, so a report present in both lists
                ' is returned once.
                Dim listeRapportsSelectionnees = Rapports.Where(Function(r) r.EstSelectionne = True).Select(Function(r) TryCast(r, LORVODOR.Data.Entites.LORVODOR3.x.xml.Rapport)) _
                    .Union(RapportsDetaillesOutilCalculSommeForfaitaire.Where(Function(r) r.EstSelectionne = True).Select(Function(r) TryCast(r, LORVODOR.Data.Entites.LORVODOR3.x.xml.Rapport))).ToArray()
                Array.Sort(listeRapportsSelectionnees)
                If listeRapportsSelectionnees.Count() > 0 Then
                    Return listeRapportsSelectionnees
                Else
                    Return Nothing
                End If
            End If
        End Get
    End Property

    Public ReadOnly Property EstTouslesRapportsSelectionnees As Boolean
        Get
            If AfficherRapportsOutilCalculSommeForfaitaire = False Then

                ' Compares counts only. When nothing is selected RapportSelectionnes is Nothing,
                ' so the result is False even if the list is empty.
                If RapportSelectionnes Is Nothing OrElse RapportSelectionnes.Count <> Rapports.Count Then
                    Return False
                End If

                Return True
            Else
                ' The total also counts the detailed reports, matching RapportSelectionnes, which
                ' merges both lists when the flag is on.
                If RapportSelectionnes Is Nothing OrElse RapportSelectionnes.Count <> (Rapports.Count() + RapportsDetaillesOutilCalculSommeForfaitaire.Count()) Then
                    Return False
                End If

                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Relays a selection change on any wrapper, regular or detailed, as a change of
    ''' RapportSelectionnes so bindings on the merged selection refresh.
    ''' </summary>
    Private Sub Rapport_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs)

        If (e.PropertyName = "EstSelectionne") Then
            OnPropertyChanged(New PropertyChangedEventArgs("RapportSelectionnes"))

        End If
    End Sub


#End Region

    ''' <summary>
    ''' Always False, whatever is selected.
    ''' </summary>
    Public Overrides ReadOnly Property EstEtatChange As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The flag is reset before reloading because ObtenirRapportCourants sets it only in the Equite
    ''' and RMU states; without the reset, a reload in another state would keep the earlier True.
    ''' </summary>
    Protected Overrides Sub AmorcerProprietes()
        Me._afficherRapportsOutilCalculSommeForfaitaire = False
        ObtenirRapportCourants()
    End Sub

    Protected Overrides Sub AssignerProprietesSpecifique()
    End Sub

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "Rapport"
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()
    End Sub

    Protected Overrides Sub InitierClasse()
    End Sub

    Protected Overrides Function MettreAjour() As Boolean
        Return True
    End Function

    Protected Overrides ReadOnly Property ProprietesListe As List(Of String)
        Get
            Return Nothing
        End Get
    End Property

    Protected Overrides Function SupprimerElement() As Boolean
        Throw New NotImplementedException()
    End Function

    Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides Function ValiderEtape(ByVal args As String) As PropertyExceptionArgs
        Return Nothing
    End Function
End Class
