' Backs the screen where each job category of the current sub-file gets a level and a
' justification text per sub-factor. There are three entry modes, chosen by ModeSaisieAssistant
' and ModeSaisieRapideParSousFacteur: one sub-factor of one category through a level list, one
' sub-factor across all categories through the CategoriesParSousFacteur rows, or every sub-factor
' of one category through the ten Formation…Inconvenient pairs. Choosing a category or sub-factor
' loads the saved rows into two dictionaries keyed by sub-factor, and the bound properties read
' and write those dictionaries. MettreAjour writes back by deleting and re-inserting one record
' per category and criterion pair. It then drops the cached tables so their lazy getters query
' again, and reloads through AssignerProprietes.
Imports LORVODOR.Model.Enums
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.Model.Base
Imports LORVODOR.BD
Imports System.ComponentModel
Imports LORVODOR.Model.EvaluationJustification

Partial Public Class EvaluationCategoriesViewModel
    Inherits ViewModelBase

#Region "IViewModel"

    ''' <summary>
    ''' The context handed to the base is what MainContext returns later, and its DossiersID and
    ''' SousDossierID pick the store and the sub-file for every query and save below.
    ''' </summary>
    Public Sub New(ByVal mainContext As DataContext.MainWindowDataContext)
        MyBase.New(mainContext)
    End Sub

    ''' <summary>
    ''' Loads the selected category's saved values and texts into the dictionaries, then fills the
    ''' level, help flag, text and titles for the selected sub-factor. Backing fields are written
    ''' directly so that EstValeurChangeeParUtilisateur stays as it was; the notifications at the
    ''' end make the bindings read everything again.
    ''' </summary>
    Protected Overrides Sub AssignerProprietesSpecifique()
        If CategorieSelectionne IsNot Nothing Then
            ' Reading CategorieSelectionne can itself store a new IDcategorieSelectionne and run
            ' AssignerProprietes again when the stored id matches no category (see its getter).
            _nomCategorie = CategorieSelectionne.categ_nom

            ' Only the evaluation rows of the selected category are walked, one per criterion that
            ' has a saved record.
            For Each cej As Evaluation_JustificationDataSet.Evaluation_JustificationRow In (From c As Evaluation_JustificationDataSet.Evaluation_JustificationRow In EvaluationsJustification
                                                                                            Where c.categ_emplo_ID = CategorieSelectionne.categ_empl_ID
                                                                                            Select c)

                ' The row's integer criter_just_ID becomes the enum key under which both
                ' dictionaries store values.
                Dim critereJustification As SousFacteurCritereJustification.SousFacteurCritereJustificationValeur = SousFacteurCritereJustification.ToSousFacteurCritereJustification(cej.criter_just_ID)

                ' A null value column adds no entry, so GetCritereJustificationValeur later reads
                ' 0 for that sub-factor.
                If Not cej.Isevaluation_just_valeurNull Then
                    SetCritereJustificationValeur(critereJustification, cej.evaluation_just_valeur)
                End If

                ' Likewise a null text adds no entry and the text getters then return Nothing.
                If Not cej.Isevaluation_just_texteNull Then
                    SetCritereJustificationJustification(critereJustification, cej.evaluation_just_texte)
                End If
            Next

            ' This block runs when a sub-factor is selected, i.e. CriterJustIdSelectionne is not
            ' NonDefini, which its getter normally avoids by choosing a default.
            If CriterJustIdSelectionne <> SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.NonDefini AndAlso
                CriterJustIdSelectionne <> SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.NonDefini Then

                Dim sousFacteur As SousFacteurCritereJustification.SousFacteurCritereJustificationValeur = SousFacteurCritereJustification.ToSousFacteurCritereJustification(CriterJustIdSelectionne)
                ' Falls back to 0 when the sub-factor has no saved value; since the levels are
                ' numbered from 1, NiveauSousFacteurSelectionne then finds no item and the list
                ' shows no selection.
                _idNiveauSousFacteurSelectionne = GetCritereJustificationValeur(sousFacteur)
                ' Marks this sub-factor as the only one whose help flag is True, because
                ' SetAideSousFacteur clears the other entries first.
                SetAideSousFacteur(sousFacteur, True)
                _justification = GetCritereJustificationJustification(sousFacteur)

                ' Looks up the criterion row to show its factor and sub-factor titles; if no row
                ' has this id, the titles keep whatever they held before.
                Dim critere As Critere_JustificationDataSet.Critere_JustificationRow =
                    (From crit As Critere_JustificationDataSet.Critere_JustificationRow In CriteresJustification
                     Where crit.criter_just_ID = CriterJustIdSelectionne
                     Select crit).FirstOrDefault

                If critere IsNot Nothing Then
                    _criterTitreFacteur = critere.criter_titre_facteur
                    _criterTitreSousFacteur = critere.criter_titre_sous_facteur
                End If
            End If
        End If


        ' One notification per bound name is needed here because the fields above were set without
        ' going through the property setters.
        OnPropertyChanged(New PropertyChangedEventArgs("CategoriesParSousFacteur"))
        OnPropertyChanged(New PropertyChangedEventArgs("NomCategorie"))
        OnPropertyChanged(New PropertyChangedEventArgs("Formation"))
        OnPropertyChanged(New PropertyChangedEventArgs("Experience"))
        OnPropertyChanged(New PropertyChangedEventArgs("Dexterite"))
        OnPropertyChanged(New PropertyChangedEventArgs("Decision"))
        OnPropertyChanged(New PropertyChangedEventArgs("Communication"))
        OnPropertyChanged(New PropertyChangedEventArgs("Supervision"))
        OnPropertyChanged(New PropertyChangedEventArgs("EffortIntellectuel"))
        OnPropertyChanged(New PropertyChangedEventArgs("Concentration"))
        OnPropertyChanged(New PropertyChangedEventArgs("EffortPhysique"))
        OnPropertyChanged(New PropertyChangedEventArgs("Inconvenient"))
        OnPropertyChanged(New PropertyChangedEventArgs("InconvenientJustification"))
        OnPropertyChanged(New PropertyChangedEventArgs("EffortPhysiqueJustification"))
        OnPropertyChanged(New PropertyChangedEventArgs("ConcentrationJustification"))
        OnPropertyChanged(New PropertyChangedEventArgs("EffortIntellectuelJustification"))
        OnPropertyChanged(New PropertyChangedEventArgs("SupervisionJustification"))
        OnPropertyChanged(New PropertyChangedEventArgs("CommunicationJustification"))
        OnPropertyChanged(New PropertyChangedEventArgs("DexteriteJustification"))
        OnPropertyChanged(New PropertyChangedEventArgs("FormationJustification"))
        OnPropertyChanged(New PropertyChangedEventArgs("DecisionJustification"))
        OnPropertyChanged(New PropertyChangedEventArgs("ExperienceJustification"))
        OnPropertyChanged(New PropertyChangedEventArgs("NiveauSousFacteurSelectionne"))
        OnPropertyChanged(New PropertyChangedEventArgs("NiveauxFormation"))
        OnPropertyChanged(New PropertyChangedEventArgs("Justification"))

        ' CriterJustIdSelectionne is announced too, since its getter may have just picked a
        ' default sub-factor during this pass.
        OnPropertyChanged(New PropertyChangedEventArgs("CriterTitreFacteur"))
        OnPropertyChanged(New PropertyChangedEventArgs("CriterTitreSousFacteur"))
        OnPropertyChanged(New PropertyChangedEventArgs("CriterJustIdSelectionne"))
    End Sub

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "EvaluationCategories"
        End Get
    End Property

    ''' <summary>
    ''' Resets the state tied to one category: the text, both value dictionaries, the level, the
    ''' titles and the cached level list. The selected sub-factor and the help flags are not
    ''' touched, so they carry over to the next category.
    ''' </summary>
    Protected Overrides Sub AmorcerProprietes()
        _justification = Nothing

        CritereJustificationValeurs.Clear()
        CritereJustificationJustifications.Clear()
        _idNiveauSousFacteurSelectionne = 0
        _criterTitreFacteur = Nothing
        _criterTitreSousFacteur = Nothing

        _niveauxFormation = Nothing
    End Sub

    ''' <summary>
    ''' Saves according to the entry mode and returns True, or returns False without saving when no
    ''' sub-factor is selected. The assistant and detailed modes write for the selected category,
    ''' while the rapid mode writes one record per category row shown.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean

        If CriterJustIdSelectionne <> SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.NonDefini Then

            ' Used by the assistant and detailed branches; the rapid branch takes each row's own
            ' categ_empl_ID instead.
            Dim categoriePk As Integer = CategorieSelectionne.categ_empl_ID

            If ModeSaisieAssistant Then 'si mode saisie assistant

                ' Assistant mode writes a single pair: the selected sub-factor and category, with
                ' the text and level held in Justification and IDNiveauSousFacteurSelectionne.
                EnregistrerEvaluationJustification(CriterJustIdSelectionne, categoriePk, Justification, IDNiveauSousFacteurSelectionne)
                _evaluationsJustification = Nothing 'reset evaluation justification pour rowcollection set a jour
            Else
                If ModeSaisieRapideParSousFacteur Then 'si mode saisir facteur

                    ' Rapid mode: each row holds one category's value and text for the selected
                    ' sub-factor, as edited directly in the grid.
                    For Each cat As V_CategEvalJustiDataSet.V_CategEvalJustiRow In CategoriesParSousFacteur
                        Dim valeur As Nullable(Of Integer) = Nothing
                        ' A value of 0 counts as no value, the same as a null column.
                        If Not cat.Isevaluation_just_valeurNull AndAlso cat.evaluation_just_valeur > 0 Then
                            valeur = cat.evaluation_just_valeur
                        End If
                        Dim justificationCategorie As String = Nothing
                        If Not cat.Isevaluation_just_texteNull AndAlso Not String.IsNullOrEmpty(cat.evaluation_just_texte) Then
                            justificationCategorie = cat.evaluation_just_texte
                        End If

                        ' A row left with neither value nor text is skipped, so its stored record
                        ' is neither deleted nor rewritten. With text only, v stays 0 and the
                        ' record is stored with a null value.
                        If valeur.HasValue OrElse Not String.IsNullOrEmpty(justificationCategorie) Then
                            Dim v As Integer = 0
                            If valeur.HasValue Then
                                v = valeur.Value
                            End If
                            EnregistrerEvaluationJustification(cat.criter_just_ID, cat.categ_empl_ID, justificationCategorie, v)
                        End If
                    Next
                Else 'si mode saisie detailler

                    ' Detailed mode writes one record per criterion in CriteresJustification for
                    ' the selected category, even if the dictionaries hold nothing for it. A
                    ' sub-factor with value 0 and no text is therefore deleted and re-inserted
                    ' with both columns null.
                    For Each cej As Critere_JustificationDataSet.Critere_JustificationRow In CriteresJustification

                        Dim SousFacteur As SousFacteurCritereJustification.SousFacteurCritereJustificationValeur = SousFacteurCritereJustification.ToSousFacteurCritereJustification(cej.criter_just_ID)
                        ' Reads 0 and Nothing for sub-factors the user never filled, which
                        ' EnregistrerEvaluationJustification turns into nulls.
                        Dim valeur As Integer = GetCritereJustificationValeur(SousFacteur)
                        Dim justificationSousFacteur As String = GetCritereJustificationJustification(SousFacteur)

                        EnregistrerEvaluationJustification(SousFacteur, categoriePk, justificationSousFacteur, valeur)

                    Next

                End If
            End If


            ' Every cache that depends on saved evaluations is dropped, so the next reads query
            ' the store again. CriteresJustification is kept because a save does not change it.
            _categories = Nothing
            _evaluationsJustification = Nothing
            _categoriesEvaluationJustification = Nothing
            _categoriesParSousFacteur = Nothing

            ' A PropertyChangedEventArgs with no property name tells bindings that every property
            ' of this object may have changed.
            OnPropertyChanged(New PropertyChangedEventArgs(Nothing))
            ' Rebuilds the dictionaries, level and titles from the data just reloaded.
            AssignerProprietes()

            Return True
        Else
            Return False
        End If


    End Function


    ''' <summary>
    ''' Writes the record for one category and criterion pair by deleting any existing one and
    ''' inserting a fresh row. Empty text and values of 0 or below are stored as nulls; for example,
    ''' valeur 0 with text "abc" inserts a row with a null value and "abc" as text. The inserted row
    ''' is returned.
    ''' </summary>
    Private Function EnregistrerEvaluationJustification(ByVal criter_just_ID As Integer, ByVal categ_emplo_ID As Integer, _
                                                        ByVal texteJustification As String, ByVal valeur As Integer) As Evaluation_JustificationDataSet.Evaluation_JustificationRow

        'supprimer si existe ancienn evaluatiuon
        Dim bl As New Model.Evaluation_Justification(MainContext.DossiersID)

        ' Deleting by the composite key first keeps at most one record per category and criterion,
        ' whatever was stored before.
        bl.Delete(New Evaluation_Justification_Base.Evaluation_JustificationKey() With {.Categ_emplo_ID = categ_emplo_ID, .Criter_just_ID = criter_just_ID})

        'enregistre evaluation justification

        Dim eval As Evaluation_JustificationDataSet.Evaluation_JustificationRow = New Evaluation_JustificationDataSet.Evaluation_JustificationDataTable() _
            .NewEvaluation_JustificationRow()
        ' The fresh DataTable only supplies a typed row; NewEvaluation_JustificationRow does not
        ' add the row to that table.
        eval.categ_emplo_ID = categ_emplo_ID
        eval.criter_just_ID = criter_just_ID

        ' Nothing and "" both give a null text column.
        If Not String.IsNullOrEmpty(texteJustification) Then
            eval.evaluation_just_texte = texteJustification
        Else
            eval.Setevaluation_just_texteNull()
        End If

        ' 0 and negative values both give a null value column, so no record stores a 0.
        If valeur > 0 Then
            eval.evaluation_just_valeur = valeur
        Else
            eval.Setevaluation_just_valeurNull()
        End If

        'mise a jour
        bl.Insert(eval)

        Return eval
    End Function

    ''' <summary>
    ''' This screen offers no deletion of an element; it reports False and removes nothing.
    ''' </summary>
    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' No property names are listed for the base class to handle here.
    ''' </summary>
    Protected Overrides ReadOnly Property ProprietesListe As System.Collections.Generic.List(Of String)
        Get
            Return New List(Of String)
        End Get
    End Property

    ''' <summary>
    ''' No column reports a validation message from this class; Nothing means no error for every
    ''' name.
    ''' </summary>
    Protected Overrides ReadOnly Property Validation(ByVal columnName As String) As String
        Get
            Return Nothing
        End Get
    End Property

#End Region

#Region "PROPRIETES"

    'nom de la categorie
    Private _nomCategorie As String
    ''' <summary>
    ''' Going through this setter marks the screen as changed, whereas AssignerProprietesSpecifique
    ''' writes _nomCategorie directly and does not.
    ''' </summary>
    Public Property NomCategorie() As String
        Get
            Return _nomCategorie
        End Get
        Set(ByVal value As String)
            If _nomCategorie <> value Then
                _nomCategorie = value
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("NomCategorie"))
            End If
        End Set
    End Property

    'valeur des criteres ET JUSTIFICATIONS selectionnees
    Private _critereJustificationValeurs As Dictionary(Of SousFacteurCritereJustification.SousFacteurCritereJustificationValeur, Integer)
    ''' <summary>
    ''' Level chosen per sub-factor for the selected category, created on first use. It is filled
    ''' from the saved rows, written by the ten value setters and the level list, and read back by
    ''' MettreAjour in detailed mode.
    ''' </summary>
    Private ReadOnly Property CritereJustificationValeurs() As Dictionary(Of SousFacteurCritereJustification.SousFacteurCritereJustificationValeur, Integer)
        Get
            If _critereJustificationValeurs Is Nothing Then
                _critereJustificationValeurs = New Dictionary(Of SousFacteurCritereJustification.SousFacteurCritereJustificationValeur, Integer)
            End If
            Return _critereJustificationValeurs
        End Get
    End Property

    Private _critereJustificationJustifications As Dictionary(Of SousFacteurCritereJustification.SousFacteurCritereJustificationValeur, String)
    ''' <summary>
    ''' Justification text per sub-factor, kept alongside the values above with the same keys and
    ''' life cycle.
    ''' </summary>
    Private ReadOnly Property CritereJustificationJustifications() As Dictionary(Of SousFacteurCritereJustification.SousFacteurCritereJustificationValeur, String)
        Get
            If _critereJustificationJustifications Is Nothing Then
                _critereJustificationJustifications = New Dictionary(Of SousFacteurCritereJustification.SousFacteurCritereJustificationValeur, String)
            End If
            Return _critereJustificationJustifications
        End Get
    End Property

    'FORMATION VALEUR
    'pour binder la selection
    Public Property Formation() As Integer
        Get
            Return GetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Formation)
        End Get
        Set(ByVal value As Integer)
            ' The comparison goes through the getter, so a sub-factor with no entry reads as 0.
            ' Setting 0 on it does nothing and leaves the change flag as it was.
            If Formation <> value Then
                SetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Formation, value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("Formation"))
            End If
        End Set
    End Property

    'FORMATION JUSTIFICATION
    Public Property FormationJustification As String
        Get
            Return GetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Formation)
        End Get
        Set(ByVal Value As String)
            ' VB string <> treats Nothing and "" as equal, so clearing a sub-factor that has no
            ' text does not set the change flag or add an entry.
            If FormationJustification <> Value Then
                SetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Formation, Value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("FormationJustification"))
            End If
        End Set
    End Property

    'EXPERIENCE VALEUR ET JUSTIFICATION
    'pour binder la selection
    Public Property Experience() As Integer
        Get
            Return GetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Experience)
        End Get
        Set(ByVal value As Integer)
            If Experience <> value Then
                SetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Experience, value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("Experience"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Experience value and text follow the same pattern as Formation, keyed by the Experience
    ''' sub-factor.
    ''' </summary>
    Public Property ExperienceJustification As String
        Get
            Return GetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Experience)
        End Get
        Set(ByVal Value As String)
            If ExperienceJustification <> Value Then
                SetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Experience, Value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("ExperienceJustification"))
            End If
        End Set
    End Property

    'DEXTERITE VALEUR ET JUSTIFICATION
    Public Property Dexterite() As Integer
        Get
            ' Dexterite reads and writes the Dexterite entry of the value dictionary.
            Return GetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Dexterite)
        End Get
        Set(ByVal value As Integer)
            If Dexterite <> value Then
                SetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Dexterite, value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("Dexterite"))
            End If
        End Set
    End Property

    Public Property DexteriteJustification As String
        Get
            Return GetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Dexterite)
        End Get
        Set(ByVal Value As String)
            If DexteriteJustification <> Value Then
                SetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Dexterite, Value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("DexteriteJustification"))
            End If
        End Set
    End Property

    'DECISION VALEUR ET JUSTIFICATION
    Public Property Decision() As Integer
        Get
            ' The Decision pair is stored under the Imputabilite key, not under a key named
            ' Decision.
            Return GetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Imputabilite)
        End Get
        Set(ByVal value As Integer)
            If Decision <> value Then
                SetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Imputabilite, value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("Decision"))
            End If
        End Set
    End Property

    Public Property DecisionJustification As String
        Get
            ' The Decision text shares the Imputabilite key with the Decision value.
            Return GetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Imputabilite)
        End Get
        Set(ByVal Value As String)
            If DecisionJustification <> Value Then
                SetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Imputabilite, Value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("DecisionJustification"))
            End If
        End Set
    End Property

    'COMMUNICATION VALEUR ET JUSTIFICATION
    Public Property Communication() As Integer
        Get
            ' Communication uses its own key in both dictionaries.
            Return GetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Communication)
        End Get
        Set(ByVal value As Integer)
            If Communication <> value Then
                SetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Communication, value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("Communication"))
            End If
        End Set
    End Property

    Public Property CommunicationJustification As String
        Get
            Return GetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Communication)
        End Get
        Set(ByVal Value As String)
            If CommunicationJustification <> Value Then
                SetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Communication, Value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("CommunicationJustification"))
            End If
        End Set
    End Property

    'SUPERVISION VALEUR ET JUSTIFICATION
    Public Property Supervision() As Integer
        Get
            ' Supervision uses the Supervision key in both dictionaries.
            Return GetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Supervision)
        End Get
        Set(ByVal value As Integer)
            If Supervision <> value Then
                SetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Supervision, value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("Supervision"))
            End If
        End Set
    End Property

    Public Property SupervisionJustification As String
        Get
            Return GetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Supervision)
        End Get
        Set(ByVal Value As String)
            If SupervisionJustification <> Value Then
                SetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Supervision, Value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("SupervisionJustification"))
            End If
        End Set
    End Property

    'EFFORT INTELLECTUEL VALEUR ET JUSTIFICATION
    Public Property EffortIntellectuel() As Integer
        Get
            ' EffortIntellectuel keeps its value under the EffortIntellectuel key.
            Return GetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.EffortIntellectuel)
        End Get
        Set(ByVal value As Integer)
            If EffortIntellectuel <> value Then
                SetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.EffortIntellectuel, value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("EffortIntellectuel"))
            End If
        End Set
    End Property

    Public Property EffortIntellectuelJustification As String
        Get
            Return GetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.EffortIntellectuel)
        End Get
        Set(ByVal Value As String)
            If EffortIntellectuelJustification <> Value Then
                SetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.EffortIntellectuel, Value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("EffortIntellectuelJustification"))
            End If
        End Set
    End Property

    'CONCENTRATION VALEUR ET JUSTIFICATION
    Public Property Concentration() As Integer
        Get
            ' Concentration keeps its value under the Concentration key.
            Return GetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Concentration)
        End Get
        Set(ByVal value As Integer)
            If Concentration <> value Then
                SetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Concentration, value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("Concentration"))
            End If
        End Set
    End Property

    Public Property ConcentrationJustification As String
        Get
            Return GetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Concentration)
        End Get
        Set(ByVal Value As String)
            If ConcentrationJustification <> Value Then
                SetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Concentration, Value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("ConcentrationJustification"))
            End If
        End Set
    End Property

    'EFFORT PHYSIQUE VALEURS ET JUSTIFICATION
    Public Property EffortPhysique() As Integer
        Get
            ' EffortPhysique keeps its value under the EffortPhysique key.
            Return GetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.EffortPhysique)
        End Get
        Set(ByVal value As Integer)
            If EffortPhysique <> value Then
                SetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.EffortPhysique, value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("EffortPhysique"))
            End If
        End Set
    End Property

    Public Property EffortPhysiqueJustification As String
        Get
            Return GetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.EffortPhysique)
        End Get
        Set(ByVal Value As String)
            If EffortPhysiqueJustification <> Value Then
                SetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.EffortPhysique, Value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("EffortPhysiqueJustification"))
            End If
        End Set
    End Property

    'INCONVENIENT VALEUR ET JUSTIFICATION
    Public Property Inconvenient() As Integer
        Get
            ' Inconvenient keeps its value under the Inconvenient key.
            Return GetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Inconvenient)
        End Get
        Set(ByVal value As Integer)
            If Inconvenient <> value Then
                SetCritereJustificationValeur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Inconvenient, value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("Inconvenient"))
            End If
        End Set
    End Property

    Public Property InconvenientJustification As String
        Get
            Return GetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Inconvenient)
        End Get
        Set(ByVal Value As String)
            If InconvenientJustification <> Value Then
                SetCritereJustificationJustification(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Inconvenient, Value)
                EstValeurChangeeParUtilisateur = True
                OnPropertyChanged(New PropertyChangedEventArgs("InconvenientJustification"))
            End If
        End Set
    End Property

    'aide facteur
    Private _aideSousFacteurs As Dictionary(Of SousFacteurCritereJustification.SousFacteurCritereJustificationValeur, Boolean)
    ''' <summary>
    ''' Holds at most one entry, because SetAideSousFacteur clears the dictionary before adding.
    ''' Every sub-factor without an entry reads False.
    ''' </summary>
    Private ReadOnly Property AideSousFacteurs() As Dictionary(Of SousFacteurCritereJustification.SousFacteurCritereJustificationValeur, Boolean)
        Get
            If _aideSousFacteurs Is Nothing Then
                _aideSousFacteurs = New Dictionary(Of SousFacteurCritereJustification.SousFacteurCritereJustificationValeur, Boolean)
            End If
            Return _aideSousFacteurs
        End Get
    End Property

    ''' <summary>
    ''' Setting any Aide property, even to False, replaces the single entry, so the other nine flags
    ''' all read False afterwards.
    ''' </summary>
    Public Property AideFormation() As Boolean
        Get
            Return GetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Formation)
        End Get
        Set(ByVal value As Boolean)
            SetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Formation, value)
        End Set
    End Property

    Public Property AideExperience() As Boolean
        Get
            Return GetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Experience)
        End Get
        Set(ByVal value As Boolean)
            SetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Experience, value)
        End Set
    End Property

    Public Property AideDexterite() As Boolean
        Get
            Return GetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Dexterite)
        End Get
        Set(ByVal value As Boolean)
            SetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Dexterite, value)
        End Set
    End Property

    Public Property AideDecision() As Boolean
        Get
            Return GetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Imputabilite)
        End Get
        Set(ByVal value As Boolean)
            SetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Imputabilite, value)
        End Set
    End Property

    Public Property AideCommunication() As Boolean
        Get
            Return GetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Communication)
        End Get
        Set(ByVal value As Boolean)
            SetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Communication, value)
        End Set
    End Property

    Public Property AideSupervision() As Boolean
        Get
            Return GetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Supervision)
        End Get
        Set(ByVal value As Boolean)
            SetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Supervision, value)
        End Set
    End Property

    Public Property AideEffortIntellectuel() As Boolean
        Get
            Return GetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.EffortIntellectuel)
        End Get
        Set(ByVal value As Boolean)
            SetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.EffortIntellectuel, value)
        End Set
    End Property

    Public Property AideConcentration() As Boolean
        Get
            Return GetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Concentration)
        End Get
        Set(ByVal value As Boolean)
            SetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Concentration, value)
        End Set
    End Property

    Public Property AideEffortPhysique() As Boolean
        Get
            Return GetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.EffortPhysique)
        End Get
        Set(ByVal value As Boolean)
            SetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.EffortPhysique, value)
        End Set
    End Property

    Public Property AideInconvenient() As Boolean
        Get
            Return GetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Inconvenient)
        End Get
        Set(ByVal value As Boolean)
            SetAideSousFacteur(SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.Inconvenient, value)
        End Set
    End Property

    'niveau du sous facteur valeur
    Private _idNiveauSousFacteurSelectionne As Integer
    ''' <summary>
    ''' Most code writes _idNiveauSousFacteurSelectionne directly and raises its own notifications;
    ''' this setter also announces NiveauSousFacteurSelectionne.
    ''' </summary>
    Private Property IDNiveauSousFacteurSelectionne() As Integer
        Get
            Return _idNiveauSousFacteurSelectionne
        End Get
        Set(ByVal value As Integer)
            _idNiveauSousFacteurSelectionne = value
            OnPropertyChanged(New PropertyChangedEventArgs("NiveauSousFacteurSelectionne"))
        End Set
    End Property

    'niveau de formations
    Public Property NiveauSousFacteurSelectionne() As NiveauFormation
        Get
            ' Finds the level item whose Value equals the stored id. For example, id 3 gives the
            ' third item, "3 - …", and id 0 gives Nothing because the numbering starts at 1.
            Return (From nfor As NiveauFormation In NiveauxFormation
                    Where nfor.Value = IDNiveauSousFacteurSelectionne
                    Select nfor).FirstOrDefault
        End Get
        Set(ByVal value As NiveauFormation)
            'POUR QU'ON POUR BINDER AVEC UN COMBO BOX
            If value IsNot Nothing Then
                ' A pick from the list is stored both as the current level and in the value
                ' dictionary under the selected sub-factor, then passed straight to Sauvegarder of
                ' the base class. A Nothing value is ignored.
                _idNiveauSousFacteurSelectionne = value.Value
                SetCritereJustificationValeur(CriterJustIdSelectionne, value.Value)
                Sauvegarder()
            End If

        End Set
    End Property

    'EST UNE VALEUR CHANGER PAR L'UTILISATEUR
    Private _estValeurChangeeParUtilisateur As Boolean = False
    ''' <summary>
    ''' This flag is the whole of EstEtatChange. Setters in this class set it to True, and no code
    ''' in this class sets it back to False.
    ''' </summary>
    Public Property EstValeurChangeeParUtilisateur As Boolean
        Get
            Return _estValeurChangeeParUtilisateur
        End Get
        Set(ByVal value As Boolean)
            _estValeurChangeeParUtilisateur = value
        End Set
    End Property

    '*****************
    'idcategoric selectionner
    '**************************
    Private _iDcategorieSelectionne As Integer
    ''' <summary>
    ''' Changing the id notifies the binding and reloads every value, text and title for the new
    ''' category through AssignerProprietes.
    ''' </summary>
    Public Property IDcategorieSelectionne() As Integer
        Get
            Return _iDcategorieSelectionne
        End Get
        Set(ByVal value As Integer)
            If _iDcategorieSelectionne <> value Then
                _iDcategorieSelectionne = value
                OnPropertyChanged(New PropertyChangedEventArgs("IDcategorieSelectionne"))
                AssignerProprietes()

            End If
        End Set
    End Property

    'CATEGORIES EMPLOI

    Private WithEvents _categories As vueCategorieEmplois_Evaluation_JustificationCrossTabDataSet.vueCategorieEmplois_Evaluation_JustificationCrossTabDataTable
    ''' <summary>
    ''' Crosstab of the sub-file's job categories with one column per sub-factor, queried once and
    ''' kept until MettreAjour drops it.
    ''' </summary>
    Public ReadOnly Property Categories() As vueCategorieEmplois_Evaluation_JustificationCrossTabDataSet.vueCategorieEmplois_Evaluation_JustificationCrossTabDataTable
        Get
            If _categories Is Nothing Then
                Dim bl As New Model.VueCategorieEmplois_Evaluation_JustificationCrossTab(MainContext.DossiersID)
                _categories = bl.GetData(New vueCategorieEmplois_Evaluation_JustificationCrossTabCritere() _
                                        With {.Sous_dossierID = MainContext.SousDossierID})
            End If

            Return _categories
        End Get
    End Property

    'VUE BASÉ SUR CATEGORIES EMPLOI AVEC LA DERNIÈRE ÉVALUATION SAUVEGARDÉE

    Private WithEvents _categoriesEvaluationJustification As V_CategEvalJustiDataSet.V_CategEvalJustiDataTable
    ''' <summary>
    ''' Each category's value and justification per sub-factor for the current sub-file
    ''' (dbo.GetV_CategEvalJusti), read once and kept until a save or a step change drops it.
    ''' </summary>
    Public ReadOnly Property CategoriesEvaluationJustification As V_CategEvalJustiDataSet.V_CategEvalJustiDataTable
        Get
            If _categoriesEvaluationJustification Is Nothing Then
                _categoriesEvaluationJustification = New V_CategEvalJusti(MainContext.DossiersID).GetData(New V_CategEvalJustiCritere With {.Sous_dossierID = MainContext.SousDossierID})
            End If
            Return _categoriesEvaluationJustification
        End Get
    End Property
    Private _triCategorieSousFacteur As ComponentModel.SortDescription
    ''' <summary>
    ''' Sort used to order the rows of CategoriesParSousFacteur. Until a property name is set, it is
    ''' derived from the default sort of Categories.
    ''' </summary>
    Public Property TriCategorieSousFacteur() As System.ComponentModel.SortDescription
        Get
            If String.IsNullOrEmpty(_triCategorieSousFacteur.PropertyName) Then

                ' Splits a sort string such as "colonne DESC" on spaces into the column name and
                ' an optional direction word.
                Dim sort As String() = Categories.DefaultView.Sort.Split(" ".ToCharArray(), StringSplitOptions.RemoveEmptyEntries)

                Dim ColonneNom As String = sort(0)
                Dim Direction As ComponentModel.ListSortDirection = ComponentModel.ListSortDirection.Ascending

                If sort.Count > 1 Then
                    ' The direction test ignores case, so "asc" and "ASC" give Ascending and any
                    ' other second word gives Descending.
                    Direction = CInt(If(String.Compare(sort(1), "ASC", True) = 0, ComponentModel.ListSortDirection.Ascending, ComponentModel.ListSortDirection.Descending))
                End If

                _triCategorieSousFacteur.PropertyName = ColonneNom
                _triCategorieSousFacteur.Direction = Direction

            End If

            Return _triCategorieSousFacteur
        End Get
        Set(ByVal value As System.ComponentModel.SortDescription)
            ' Dropping the cached rows makes the next read rebuild them in the new order.
            _triCategorieSousFacteur = value
            _categoriesParSousFacteur = Nothing
            OnPropertyChanged(New PropertyChangedEventArgs("CategoriesParSousFacteur"))
        End Set
    End Property

    Private _categoriesParSousFacteur As V_CategEvalJustiDataSet.V_CategEvalJustiRow()
    ''' <summary>
    ''' Builds one entry per category, in the current sort order, holding that category's row for
    ''' the selected sub-factor. When a category has no such row, its entry is Nothing, so the array
    ''' length equals the number of categories.
    ''' </summary>
    Public Property CategoriesParSousFacteur() As V_CategEvalJustiDataSet.V_CategEvalJustiRow()
        Get
            If _categoriesParSousFacteur Is Nothing Then
                Dim criterJustID As Integer = SousFacteurCritereJustification.ToInteger(CriterJustIdSelectionne)
                Dim ListeCategoriesParSousFacteur As New List(Of V_CategEvalJustiDataSet.V_CategEvalJustiRow)

                ' A new view is sorted here, so the sort of Categories.DefaultView, which
                ' TriCategorieSousFacteur reads, is left unchanged.
                Dim viewDefaultCategories As DataView = Categories.AsDataView()
                viewDefaultCategories.ApplyDefaultSort = True
                ' Square brackets let column names containing spaces or other special characters
                ' be used in the sort expression; for example, Descending on colonne gives
                ' "[colonne] DESC".
                viewDefaultCategories.Sort = String.Format("[{0}] {1}", TriCategorieSousFacteur.PropertyName, If(TriCategorieSousFacteur.Direction = ComponentModel.ListSortDirection.Ascending, "ASC", "DESC"))

                For Each drv As DataRowView In viewDefaultCategories
                    ' Each category's id is matched against the evaluation view together with the
                    ' selected criterion id.
                    Dim categEmplID As Integer = Convert.ToInt32(drv("categ_empl_ID"))
                    ListeCategoriesParSousFacteur.Add((From categ As V_CategEvalJustiDataSet.V_CategEvalJustiRow In CategoriesEvaluationJustification
                                                       Where categ.criter_just_ID = criterJustID AndAlso categ.categ_empl_ID = categEmplID
                                                       Select categ).FirstOrDefault)

                Next

                _categoriesParSousFacteur = ListeCategoriesParSousFacteur.ToArray()
            End If

            Return _categoriesParSousFacteur
        End Get
        Set(ByVal value As V_CategEvalJustiDataSet.V_CategEvalJustiRow())
            _categoriesParSousFacteur = value
            OnPropertyChanged(New PropertyChangedEventArgs("CategoriesParSousFacteur"))
        End Set
    End Property


    'criteres justification
    Private _criteresJustification As Critere_JustificationDataSet.Critere_JustificationDataTable
    ''' <summary>
    ''' All criteria, read with an empty filter on first use. The detailed save and the default
    ''' sub-factor choice depend on this table and its first row.
    ''' </summary>
    Public Property CriteresJustification() As Critere_JustificationDataSet.Critere_JustificationDataTable
        Get
            If _criteresJustification Is Nothing Then
                Dim bl As New Model.Critere_Justification(MainContext.DossiersID)
                _criteresJustification = bl.GetData(New Critere_JustificationCritere())
            End If

            Return _criteresJustification
        End Get
        Set(ByVal value As Critere_JustificationDataSet.Critere_JustificationDataTable)
            _criteresJustification = value
            OnPropertyChanged(New PropertyChangedEventArgs("CriteresJustification"))
        End Set
    End Property

    'evaluation justification
    Private _evaluationsJustification As Evaluation_JustificationDataSet.Evaluation_JustificationDataTable
    ''' <summary>
    ''' Saved evaluation rows of the sub-file, queried on first use and dropped after each save so
    ''' the next read reflects it.
    ''' </summary>
    Public Property EvaluationsJustification() As Evaluation_JustificationDataSet.Evaluation_JustificationDataTable
        Get
            If _evaluationsJustification Is Nothing Then
                Dim bl As New Model.Evaluation_Justification(MainContext.DossiersID)
                _evaluationsJustification = bl.GetEvaluation_JustificationBySousDossierID(MainContext.SousDossierID)
            End If

            Return _evaluationsJustification
        End Get
        Set(ByVal value As Evaluation_JustificationDataSet.Evaluation_JustificationDataTable)
            _evaluationsJustification = value
        End Set
    End Property

    'CATEGORIE SELECTIONNE
    Public Property CategorieSelectionne() As vueCategorieEmplois_Evaluation_JustificationCrossTabDataSet.vueCategorieEmplois_Evaluation_JustificationCrossTabRow
        Get
            ' Chooses the category to show: the one with the stored id if any. Otherwise it looks
            ' for the first row with a null in Formation, then in Expérience, and so on through
            ' the ten columns; failing that, it takes the first row. For example, with id 0 and
            ' rows A (all filled) and B (Formation null), B is chosen.
            If Categories IsNot Nothing AndAlso Categories.Count > 0 Then

                'selectionne la derniere evalaution saugarder

                Dim categSelectionne As vueCategorieEmplois_Evaluation_JustificationCrossTabDataSet.vueCategorieEmplois_Evaluation_JustificationCrossTabRow =
                    (From c As vueCategorieEmplois_Evaluation_JustificationCrossTabDataSet.vueCategorieEmplois_Evaluation_JustificationCrossTabRow In Categories
                     Where c.categ_empl_ID = IDcategorieSelectionne
                     Select c).FirstOrDefault

                'si null premier qui a pas de valeur
                If categSelectionne Is Nothing Then

                    ' Declared with upper bound 9, so the array holds ten column names, indexes 0
                    ' to 9.
                    Dim columns(9) As String
                    columns(0) = Categories.FormationColumn.ColumnName
                    columns(1) = Categories.ExpérienceColumn.ColumnName
                    columns(2) = Categories.Dextérité_et_coordinationColumn.ColumnName
                    columns(3) = Categories.ImputabilitéColumn.ColumnName
                    columns(4) = Categories.CommunicationsColumn.ColumnName
                    columns(5) = Categories.SupervisionColumn.ColumnName
                    columns(6) = Categories.Effort_intellectuelColumn.ColumnName
                    columns(7) = Categories.Concentration_et_attention_sensorielleColumn.ColumnName
                    columns(8) = Categories.Effort_physiqueColumn.ColumnName
                    columns(9) = Categories.Inconvénients_et_risquesColumn.ColumnName
                    Dim i As Integer = 0
                    ' Stops at the first column for which some category has a null, so an earlier
                    ' column outranks later ones whatever the row order.
                    While categSelectionne Is Nothing AndAlso i < columns.Length
                        categSelectionne = (From c As vueCategorieEmplois_Evaluation_JustificationCrossTabDataSet.vueCategorieEmplois_Evaluation_JustificationCrossTabRow In Categories
                                            Where c.IsNull(columns(i))
                                            Select c).FirstOrDefault

                        i += 1
                    End While

                End If

                'si null premier element
                If categSelectionne Is Nothing Then
                    categSelectionne = Categories(0)
                End If

                'si differente emmet changement
                If IDcategorieSelectionne <> categSelectionne.categ_empl_ID Then
                    ' Reading this property may store a new id, which runs AssignerProprietes
                    ' through the IDcategorieSelectionne setter.
                    CategorieSelectionne = categSelectionne
                End If

                Return categSelectionne
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As vueCategorieEmplois_Evaluation_JustificationCrossTabDataSet.vueCategorieEmplois_Evaluation_JustificationCrossTabRow)

            If value IsNot Nothing Then
                If value.categ_empl_ID <> IDcategorieSelectionne Then
                    IDcategorieSelectionne = value.categ_empl_ID
                End If
            Else
                ' A Nothing selection stores 0, which makes the getter search again unless some
                ' category has id 0.
                IDcategorieSelectionne = 0
            End If
        End Set
    End Property

    'evaluation justification selectionner
    Public ReadOnly Property Evaluation_JustificationSelectionne() As Evaluation_JustificationDataSet.Evaluation_JustificationRow
        Get
            ' The saved record for the selected category and sub-factor, or Nothing when there is
            ' none.
            If EvaluationsJustification IsNot Nothing Then

                Dim eval As Evaluation_JustificationDataSet.Evaluation_JustificationRow =
                    (From e As Evaluation_JustificationDataSet.Evaluation_JustificationRow In EvaluationsJustification
                     Where e.categ_emplo_ID = IDcategorieSelectionne And
                         e.criter_just_ID = CriterJustIdSelectionne
                     Select e).FirstOrDefault
                Return eval
            End If

            Return Nothing
        End Get
    End Property

    Private _justification As String
    Public Property Justification() As String
        Get
            Return _justification
        End Get
        Set(ByVal value As String)
            _justification = value
            ' Assigning Nothing updates the field without marking the screen as changed.
            If value IsNot Nothing Then
                EstValeurChangeeParUtilisateur = True
            End If

            OnPropertyChanged(New PropertyChangedEventArgs("Justification"))
        End Set
    End Property


    ''' <summary>
    ''' Starts at NonDefini so that the first read chooses a default sub-factor.
    ''' </summary>
    Private _criterJustIdSelectionne As SousFacteurCritereJustification.SousFacteurCritereJustificationValeur = SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.NonDefini 'type de relation

    Public Property CriterJustIdSelectionne() As SousFacteurCritereJustification.SousFacteurCritereJustificationValeur
        Get

            ' Chooses a default: the first criterion for the selected category whose value is null
            ' or 0. If none is found, it falls back to the first criterion in
            ' CriteresJustification. The choice is kept only when its id is above 0; otherwise
            ' NonDefini is returned and the search runs again on the next read.
            If _criterJustIdSelectionne = SousFacteurCritereJustification.SousFacteurCritereJustificationValeur.NonDefini Then

                Dim criter_just_ID As Integer = 0

                If EvaluationsJustification IsNot Nothing Then
                    ' FirstOrDefault on integers returns 0 when nothing matches, which the test
                    ' below turns into the fallback.
                    criter_just_ID = (From e As V_CategEvalJustiDataSet.V_CategEvalJustiRow In CategoriesEvaluationJustification
                                      Where e.categ_empl_ID = IDcategorieSelectionne AndAlso (e.Isevaluation_just_valeurNull OrElse e.evaluation_just_valeur = 0)
                                      Select idCritere = e.criter_just_ID).FirstOrDefault
                End If

                If criter_just_ID <= 0 Then
                    criter_just_ID = CriteresJustification(0).criter_just_ID
                End If

                If criter_just_ID > 0 Then
                    ' Once stored, the field is no longer NonDefini, so later reads skip this
                    ' search until it is reset.
                    _criterJustIdSelectionne = SousFacteurCritereJustification.ToSousFacteurCritereJustification(criter_just_ID)
                End If
            End If
            Return _criterJustIdSelectionne
        End Get
        Set(ByVal value As SousFacteurCritereJustification.SousFacteurCritereJustificationValeur)
            If _criterJustIdSelectionne <> value Then
                _criterJustIdSelectionne = value
                ' The levels, the level picked and the categories' rows are those of the sub-factor chosen.
                _niveauxFormation = Nothing
                _categoriesParSousFacteur = Nothing
                ' Loads the level already stored for the new sub-factor, or 0, so the list shows
                ' that level.
                _idNiveauSousFacteurSelectionne = GetCritereJustificationValeur(value)
                OnPropertyChanged(New PropertyChangedEventArgs("NiveauxFormation"))
                OnPropertyChanged(New PropertyChangedEventArgs("NiveauSousFacteurSelectionne"))
                OnPropertyChanged(New PropertyChangedEventArgs("CategoriesParSousFacteur"))
            End If
        End Set
    End Property

    'titre du facteur
    Private _criterTitreFacteur As String
    Public Property CriterTitreFacteur() As String
        Get
            ' The factor title is shown in upper case; Nothing stays Nothing.
            Return If(_criterTitreFacteur Is Nothing, Nothing, _criterTitreFacteur.ToUpper)
        End Get
        Set(ByVal value As String)
            _criterTitreFacteur = value
            OnPropertyChanged(New PropertyChangedEventArgs("CriterTitreFacteur"))
        End Set
    End Property

    'titre du sous facteur
    Private _criterTitreSousFacteur As String
    Public Property CriterTitreSousFacteur() As String
        Get
            Return _criterTitreSousFacteur
        End Get
        Set(ByVal value As String)
            _criterTitreSousFacteur = value
            OnPropertyChanged(New PropertyChangedEventArgs("CriterTitreSousFacteur"))
        End Set
    End Property

    'choix du mode de saisie facteur ou details
    Private _modeSaisieAssistant As Boolean = True
    ''' <summary>
    ''' The two flags give three modes: assistant (True, False), rapid by sub-factor (False, True),
    ''' and detailed (False, False). Setting this property forces the rapid flag to its opposite, so
    ''' the detailed mode is reached by clearing ModeSaisieRapideParSousFacteur after turning the
    ''' assistant off.
    ''' </summary>
    Public Property ModeSaisieAssistant As Boolean
        Get
            Return _modeSaisieAssistant
        End Get
        Set(ByVal value As Boolean)
            _modeSaisieAssistant = value

            If Not _modeSaisieAssistant Then
                ModeSaisieRapideParSousFacteur = True
            Else
                ModeSaisieRapideParSousFacteur = False
            End If

            ' A mode switch leaves the change flag as it was. EstEtatChange reads
            ' EstValeurChangeeParUtilisateur, which this setter does not touch, and
            ' SetEstEtatChange does nothing in this class.
            Dim estChanger As Boolean = EstEtatChange
            OnPropertyChanged(New PropertyChangedEventArgs("ModeSaisieAssistant"))
            OnPropertyChanged(New PropertyChangedEventArgs("ModeSaisieRapideParSousFacteur"))
            SetEstEtatChange(estChanger)
        End Set
    End Property

    Private _modeSaisieRapideParSousFacteur As Boolean = False
    Public Property ModeSaisieRapideParSousFacteur As Boolean
        Get
            Return _modeSaisieRapideParSousFacteur
        End Get
        Set(ByVal value As Boolean)
            _modeSaisieRapideParSousFacteur = value

            ' Keeps the change flag across the notification, in the same way as the assistant
            ' switch above.
            Dim estChanger As Boolean = EstEtatChange
            OnPropertyChanged(New PropertyChangedEventArgs("ModeSaisieRapideParSousFacteur"))
            SetEstEtatChange(estChanger)
        End Set
    End Property

    ''' <summary>
    ''' One item of the level list: Value is the level number from 1, Text is that number, and Desc
    ''' adds the level description after it.
    ''' </summary>
    Public Class NiveauFormation
        Public Property Value As Integer
        Public Property Text As String
        Public Property Desc As String

        ''' <summary>
        ''' Equality stays the base reference equality, so a bound list matches the exact instances
        ''' held in the cached array.
        ''' </summary>
        Public Overrides Function Equals(ByVal obj As Object) As Boolean
            Return MyBase.Equals(obj)
        End Function
    End Class

    'data source du niveau des formations
    Private _niveauxFormation As NiveauFormation()
    ''' <summary>
    ''' Built for the selected sub-factor and cached until the sub-factor changes or the state is
    ''' reset.
    ''' </summary>
    Public ReadOnly Property NiveauxFormation() As NiveauFormation()
        Get
            If _niveauxFormation Is Nothing Then
                Dim listeFormation As New List(Of NiveauFormation)
                Dim IDNiveau As Integer = 1

                ' Numbers the descriptions in order; for example, descriptions "a" and "b" give
                ' items 1 with "1 - a" and 2 with "2 - b".
                For Each desc As String In SousFacteurCritereJustification.DescriptionNiveaux(CriterJustIdSelectionne)
                    listeFormation.Add(New NiveauFormation() With {.Value = IDNiveau, .Text = IDNiveau.ToString, .Desc = String.Concat(IDNiveau.ToString(), " - ", desc)})
                    IDNiveau += 1
                Next

                _niveauxFormation = listeFormation.ToArray()
            End If

            Return _niveauxFormation
        End Get
    End Property

