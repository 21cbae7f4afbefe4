' Holds the main window's view-model state: the selected file, its current sub-file and event, the
' application state, the set of active scenarios and the step navigation built from them. Rows are
' loaded lazily through the Model classes and cached in private fields. Setting DossiersID,
' EtatApplication or EvenementEnCours clears those caches and raises PropertyChanged so bindings
' re-read them. The scenario array decides which etape nodes of lorvodor3.0.xml become the linked
' list of steps. Each change of scenarios drops that list and the current step, so the next read
' rebuilds them.
Imports System.ComponentModel
Imports System.Text
Imports System.Xml
Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.ViewModel.Enums.Scenario
Imports LORVODOR.Model
Imports System.Data.SqlClient
Imports System.IO
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
Imports LORVODOR.Utilitaires.Fichiers
Imports LORVODOR.Utilitaires
Imports LORVODOR.ViewModel.Enums.ActiviteARealiser

Namespace DataContext
#Region "Main Window"
    Partial Public Class MainWindowDataContext
        Implements INotifyPropertyChanged

        ''' <summary>
        ''' Signature for listeners asked before the current step changes; they may set Cancel on
        ''' the arguments to block the move.
        ''' </summary>
        Delegate Sub PreviewEtapeChanged(ByVal sender As Object, ByVal e As EtapeChangedArgs)
        ''' <summary>
        ''' Public delegate field, so several handlers can be combined into it;
        ''' OnPreviewEtapeChanged invokes whatever it holds.
        ''' </summary>
        Public PreviewEtapeChangedHandler As PreviewEtapeChanged

#Region " Proprietés "
        ''' <summary>
        ''' Maintenance sub-file row used by AfficherScenarioPremierMaintient and
        ''' EstEvenementEcartPresent; DossiersID clears it whenever the file changes.
        ''' </summary>
        Public Property SousDossierMaintienCourant As Sous_dossierDataSet.Sous_dossierRow

        Public ReadOnly Property SousDossierMaintienCourantID As Nullable(Of Integer)
            Get
                ' With no row the getter returns a Nullable with no value, so callers must test
                ' HasValue or IsNot Nothing before using .Value.
                If SousDossierMaintienCourant IsNot Nothing Then
                    Return SousDossierMaintienCourant.Sous_dossierID

                End If
                Return Nothing
            End Get
        End Property

        Private _evenementEnCours As Evenement
        Public Property EvenementEnCours As Evenement
            Get
                Return _evenementEnCours
            End Get
            Set(value As Evenement)

                ' The three branches follow the transition: clearing an event, a first event after
                ' none, or a different event (by ID). Passing an event with the same ID leaves the
                ' field untouched. The state is set before the field is assigned because the
                ' EtatApplication setter may itself clear _evenementEnCours when leaving or
                ' entering DossierSelectionne.
                If value Is Nothing Then
                    ' Aucun dossier n'est chargé
                    If Me._evenementEnCours IsNot Nothing Then EtatApplication = EnumEtatApplication.EtapeDemarrage
                    Me._evenementEnCours = Nothing
                ElseIf Me._evenementEnCours Is Nothing Then
                    ' Un dossier vient de charger
                    EtatApplication = EnumEtatApplication.ModeEdition
                    Me._evenementEnCours = value
                ElseIf Me._evenementEnCours IsNot Nothing AndAlso value.ID <> Me._evenementEnCours.ID Then
                    ' L'evenement change
                    Me._evenementEnCours = value
                End If
                ' Runs on every assignment, even the same event or Nothing, so the
                ' evaluation-method scenario always matches the event last given.
                MajScenarioMethodeEvaluation(value)
                ' Assigns the field directly, so the scenario-building branch of the SousDossier
                ' getter does not run here.
                Me._sousDossier = IdentifierDossierCourant()
                OnPropertyChanged(New PropertyChangedEventArgs("ProcessusEnCours"))
            End Set
        End Property






        ''' <summary>
        ''' Always raises Scenarios2, even for a Nothing event when no scenario was touched, so
        ''' bindings on the scenario list refresh on every event change.
        ''' </summary>
        Private Sub MajScenarioMethodeEvaluation(evenementChoisi As Evenement)
            If Not IsNothing(evenementChoisi) Then
                ' ModeCalculSelectionne 2 selects methodeEvaluationAutre. Any other value selects
                ' methodeEvaluationLORVODOR.
                AfficherScenarioMethodeEvaluation(evenementChoisi.ModeCalculSelectionne)
            End If
            OnPropertyChanged(New PropertyChangedEventArgs("Scenarios2"))
        End Sub

        ''' <summary>
        ''' Public entry for adding a scenario at run time; AjouterScenario drops the cached steps,
        ''' and Scenarios2 is raised so the views rebuild.
        ''' </summary>
        Public Sub AjouterScenarioDynamique(IdScenario As Scenario.ScenarioValeur)
            AjouterScenario(IdScenario)
            OnPropertyChanged(New PropertyChangedEventArgs("Scenarios2"))
        End Sub
        ''' <summary>
        ''' Removes the scenario only when present and drops the cached steps, but unlike
        ''' AjouterScenario it keeps _iDEtapeCourante, so the current step ID stays as it was after
        ''' the list rebuilds.
        ''' </summary>
        Public Sub RetirerScenarioDynamique(IdScenario As Scenario.ScenarioValeur)
            If (Scenarios.Contains(IdScenario)) Then
                ArrayModule.RemoveAt(_scenarios, Array.IndexOf(_scenarios, IdScenario))
                _etapes = Nothing
                OnPropertyChanged(New PropertyChangedEventArgs("Scenarios2"))

            End If

        End Sub
        ''' <summary>
        ''' Keeps only one of the two method scenarios active. For example, methode 2 removes
        ''' methodeEvaluationLORVODOR if present and adds methodeEvaluationAutre; 0 or 1 does the
        ''' reverse.
        ''' </summary>
        Private Sub AfficherScenarioMethodeEvaluation(methode As Integer)
            If methode = 2 Then

                If (Scenarios.Contains(Scenario.ScenarioValeur.methodeEvaluationLORVODOR)) Then
                    ArrayModule.RemoveAt(_scenarios, Array.IndexOf(_scenarios, Scenario.ScenarioValeur.methodeEvaluationLORVODOR))
                End If
                AjouterScenario(Scenario.ScenarioValeur.methodeEvaluationAutre)
            Else
                If (Scenarios.Contains(Scenario.ScenarioValeur.methodeEvaluationAutre)) Then
                    ArrayModule.RemoveAt(_scenarios, Array.IndexOf(_scenarios, Scenario.ScenarioValeur.methodeEvaluationAutre))
                End If

                AjouterScenario(Scenario.ScenarioValeur.methodeEvaluationLORVODOR)

            End If
        End Sub

        Private _etatApplication As EnumEtatApplication
        Public Property EtatApplication As EnumEtatApplication
            Get
                Return Me._etatApplication
            End Get
            Set(value As EnumEtatApplication)
                ' A reload is needed only when crossing between DossierSelectionne and either
                ' ModeEdition or EtapeDemarrage, in either direction; moving between ModeEdition
                ' and EtapeDemarrage keeps the caches.
                Dim changerDossierCharge As Boolean = False

                If (value = EnumEtatApplication.DossierSelectionne AndAlso (Me._etatApplication = EnumEtatApplication.ModeEdition OrElse Me._etatApplication = EnumEtatApplication.EtapeDemarrage)) _
                    OrElse ((value = EnumEtatApplication.ModeEdition OrElse value = EnumEtatApplication.EtapeDemarrage) AndAlso Me._etatApplication = EnumEtatApplication.DossierSelectionne) Then
                    changerDossierCharge = True
                End If


                ' Stored before the reload so that the SousDossier getter below reads the new
                ' state when it picks the event scenarios or the activity scenarios.
                Me._etatApplication = value

                If changerDossierCharge Then
                    ' Efface tout ce qui date et force un rechargement de la base de données
                    _sousDossier = Nothing
                    _scenarios = Nothing
                    _evenementEnCours = Nothing

                    ' Reading SousDossier here rebuilds the sub-file and the scenario set at once,
                    ' while DossiersID is still set; the value itself is unused.
                    Dim tmpSD = Me.SousDossier
                    OnPropertyChanged(New PropertyChangedEventArgs("EstDossierCharge"))
                    OnPropertyChanged(New PropertyChangedEventArgs("ProcessusEnCours"))
                    OnPropertyChanged(New PropertyChangedEventArgs("EvenementEnCours"))
                End If
            End Set
        End Property

        Public ReadOnly Property EstDossierCharge As Boolean
            Get
                ' A file counts as loaded as soon as its ID is positive; the row itself may still
                ' be unloaded or missing.
                Return Me.DossiersID > 0
            End Get
        End Property

        Private _version As String
        Public ReadOnly Property Version As String
            Get
                Return Me._version
            End Get
        End Property

        Public ReadOnly Property NomEntreprise As String
            Get
                ' Example: with company "A" and group "B" the result is "A - B"; with the group
                ' column null it is just "A". With no file, Nothing concatenated with
                ' NomBaseDonnees yields that string.
                Dim nom As String = Nothing

                If Me.Dossier IsNot Nothing Then
                    nom = Me.Dossier.doss_nom_entreprise
                    If Not Me.Dossier.Isdoss_nom_groupeNull Then
                        nom = String.Format("{0} - {1}", Me.Dossier.doss_nom_entreprise, Me.Dossier.doss_nom_groupe)
                    End If

                End If

                Return nom + Me.NomBaseDonnees
            End Get
        End Property

        Public ReadOnly Property NomBaseDonnees As String
            Get
                Return ""

            End Get
        End Property

        Public Sub New(versionApplication As String)
            Me._version = versionApplication
        End Sub

        Public ReadOnly Property ProcessusEnCours As String
            Get
                Dim processus As String = ""
                ' Empty when there is no sub-file or its type column is null; otherwise the type's
                ' description is wrapped in the label text.
                If Me.SousDossier IsNot Nothing AndAlso Not Me.SousDossier.Issdoss_typeNull Then
                    processus = String.Format("Processus en cours : {0}", ViewModel.Enums.TypeSousDossier.DescriptionSousDossier(Me.SousDossier.sdoss_type, Me, True))
                End If
                Return processus
            End Get
        End Property


        Private _dossiersID As Integer
        ''' <summary>
        ''' Changing the ID is the main reset point: all file-related caches are cleared and every
        ''' dependent property is announced. Assigning the same value does nothing, which is why
        ''' RechargerDossier sets 0 first.
        ''' </summary>
        Public Property DossiersID As Integer
            Get
                Return Me._dossiersID
            End Get
            Set(ByVal Value As Integer)
                ' BizPart si l'id est changé
                If Not Me._dossiersID = Value Then
                    ' On le change
                    Me._dossiersID = Value
                    '----------- DIVERSES METHODES---------
                    ' On force tout les changements possiblement affecté par le changement de valeur
                    ' Remettre à nothing tout ce qui est lié à la base de données pour forcer le rechargement

                    Me._sousDossier = Nothing
                    Me._dossier = Nothing
                    Me._dossiers = Nothing
                    Me._scenarios = Nothing
                    Me._etapes = Nothing
                    Me._evenementEnCours = Nothing
                    Me.SousDossierMaintienCourant = Nothing
                    Me._iDEtapeCourante = Nothing
                    Me._nbSousDossiers = Nothing

                    ' Touching SousDossier reloads the sub-file and rebuilds the scenarios
                    ' eagerly, before the notifications below make bindings read them.
                    Dim t = SousDossier

                    ' On crie aux bindings que tout a changé!
                    OnPropertyChanged(New PropertyChangedEventArgs("EstDossierCharge"))
                    OnPropertyChanged(New PropertyChangedEventArgs("EstDossiersExistant"))
                    OnPropertyChanged(New PropertyChangedEventArgs("NbSousDossiers"))
                    OnPropertyChanged(New PropertyChangedEventArgs("NomEntreprise"))
                    OnPropertyChanged(New PropertyChangedEventArgs("NomBaseDonnees"))
                    OnPropertyChanged(New PropertyChangedEventArgs("ProcessusEnCours"))
                    OnPropertyChanged(New PropertyChangedEventArgs("EvenementEnCours"))
                End If

            End Set
        End Property


        Private _sousDossierId As Integer
        ''' <summary>
        ''' The getter reports the loaded sub-file row's ID (0 when none), not the _sousDossierId
        ''' field; the setter only stores the field, notifies and drops the cached row so the next
        ''' read reloads it.
        ''' </summary>
        Public Property SousDossierID As Integer
            Get
                Dim s As Integer = 0
                If (Not Me.SousDossier Is Nothing) Then
                    s = Me.SousDossier.Sous_dossierID
                End If
                Return s
            End Get
            Set(ByVal Value As Integer)
                If Not (Value = Me._sousDossierId) Then
                    ' Le sousdossier vient de changé
                    Me._sousDossierId = Value
                    OnPropertyChanged(New PropertyChangedEventArgs("SousDossierID"))
                    ' On force le recharegement de ce qui est en lien avec le sous-dossier
                    Me._sousDossier = Nothing
                End If
            End Set
        End Property

        '------- VARIABLES et PROPRIÉTÉS PRIVÉES -------
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        Private _dossier As DossiersDataSet.DossiersRow

        Public ReadOnly Property Dossier As DossiersDataSet.DossiersRow
            Get
                ' Looked up once per file from the cached list; stays Nothing (and is retried on
                ' each read) when no row has the current DossiersID.
                If Me._dossier Is Nothing Then
                    ' on le charge
                    Me._dossier = (From d In Me.Dossiers Where d.DossiersID = Me.DossiersID Select d).FirstOrDefault
                End If

                Return Me._dossier
            End Get

        End Property

        Private _dossiers As DossiersDataSet.DossiersDataTable

        Private ReadOnly Property Dossiers As DossiersDataSet.DossiersDataTable
            Get
                ' The list is filtered on the current Windows account name, so only that user's
                ' files are loaded; it is kept until DossiersID changes or VerifierDossiers clears
                ' it.
                If Me._dossiers Is Nothing Then
                    'Le dossier n'est pas chargé
                    Me._dossiers = New Model.Dossiers().GetData(New DossiersCritere() With {.Doss_user_nt = Security.Principal.WindowsIdentity.GetCurrent.Name})
                End If

                Return Me._dossiers
            End Get
        End Property

        Public ReadOnly Property EstDossiersExistant As Boolean
            Get
                ' True only when the current user's list holds at least one row.
                If Not Me.Dossiers Is Nothing AndAlso Me.Dossiers.Rows.Count > 0 Then
                    Return True
                End If
                Return False
            End Get
        End Property


        Public ReadOnly Property MethodeEvaluation As ModeEvaluation.ModeEval
            Get

                ' Reads _sousDossier directly rather than the lazy property, so calling it before
                ' the sub-file is loaded fails on a null field.
                Dim mode As ModeEvaluation.ModeEval = ModeEvaluation.ModeEval.MethodeLORVODOR
                ' This reads the field directly, so the sub-file must already be loaded. A null
                ' column gives MethodeLORVODOR.
                If Not _sousDossier.Issdoss_mode_evaluationNull Then
                    mode = ModeEvaluation.ToModeEvaluation(_sousDossier.sdoss_mode_evaluation)
                End If
                Return mode
            End Get
        End Property

        Private _sousDossier As Sous_dossierDataSet.Sous_dossierRow
        Public ReadOnly Property SousDossier As Sous_dossierDataSet.Sous_dossierRow
            Get
                ' Loads only when a file is selected; with DossiersID at 0 the getter returns
                ' Nothing and the scenarios stay at their defaults.
                If Me._sousDossier Is Nothing AndAlso Me.DossiersID > 0 Then
                    ' on le charge
                    Me._sousDossier = IdentifierDossierCourant()


                    ' Scenarios are only ever added here, each through AjouterScenario, which
                    ' ignores duplicates and resets the step list when something new arrives.
                    If Me._sousDossier IsNot Nothing Then
                        'ON figure que ce scénario commun est present dans tout les type de dossiers
                        AjouterScenario(Scenario.ScenarioValeur.commun)

                        ' On cherche les scénarios liés au type du sous-dossier
                        ' ------------------------------------------------------
                        If Not Me._sousDossier.Issdoss_typeNull Then
                            ' In edition or start state the event scenarios are added whatever the
                            ' sub-file type; otherwise the type is mapped to an activity and then,
                            ' for initial exercises, to a company size.
                            If EtatApplication = EnumEtatApplication.ModeEdition OrElse EtatApplication = EnumEtatApplication.EtapeDemarrage Then
                                AjouterScenario(Scenario.ScenarioValeur.evenement)

                                If AfficherScenarioPremierMaintient() Then
                                    AjouterScenario(Scenario.ScenarioValeur.evenementPremierMaintient)
                                End If
                                AjouterScenario(Scenario.ScenarioValeur.evenementApresPremierMaintient)

                            Else
                                ' Example: an initial-exercise type with a size of De50A99 or
                                ' CentEtPlus adds evaluationInitiale and entreprise_De50A99;
                                ' De10A49 adds entreprise_De10A49; any other size adds no size
                                ' scenario.
                                Select Case TypeSousDossierToActiviteARealiser(Me._sousDossier.sdoss_type)
                                    Case ActiviteARealiserEnum.EvaluationMaintient
                                        AjouterScenario(Scenario.ScenarioValeur.maintient)
                                        AjouterScenario(Scenario.ScenarioValeur.entreprise_De10A49Maintient)

                                    Case ActiviteARealiserEnum.ExerciceInitial
                                        AjouterScenario(Scenario.ScenarioValeur.evaluationInitiale)

                                        Select Case TailleEntreprise.ToTailleEntreprise(Me._sousDossier.sdoss_taille_entreprise)
                                            Case TailleEntreprise.TailleEntrepriseEnum.De10A49
                                                AjouterScenario(Scenario.ScenarioValeur.entreprise_De10A49)
                                            Case TailleEntreprise.TailleEntrepriseEnum.De50A99, TailleEntreprise.TailleEntrepriseEnum.CentEtPlus
                                                AjouterScenario(Scenario.ScenarioValeur.entreprise_De50A99)

                                        End Select

                                End Select


                            End If
                        End If

                        ' On cherche les scénarios liés au mode d'évaluation
                        ' ------------------------------------------------------

                        Select Case MethodeEvaluation
                            ' Exactly one of the two method scenarios is added, from the
                            ' sub-file's evaluation mode; a null mode column gives the LORVODOR
                            ' one.
                            Case ModeEvaluation.ModeEval.MethodeLORVODOR
                                AjouterScenario(Scenario.ScenarioValeur.methodeEvaluationLORVODOR)
                            Case ModeEvaluation.ModeEval.MethodeAutre
                                AjouterScenario(Scenario.ScenarioValeur.methodeEvaluationAutre)
                        End Select

                        ' Raised once, after every scenario for the sub-file is in place, so
                        ' listeners see the final set.
                        OnPropertyChanged(New PropertyChangedEventArgs("Scenarios"))

                    End If
                End If
                Return Me._sousDossier
            End Get
        End Property

        Private _scenarios As Scenario.ScenarioValeur()
        Public ReadOnly Property Scenarios As Scenario.ScenarioValeur()
            Get
                ' Seeds the array on first read. Example: with DossiersID 0 it becomes {acceuil,
                ' acceuilSansDossier}; with a positive ID only {acceuil}, before the sub-file adds
                ' its own scenarios.
                If _scenarios Is Nothing Then

                    If EstDossierCharge Then
                        Me._scenarios = {Enums.Scenario.ScenarioValeur.acceuil}
                    Else
                        Me._scenarios = {Enums.Scenario.ScenarioValeur.acceuil, Enums.Scenario.ScenarioValeur.acceuilSansDossier}
                    End If


                End If
                Return _scenarios

            End Get
        End Property

        Private _domaineValeursCommun As DomaineValeurDataSet.DomaineValeurDataTable
        Private ReadOnly Property DomaineValeursCommun As DomaineValeurDataSet.DomaineValeurDataTable
            Get
                ' Reloaded when missing or when the table came back empty, so an empty result is
                ' retried on the next read.
                If Me._domaineValeursCommun Is Nothing OrElse Me._domaineValeursCommun.Rows.Count = 0 Then
                    'Le dossier n'est pas chargé
                    Me._domaineValeursCommun = New Model.DomaineValeur().GetData(New DomaineValeurCritere() With {.Domaine = "Commun"})
                End If

                Return Me._domaineValeursCommun
            End Get
        End Property

        Private _nbSousDossiers As Integer?
        Public ReadOnly Property NbSousDossiers As Integer
            Get
                ' Counted once per file; DossiersID resets the cache. Without a file the count is
                ' not queried and 0 is returned.
                If Not Me._nbSousDossiers.HasValue AndAlso Me.DossiersID > 0 Then
                    Me._nbSousDossiers = New Model.Sous_dossier(Me.DossiersID).GetNombreSousDossier(New Sous_dossierCritere With {.DossierID = Me.DossiersID})

                End If
                Return If(Me._nbSousDossiers.HasValue, Me._nbSousDossiers.Value, 0)
            End Get
        End Property

        Private _configXML As System.Xml.XmlDocument
        Public ReadOnly Property ConfigXML As System.Xml.XmlDocument
            Get
                ' Loaded once from a path relative to the working directory; setting XmlResolver
                ' to Nothing stops the document from fetching external resources it references.
                If _configXML Is Nothing Then
                    _configXML = New System.Xml.XmlDocument()
                    _configXML.XmlResolver = Nothing
                    _configXML.Load("lorvodor3.0.xml")
                End If
                Return _configXML
            End Get
        End Property

        Private _aideEnContexteXML As System.Xml.XmlDocument
        Public ReadOnly Property AideEnContexteXML As System.Xml.XmlDocument
            Get
                ' Same lazy load as ConfigXML, for the context-help file.
                If _aideEnContexteXML Is Nothing Then
                    _aideEnContexteXML = New System.Xml.XmlDocument()
                    _aideEnContexteXML.XmlResolver = Nothing
                    _aideEnContexteXML.Load("AideEnContexte.xml")
                End If
                Return _aideEnContexteXML
            End Get
        End Property