#End Region


    ''' <summary>
    ''' Nothing is reloaded here when the step changes.
    ''' </summary>
    Protected Overrides Sub EtapeIDChanged()
        'POUR L'INSTANT NE FAIT RIEN
    End Sub

    Protected Overrides Sub InitierClasse()
        'OBSOLETE
    End Sub

    ''' <summary>
    ''' The next step opens only if the base allows it and no category row, apart from those whose
    ''' predominance is neutral, still has a null or 0 value.
    ''' </summary>
    Public Overrides ReadOnly Property EstEtapeSuivanteDisponible As Boolean
        Get

            'retourner si etape precedante autorise l'etape suivante
            Dim estSuivante As Boolean = (From c As V_CategEvalJustiDataSet.V_CategEvalJustiRow In CategoriesEvaluationJustification
                                          Where (c.Isevaluation_just_valeurNull OrElse c.evaluation_just_valeur = 0) AndAlso
                                              Not c.categ_decis_predomin.Equals(PredominanceSexuelle.PredominanceSexuelleToString(PredominanceSexuelle.PredominanceSexuelleValeur.Neutre))
                                          Select c.Isevaluation_just_valeurNull OrElse c.evaluation_just_valeur = 0).FirstOrDefault

            If Not MyBase.EstEtapeSuivanteDisponible OrElse estSuivante Then
                Return False
            End If
            Return True

        End Get
    End Property

    ''' <summary>
    ''' Runs the evaluation-method rule first and returns its result if it is not Nothing. Otherwise
    ''' it returns the page-access rule's result.
    ''' </summary>
    Public Overrides Function ValiderEtape(ByVal args As String) As PropertyExceptionArgs

        Dim exc As PropertyExceptionArgs

        exc = RMU_11_ValiderMethodeEvaluationLORVODOR(args)
        If exc IsNot Nothing Then
            Return exc
        End If

        exc = RMU_00_ValiderAccesPage()


        Return exc

    End Function

#Region " CRITERE JUSTIFICATIONS "

    'retourne la valeur du sous facteur
    Private Function GetCritereJustificationValeur(ByVal sousFacteur As SousFacteurCritereJustification.SousFacteurCritereJustificationValeur) As Integer
        ' A sub-factor never set reads as 0, which no stored level uses, since saves turn 0 into
        ' null.
        Dim val As Integer = 0
        If CritereJustificationValeurs.ContainsKey(sousFacteur) Then
            val = CritereJustificationValeurs(sousFacteur)
        End If

        Return val
    End Function

    'modifier ou ajouter la nouvelle valeur
    Private Sub SetCritereJustificationValeur(ByVal sousFacteur As SousFacteurCritereJustification.SousFacteurCritereJustificationValeur, ByVal valeur As Integer)
        ' Removing before adding replaces any earlier value, so each sub-factor keeps one entry.
        If CritereJustificationValeurs.ContainsKey(sousFacteur) Then
            CritereJustificationValeurs.Remove(sousFacteur)
        End If

        CritereJustificationValeurs.Add(sousFacteur, valeur)
    End Sub

    'retourne la valeur du sous facteur
    Private Function GetCritereJustificationJustification(ByVal sousFacteur As SousFacteurCritereJustification.SousFacteurCritereJustificationValeur) As String
        ' A sub-factor without text reads as Nothing.
        Dim val As String = Nothing
        If CritereJustificationJustifications.ContainsKey(sousFacteur) Then
            val = CritereJustificationJustifications(sousFacteur)
        End If

        Return val
    End Function

    'modifier ou ajouter la nouvelle valeur
    Private Sub SetCritereJustificationJustification(ByVal sousFacteur As SousFacteurCritereJustification.SousFacteurCritereJustificationValeur, ByVal valeur As String)
        If CritereJustificationJustifications.ContainsKey(sousFacteur) Then
            CritereJustificationJustifications.Remove(sousFacteur)
        End If

        CritereJustificationJustifications.Add(sousFacteur, valeur)
    End Sub

    'retourne la valeur du sous facteur
    Private Function GetAideSousFacteur(ByVal sousFacteur As SousFacteurCritereJustification.SousFacteurCritereJustificationValeur) As Boolean
        ' Sub-factors without an entry read False, which is every one except the last set.
        Dim val As Boolean = False
        If AideSousFacteurs.ContainsKey(sousFacteur) Then
            val = AideSousFacteurs(sousFacteur)
        End If

        Return val
    End Function

    'modifier ou ajouter la nouvelle valeur
    Private Sub SetAideSousFacteur(ByVal sousFacteur As SousFacteurCritereJustification.SousFacteurCritereJustificationValeur, ByVal valeur As Boolean)
        ' Clearing first leaves only this sub-factor in the dictionary. All ten flags are then
        ' announced because any of them may have changed.
        AideSousFacteurs.Clear()
        AideSousFacteurs.Add(sousFacteur, valeur)
        OnPropertyChanged(New PropertyChangedEventArgs("AideFormation"))
        OnPropertyChanged(New PropertyChangedEventArgs("AideExperience"))
        OnPropertyChanged(New PropertyChangedEventArgs("AideDexterite"))
        OnPropertyChanged(New PropertyChangedEventArgs("AideDecision"))
        OnPropertyChanged(New PropertyChangedEventArgs("AideCommunication"))
        OnPropertyChanged(New PropertyChangedEventArgs("AideSupervision"))

        OnPropertyChanged(New PropertyChangedEventArgs("AideEffortIntellectuel"))
        OnPropertyChanged(New PropertyChangedEventArgs("AideConcentration"))

        OnPropertyChanged(New PropertyChangedEventArgs("AideEffortPhysique"))
        OnPropertyChanged(New PropertyChangedEventArgs("AideInconvenient"))

    End Sub

#End Region

    ''' <summary>
    ''' The evaluation caches are dropped before the base reset, so that AssignerProprietes rebuilds
    ''' from freshly queried rows.
    ''' </summary>
    Public Overrides Sub RemiseAZero()
        _categoriesEvaluationJustification = Nothing
        _categoriesParSousFacteur = Nothing
        MyBase.RemiseAZero()
        AssignerProprietes()
    End Sub

    ''' <summary>
    ''' Announces an edit of a cell in the cached evaluation view under the column's name. The test
    ''' compares object references, so equal boxed numbers still count as different and raise the
    ''' notification.
    ''' </summary>
    Private Sub _categoriesEvaluationJustification_ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles _categoriesEvaluationJustification.ColumnChanged

        Dim oldValue As Object = DBNull.Value
        Dim newValue As Object = e.ProposedValue
        If Not e.Row.IsNull(e.Column.ColumnName) Then
            oldValue = e.Row(e.Column.ColumnName)
        End If
        If oldValue IsNot newValue Then
            OnPropertyChanged(New PropertyChangedEventArgs(e.Column.ColumnName))
        End If
    End Sub

    ''' <summary>
    ''' The changed state is exactly the EstValeurChangeeParUtilisateur flag, which the property
    ''' setters of this class set to True.
    ''' </summary>
    Public Overrides ReadOnly Property EstEtatChange As Boolean
        Get
            Return EstValeurChangeeParUtilisateur
        End Get
    End Property

    ''' <summary>
    ''' Empty on purpose for this class: calls from the base leave EstValeurChangeeParUtilisateur
    ''' untouched.
    ''' </summary>
    Protected Overrides Sub SetEstEtatChange(ByVal value As Boolean)
    End Sub

    ''' <summary>
    ''' permet le refrash de tous lesdonner
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetCriteresJustification()

        'BUG OBLIGER DE LE FAIRE POUR QUE ÇA FONCTIONNE
        _categoriesEvaluationJustification = Nothing
        ' The category rows and level list depend on the sub-factor, so they are dropped along
        ' with the evaluation view and rebuilt on the next read.
        _categoriesParSousFacteur = Nothing

        _niveauxFormation = Nothing
        _idNiveauSousFacteurSelectionne = 0

        ''rafraicir la page
        AssignerProprietes()
    End Sub

    ''' <summary>
    ''' retourner les evaluation justification avec valeur pour le remissible
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetEvaluationJustificationByCategEmploIDCriterJustID(ByVal categEmploID As Integer, criterJustID As Integer) As Evaluation_JustificationDataSet.Evaluation_JustificationDataTable
        ' Queries the store directly on each call, bypassing the cached tables, and returns the
        ' records of one category and criterion in the current sub-file.
        Dim bl As New Model.Evaluation_Justification(MainContext.DossiersID)
        Return bl.GetEvaluation_JustificationBySousDossierID_CategEmploID_CriterJustID(MainContext.SousDossierID, categEmploID, criterJustID)
    End Function
End Class