#End Region

#Region " Navigation entre les étapes "
        Private _iDEtapeCourante As String
        Public ReadOnly Property IDEtapeCourante As String
            Get
                ' Empty or Nothing means no step chosen yet, so the first step of the active
                ' scenarios is taken; AjouterScenario and DossiersID clear it.
                If String.IsNullOrEmpty(Me._iDEtapeCourante) Then
                    Me._iDEtapeCourante = GetPremiereEtape()
                End If
                Return Me._iDEtapeCourante
            End Get
        End Property

        Private ReadOnly Property EtapeCourante As Etape
            Get
                Return GetEtape(IDEtapeCourante)
            End Get
        End Property

        Public ReadOnly Property IDEtapeSuivante As String
            Get
                ' Skips steps that have no Uri. Example: current → A (no Uri) → B (Uri) returns
                ' B's ID; if every following step lacks a Uri, or none follows, the result is
                ' Nothing. Assumes EtapeCourante exists.
                Dim etapeSuivante As Etape = EtapeCourante.EtapeSuivante


                While Not etapeSuivante Is Nothing AndAlso etapeSuivante.Uri Is Nothing
                    etapeSuivante = etapeSuivante.EtapeSuivante
                End While


                Dim id As String = Nothing

                If Not etapeSuivante Is Nothing Then
                    id = etapeSuivante.EtapeID
                End If

                Return id
            End Get
        End Property

        Public ReadOnly Property IDEtapePrecedente As String
            Get
                ' Mirror of IDEtapeSuivante walking backwards through EtapePrecedente, skipping
                ' Uri-less steps and returning Nothing at the start.
                Dim etapePrecedente As Etape = EtapeCourante.EtapePrecedente

                While Not etapePrecedente Is Nothing AndAlso etapePrecedente.Uri Is Nothing
                    etapePrecedente = etapePrecedente.EtapePrecedente
                End While
                Dim id As String = Nothing

                If Not etapePrecedente Is Nothing Then
                    id = etapePrecedente.EtapeID
                End If

                Return id
            End Get
        End Property

        Public ReadOnly Property TabIDEtapeCourante As String
            Get
                ' These accessors dereference EtapeCourante directly, so they throw when the
                ' current ID matches no step in the list.
                Return EtapeCourante.TabId
            End Get
        End Property

        Public ReadOnly Property OptionPageEtapeCourante As String
            Get
                Return EtapeCourante.OptionPage
            End Get
        End Property


        Public ReadOnly Property UriEtapeCourante As Uri
            Get
                Dim url As Uri = Nothing
                ' Unlike its neighbours this accessor returns Nothing when no step matches the
                ' current ID.
                If Not EtapeCourante Is Nothing Then
                    url = EtapeCourante.Uri
                End If

                Return url
            End Get
        End Property

        Public ReadOnly Property ArgsEtapeCourante As String
            Get
                Return EtapeCourante.Args
            End Get
        End Property

        Public ReadOnly Property IDPremiereEtapeOuverture As String
            Get
                ' A step marked estPremiereEtapeOuverture wins; without one, the first step of the
                ' active scenarios is used.
                Dim idEtape As String = GetEtapeSpecial("estPremiereEtapeOuverture")
                If String.IsNullOrEmpty(idEtape) Then
                    idEtape = GetPremiereEtape()
                End If

                Return idEtape
            End Get
        End Property

        Public ReadOnly Property IDEtapeAffichage As String
            Get
                Return GetEtapeSpecial("estEtapeAffichage")
            End Get
        End Property

        ''' <summary>
        ''' Récupère l'étape associé aux paramètres
        ''' </summary>
        ''' <param name="tabId">Identifiant du controle du panneau de gauche afin de rendre l'étape visible et d'allumer la puce.</param>
        ''' <param name="pageUri">Chemin du formulaire à rendre visible du controle central afin d'afficher le formulaire de l'étape.</param>
        ''' <returns>L'identifiant de l'étape ayant les informations correspondantes</returns>
        ''' <remarks></remarks>
        Public Function GetEtapeIDParTabIdUri(tabId As String, pageUri As Uri) As String
            ' Only steps in the active scenario set are searched. Exactly one match is allowed:
            ' two or more throw, and none throws as well, so callers never get Nothing.
            Dim etapeIdGetter = (From e As Etape In Me.Etapes _
                                 Where e.TabId = tabId AndAlso e.Uri.Equals(pageUri) _
                                 Select e).ToArray
            Dim etapeId As String = Nothing
            If etapeIdGetter.Count = 1 Then
                etapeId = etapeIdGetter(0).EtapeID
            ElseIf etapeIdGetter.Count > 1 Then
                Throw New ArgumentOutOfRangeException("Deux étapes ayant les mêmes tabID et uri existe dans le scénario courant. Veuillez corriger le fichiers xml.")
            Else
                Throw New ArgumentOutOfRangeException("Aucune étape ne correspond à la combinaison tabId - uri")
            End If

            Return etapeId
        End Function

        Public ReadOnly Property EtapesHierarchiques As Etape()
            Get
                ' Top-level steps only; their children are reached through SousEtapes, while
                ' Etapes keeps both levels in one flat, linked list.
                Return (From e As Etape In Me.Etapes _
                        Where e.EtapeParent Is Nothing _
                        Select e).ToArray
            End Get
        End Property

#End Region

#Region "navigation privée"
        Private Sub AjouterScenario(nouveauScenario As Scenario.ScenarioValeur)
            ' Works on a copy so the array is replaced, not changed in place, and only when the
            ' scenario is new. Reading Me.Scenarios first seeds the defaults if the array was
            ' cleared.
            Dim tmpListQuery As New List(Of Scenario.ScenarioValeur)()
            ' On cherche les scénarios liés au type du sous-dossier
            tmpListQuery.AddRange(Me.Scenarios)

            If Not tmpListQuery.Contains(nouveauScenario) Then

                tmpListQuery.Add(nouveauScenario)
                Me._scenarios = tmpListQuery.ToArray
                ' On force un rechargement des étapes
                _etapes = Nothing
                Me._iDEtapeCourante = Nothing
            End If
        End Sub

        Private _etapes As List(Of Etape)
        Private ReadOnly Property Etapes As List(Of Etape)
            Get

                ' Builds the flat step list in XML order. Each kept step is chained to the
                ' previous one through EtapePrecedente and EtapeSuivante, and its sub-steps follow
                ' it directly, so next and previous walk parents and children in reading order.
                If Me._etapes Is Nothing Then
                    Me._etapes = New List(Of Etape)()


                    ' The query unions every etape whose direct parent is an active scenario.
                    Dim lAllEtapesNode As XmlNodeList = ConfigXML.SelectNodes(GetQueryAllEtapeNodes)


                    For Each etapeNode As XmlNode In lAllEtapesNode

                        ' On vérifie que le scénario parent du noeud de l'étape existe
                        Dim ajouterEtape As Boolean = True


                        ' A step is kept only if every enclosing scenario element is active.
                        ' Enum.Parse throws if an id attribute is not a Scenario.ScenarioValeur name.
                        For Each scenarioNode As XmlNode In etapeNode.SelectNodes("ancestor::scenario")
                            If Not Scenarios.Contains(CType(System.Enum.Parse(GetType(Scenario.ScenarioValeur), scenarioNode.Attributes("id").InnerText), Scenario.ScenarioValeur)) Then
                                ajouterEtape = False
                                Exit For
                            End If
                        Next


                        If ajouterEtape Then
                            Dim firstEtape As Etape = New Etape(etapeNode)

                            ' On relie cette étape avec l'étape précédente et suivante s'il y a lieux
                            If _etapes.Count > 0 Then
                                firstEtape.EtapePrecedente = Me._etapes.Last
                                _etapes.Last.EtapeSuivante = firstEtape
                            End If

                            If Not Me._etapes.Contains(firstEtape) Then
                                Me._etapes.Add(firstEtape)

                            End If

                            ' Si l'étape a des sous-étapes, les ajouter à la liste (dans un ordre hierarchique!) ou lieu dnas ConfigXML.
                            If Not etapeNode.SelectSingleNode("etapes") Is Nothing Then
                                ' Sub-steps are taken from etapes/etape and etapes/scenario/etape;
                                ' those wrapped in a scenario element are kept only if that
                                ' scenario's id is active.
                                For Each sousEtapeNode As XmlNode In etapeNode.SelectNodes("etapes/etape | etapes/scenario/etape")

                                    Dim ajouterSousEtape As Boolean = True

                                    If sousEtapeNode.ParentNode.Name = "scenario" Then
                                        ajouterSousEtape = Scenarios.Contains(CType(System.Enum.Parse(GetType(Scenario.ScenarioValeur), sousEtapeNode.ParentNode.Attributes("id").InnerText), Scenario.ScenarioValeur))
                                    End If


                                    If ajouterSousEtape Then

                                        Dim internalEtape As Etape = New Etape(sousEtapeNode)

                                        ' On relie l'étape et le sous-étape par hierarchie
                                        firstEtape.SousEtapes.Add(internalEtape)
                                        internalEtape.EtapeParent = firstEtape

                                        ' On relie cette étape avec l'étape précédente et suivante s'il y a lieux
                                        internalEtape.EtapePrecedente = Me._etapes.Last
                                        _etapes.Last.EtapeSuivante = internalEtape


                                        If Not Me._etapes.Contains(internalEtape) Then

                                            Me._etapes.Add(internalEtape)

                                        End If
                                    End If
                                Next
                            End If
                        End If
                    Next
                End If
                Return Me._etapes
            End Get
        End Property


        Public Function PasserAEtapeSuivante() As Boolean
            ' Forward move; when the target step has no Uri, Naviguer keeps moving forward.
            Return Naviguer(Me.IDEtapeSuivante, True)
        End Function

        Public Function PasserAEtapePrecedente() As Boolean
            ' Backward move; Uri-less targets make Naviguer keep moving backward.
            Return Naviguer(Me.IDEtapePrecedente, False)
        End Function

        Public Function NaviguerAEtapeOuverture() As Boolean
            Return Naviguer(IDPremiereEtapeOuverture)
        End Function

        Public Function NaviguerAEtapeEvaluationDuMaintien() As Boolean
            ' Jumps to the fixed step ID "501", which must exist in the active step list for the
            ' preview arguments to carry a step.
            Return Naviguer("501")
        End Function

        Private Function GetEtapeSpecial(idEtapeSpecial As String) As String

            ' Returns the first step, in list order, whose special attributes include the given
            ' marker, or Nothing when none has it.
            Dim idEtape As String = (From e As Etape In Me.Etapes _
                                    Where e.AttributsSpeciaux.Contains(idEtapeSpecial) _
                                    Select e.EtapeID).FirstOrDefault

            Return idEtape
        End Function


        Public Function NaviguerAEtapeAffichage() As Boolean
            Dim idEtape As String = IDEtapeAffichage
            ' Throws InvalidOperationException when no active step carries the estEtapeAffichage
            ' marker.
            If Not String.IsNullOrEmpty(idEtape) Then
                Return Naviguer(idEtape)
            Else
                Throw New InvalidOperationException()
            End If
        End Function

        Private Function Naviguer(iDEtape As String, versAvant As Boolean) As Boolean
            Dim reussiteDeplacement As Boolean = False


            ' Empty IDs and the current ID are ignored and return False; the comparison uses the
            ' field, so an unset current step never blocks a move.
            If Not String.IsNullOrEmpty(iDEtape) AndAlso _iDEtapeCourante <> iDEtape Then

                ' GetEtape returns Nothing when the ID is not in the active step list, and
                ' listeners then receive a preview without a step.
                Dim preview As New EtapeChangedArgs(GetEtape(iDEtape))

                ' Listeners see the target step before the move and can veto it by setting Cancel,
                ' in which case nothing changes and False is returned.
                OnPreviewEtapeChanged(preview)

                If Not preview.Cancel Then

                    Me._iDEtapeCourante = iDEtape
                    reussiteDeplacement = True
                    'si l'etape n'a pas d'uri on passe a la suivante ou a la precedente
                    While EtapeCourante.Uri Is Nothing
                        If versAvant Then
                            reussiteDeplacement = PasserAEtapeSuivante()
                        Else
                            reussiteDeplacement = PasserAEtapePrecedente()
                        End If
                    End While


                    ' Raised once, after any Uri-less steps have been passed over.
                    OnPropertyChanged(New PropertyChangedEventArgs("IDEtapeCourante"))
                End If
            End If
            Return reussiteDeplacement
        End Function
        Public Function Naviguer(iDEtape As String) As Boolean
            ' Public overload; moves forward, so Uri-less targets are skipped forward.
            Return Naviguer(iDEtape, True)
        End Function
        Private Function GetEtape(etapeID As String) As Etape

            ' Searches only the active step list; returns Nothing for unknown IDs.
            Return (From e As Etape In Me.Etapes Where e.EtapeID = etapeID Select e).FirstOrDefault
        End Function
        Private Function GetQueryAllEtapeNodes() As String
            Dim queryEtapes As StringBuilder = Nothing

            For Each id As Scenario.ScenarioValeur In Me.Scenarios

                If Not queryEtapes Is Nothing Then
                    queryEtapes.Append(" | ")
                Else
                    queryEtapes = New StringBuilder()
                End If

                queryEtapes.AppendFormat("//etape[parent::scenario[@id='{0}']]", id)


            Next
            Return queryEtapes.ToString
        End Function

        Private Function GetPremiereEtape() As String

            Dim premiereEtapeID As String = Nothing

            Dim firstsNodesSelected As XmlNodeList = ConfigXML.SelectNodes(GetQueryAllEtapeNodes)

            ' The union yields nodes in document order, so the first node whose estPremiereEtape
            ' attribute is "true" wins.
            premiereEtapeID = (From x As XmlNode In firstsNodesSelected.OfType(Of XmlNode)()
                               Where x.Attributes("estPremiereEtape") IsNot Nothing AndAlso x.Attributes("estPremiereEtape").InnerText = "true"
                               Select x.Attributes("id").InnerText).FirstOrDefault


            If String.IsNullOrEmpty(premiereEtapeID) Then
                ' Fallback: the first etape of the acceuil scenario under lorvodor/fluxTravail;
                ' the configuration must contain it, or this line throws on a null node.
                premiereEtapeID = ConfigXML.SelectSingleNode("lorvodor/fluxTravail/scenario[@id='acceuil']/etape[1]").Attributes("id").InnerText
            End If

            Return premiereEtapeID
        End Function
#End Region


#Region "actions publiques"
        Protected Sub OnPreviewEtapeChanged(ByVal e As EtapeChangedArgs)
            ' DynamicInvoke calls each delegate combined in the field in turn, all sharing the
            ' same arguments object, so any of them can set Cancel.
            If Me.PreviewEtapeChangedHandler IsNot Nothing Then
                Me.PreviewEtapeChangedHandler.DynamicInvoke(Me, e)
            End If
        End Sub

        Public Function GetDomaineValeurMessageCommun(iD As String) As String

            ' Returns Nothing when no common domain value has that ID.
            Return (From valeur As DomaineValeurDataSet.DomaineValeurRow In Me.DomaineValeursCommun Where valeur.ID = iD Select valeur.Message).FirstOrDefault

        End Function

        Public Sub RechargerDossier()

            ' Reloads and goes back to the default step.
            Me.RechargerDossier(False)
        End Sub

        Public Sub RechargerDossier(demeurerALaMemeEtape As Boolean)
            Dim idEtapeDestination As String = Nothing

            ' When asked to stay, the current step ID is captured before the reload clears it.
            If demeurerALaMemeEtape Then
                idEtapeDestination = Me.IDEtapeCourante
            End If

            RechargerDossier(idEtapeDestination)
        End Sub

        Public Sub RechargerDossier(naviguerAEtapeID As String)
            Dim idDossiers As Integer = Me.DossiersID

            Dim evenementCourant As Evenement = Me.EvenementEnCours

            ' Setting 0 and then the old ID forces the DossiersID setter to clear every cache,
            ' since assigning the same value would do nothing.
            Me.DossiersID = 0
            Me.DossiersID = idDossiers

            ' The event is dropped when the reloaded sub-file's type contains "E"; otherwise the
            ' previous event is given back.
            If Me.SousDossier IsNot Nothing AndAlso Me.SousDossier.sdoss_type.Contains("E") Then
                evenementCourant = Nothing
            End If

            ' After the reset the event field is empty, so a non-null event takes the "first
            ' event" branch and sets ModeEdition.
            Me.EvenementEnCours = evenementCourant

            ' On s'assure qu'on recharge bien le sous-dossier
            Me._sousDossier = IdentifierDossierCourant()


            ' Navigation happens last, once the scenarios and steps match the reloaded sub-file;
            ' an empty ID leaves the default step.
            If Not String.IsNullOrEmpty(naviguerAEtapeID) Then
                Me.Naviguer(naviguerAEtapeID)
            End If


        End Sub

        Protected Overridable Sub OnPropertyChanged(ByVal e As PropertyChangedEventArgs)
            RaiseEvent PropertyChanged(Me, e)
        End Sub

        Public Sub RechargerDomaineValeur()
            ' Clears the cache only; the next read of DomaineValeursCommun queries again.
            Me._domaineValeursCommun = Nothing
        End Sub

        Public Sub VerifierDossiers()
            Dim bdVide As Boolean = True
            Dim modeleDossiers As New Model.Dossiers()

            Using tableDossiers As DossiersDataSet.DossiersDataTable = modeleDossiers.GetData(New DossiersCritere)
                ' bdVide ends up False when the unfiltered table is missing or has no rows, and
                ' True otherwise; the restore below runs only when it is False and the backup file
                ' exists.
                bdVide = If(tableDossiers Is Nothing OrElse tableDossiers.Rows.Count <= 0, False, True)

            End Using

            If Not bdVide AndAlso File.Exists(RepertoiresLORVODOR.BackUpProgicielLORVODOR) Then

                Using bd As New Utilitaires.BD()
                    ' On les charges dans un dataset séparé du modèle  car ils ont été obtenus directement dans le XML de Backup


                    Dim dossiersOfficiels As New DossiersDataSet()
                    ' Constraints are turned off so the backup XML can be read into the dataset
                    ' without being checked against the schema's rules.
                    dossiersOfficiels.EnforceConstraints = False
                    dossiersOfficiels.ReadXml(RepertoiresLORVODOR.BackUpProgicielLORVODOR)

                    For Each d In dossiersOfficiels.Dossiers

                        ' A backup row is reinserted only if its database exists; the sub-files of
                        ' that row then have their file ID updated to the reinserted ID.
                        If bd.EstBdExistante(d.doss_Nom_BD) Then

                            ' On réinsère manuellement dans la BD de progiciel vide
                            modeleDossiers.InsererTelQuel(d)

                            ' On corrige le mauvais dossierID qui prenait un ID par défaut dans la BD de données
                            Dim sousDossiers As New Model.Sous_dossier(d.DossiersID)
                            sousDossiers.UpdateAllDossierID(New Sous_dossierCritere With {.DossierID = d.DossiersID})
                        End If

                    Next
                End Using


                ' S'assurer qu'on ne ferme pas l'application avec un Dossiers.xml vide
                ' ce qui arriverait si le processus ce termine avant l'ouverture d'un dossier à l'exterieur.
                ' Si on ne fait pas cette sauvegarde, la prochaine ouverture du dossier provoquerait une erreure.

                Me._dossiers = Nothing

            End If

            ' Runs whether or not a restore happened.
            modeleDossiers.SauvegarderProgicielLORVODOR()
        End Sub

        Public Sub NaviguerAEtapeEvenement()
            ' Jumps to the fixed step ID "507" moving backward, so Uri-less targets are passed
            ' over toward earlier steps.
            Naviguer("507", False)
        End Sub

        Public Function DeterminerTypeSousDossier() As EnumTypeSousDossier

            ' Nothing converts to the enum's default value when no sub-file is loaded.
            If Me._sousDossier Is Nothing Then
                Return Nothing
            End If
            Return DeterminerTypeSousDossier(Me._sousDossier.sdoss_type)

        End Function

        Public Shared Function DeterminerTypeSousDossier(pCodeType As String) As EnumTypeSousDossier
            ' Uses only the first character. Example: "M1A" gives EvaluationMaintien. Any other
            ' letter throws; an empty code throws from Substring and a null code from the call
            ' itself.
            Select Case pCodeType.Substring(0, 1)
                Case "E"
                    Return EnumTypeSousDossier.Evenement
                Case "M"
                    Return EnumTypeSousDossier.EvaluationMaintien
                Case "V"
                    Return EnumTypeSousDossier.VerificationAdmissibilité
                Case Else
                    Throw New Exception("TODO : Code type non supporté")
            End Select
        End Function

        Public Function AfficherScenarioPremierMaintient() As Boolean
            Dim afficher As Boolean = False
            ' Only maintenance types starting with "M1A" or "M1N" qualify (so "M1NA" does too). A
            ' filled first-payment date answers True without a query; otherwise the model is asked
            ' whether this is the first event.
            If SousDossierMaintienCourant IsNot Nothing AndAlso _
                (SousDossierMaintienCourant.sdoss_type.StartsWith("M1A") OrElse SousDossierMaintienCourant.sdoss_type.StartsWith("M1N")) Then
                If SousDossierMaintienCourant IsNot Nothing AndAlso Not SousDossierMaintienCourant.Issdoss_date_premier_versement_exerciceNull Then
                    afficher = True
                Else
                    Dim sousDossierMaintien As ExtrantObtenirSousDossiersMaintient
                    Dim modele As New Model.Sous_dossier(DossiersID)
                    sousDossierMaintien = modele.ObtenirSousDossiersMaintient(New IntrantObtenirSousDossiersMaintient() With {.IdSousDossierMaintien = SousDossierMaintienCourantID.Value})

                    afficher = sousDossierMaintien.EstPremierEvenement
                End If

            End If
            Return afficher

        End Function


        Public ReadOnly Property EstEvenementEcartPresent As Boolean
            Get

                ' Needs a maintenance sub-file whose type is exactly "M1A" or "M1NA"; the
                ' salary-gap service is then asked about existing gaps, with SousDossierID passed
                ' as the maintenance ID.
                If Me.SousDossierMaintienCourantID IsNot Nothing Then
                    If Me.SousDossierMaintienCourant.sdoss_type = "M1A" OrElse Me.SousDossierMaintienCourant.sdoss_type = "M1NA" Then
                        Dim modele As IServiceEcartSalaire = New ServiceEcartSalaire(Me.DossiersID)


                        Return modele.EstEcartSalarialPresent(New IntrantEstEcartSalarialPresent() With {.IdSousDossierMaintient = Me.SousDossierID, .CategorieEcartCalcul = EnumCategorieEcartCalcul.EcartExistant})
                    End If
                End If


                Return False

            End Get
        End Property

#End Region
        ''' <summary>
        ''' Set by callers and not read anywhere in this class.
        ''' </summary>
        Public Property ExempleAOuvrir As Enums.ExempleAOuvrirEnum
    End Class

#End Region
End Namespace
