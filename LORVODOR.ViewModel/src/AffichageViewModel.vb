' Backs the display step of a sub-file: it copies the stored answers of a Sous_dossier row into
' nullable backing fields, exposes them as change-notifying properties, validates them by property
' name and writes them back to MainContext.SousDossier in MettreAjour. SousDossier picks the
' source row once; during the "PremierAffichage" step of an EA2 or ENA2 sub-file it points to an
' earlier row. AffichageCourant, derived from type, TailleEntreprise and MaintientRealisePar,
' drives the labels, the names returned by ProprietesListe and the closing decision after saving.
' Report helpers pick a named Rapport from the configuration XML and look for a recorded PDF in
' Historique_Affichage and on disk.
Imports System.Linq
Imports System.ComponentModel
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
Imports LORVODOR.Model
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Utilitaires.Fichiers

#Region "Delegate"
Partial Public Class AffichageViewModel
    Inherits LORVODOR.ViewModel.Base.ViewModelBase

    ''' <summary>
    ''' Signature of the closing routine a caller can plug in through FermerSousDossierHandler;
    ''' MettreAjour invokes it with the row it has just saved and the description text, instead of
    ''' building and running Routine.FermerDossier itself.
    ''' </summary>
    Public Delegate Sub FermerSousDossier(ByRef sousDossier As Sous_dossierDataSet.Sous_dossierRow, ByVal description As String)

    ''' <summary>
    ''' Cache behind the SousDossier property; it stays Nothing until the first read and nothing in
    ''' this class clears it, so the row chosen on first access is the one this instance keeps
    ''' using, including after RemiseAZero.
    ''' </summary>
    Private _sousDossier As Sous_dossierDataSet.Sous_dossierRow
    ''' <summary>
    ''' Scratch slot written by every read of RapportAffichageSousDossier; it is overwritten on each
    ''' read and never read back elsewhere, so it does not act as a cache.
    ''' </summary>
    Private _SousDossierRow As Sous_dossierDataSet.Sous_dossierRow

    ''' <summary>
    ''' The base constructor receives the main context first because AssignerProprietes and the
    ''' SousDossier property both read MainContext.
    ''' </summary>
    Public Sub New(ByVal mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
        AssignerProprietes()

        Dim vCategReslt = New V_categ_Reslt(Me.MainContext.DossiersID)
        vCategReslt.GetData(New V_categ_ResltCritere With {.Sous_dossierID = Me.SousDossier.Sous_dossierID})
    End Sub

    ''' <summary>
    ''' Resets the base state, then reloads the fields through AssignerProprietes; since
    ''' _sousDossier is kept, the same row is reread rather than chosen again.
    ''' </summary>
    Public Overrides Sub RemiseAZero()
        MyBase.RemiseAZero()
        AssignerProprietes()
    End Sub

#Region "Proprietés"

#Region "Handler"

    ''' <summary>
    ''' Optional closing routine; when it is left Nothing, MettreAjour falls back to
    ''' Routine.FermerDossier with the same row and description.
    ''' </summary>
    Public Property FermerSousDossierHandler As FermerSousDossier

#End Region

#Region "Calculées"

    ''' <summary>
    ''' True only when the current step argument of the main context equals the literal
    ''' "PremierAffichage"; SousDossier, RapportAffichageSousDossier and the availability flags all
    ''' branch on this.
    ''' </summary>
    Public ReadOnly Property EstPremierAffichage As Boolean
        Get
            Return MainContext.ArgsEtapeCourante = "PremierAffichage"
        End Get
    End Property


    ''' <summary>
    ''' Falls back to Date.Now when the column is null, so the result is never empty; a null column
    ''' read twice can therefore give two different times.
    ''' </summary>
    Public ReadOnly Property DatePremierVersement() As Date
        Get
            Dim dateVersement As Date = Date.Now
            If Not SousDossier.Issdoss_date_premier_versementNull Then
                dateVersement = SousDossier.sdoss_date_premier_versement
            End If
            Return dateVersement
        End Get
    End Property

    ''' <summary>
    ''' Formats with the pattern "d MMMM yyyy" in the current thread culture: day without leading
    ''' zero, full month name, four-digit year.
    ''' </summary>
    Public ReadOnly Property DatePremierVersementFormat() As String
        Get
            Return DatePremierVersement.ToString("d MMMM yyyy")
        End Get
    End Property

    ''' <summary>
    ''' Maps the row type plus TailleEntreprise (or MaintientRealisePar) to a mode. Every branch
    ''' assigns a value or throws, so the initial NonDefini is never what is returned. Trace: type
    ''' "EA1" with size De50A99 gives Affichage1_50; "ENA2" with size De10A49 throws; a type outside
    ''' both lists ignores the size entirely and follows MaintientRealisePar.
    ''' </summary>
    Public ReadOnly Property AffichageCourant() As ModeAffichage
        Get
            Dim affichage As ModeAffichage = ModeAffichage.NonDefini
            Select Case SousDossier.sdoss_type
                Case "EA", "EA1", "ENA", "ENA1"
                    '"EA" considéré comme un 1er affichage
                    Select Case TailleEntreprise.ToTailleEntreprise(SousDossier.sdoss_taille_entreprise) 'Taille de l'entreprise
                        Case TailleEntreprise.TailleEntrepriseEnum.De10A49
                            affichage = ModeAffichage.Affichage
                        Case TailleEntreprise.TailleEntrepriseEnum.De50A99
                            affichage = ModeAffichage.Affichage1_50
                        Case TailleEntreprise.TailleEntrepriseEnum.CentEtPlus
                            affichage = ModeAffichage.Affichage1_100
                        Case Else
                            ' Any size outside the three handled values throws, so every binding
                            ' or method that reads AffichageCourant on such a row fails, including
                            ' LibelleSommaireDemarche, ProprietesListe and MettreAjour.
                            Throw New NotImplementedException
                    End Select

                ' Only the two largest sizes are accepted for these types; De10A49 reaches the
                ' Case Else and throws.
                Case "EA2", "ENA2"
                    Select Case TailleEntreprise.ToTailleEntreprise(SousDossier.sdoss_taille_entreprise)
                        Case TailleEntreprise.TailleEntrepriseEnum.CentEtPlus
                            affichage = ModeAffichage.Affichage2_100
                        Case TailleEntreprise.TailleEntrepriseEnum.De50A99
                            affichage = ModeAffichage.Affichage2_50
                        Case Else
                            Throw New NotImplementedException
                    End Select
                Case Else
                    ' Uses the in-memory MaintientRealisePar, not the stored column, so changing
                    ' the choice on screen switches the mode at once; its setter raises
                    ' AffichageCourant for that reason.
                    Select Case MaintientRealisePar
                        Case RealisationMaintient.RealisationMaintienLACEtat.comiteConjoint
                            affichage = ModeAffichage.AffichageMaintienConjoint

                        Case RealisationMaintient.RealisationMaintienLACEtat.comiteFormel
                            affichage = ModeAffichage.AffichageMaintientComite

                        Case Else
                            affichage = ModeAffichage.AffichageMaintien

                    End Select
            End Select
            Return affichage
        End Get
    End Property
    ''' <summary>
    ''' Hidden when the count is Nothing, zero or negative; e.g. a count of 3 shows the committee, a
    ''' count of 0 set by the MaintientRealisePar setter hides it.
    ''' </summary>
    Public ReadOnly Property EstComiteVisible() As Boolean
        Get
            If NbMembreComite Is Nothing OrElse NbMembreComite.Value <= 0 Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Section title chosen by mode. For Affichage1_50 or Affichage1_100 on an "EA1" or "ENA1"
    ''' current sub-file it queries the number of categories with predominance "F" on every read;
    ''' other sub-file types in those modes get the plain summary title.
    ''' </summary>
    Public ReadOnly Property LibelleSommaireDemarche As String
        Get
            Select Case AffichageCourant
                Case ModeAffichage.Affichage
                    Return "Sommaire de la démarche suivie"
                Case ModeAffichage.Affichage1_50, ModeAffichage.Affichage1_100
                    ' Tests the type of MainContext.SousDossier, which can differ from the row
                    ' held by the SousDossier property during "PremierAffichage".
                    If MainContext.SousDossier.sdoss_type = "EA1" OrElse MainContext.SousDossier.sdoss_type = "ENA1" Then
                        Dim categorieModel As New Categorie_Emploi(MainContext.DossiersID)
                        ' Select Case True takes the first case that evaluates to True, so a zero
                        ' "F" count wins over the evaluation mode; an unrecognised evaluation mode
                        ' falls to the default title.
                        Select Case True
                            Case categorieModel.GetNombreCategoriePredominance(New Categorie_EmploiCritere With {.Categ_decis_predomin = "F", .Sous_dossierID = MainContext.SousDossierID}) = 0
                                Return "Sommaire de la démarche suivie"
                            Case ModeEvaluation.ToModeEvaluation(SousDossier.sdoss_mode_evaluation) = ModeEvaluation.ModeEval.MethodeLORVODOR
                                Return "Description de la démarche d’évaluation"
                            Case ModeEvaluation.ToModeEvaluation(SousDossier.sdoss_mode_evaluation) = ModeEvaluation.ModeEval.MethodeAutre
                                Return "Description de la méthode, des outils et de la démarche d’évaluation"
                            Case Else
                                Return "Sommaire de la démarche suivie"
                        End Select
                    End If
                    Return "Sommaire de la démarche suivie"
                Case ModeAffichage.AffichageMaintien, ModeAffichage.AffichageMaintienConjoint,
                    ModeAffichage.AffichageMaintientComite
                    Return "Description sommaire de la démarche retenue"
            End Select
            ' Reached for Affichage2_50 and Affichage2_100, which none of the cases above lists,
            ' so those modes get an empty title.
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Tooltip built with String.Format where {0} is Environment.NewLine and the higher indexes are
    ''' the text lines; each "{0}{0}" produces a blank line between paragraphs, a single "{0}" a
    ''' plain line break.
    ''' </summary>
    Public ReadOnly Property ToolTipSommaireDemarche As String
        Get
            Select Case AffichageCourant
                Case ModeAffichage.Affichage, ModeAffichage.Affichage1_50,
                    ModeAffichage.Affichage2_50,
                    ModeAffichage.Affichage1_100,
                    ModeAffichage.Affichage2_100
                    ' Layout traced: heading, blank line, instruction, blank line, introduction,
                    ' blank line, then the seven list items one per line, with no newline after
                    ' the last one.
                    Return String.Format("{1}{0}{0}" &
                                         "{2}{0}{0}" &
                                         "{3}{0}{0}" &
                                         "{4}{0}" &
                                         "{5}{0}" &
                                         "{6}{0}" &
                                         "{7}{0}" &
                                         "{8}{0}" &
                                         "{9}{0}" &
                                         "{10}",
                                         Environment.NewLine,
                                         "Description sommaire de la démarche retenue :",
                                         "Décrivez ici le processus mis en place et les outils utilisés (50-100 mots suggérés).",
                                         "À titre d’exemple, cette description peut inclure les éléments suivants :",
                                         "- La liste des catégories d’emplois et leur prédominance sexuelle;",
                                         "- Une description de la méthode de cueillette d’information sur les emplois (description d’emplois, questionnaire, etc.);",
                                         "- Les modifications apportées à l’outil d’évaluation;",
                                         "- Une description de la méthode d’évaluation utilisée;",
                                         "- La liste des facteurs et des sous-facteurs d’évaluation (Exemple : qualifications, responsabilités, efforts, conditions de travail);",
                                         "- Une description de la méthode d’estimation des écarts salariaux utilisée;",
                                         "- Si la méthode individuelle est retenue, vous pouvez inscrire le ou les comparateurs masculins.")

                Case ModeAffichage.AffichageMaintien, ModeAffichage.AffichageMaintienConjoint,
                    ModeAffichage.AffichageMaintientComite
                    ' Maintenance layout: instruction, one line break, introduction, blank line,
                    ' eight tab-indented list items, a blank line after the last item, then the
                    ' closing sentence pointing to the change report.
                    Return String.Format("{1}{0}" &
                                         "{2}{0}{0}" &
                                         "{3}{0}" &
                                         "{4}{0}" &
                                         "{5}{0}" &
                                         "{6}{0}" &
                                         "{7}{0}" &
                                         "{8}{0}" &
                                         "{9}{0}" &
                                         "{10}{0}{0}" &
                                         "{11}",
                                         Environment.NewLine,
                                         "Décrivez ici le processus mis en place et les outils utilisés (50-150 mots suggérés).",
                                         "À titre d’exemple, cette description peut inclure les éléments suivants :",
                                         "-" & vbTab & "La liste des catégories d’emplois qui ont été créées, modifiées ou abolies pendant la période visée, ainsi que leur prédominance sexuelle;",
                                         "-" & vbTab & "Le nom des catégories d’emplois dont les descriptions d’emplois ont été mises à jour, le cas échéant;",
                                         "- " & vbTab & "Une description des événements ayant créé des écarts salariaux à corriger;",
                                         "-" & vbTab & "Les modifications apportées à l’outil d’évaluation;",
                                         "-" & vbTab & "Une description de la méthode d’évaluation utilisée;",
                                         "-" & vbTab & "La liste des facteurs et des sous-facteurs d’évaluation (Exemple : qualifications, responsabilités, efforts, conditions de travail);",
                                         "-" & vbTab & "Une description de la méthode d’estimation des écarts salariaux utilisée;",
                                         "-" & vbTab & "Si la méthode individuelle est retenue, vous pouvez inscrire le ou les comparateurs masculins, et ce, pour chacune des catégories d’emplois à prédominance féminine. ",
                                         "Vous pouvez consulter le rapport des changements faits depuis la réalisation des travaux d’équité salariale précédents pour vous aider.")
                ' Any mode not listed above, including NonDefini, gets this single-line text.
                Case Else
                    Return "Vous pouvez décrire le processus mis en place et les outils utilisés, par exemple, la méthode utilisée pour recueillir l'information sur les catégories d'emplois (questionnaire, entrevue, observation ou combinaison de lorvodor techniques)."
            End Select
        End Get
    End Property

    ''' <summary>
    ''' The question wording switches between the maintenance and non-maintenance forms depending
    ''' only on whether the mode is one of the three maintenance modes.
    ''' </summary>
    Public ReadOnly Property LibelleCommentaireRecus() As String
        Get
            Select Case AffichageCourant
                Case ModeAffichage.AffichageMaintien, ModeAffichage.AffichageMaintienConjoint, ModeAffichage.AffichageMaintientComite
                    Return "À la suite des commentaires reçus, des modifications ont-elles été apportées aux résultats de l'évaluation du maintien?"
                Case Else
                    Return "À la suite des commentaires reçus, des modifications ont-elles été apportées aux résultats de l'exercice d'équité salariale?"
            End Select
        End Get
    End Property

    Public ReadOnly Property LibelleDateDonneesUtilisees() As String
        Get
            Select Case AffichageCourant
                Case ModeAffichage.AffichageMaintien, ModeAffichage.AffichageMaintienConjoint, ModeAffichage.AffichageMaintientComite
                    Return "Période des données utilisées pour l'évaluation du maintien"
                Case Else
                    Return "Date des données utilisées pour réaliser l'exercice"
            End Select
        End Get
    End Property

    ''' <summary>
    ''' ID of the sub-file whose notice report is shown. The initial value is replaced in both
    ''' branches. Outside "PremierAffichage" and for any type other than "EA2" it is the previous
    ''' sub-file of the dossier; otherwise it is the first row of type "EA1", so at least one such
    ''' row has to exist for this read to succeed.
    ''' </summary>
    Public ReadOnly Property RapportAvisAffichageSousDossierID As Integer
        Get
            Dim avisSousDossierID = SousDossier.Sous_dossierID
            Dim sousDossierModel = New Sous_dossier(MainContext.DossiersID)
            If SousDossier.sdoss_type <> "EA2" AndAlso Not EstPremierAffichage Then
                avisSousDossierID = sousDossierModel.GetSousDossierPrecedent(New Sous_dossierCritere With {.DossierID = MainContext.DossiersID}).Sous_dossierID
            Else
                avisSousDossierID = sousDossierModel.GetData(New Sous_dossierCritere With {.Sdoss_type = "EA1"}).FirstOrDefault.Sous_dossierID
            End If
            Return avisSousDossierID
        End Get
    End Property

    ''' <summary>
    ''' True when TypeSousDossier.RetirerNombre returns "EA" or "MA" for the displayed row's type;
    ''' other results give False.
    ''' </summary>
    Public ReadOnly Property EstAffichageDisponible() As Boolean
        Get
            Select Case TypeSousDossier.RetirerNombre(SousDossier.sdoss_type)
                Case "EA", "MA"
                    Return True
                Case Else
            End Select
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The explicit list of six EA/ENA types is checked first and returns False for them; only
    ''' after that does a RetirerNombre result of "MA" give True.
    ''' </summary>
    Public ReadOnly Property InfoBulleAsso() As Boolean
        Get
            Select Case SousDossier.sdoss_type
                Case "EA", "EA1", "ENA", "ENA1", "EA2", "ENA2"
                    Return False
                Case Else
            End Select

            Select Case TypeSousDossier.RetirerNombre(SousDossier.sdoss_type)
                Case "MA"
                    Return True
                Case Else
            End Select
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Row the display report is taken from: the displayed row itself when EstAffichageDisponible,
    ''' else the same previous-or-"EA1" lookup as RapportAvisAffichageSousDossierID. Each read
    ''' queries the model again, and the EstHistorique properties read it several times, so one
    ''' evaluation of an EstActif property can run several queries.
    ''' </summary>
    Public ReadOnly Property RapportAffichageSousDossier As Sous_dossierDataSet.Sous_dossierRow
        Get
            Dim sousDossierModel = New Sous_dossier(MainContext.DossiersID)
            If Not EstAffichageDisponible Then
                If SousDossier.sdoss_type <> "EA2" AndAlso Not EstPremierAffichage Then
                    _SousDossierRow = sousDossierModel.GetSousDossierPrecedent(New Sous_dossierCritere With {.DossierID = MainContext.DossiersID})
                Else
                    _SousDossierRow = sousDossierModel.GetData(New Sous_dossierCritere With {.Sdoss_type = "EA1"}).FirstOrDefault
                End If
            Else
                _SousDossierRow = SousDossier
            End If
            Return _SousDossierRow
        End Get
    End Property

    ''' <summary>
    ''' Relies on RapportAffichageSousDossier returning a row; a lookup that finds nothing makes
    ''' this read fail.
    ''' </summary>
    Public ReadOnly Property RapportAffichageSousDossierID As Integer
        Get
            Return RapportAffichageSousDossier.Sous_dossierID
        End Get
    End Property

    ''' <summary>
    ''' Tests MainContext.SousDossier rather than the SousDossier property, so during
    ''' "PremierAffichage" it can answer for the current sub-file while an earlier row is displayed.
    ''' </summary>
    Public ReadOnly Property EstNouvelAffichageDisponible() As Boolean
        Get
            Select Case TypeSousDossier.RetirerNombre(MainContext.SousDossier.sdoss_type)
                Case "ENA", "MNA"
                    Return True
                Case Else
            End Select
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Keeps the displayed row's ID when a new display is available; otherwise loads the previous
    ''' sub-file of the dossier on each read.
    ''' </summary>
    Public ReadOnly Property RapportNouvelAffichageSousDossierID As Integer
        Get
            Dim nouvelSousDossierID = SousDossier.Sous_dossierID
            If Not EstNouvelAffichageDisponible Then
                Dim sousDossierModel = New Sous_dossier(MainContext.DossiersID)
                nouvelSousDossierID = sousDossierModel.GetSousDossierPrecedent(New Sous_dossierCritere With {.DossierID = MainContext.DossiersID}).Sous_dossierID
            End If
            Return nouvelSousDossierID
        End Get
    End Property

    ''' <summary>
    ''' False when SousDossier was redirected to an earlier row of a different type; a redirected
    ''' row of the same type still gives True.
    ''' </summary>
    Public ReadOnly Property EstEnregistrementDisponible() As Boolean
        Get
            Return SousDossier.sdoss_type = MainContext.SousDossier.sdoss_type
        End Get
    End Property

    ''' <summary>
    ''' The Is test compares object references, so it is True only when SousDossier was not
    ''' redirected. In that case "ENA1", "M1NA" and "ENA" give True, "ENA2" gives True outside
    ''' "PremierAffichage", and other types give False; a redirected row always gives True.
    ''' </summary>
    Public ReadOnly Property EstRapportAvisAffichageDisponible() As Boolean
        Get
            If SousDossier Is MainContext.SousDossier Then
                Select Case MainContext.SousDossier.sdoss_type
                    Case "ENA1", "M1NA", "ENA"
                        Return True
                    Case Else
                        If Not EstPremierAffichage AndAlso SousDossier.sdoss_type = "ENA2" Then
                            Return True
                        End If
                        Return False
                End Select
            Else
                Return True
            End If

        End Get
    End Property

    ''' <summary>
    ''' Same decision as EstRapportAvisAffichageDisponible, branch for branch.
    ''' </summary>
    Public ReadOnly Property EstRapportAffichageDisponible() As Boolean
        Get
            If SousDossier Is MainContext.SousDossier Then
                Select Case MainContext.SousDossier.sdoss_type
                    Case "ENA1", "M1NA", "ENA"
                        Return True
                    Case Else
                        If Not EstPremierAffichage AndAlso SousDossier.sdoss_type = "ENA2" Then
                            Return True
                        End If
                        Return False
                End Select
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' True only when SousDossier holds a different row object than MainContext.SousDossier, i.e.
    ''' when the earlier-row redirection applied.
    ''' </summary>
    Public ReadOnly Property EstRapportNouvelAffichageDisponible() As Boolean
        Get
            Return Not SousDossier Is MainContext.SousDossier
        End Get
    End Property

    ''' <summary>
    ''' Net result equals EstHistoriqueAvisAffichageEtFichierExistant: when the recorded PDF exists
    ''' either the first branch or the final Return gives True, and when it does not the ElseIf
    ''' gives False, whatever the other two flags say.
    ''' </summary>
    Public ReadOnly Property EstActifAvisAffichage As Boolean
        Get
            If Not EstHistoriqueAvisAffichage AndAlso
               EstRapportAvisAffichageDisponible AndAlso
               EstHistoriqueAvisAffichageEtFichierExistant Then
                Return True
            ElseIf Not EstHistoriqueAvisAffichageEtFichierExistant Then
                Return False
            End If
            Return True
        End Get
    End Property

    ''' <summary>
    ''' The property name doubles as the return variable; the initial True is overwritten on both
    ''' paths. No definition (a RetirerNombre result other than "EA" or "MA") gives False without
    ''' touching the history table.
    ''' </summary>
    Public ReadOnly Property EstHistoriqueAvisAffichage As Boolean
        Get
            Dim rapportDef As Rapport = GetRapportDefAvisAffichage(RapportAffichageSousDossier, MainContext.ConfigXML)
            EstHistoriqueAvisAffichage = True

            If rapportDef Is Nothing Then
                EstHistoriqueAvisAffichage = False
            Else
                EstHistoriqueAvisAffichage = EstRapportHistorique(rapportDef)
            End If
            Return EstHistoriqueAvisAffichage
        End Get
    End Property

    ''' <summary>
    ''' Stricter than EstHistoriqueAvisAffichage: a history row alone is not enough, the PDF it
    ''' names must also exist in the Rapports_Affichage directory.
    ''' </summary>
    Public ReadOnly Property EstHistoriqueAvisAffichageEtFichierExistant As Boolean
        Get
            Dim rapportDef As Rapport = GetRapportDefAvisAffichage(RapportAffichageSousDossier, MainContext.ConfigXML)
            EstHistoriqueAvisAffichageEtFichierExistant = True

            If rapportDef Is Nothing Then
                EstHistoriqueAvisAffichageEtFichierExistant = False
            Else
                EstHistoriqueAvisAffichageEtFichierExistant = EstRapportHistoriqueEtFichierExistant(rapportDef)
            End If
            Return EstHistoriqueAvisAffichageEtFichierExistant
        End Get
    End Property

    ''' <summary>
    ''' AndAlso binds tighter than OrElse, so this reads (Not historique AndAlso
    ''' (EstAffichageDisponible OrElse (EstRapportAffichageDisponible AndAlso fichier))) OrElse
    ''' fichier. Example: no history and EstAffichageDisponible True gives True; history recorded
    ''' but PDF deleted gives False.
    ''' </summary>
    Public ReadOnly Property EstActifDefAffichage As Boolean
        Get
            If Not EstHistoriqueDefAffichage AndAlso
               (Me.EstAffichageDisponible OrElse
               (EstRapportAffichageDisponible AndAlso
               EstHistoriqueDefAffichageEtFichierExistant)) OrElse
               EstHistoriqueDefAffichageEtFichierExistant Then
                Return True
            End If

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Uses GetRapportDefAffichage, which may query category counts before the history lookup; a
    ''' Nothing definition gives False.
    ''' </summary>
    Public ReadOnly Property EstHistoriqueDefAffichage As Boolean
        Get
            Dim rapportDef As Rapport = GetRapportDefAffichage(RapportAffichageSousDossier, MainContext.ConfigXML)
            EstHistoriqueDefAffichage = True

            If rapportDef Is Nothing Then
                EstHistoriqueDefAffichage = False
            Else
                EstHistoriqueDefAffichage = EstRapportHistorique(rapportDef)
            End If
            Return EstHistoriqueDefAffichage
        End Get
    End Property

    ''' <summary>
    ''' Same lookup as EstHistoriqueDefAffichage, but True only when the recorded PDF is also found
    ''' on disk.
    ''' </summary>
    Public ReadOnly Property EstHistoriqueDefAffichageEtFichierExistant As Boolean
        Get
            Dim rapportDef As Rapport = GetRapportDefAffichage(RapportAffichageSousDossier, MainContext.ConfigXML)
            EstHistoriqueDefAffichageEtFichierExistant = True

            If rapportDef Is Nothing Then
                EstHistoriqueDefAffichageEtFichierExistant = False
            Else
                EstHistoriqueDefAffichageEtFichierExistant = EstRapportHistoriqueEtFichierExistant(rapportDef)
            End If
            Return EstHistoriqueDefAffichageEtFichierExistant
        End Get
    End Property

    ''' <summary>
    ''' Reads as (Not historique AndAlso (EstNouvelAffichageDisponible OrElse
    ''' EstRapportNouvelAffichageDisponible)) OrElse fichier, because AndAlso binds tighter than
    ''' OrElse.
    ''' </summary>
    Public ReadOnly Property EstActifNouvelAffichage As Boolean
        Get
            If Not EstHistoriqueNouvelAffichage _
                AndAlso (EstNouvelAffichageDisponible OrElse EstRapportNouvelAffichageDisponible) _
                OrElse EstHistoriqueNouvelAffichageEtFichierExistant Then
                Return True
            End If

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Checks history for the definition returned by GetRapportDefAffichage for
    ''' RapportAffichageSousDossier; Nothing gives False.
    ''' </summary>
    Public ReadOnly Property EstHistoriqueNouvelAffichage As Boolean
        Get
            Dim rapportDef As Rapport = GetRapportDefAffichage(RapportAffichageSousDossier, MainContext.ConfigXML)
            EstHistoriqueNouvelAffichage = True

            If rapportDef Is Nothing Then
                EstHistoriqueNouvelAffichage = False
            Else
                EstHistoriqueNouvelAffichage = EstRapportHistorique(rapportDef)
            End If
            Return EstHistoriqueNouvelAffichage
        End Get
    End Property

    ''' <summary>
    ''' Same definition as EstHistoriqueNouvelAffichage, with the extra requirement that the
    ''' recorded PDF exists.
    ''' </summary>
    Public ReadOnly Property EstHistoriqueNouvelAffichageEtFichierExistant As Boolean
        Get
            Dim rapportDef As Rapport = GetRapportDefAffichage(RapportAffichageSousDossier, MainContext.ConfigXML)
            EstHistoriqueNouvelAffichageEtFichierExistant = True

            If rapportDef Is Nothing Then
                EstHistoriqueNouvelAffichageEtFichierExistant = False
            Else
                EstHistoriqueNouvelAffichageEtFichierExistant = EstRapportHistoriqueEtFichierExistant(rapportDef)
            End If
            Return EstHistoriqueNouvelAffichageEtFichierExistant
        End Get
    End Property

#End Region

#Region "NonCalculées"

    ''' <summary>
    ''' Chosen once and cached. Traces: current type "EA2" at "PremierAffichage" gives the dossier's
    ''' previous sub-file; "ENA2" at that step gives the first "ENA1" row of the dossier, which is
    ''' Nothing when none exists and then makes later field reads fail; every other case uses
    ''' MainContext.SousDossier.
    ''' </summary>
    Public ReadOnly Property SousDossier() As Sous_dossierDataSet.Sous_dossierRow
        Get
            If _sousDossier Is Nothing Then
                Dim typeSousDossier As String = MainContext.SousDossier.sdoss_type
                Select Case typeSousDossier
                    Case "EA2"
                        If MainContext.ArgsEtapeCourante = "PremierAffichage" Then
                            Dim sousDossierModel = New Sous_dossier(MainContext.DossiersID)
                            _sousDossier = sousDossierModel.GetSousDossierPrecedent(New Sous_dossierCritere With {.DossierID = MainContext.DossiersID})
                        Else
                            _sousDossier = MainContext.SousDossier
                        End If
                    Case "ENA2"
                        If MainContext.ArgsEtapeCourante = "PremierAffichage" Then
                            'Cas du M1NA
                            Dim sousDossierModel = New Sous_dossier(MainContext.DossiersID)
                            _sousDossier = sousDossierModel.GetData(New Sous_dossierCritere With {.DossierID = MainContext.DossiersID, .Sdoss_type = "ENA1"}).FirstOrDefault
                        Else
                            _sousDossier = MainContext.SousDossier
                        End If
                    Case Else
                        _sousDossier = MainContext.SousDossier
                End Select
            End If
            Return _sousDossier
        End Get
    End Property

    ''' <summary>
    ''' Only a found date is cached; when the previous row is missing or its date is null the field
    ''' stays Nothing and the query runs again on every read.
    ''' </summary>
    Dim _dateAffichageSousDossierPrecedent As Date?
    Public ReadOnly Property DateAffichageSousDossierPrecedent As Date?
        Get
            If Not _dateAffichageSousDossierPrecedent.HasValue Then
                Dim sousDossierPrecedent As Sous_dossierDataSet.Sous_dossierRow = Nothing
                sousDossierPrecedent = New Sous_dossier(MainContext.DossiersID).GetSousDossierPrecedent(New Sous_dossierCritere With {.DossierID = MainContext.DossiersID})
                If sousDossierPrecedent IsNot Nothing AndAlso
                   Not sousDossierPrecedent.Issdoss_date_affichNull Then
                    _dateAffichageSousDossierPrecedent = sousDossierPrecedent.sdoss_date_affich
                End If
            End If
            Return _dateAffichageSousDossierPrecedent


        End Get
    End Property


    '---- Étape Avis d'affichage
    Dim _dateAffichage As Date?
    ''' <summary>
    ''' Backing fields for the notice step; AmorcerProprietes sets the realisation choice to
    ''' nonDefini before any load.
    ''' </summary>
    Dim _maintientRealisePar As RealisationMaintient.RealisationMaintienLACEtat
    Dim _nomAssociationAccredite As String
    Dim _nbMembreComite As Integer?
    ''' <summary>
    ''' The setter skips notification only when both old and new values hold the same date; setting
    ''' Nothing twice notifies both times, setting the same date twice notifies once.
    ''' </summary>
    Public Property DateAffichage() As Date?
        Get
            Return _dateAffichage
        End Get
        Set(ByVal value As Date?)
            If Not _dateAffichage.HasValue OrElse Not value.HasValue OrElse value <> _dateAffichage Then
                _dateAffichage = value
                OnPropertyChanged(New PropertyChangedEventArgs("DateAffichage"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any choice other than comiteFormel forces NbMembreComite to 0 through its setter, which
    ''' trims the in-memory committee table to no rows before the change notifications go out.
    ''' </summary>
    Public Property MaintientRealisePar() As RealisationMaintient.RealisationMaintienLACEtat
        Get
            Return _maintientRealisePar
        End Get
        Set(ByVal value As RealisationMaintient.RealisationMaintienLACEtat)
            If _maintientRealisePar <> value Then
                _maintientRealisePar = value

                If value <> RealisationMaintient.RealisationMaintienLACEtat.comiteFormel Then
                    NbMembreComite = 0
                End If

                OnPropertyChanged(New PropertyChangedEventArgs("MaintientRealisePar"))
                OnPropertyChanged(New PropertyChangedEventArgs("AffichageCourant"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstComiteVisible"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' VB string &lt;&gt; treats Nothing and "" as equal, so switching between them neither stores
    ''' nor notifies.
    ''' </summary>
    Public Property NomAssociationAccredite() As String
        Get
            Return _nomAssociationAccredite
        End Get
        Set(ByVal value As String)
            If _nomAssociationAccredite <> value Then
                _nomAssociationAccredite = value
                OnPropertyChanged(New PropertyChangedEventArgs("NomAssociationAccredite"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' AjusterComiteRows runs before the notifications so the committee table already has the new
    ''' row count when bindings refresh. Setting Nothing stores it, but the row-count loop does not
    ''' run because comparing with Nothing yields Nothing, which While treats as not true.
    ''' </summary>
    Public Property NbMembreComite() As Integer?
        Get
            Return _nbMembreComite
        End Get
        Set(ByVal value As Integer?)
            If Not _nbMembreComite.HasValue OrElse Not value.HasValue OrElse _nbMembreComite <> value Then
                _nbMembreComite = value
                AjusterComiteRows()
                OnPropertyChanged(New PropertyChangedEventArgs("NbMembreComite"))
                OnPropertyChanged(New PropertyChangedEventArgs("Comite"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstComiteVisible"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Declared WithEvents so _comite_ColumnChanged receives edits made to committee cells.
    ''' </summary>
    Private WithEvents _comite As ComiteDataSet.ComiteDataTable
    ''' <summary>
    ''' Loaded on first read for the displayed sub-file, sorted by ComiteID in the default view,
    ''' then padded or trimmed to NbMembreComite. AjusterComiteRows reads Comite again, but by then
    ''' _comite is set, so no second load happens.
    ''' </summary>
    Public ReadOnly Property Comite() As ComiteDataSet.ComiteDataTable
        Get
            If _comite Is Nothing Then
                Dim comiteModel As New Comite(MainContext.DossiersID)
                _comite = comiteModel.GetData(New ComiteCritere With {.Sous_dossierID = Me.SousDossier.Sous_dossierID})
                _comite.DataSet.EnforceConstraints = False
                _comite.DefaultView.Sort = "ComiteID ASC"
                AjusterComiteRows()
            End If
            Return _comite
        End Get
    End Property


    '---- Étape données utilisées
    Dim _dateDonneesExercice As Date?

    ''' <summary>
    ''' Same notification rule as DateAffichage: only an equal non-null date is ignored.
    ''' </summary>
    Public Property DateDonneesExercice() As Date?
        Get
            Return _dateDonneesExercice
        End Get
        Set(ByVal value As Date?)
            If Not _dateDonneesExercice.HasValue OrElse Not value.HasValue OrElse _dateDonneesExercice <> value Then
                _dateDonneesExercice = value
                OnPropertyChanged(New PropertyChangedEventArgs("DateDonneesExercice"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
            End If
        End Set
    End Property

    '---- Étape données utilisées
    Dim _dateDonneesFinExercice As Date?

    Public Property DateDonneesFinExercice() As Date?
        Get
            Return _dateDonneesFinExercice
        End Get
        Set(ByVal value As Date?)
            ' Range checks against DateDonneesExercice happen in Validation, not here, so an end
            ' date before the start date is stored as given.
            If Not _dateDonneesFinExercice.HasValue OrElse Not value.HasValue OrElse _dateDonneesFinExercice <> value Then
                _dateDonneesFinExercice = value
                OnPropertyChanged(New PropertyChangedEventArgs("DateDonneesFinExercice"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
            End If
        End Set
    End Property


    'Étape révision
    Dim _estEtape1Et2Modifie As Boolean?
    ''' <summary>
    ''' Backing fields for the revision step; they are filled from the row in
    ''' AssignerProprietesSpecifique and copied back in MettreAjour.
    ''' </summary>
    Dim _precisionEtape1Et2Modifie As String

    Dim _existeProcPartComplete As Boolean?
    Dim _repondant As String
    Dim _descriptionAffichage As String
    Dim _existeAssRepEmploye As Boolean?
    ''' <summary>
    ''' Unlike the date setters there is no value.HasValue test: once the field holds True or False,
    ''' assigning Nothing compares to Nothing, which If treats as not true, so nothing is stored or
    ''' raised. While the field is empty any value is stored.
    ''' </summary>
    Public Property EstEtape1Et2Modifie() As Boolean?
        Get
            Return _estEtape1Et2Modifie
        End Get
        Set(ByVal value As Boolean?)
            If Not _estEtape1Et2Modifie.HasValue OrElse _estEtape1Et2Modifie <> value Then
                _estEtape1Et2Modifie = value
                OnPropertyChanged(New PropertyChangedEventArgs("EstEtape1Et2Modifie"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Early return uses VB string equality, where Nothing equals "", so clearing an empty field
    ''' raises nothing.
    ''' </summary>
    Public Property PrecisionEtape1Et2Modifie() As String
        Get
            Return _precisionEtape1Et2Modifie
        End Get
        Set(ByVal value As String)
            If _precisionEtape1Et2Modifie = value Then
                Return
            End If
            _precisionEtape1Et2Modifie = value
            OnPropertyChanged(New PropertyChangedEventArgs("PrecisionEtape1Et2Modifie"))
            OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
        End Set
    End Property

    Dim _questionsObservations As String
    Public Property QuestionsObservations() As String
        Get
            Return _questionsObservations
        End Get
        Set(ByVal value As String)
            If _questionsObservations = value Then
                Return
            End If
            _questionsObservations = value
            OnPropertyChanged(New PropertyChangedEventArgs("QuestionsObservations"))
            OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
        End Set
    End Property

    Dim _dateProcessParti As String
    Public Property DateProcessParti() As String
        Get
            Return _dateProcessParti
        End Get
        Set(ByVal value As String)
            If _dateProcessParti = value Then
                Return
            End If
            _dateProcessParti = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateProcessParti"))
            OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
        End Set
    End Property

    Dim _conservationDonnees As Boolean?
    ''' <summary>
    ''' No equality test here, so every assignment raises both notifications even when the value is
    ''' unchanged.
    ''' </summary>
    Public Property ConservationDonnees() As Boolean?
        Get
            Return _conservationDonnees
        End Get
        Set(ByVal value As Boolean?)
            _conservationDonnees = value
            OnPropertyChanged(New PropertyChangedEventArgs("ConservationDonnees"))
            OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
        End Set
    End Property

    'Pour indiquer à la vue que l'on peuvent naviguer à l'étape ouverture du nouveau dossier suite au choix fermeture (LORVODOR_DEV 346)
    Public Property PeutNaviguerAEtapeOuverture As Boolean

    ''' <summary>
    ''' Same early-return pattern as the other string setters; MettreAjour stores an empty value as
    ''' a null column.
    ''' </summary>
    Public Property Repondant() As String
        Get
            Return _repondant
        End Get
        Set(ByVal value As String)
            If _repondant = value Then
                Return
            End If
            _repondant = value
            OnPropertyChanged(New PropertyChangedEventArgs("Repondant"))
            OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
        End Set
    End Property

    Public Property DescriptionAffichage() As String
        Get
            Return _descriptionAffichage
        End Get
        Set(ByVal value As String)
            If _descriptionAffichage = value Then
                Return
            End If
            _descriptionAffichage = value
            OnPropertyChanged(New PropertyChangedEventArgs("DescriptionAffichage"))
            OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
        End Set
    End Property

    Public Property ExisteAssRepEmploye() As Boolean?
        Get
            Return _existeAssRepEmploye
        End Get
        Set(ByVal value As Boolean?)
            ' Same nullable rule as EstEtape1Et2Modifie: Nothing is stored only while the field is
            ' still empty.
            If Not _existeAssRepEmploye.HasValue OrElse _existeAssRepEmploye <> value Then
                _existeAssRepEmploye = value
                OnPropertyChanged(New PropertyChangedEventArgs("ExisteAssRepEmploye"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
            End If
        End Set
    End Property

    Public Property ExisteProcPartComplete() As Boolean?
        Get
            Return _existeProcPartComplete
        End Get
        Set(ByVal value As Boolean?)
            If Not _existeProcPartComplete.HasValue OrElse _existeProcPartComplete <> value Then
                _existeProcPartComplete = value
                OnPropertyChanged(New PropertyChangedEventArgs("ExisteProcPartComplete"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
            End If
        End Set
    End Property

    Dim _estResultatAffiche As Boolean?
    ''' <summary>
    ''' Read by MettreAjour to decide closing for EA-type rows and by ProprietesListe to add the
    ''' results section; ValiderAffichage forces it to True through the field without notification.
    ''' </summary>
    Public Property EstResultatAffiche() As Boolean?
        Get
            Return _estResultatAffiche
        End Get
        Set(ByVal value As Boolean?)
            If Not _estResultatAffiche.HasValue OrElse _estResultatAffiche <> value Then
                _estResultatAffiche = value
                OnPropertyChanged(New PropertyChangedEventArgs("EstResultatAffiche"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
            End If
        End Set
    End Property

    'Étape préparation du nouvel affichage
    Dim _dateNouvelAffichage As Date?
    Dim _estModifNouvelAffichage As Boolean?
    Dim _descModifNouvelAffichage As String
    Dim _existeDemRensAddi As Boolean?
    Dim _existeComiEquiSalari As Boolean?
    Dim _sommaireDemRensAddi As String

    Public Property DateNouvelAffichage() As Date?
        Get
            Return _dateNouvelAffichage
        End Get
        Set(ByVal value As Date?)
            ' Date setter with the same notification rule as DateAffichage.
            If Not _dateNouvelAffichage.HasValue OrElse Not value.HasValue OrElse _dateNouvelAffichage <> value Then
                _dateNouvelAffichage = value
                OnPropertyChanged(New PropertyChangedEventArgs("DateNouvelAffichage"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
            End If
        End Set
    End Property

    Public Property EstModifNouvelAffichage() As Boolean?
        Get
            Return _estModifNouvelAffichage
        End Get
        Set(ByVal value As Boolean?)
            ' While the field holds a value, assigning Nothing is not stored, as with the other
            ' nullable Boolean setters here.
            If Not _estModifNouvelAffichage.HasValue OrElse _estModifNouvelAffichage <> value Then
                _estModifNouvelAffichage = value
                OnPropertyChanged(New PropertyChangedEventArgs("EstModifNouvelAffichage"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
            End If
        End Set
    End Property

    Public Property ExisteDemRensAddi() As Boolean?
        Get
            Return _existeDemRensAddi
        End Get
        Set(ByVal value As Boolean?)
            If Not _existeDemRensAddi.HasValue OrElse _existeDemRensAddi <> value Then
                _existeDemRensAddi = value
                OnPropertyChanged(New PropertyChangedEventArgs("ExisteDemRensAddi"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
            End If
        End Set
    End Property

    Public Property ExisteComiEquiSalari() As Boolean?
        Get
            Return _existeComiEquiSalari
        End Get
        Set(ByVal value As Boolean?)
            If Not _existeComiEquiSalari.HasValue OrElse _existeComiEquiSalari <> value Then
                _existeComiEquiSalari = value
                OnPropertyChanged(New PropertyChangedEventArgs("ExisteComiEquiSalari"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
            End If
        End Set
    End Property

    Public Property DescModifNouvelAffichage() As String
        Get
            Return _descModifNouvelAffichage
        End Get
        Set(ByVal value As String)
            If _descModifNouvelAffichage = value Then
                Return
            End If
            _descModifNouvelAffichage = value
            OnPropertyChanged(New PropertyChangedEventArgs("DescModifNouvelAffichage"))
            OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
        End Set
    End Property

    Public Property SommaireDemRensAddi() As String
        Get
            Return _sommaireDemRensAddi
        End Get
        Set(ByVal value As String)
            If _sommaireDemRensAddi = value Then
                Return
            End If
            _sommaireDemRensAddi = value
            OnPropertyChanged(New PropertyChangedEventArgs("SommaireDemRensAddi"))
            OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
        End Set
    End Property

#End Region

#End Region

#Region "Methodes"

    ''' <summary>
    ''' Resets every answer field before loading. Nullable answers become Nothing, the realisation
    ''' choice nonDefini, and the two result flags False rather than Nothing. _dateAffichage and
    ''' _nomAssociationAccredite are not reset, so they keep earlier values unless
    ''' AssignerProprietesSpecifique finds a non-null column.
    ''' </summary>
    Protected Overrides Sub AmorcerProprietes()
        _dateDonneesExercice = Nothing
        _dateDonneesFinExercice = Nothing
        _estEtape1Et2Modifie = Nothing
        _nbMembreComite = Nothing
        _questionsObservations = Nothing
        _dateProcessParti = Nothing
        ' With _comite back to Nothing, the next Comite read reloads the committee rows from the
        ' database and reapplies the member count.
        _comite = Nothing
        _precisionEtape1Et2Modifie = Nothing
        _existeProcPartComplete = Nothing
        _repondant = Nothing
        _descriptionAffichage = Nothing
        _existeAssRepEmploye = Nothing
        _dateNouvelAffichage = Nothing
        _estModifNouvelAffichage = Nothing
        _descModifNouvelAffichage = Nothing
        _maintientRealisePar = RealisationMaintient.RealisationMaintienLACEtat.nonDefini
        _existeDemRensAddi = Nothing
        _existeComiEquiSalari = Nothing
        _sommaireDemRensAddi = Nothing
        PeutNaviguerAEtapeOuverture = False
        ' Starting at False instead of Nothing matters to EstMsgResultDispoAffiche, which requires
        ' ConservationDonnees IsNot Nothing.
        _conservationDonnees = False
        _estResultatAffiche = False
    End Sub

    ''' <summary>
    ''' Copies non-null columns straight into the backing fields, bypassing the setters, so
    ''' AjusterComiteRows and the per-field notifications do not run here; one batch of
    ''' notifications is raised at the end instead.
    ''' </summary>
    Protected Overrides Sub AssignerProprietesSpecifique()

        ' For a current sub-file of type "EA2" or "ENA2" at "PremierAffichage",
        ' ConservationDonnees starts True even though the displayed row is an earlier one.
        If EstPremierAffichage _
           AndAlso
           Not MainContext.SousDossier.Issdoss_typeNull Then

            If MainContext.SousDossier.sdoss_type = "EA2" _
                OrElse MainContext.SousDossier.sdoss_type = "ENA2" Then
                _conservationDonnees = True
            End If
        End If

        ' A null column leaves the field as AmorcerProprietes set it, so the earlier reset is what
        ' makes null columns read back as empty.
        If Not SousDossier.IsSdoss_nbr_membre_comiteNull Then
            _nbMembreComite = SousDossier.Sdoss_nbr_membre_comite
        End If


        If Not SousDossier.Issdoss_date_affichNull Then
            _dateAffichage = SousDossier.sdoss_date_affich
        End If

        If Not SousDossier.Issdoss_date_donneeNull Then
            _dateDonneesExercice = SousDossier.sdoss_date_donnee
        End If

        If Not SousDossier.Issdoss_date_donnee_finNull Then
            _dateDonneesFinExercice = SousDossier.sdoss_date_donnee_fin
        End If

        If Not SousDossier.Issdoss_proces_partiNull Then
            _existeProcPartComplete = SousDossier.sdoss_proces_parti
        End If

        If Not SousDossier.Issdoss_obsv_proces_partiNull Then
            _questionsObservations = SousDossier.sdoss_obsv_proces_parti
        End If

        If Not SousDossier.Issdoss_affich_rens_addiNull Then
            _existeDemRensAddi = SousDossier.sdoss_affich_rens_addi
        End If

        If Not SousDossier.Issdoss_comite_equite_salarialeNull Then
            _existeComiEquiSalari = SousDossier.sdoss_comite_equite_salariale
        End If

        If Not SousDossier.Issdoss_infos_proces_partiNull Then
            _dateProcessParti = SousDossier.sdoss_infos_proces_parti
        End If

        If Not SousDossier.Issdoss_obsv_rens_addiNull Then
            _sommaireDemRensAddi = SousDossier.sdoss_obsv_rens_addi
        End If

        If Not SousDossier.IsSdoss_modif_étapesNull Then
            _estEtape1Et2Modifie = SousDossier.Sdoss_modif_étapes
        End If

        If Not SousDossier.IsSdoss_precision_modif_etapeNull Then
            _precisionEtape1Et2Modifie = SousDossier.Sdoss_precision_modif_etape
        End If

        If Not SousDossier.Issdoss_repond_affichNull Then
            _repondant = SousDossier.sdoss_repond_affich
        End If

        ' The description comes from one of three columns: for a type where EstDossierMaintient is
        ' False, De10A49 uses the 10_49 column and any other size the prog column; a null size
        ' leaves it empty; otherwise the maintien column is used. MettreAjour writes back with the
        ' same choice, but based on MainContext.SousDossier.
        If Not TypeSousDossier.EstDossierMaintient(SousDossier.sdoss_type) Then
            If Not SousDossier.Issdoss_taille_entrepriseNull Then
                Select Case TailleEntreprise.ToTailleEntreprise(SousDossier.sdoss_taille_entreprise)
                    Case TailleEntreprise.TailleEntrepriseEnum.De10A49
                        If Not SousDossier.Issdoss_description_affich_10_49Null Then
                            _descriptionAffichage = SousDossier.sdoss_description_affich_10_49
                        End If
                    Case Else
                        If Not SousDossier.Issdoss_description_affich_progNull Then
                            _descriptionAffichage = SousDossier.sdoss_description_affich_prog
                        End If
                End Select
            End If
        Else
            If Not SousDossier.Issdoss_description_affich_maintienNull Then
                _descriptionAffichage = SousDossier.sdoss_description_affich_maintien
            End If
        End If

        If Not SousDossier.IsSdoss_presence_assocNull Then
            _existeAssRepEmploye = SousDossier.Sdoss_presence_assoc
        End If

        ' Any non-null type other than "EA", "EA1", "EA2" or the "MA" family starts with
        ' EstResultatAffiche True; e.g. "ENA1" gives True while "EA1" keeps False from
        ' AmorcerProprietes.
        If Not SousDossier.Issdoss_typeNull AndAlso
           SousDossier.sdoss_type <> "EA" AndAlso
           SousDossier.sdoss_type <> "EA1" AndAlso
           SousDossier.sdoss_type <> "EA2" AndAlso
           TypeSousDossier.RetirerNombre(SousDossier.sdoss_type) <> "MA" Then

            _estResultatAffiche = True

        End If

        ' ToRealisationMaintient converts the stored integer back to the enum; MettreAjour uses
        ' RealisationMaintient.ToInteger for the reverse conversion.
        If Not SousDossier.Issdoss_maintien_realise_parNull Then
            _maintientRealisePar = RealisationMaintient.ToRealisationMaintient(SousDossier.sdoss_maintien_realise_par)
        End If

        If Not SousDossier.Issdoss_date_nouv_affichNull Then
            _dateNouvelAffichage = SousDossier.sdoss_date_nouv_affich
        End If

        If Not SousDossier.Issdoss_modif_nouv_affichNull Then
            _estModifNouvelAffichage = SousDossier.sdoss_modif_nouv_affich
        End If

        If Not SousDossier.Issdoss_precis_modif_nouv_affichNull Then
            _descModifNouvelAffichage = SousDossier.sdoss_precis_modif_nouv_affich
        End If

        If Not SousDossier.IsSdoss_nom_assoc_accrediteNull Then
            _nomAssociationAccredite = SousDossier.Sdoss_nom_assoc_accredite
        End If

        ' Notifications raised after all fields are loaded, so bindings read the complete set at
        ' once; Comite is included so a view reloads the committee table.
        OnPropertyChanged(New PropertyChangedEventArgs("DateAvisAffichage"))
        OnPropertyChanged(New PropertyChangedEventArgs("MoyensAvisAffichage"))
        OnPropertyChanged(New PropertyChangedEventArgs("EstAvisAffichageAffiche"))
        OnPropertyChanged(New PropertyChangedEventArgs("DateAffichage"))
        OnPropertyChanged(New PropertyChangedEventArgs("MaintientRealisePar"))
        OnPropertyChanged(New PropertyChangedEventArgs("NomAssociationAccredite"))
        OnPropertyChanged(New PropertyChangedEventArgs("NbMembreComite"))
        OnPropertyChanged(New PropertyChangedEventArgs("QuestionsObservations"))
        OnPropertyChanged(New PropertyChangedEventArgs("DateProcessParti"))
        OnPropertyChanged(New PropertyChangedEventArgs("DateDonneesExercice"))
        OnPropertyChanged(New PropertyChangedEventArgs("DateDonneesFinExercice"))
        OnPropertyChanged(New PropertyChangedEventArgs("EstEtape1Et2Modifie"))
        OnPropertyChanged(New PropertyChangedEventArgs("PrecisionEtape1Et2Modifie"))
        OnPropertyChanged(New PropertyChangedEventArgs("Repondant"))
        OnPropertyChanged(New PropertyChangedEventArgs("DescriptionAffichage"))
        OnPropertyChanged(New PropertyChangedEventArgs("ExisteProcPartComplete"))
        OnPropertyChanged(New PropertyChangedEventArgs("ExisteDemRensAddi"))
        OnPropertyChanged(New PropertyChangedEventArgs("ExisteComiEquiSalari"))
        OnPropertyChanged(New PropertyChangedEventArgs("SommaireDemRensAddi"))
        OnPropertyChanged(New PropertyChangedEventArgs("ExisteAssRepEmploye"))
        OnPropertyChanged(New PropertyChangedEventArgs("DescModifMaintient"))
        OnPropertyChanged(New PropertyChangedEventArgs("EstResultatAffiche"))
        OnPropertyChanged(New PropertyChangedEventArgs("DateNouvelAffichage"))
        OnPropertyChanged(New PropertyChangedEventArgs("EstModifNouvelAffichage"))
        OnPropertyChanged(New PropertyChangedEventArgs("DescModifNouvelAffichage"))
        OnPropertyChanged(New PropertyChangedEventArgs("Comite"))

        OnPropertyChanged(New PropertyChangedEventArgs("ConservationDonnees"))

        OnPropertyChanged(New PropertyChangedEventArgs("EstMsgResultDispoAffiche"))
        OnPropertyChanged(New PropertyChangedEventArgs("MsgResultDispo"))
    End Sub

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "Affichage"
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()
    End Sub

    Protected Overrides Sub InitierClasse()
    End Sub

    ''' <summary>
    ''' Saves the step: every answer is written to MainContext.SousDossier, the committee rows are
    ''' replaced, the row is updated, then the mode decides whether the sub-file is closed before
    ''' the dossier is reloaded. Every path that completes returns True.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean
        ' Writes target the current sub-file even when SousDossier shows an earlier row, so
        ' answers loaded from that earlier row during "PremierAffichage" are saved onto the
        ' current one.
        Dim affichSousDossier As Sous_dossierDataSet.Sous_dossierRow = MainContext.SousDossier 'Nouveau sous dossier
        Dim sousDossierModel As New Sous_dossier(MainContext.DossiersID)
        Dim descriptionSousDossier As String
        Dim fermerDossier As Boolean

        'Réinitialisation du sous dossier
        affichSousDossier.Setsdoss_date_avis_affichNull()


        'Onglet Avis d'affichage''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        If DateAffichage IsNot Nothing Then
            ' Each nullable answer follows the same rule: a value is written, Nothing sets the
            ' column to null, so a cleared answer erases the stored one.
            affichSousDossier.sdoss_date_affich = DateAffichage
        Else
            affichSousDossier.Setsdoss_date_affichNull()
        End If

        ' Cleared on every save regardless of the answers, like the other notice columns handled
        ' around here.
        affichSousDossier.Setsdoss_moyens_avis_affichNull()

        Dim nbMembreC As Integer? = NbMembreComite
        If nbMembreC IsNot Nothing Then
            affichSousDossier.Sdoss_nbr_membre_comite = NbMembreComite
        Else
            affichSousDossier.SetSdoss_nbr_membre_comiteNull()
        End If

        affichSousDossier.Setsdoss_emis_avis_affichNull()

        'Onglet données utilisées'''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If DateDonneesExercice IsNot Nothing Then
            affichSousDossier.sdoss_date_donnee = DateDonneesExercice
        Else
            affichSousDossier.Setsdoss_date_donneeNull()
        End If

        If DateDonneesFinExercice IsNot Nothing Then
            affichSousDossier.sdoss_date_donnee_fin = DateDonneesFinExercice
        Else
            affichSousDossier.Setsdoss_date_donnee_finNull()
        End If

        If ExisteProcPartComplete IsNot Nothing Then
            affichSousDossier.sdoss_proces_parti = ExisteProcPartComplete
        Else
            affichSousDossier.Setsdoss_proces_partiNull()
        End If

        ' Empty strings are stored as null, so an empty answer and one never entered read back the
        ' same way.
        If Not String.IsNullOrEmpty(QuestionsObservations) Then
            affichSousDossier.sdoss_obsv_proces_parti = QuestionsObservations
        Else
            affichSousDossier.Setsdoss_obsv_proces_partiNull()
        End If

        If Not String.IsNullOrEmpty(DateProcessParti) Then
            affichSousDossier.sdoss_infos_proces_parti = DateProcessParti
        Else
            affichSousDossier.Setsdoss_infos_proces_partiNull()
        End If

        If ExisteDemRensAddi IsNot Nothing Then
            affichSousDossier.sdoss_affich_rens_addi = ExisteDemRensAddi
        Else
            affichSousDossier.Setsdoss_affich_rens_addiNull()
        End If

        If ExisteComiEquiSalari IsNot Nothing Then
            affichSousDossier.sdoss_comite_equite_salariale = ExisteComiEquiSalari
        Else
            affichSousDossier.Setsdoss_comite_equite_salarialeNull()
        End If

        If Not String.IsNullOrEmpty(SommaireDemRensAddi) Then
            affichSousDossier.sdoss_obsv_rens_addi = SommaireDemRensAddi
        Else
            affichSousDossier.Setsdoss_obsv_rens_addiNull()
        End If

        If EstEtape1Et2Modifie IsNot Nothing Then
            affichSousDossier.Sdoss_modif_étapes = EstEtape1Et2Modifie
        Else
            affichSousDossier.SetSdoss_modif_étapesNull()
        End If

        If Not String.IsNullOrEmpty(PrecisionEtape1Et2Modifie) Then
            affichSousDossier.Sdoss_precision_modif_etape = PrecisionEtape1Et2Modifie
        Else
            affichSousDossier.SetSdoss_precision_modif_etapeNull()
        End If

        If Not String.IsNullOrEmpty(Repondant) Then
            affichSousDossier.sdoss_repond_affich = Repondant
        Else
            affichSousDossier.Setsdoss_repond_affichNull()
        End If

        ' Column choice must match AssignerProprietesSpecifique; with a null size no description
        ' column is written at all, and the text entered is dropped.
        If Not TypeSousDossier.EstDossierMaintient(affichSousDossier.sdoss_type) Then
            If Not affichSousDossier.Issdoss_taille_entrepriseNull Then
                Select Case TailleEntreprise.ToTailleEntreprise(affichSousDossier.sdoss_taille_entreprise)
                    Case TailleEntreprise.TailleEntrepriseEnum.De10A49
                        If Not String.IsNullOrEmpty(DescriptionAffichage) Then
                            affichSousDossier.sdoss_description_affich_10_49 = DescriptionAffichage
                        Else
                            affichSousDossier.Setsdoss_description_affich_10_49Null()
                        End If
                    Case Else
                        If Not String.IsNullOrEmpty(DescriptionAffichage) Then
                            affichSousDossier.sdoss_description_affich_prog = DescriptionAffichage
                        Else
                            affichSousDossier.Setsdoss_description_affich_progNull()
                        End If
                End Select
            End If
        Else
            If Not String.IsNullOrEmpty(DescriptionAffichage) Then
                affichSousDossier.sdoss_description_affich_maintien = DescriptionAffichage
            Else
                affichSousDossier.Setsdoss_description_affich_maintienNull()
            End If
        End If

        If ExisteAssRepEmploye IsNot Nothing Then
            affichSousDossier.Sdoss_presence_assoc = ExisteAssRepEmploye
        Else
            affichSousDossier.SetSdoss_presence_assocNull()
        End If

        ' nonDefini is stored as null; other choices go through RealisationMaintient.ToInteger.
        If MaintientRealisePar <> RealisationMaintient.RealisationMaintienLACEtat.nonDefini Then
            affichSousDossier.sdoss_maintien_realise_par = RealisationMaintient.ToInteger(MaintientRealisePar)
        Else
            affichSousDossier.Setsdoss_maintien_realise_parNull()
        End If

        If DateNouvelAffichage IsNot Nothing Then
            affichSousDossier.sdoss_date_nouv_affich = DateNouvelAffichage
        Else
            affichSousDossier.Setsdoss_date_nouv_affichNull()
        End If

        If EstModifNouvelAffichage IsNot Nothing Then
            affichSousDossier.sdoss_modif_nouv_affich = EstModifNouvelAffichage
        Else
            affichSousDossier.Setsdoss_modif_nouv_affichNull()
        End If

        If Not String.IsNullOrEmpty(DescModifNouvelAffichage) Then
            affichSousDossier.sdoss_precis_modif_nouv_affich = DescModifNouvelAffichage
        Else
            affichSousDossier.Setsdoss_precis_modif_nouv_affichNull()
        End If

        If Not String.IsNullOrEmpty(NomAssociationAccredite) Then
            affichSousDossier.Sdoss_nom_assoc_accredite = NomAssociationAccredite
        Else
            affichSousDossier.SetSdoss_nom_assoc_accrediteNull()
        End If

        'Ajoute le composant du comité pour le sous dossier courant
        Dim comiteModel As New Comite(MainContext.DossiersID)
        comiteModel.DeleteBySousDossierID(affichSousDossier.Sous_dossierID)

        For Each comiteR As ComiteDataSet.ComiteRow In Comite
            If (Not comiteR.IsNull("ComiteNomMembre")) AndAlso
               (Not String.IsNullOrEmpty(comiteR.ComiteNomMembre)) AndAlso
               (Not comiteR.IsNull("ComiteRepresentant")) AndAlso
               (Not String.IsNullOrEmpty(comiteR.ComiteRepresentant)) Then
                ' Each kept row is stamped with the saved sub-file's ID, because rows loaded for a
                ' redirected SousDossier carry the earlier row's ID.
                comiteR.Sous_dossierID = affichSousDossier.Sous_dossierID
                comiteModel.Insert(comiteR)
            End If
        Next

        sousDossierModel.Update(affichSousDossier)

        ' Closing decision per mode: EA-side rows close on EstResultatAffiche, ENA-side rows on
        ' ConservationDonnees. If(x, 1, 0) on a Boolean? gives 0 for Nothing, and the integer
        ' converts to Boolean, 1 becoming True. Example: Affichage1_50 on "ENA1" with
        ' ConservationDonnees True closes the sub-file.
        Select Case AffichageCourant
            Case ModeAffichage.Affichage 'EA

                If affichSousDossier.sdoss_type <> "ENA" Then
                    fermerDossier = If(EstResultatAffiche, 1, 0)
                Else
                    fermerDossier = If(ConservationDonnees, 1, 0)
                End If

            Case ModeAffichage.Affichage1_50, ModeAffichage.Affichage1_100 'EA1

                If affichSousDossier.sdoss_type <> "ENA1" Then
                    fermerDossier = If(EstResultatAffiche, 1, 0)
                Else
                    fermerDossier = If(ConservationDonnees, 1, 0)
                End If

            Case ModeAffichage.Affichage2_50, ModeAffichage.Affichage2_100

                If Not affichSousDossier.sdoss_type = "EA2" Then
                    fermerDossier = If(ConservationDonnees, 1, 0)
                Else
                    fermerDossier = If(EstResultatAffiche, 1, 0)
                End If

            Case ModeAffichage.AffichageMaintien, ModeAffichage.AffichageMaintienConjoint, ModeAffichage.AffichageMaintientComite
                ' Unlike the other cases, this test reads the SousDossier property's type rather
                ' than the saved row's type.
                If TypeSousDossier.RetirerNombre(SousDossier.sdoss_type) = "MA" Then
                    fermerDossier = If(EstResultatAffiche, 1, 0)
                Else
                    fermerDossier = If(ConservationDonnees, 1, 0)
                End If
        End Select

        If fermerDossier Then
            ' The next type is looked up before closing so its description can be passed to
            ' listeners.
            Dim typeSousDossierSuivant As String = sousDossierModel.GetNextTypeSousDossier(MainContext.SousDossier.Sous_dossierID)

            descriptionSousDossier = TypeSousDossier.DescriptionSousDossier(MainContext.SousDossier.sdoss_type, MainContext, False)

            ' Preview event "terminerProcessus" with four arguments: current description, next
            ' type's description, current type and the maintenance flag as "True" or "False"; a
            ' listener can set Cancel to keep the sub-file open.
            Dim ea As PreviewPropertyChangedEventArgs =
                New PreviewPropertyChangedEventArgs("terminerProcessus") With {
                .Args =
                    {descriptionSousDossier, TypeSousDossier.DescriptionSousDossier(typeSousDossierSuivant, MainContext, False),
                    MainContext.SousDossier.sdoss_type, TypeSousDossier.EstDossierMaintient(MainContext.SousDossier.sdoss_type).ToString}}
            OnPreviewPropertyChanged(ea)

            If Not ea.Cancel Then
                If FermerSousDossierHandler IsNot Nothing Then
                    FermerSousDossierHandler.Invoke(affichSousDossier, descriptionSousDossier) 'Appel de la routine comportant l'implémentation dans Nouveau_dossierController
                Else
                    Dim terminerSousDossier = New Routine.FermerDossier(MainContext, affichSousDossier, descriptionSousDossier)
                    terminerSousDossier.Executer()
                End If
                'Peut naviguer à l'étape ouverture du nouveau dossier suite au choix fermeture
                PeutNaviguerAEtapeOuverture = True
            End If
        End If

        ' Without closing the dossier is reloaded in place; after closing it reloads at the first
        ' opening step. PeutNaviguerAEtapeOuverture is only reset by AmorcerProprietes.
        If Not PeutNaviguerAEtapeOuverture Then
            MainContext.RechargerDossier(True)
        Else
            MainContext.RechargerDossier(MainContext.IDPremiereEtapeOuverture)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Loops until the table's row count equals NbMembreComite, adding a row with ComiteID one
    ''' above the current maximum (0 for an empty table) or deleting the last row. Example: one row
    ''' with ID 4 and a count of 3 adds IDs 5 and 6.
    ''' </summary>
    Private Sub AjusterComiteRows()
        Dim comiteRow As ComiteDataSet.ComiteRow
        While Comite.Rows.Count <> NbMembreComite
            If Comite.Rows.Count < NbMembreComite Then
                comiteRow = Comite.NewComiteRow
                Dim newID As Integer = 0
                If Comite.Rows.Count > 0 Then
                    newID = Comite.Select(Function(comiteR) comiteR.ComiteID).Max + 1
                End If
                comiteRow.ComiteID = newID
                Comite.Rows.Add(comiteRow)
            Else
                Comite.Rows(Comite.Rows.Count - 1).Delete()
            End If
            ' AcceptChanges after each step makes Rows.Count follow the loop: a deleted row that
            ' was not newly added stays in Rows marked Deleted until changes are accepted, so
            ' without this the count would not shrink. Pending row states are lost, which is why
            ' MettreAjour inserts the rows itself.
            Comite.AcceptChanges()
        End While
    End Sub

    ''' <summary>
    ''' Names of the properties to validate, built in two stages: the results section is added when
    ''' EstResultatAffiche is True, then a True ConservationDonnees replaces the list with the
    ''' new-display names for the matching modes. Example: both flags True in Affichage1_50 leaves
    ''' only the three new-display names.
    ''' </summary>
    Protected Overrides ReadOnly Property ProprietesListe() As System.Collections.Generic.List(Of String)
        Get
            Dim listePropriete As New List(Of String)

            If Me.EstResultatAffiche IsNot Nothing AndAlso Me.EstResultatAffiche Then
                'Ajout des propriétés supplémentaires (résultats sus reçus)
                listePropriete.Add("EstAvisAffichageAffiche")

                Select Case AffichageCourant
                    Case ModeAffichage.Affichage 'EA
                        listePropriete.Add("DateAffichage")
                        listePropriete.Add("DateDonneesExercice")
                        listePropriete.Add("Repondant")
                        listePropriete.Add("DescriptionAffichage")
                        listePropriete.Add("ExisteAssRepEmploye")
                    Case ModeAffichage.Affichage1_50 'EA1
                        listePropriete.Add("DateAffichage")
                        listePropriete.Add("DateDonneesExercice")
                        listePropriete.Add("Repondant")
                        listePropriete.Add("DescriptionAffichage")
                        listePropriete.Add("ExisteAssRepEmploye")

                    Case ModeAffichage.Affichage2_50, ModeAffichage.Affichage2_100
                        listePropriete.Add("DateAffichage")
                        listePropriete.Add("Repondant")
                    ' This mode adds the committee pair directly, unlike Affichage and
                    ' Affichage1_50.
                    Case ModeAffichage.Affichage1_100
                        listePropriete.Add("DateAffichage")
                        listePropriete.Add("DateDonneesExercice")
                        listePropriete.Add("Repondant")
                        listePropriete.Add("DescriptionAffichage")
                        listePropriete.Add("NbMembreComite")
                        listePropriete.Add("Comite")

                    Case ModeAffichage.AffichageMaintien, ModeAffichage.AffichageMaintienConjoint, ModeAffichage.AffichageMaintientComite
                        If TypeSousDossier.RetirerNombre(SousDossier.sdoss_type) = "MA" Then
                            listePropriete.Add("DateAffichage")
                            listePropriete.Add("MaintientRealisePar")
                            listePropriete.Add("DateDonneesExercice")
                            listePropriete.Add("DateDonneesFinExercice")
                            listePropriete.Add("Repondant")
                            listePropriete.Add("DescriptionAffichage")
                            ' The participation questions are only required in AffichageMaintien;
                            ' a Nothing ExisteProcPartComplete is treated as not true, so the two
                            ' follow-up fields are then left out.
                            If AffichageCourant = ModeAffichage.AffichageMaintien Then
                                listePropriete.Add("ExisteComiEquiSalari")
                                listePropriete.Add("ExisteProcPartComplete")
                                If ExisteProcPartComplete Then
                                    listePropriete.Add("QuestionsObservations")
                                    listePropriete.Add("DateProcessParti")
                                End If
                            End If
                            Select Case MaintientRealisePar
                                Case RealisationMaintient.RealisationMaintienLACEtat.comiteConjoint
                                    listePropriete.Add("NomAssociationAccredite")
                                Case RealisationMaintient.RealisationMaintienLACEtat.comiteFormel
                                    listePropriete.Add("NbMembreComite")
                                    listePropriete.Add("Comite")
                                Case Else
                            End Select
                        End If
                End Select

                If SousDossier.sdoss_type = "EA2" Then
                    listePropriete.Add("EstEtape1Et2Modifie")
                    listePropriete.Add("PrecisionEtape1Et2Modifie")
                End If

                ' Adds the committee pair for any mode once a positive count is visible, unless a
                ' mode above already added it, so a name never appears twice.
                If NbMembreComite IsNot Nothing _
                   AndAlso
                   NbMembreComite > 0 _
                   AndAlso
                   EstComiteVisible _
                   AndAlso
                   Not listePropriete.Contains("Comite") Then
                    listePropriete.Add("Comite")
                    listePropriete.Add("NbMembreComite")
                End If
            End If

            'Ajout des propriétés supplémentaires (new affichage)
            If ConservationDonnees Then
                Select Case AffichageCourant

                    ' Only an "ENA" row swaps the list in this mode; an "EA" row keeps the results
                    ' list built above.
                    Case ModeAffichage.Affichage 'ENA
                        If SousDossier.sdoss_type = "ENA" Then
                            Dim listProp As New List(Of String)
                            listProp.Add("DateNouvelAffichage")
                            listProp.Add("EstModifNouvelAffichage")
                            listProp.Add("DescModifNouvelAffichage")
                            listePropriete = listProp
                        End If
                    Case ModeAffichage.Affichage1_50, ModeAffichage.Affichage1_100, ModeAffichage.Affichage2_50, ModeAffichage.Affichage2_100 'ENA1 ENA2
                        Dim listProp As New List(Of String)
                        listProp.Add("DateNouvelAffichage")
                        listProp.Add("EstModifNouvelAffichage")
                        listProp.Add("DescModifNouvelAffichage")
                        listePropriete = listProp

                    Case ModeAffichage.AffichageMaintien, ModeAffichage.AffichageMaintienConjoint, ModeAffichage.AffichageMaintientComite
                        ' For maintenance modes only the "MNA" family swaps the list; a True
                        ' ExisteDemRensAddi also requires its summary.
                        If TypeSousDossier.RetirerNombre(SousDossier.sdoss_type) = "MNA" Then
                            Dim listProp As New List(Of String)
                            listProp.Add("DateNouvelAffichage")
                            listProp.Add("EstModifNouvelAffichage")
                            listProp.Add("DescModifNouvelAffichage")
                            listProp.Add("ExisteDemRensAddi")
                            listePropriete = listProp

                            If ExisteDemRensAddi Then
                                listePropriete.Add("SommaireDemRensAddi")
                            End If
                        End If

                    Case Else
                End Select
            End If

            Return listePropriete
        End Get
    End Property

    ''' <summary>
    ''' Validates the list as currently computed, without forcing either section on.
    ''' </summary>
    Public Function ValiderAvisAffichage() As String
        Return CombinerErreurs(ProprietesListe)
    End Function

    ''' <summary>
    ''' Validation les erreurs de l'étape affichage
    ''' </summary>
    ''' <returns>String contenant le message d'erreur</returns>
    ''' <remarks></remarks>
    Public Function ValiderAffichage() As String
        'Indicateur du résultat affiché
        Dim resultatAffiche As Boolean? = EstResultatAffiche
        ' Forces the results section by setting the field directly, so no notification fires, then
        ' restores the earlier value, Nothing included. If building the list throws, for example
        ' when AffichageCourant throws, the forced value stays in place.
        _estResultatAffiche = True
        Dim listePropriete As List(Of String) = ProprietesListe
        _estResultatAffiche = resultatAffiche
        Return CombinerErreurs(listePropriete)
    End Function

    Public Function ValiderNouvelAffichage() As String
        'Indicateur du nouvel affichage
        Dim nouvelAffichage As Boolean? = ConservationDonnees
        ' Same temporary forcing as ValiderAffichage, applied to ConservationDonnees so the
        ' new-display names are produced.
        _conservationDonnees = True
        Dim listePropriete As List(Of String) = ProprietesListe
        _conservationDonnees = nouvelAffichage
        Return CombinerErreurs(listePropriete)
    End Function

    Protected Overrides Function SupprimerElement() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Returns the message for one property name, or Nothing when the value is acceptable or the
    ''' name is not handled; messages come from GetDomaineValeurMessage by code.
    ''' </summary>
    Default Protected Overloads Overrides ReadOnly Property Validation(ByVal columnName As String) As String
        Get
            Dim _messageErreur As String = Nothing
            Select Case columnName

                Case "DateAffichage" 'EA MA MA1
                    If Not DateAffichage.HasValue Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000003")
                    End If
                Case "DateNouvelAffichage" 'ENA MNA MNA1 MNA2
                    If Not DateNouvelAffichage.HasValue Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000004")
                    End If

                Case "ExisteDemRensAddi"
                    If ExisteDemRensAddi Is Nothing Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000028")
                    End If
                Case "ExisteComiEquiSalari"
                    If ExisteComiEquiSalari Is Nothing Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000033")
                    End If
                Case "SommaireDemRensAddi"

                    If String.IsNullOrEmpty(SommaireDemRensAddi) Then
                        _messageErreur = GetDomaineValeurMessage(
                           "AFF-000029")
                    End If


                Case "Repondant"
                    If String.IsNullOrEmpty(Repondant) Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000005")
                    End If
                Case "DescriptionAffichage"
                    If String.IsNullOrEmpty(DescriptionAffichage) Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000006")
                    End If

                Case "DescModifNouvelAffichage"
                    ' A Nothing EstModifNouvelAffichage makes AndAlso yield a non-true result, so
                    ' the description is required only once the answer is True.
                    If EstModifNouvelAffichage AndAlso
                       String.IsNullOrEmpty(DescModifNouvelAffichage) Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000007")
                    End If

                ' The same missing start date gives a different message code in the three
                ' maintenance modes than in the others.
                Case "DateDonneesExercice" 'Date DDEx
                    If Not DateDonneesExercice.HasValue Then
                        If AffichageCourant = ModeAffichage.AffichageMaintien _
                            OrElse AffichageCourant = ModeAffichage.AffichageMaintienConjoint _
                            OrElse AffichageCourant = ModeAffichage.AffichageMaintientComite Then
                            _messageErreur = GetDomaineValeurMessage(
                               "AFF-000025")
                        Else
                            _messageErreur = GetDomaineValeurMessage(
                               "AFF-000008")
                        End If
                    End If
                ' A missing end date reports first; otherwise an end date earlier than the start
                ' date reports a second code, while equal dates pass.
                Case "DateDonneesFinExercice" 'Date DDEx fin
                    If Not DateDonneesFinExercice.HasValue Then
                        _messageErreur = GetDomaineValeurMessage(
                               "AFF-000030")
                    ElseIf DateDonneesFinExercice.HasValue And
                               DateDonneesExercice.HasValue AndAlso
                               DateDonneesFinExercice < DateDonneesExercice Then
                        _messageErreur = GetDomaineValeurMessage(
                               "AFF-000032")
                    End If
                Case "ExisteAssRepEmploye"
                    If ExisteAssRepEmploye Is Nothing Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000009")
                    End If

                ' Nothing reports one code; False reports a second one, formatted with a line
                ' break as {0}, when the committee answer or the association answer is True. A
                ' Nothing answer on those two does not trigger it by itself.
                Case "ExisteProcPartComplete"
                    If ExisteProcPartComplete Is Nothing Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000026")
                    ElseIf ExisteProcPartComplete = False _
                    AndAlso (ExisteComiEquiSalari = True OrElse
                             (ExisteAssRepEmploye AndAlso ExisteAssRepEmploye = True)) Then
                        'Émission du message
                        _messageErreur = String.Format(GetDomaineValeurMessage("AFF-000034"),
                                                        vbNewLine)
                    End If
                Case "QuestionsObservations"
                    If String.IsNullOrEmpty(QuestionsObservations) Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000027")
                    End If
                Case "DateProcessParti"
                    If String.IsNullOrEmpty(DateProcessParti) Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000031")
                    End If

                ' Accepted range is 2 to 18 inclusive; e.g. 1 or 19 give the range message,
                ' Nothing gives the missing message.
                Case "NbMembreComite"
                    If NbMembreComite Is Nothing Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000010")
                    ElseIf NbMembreComite < 2 OrElse
                            NbMembreComite > 18 Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000013")
                    End If

                Case "EstEtape1Et2Modifie"
                    If EstEtape1Et2Modifie Is Nothing Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000011")
                    End If
                Case "PrecisionEtape1Et2Modifie"
                    If EstEtape1Et2Modifie IsNot Nothing AndAlso
                       EstEtape1Et2Modifie AndAlso
                       String.IsNullOrEmpty(PrecisionEtape1Et2Modifie) Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000012")
                    End If

                ' Valid only when the row count equals NbMembreComite and no row lacks a name or
                ' representative. A Nothing count makes the comparison not true, leaving _result
                ' False, so the error is reported.
                Case "Comite"
                    Dim _result As Boolean = False

                    'Validation des éléments du comité
                    If (Comite.Count = NbMembreComite) Then
                        'Vérifier qu'aucun élément n'est incomplet (Nom et représentant)
                        _result = Comite.Where(Function(c) Not ((Not c.IsNull("ComiteNomMembre")) AndAlso (Not String.IsNullOrEmpty(c.ComiteNomMembre)) AndAlso
                                                            (Not c.IsNull("ComiteRepresentant")) AndAlso (Not String.IsNullOrEmpty(c.ComiteRepresentant)))).Select(Function(c) c).FirstOrDefault Is Nothing
                    End If

                    If Not _result Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000015")
                    End If


                Case "EstModifNouvelAffichage"
                    If EstModifNouvelAffichage Is Nothing Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000017")
                    End If
                Case "MaintientRealisePar"
                    If MaintientRealisePar = RealisationMaintient.RealisationMaintienLACEtat.nonDefini Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000018")
                    End If
                Case "NomAssociationAccredite"
                    If String.IsNullOrEmpty(NomAssociationAccredite) Then
                        _messageErreur = GetDomaineValeurMessage(
                            "AFF-000019")
                    End If
            End Select

            Return _messageErreur
        End Get
    End Property

    ''' <summary>
    ''' Accepts only "PremierAffichage", "DeuxiemeAffichage" and "Affichage10_49"; any other
    ''' argument throws ArgumentException. Or does not short-circuit, so both RMU_21 and RMU_23 run
    ''' and their results are combined.
    ''' </summary>
    Public Overrides Function ValiderEtape(ByVal args As String) As PropertyExceptionArgs
        'Test des écarts salariaux pour le recalcul des résultats

        Dim vCategReslt = New V_categ_Reslt(MainContext.DossiersID)
        vCategReslt.GetData(New V_categ_ResltCritere With {.Sous_dossierID = Me.MainContext.SousDossierID})


        Dim model As Categorie_Emploi
        Dim message As PropertyExceptionArgs

        Dim nombreCEPF As Integer
        ' Validation selon le résultat des étapes (récursive)
        Select Case args
            Case "PremierAffichage"
                message = RMU_22_ValiderPremierAffichage()

            Case "DeuxiemeAffichage"
                message = RMU_21_ValiderEcartSalariaux(args) Or RMU_23_ValiderDeuxiemeAffichage(args)

            Case "Affichage10_49"
                message = Nothing

                model = New Categorie_Emploi(MainContext.DossiersID)
                ' For "Affichage10_49" at least one category with predominance "F" selects the
                ' second-display checks; a count of zero selects the first-display check.
                nombreCEPF = model.GetNombreCategoriePredominance(New Categorie_EmploiCritere With {.Categ_decis_predomin = "F", .Sous_dossierID = Me.MainContext.SousDossierID})
                If nombreCEPF > 0 Then
                    message = RMU_21_ValiderEcartSalariaux(args) Or RMU_23_ValiderDeuxiemeAffichage(args)
                Else
                    message = RMU_22_ValiderPremierAffichage()
                End If

            Case Else
                Throw New ArgumentException

        End Select

        Return message

    End Function


    ''' <summary>
    ''' Raises PropertyChanged named after the edited column, e.g. "ComiteNomMembre", so listeners
    ''' learn which committee cell changed.
    ''' </summary>
    Private Sub _comite_ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles _comite.ColumnChanged
        OnPropertyChanged(New PropertyChangedEventArgs(e.Column.ColumnName))
    End Sub

    ''' <summary>
    ''' Picks a report name for a row. When EstDossierMaintient is False it counts "F" categories
    ''' first, then selects by TailleEntreprise, type, and evaluation or estimation method;
    ''' combinations not listed return Nothing. Otherwise only types without "N" get a report,
    ''' chosen by the stored realisation value.
    ''' </summary>
    Public Function GetRapportDefAffichage(ByVal sousDossier As Sous_dossierDataSet.Sous_dossierRow, ByVal configXML As Xml.XmlDocument) As Rapport
        Dim rapportDef As Rapport = Nothing

        Dim categModele As Categorie_Emploi
        Dim aucuneCEPF As Boolean
        Dim dossierNonMtn As Boolean

        If Not TypeSousDossier.EstDossierMaintient(sousDossier.sdoss_type) Then
            aucuneCEPF = False
            categModele = New Categorie_Emploi(sousDossier.DossierID)
            aucuneCEPF = categModele.GetNombreCategoriePredominance(
                New Categorie_EmploiCritere With {.Sous_dossierID = sousDossier.Sous_dossierID, .Categ_decis_predomin = "F"}) = 0

            Select Case TailleEntreprise.ToTailleEntreprise(sousDossier.sdoss_taille_entreprise)
                Case TailleEntreprise.TailleEntrepriseEnum.De10A49
                    Select Case sousDossier.sdoss_type
                        Case "EA"
                            ' The count is either zero or not, so exactly one of the two
                            ' definitions is created for an "EA" row.
                            If aucuneCEPF = False Then
                                rapportDef = New Rapport("10_49Affichage", configXML)
                            ElseIf aucuneCEPF = True Then
                                rapportDef = New Rapport("10_49AffichageSansCEPF", configXML)
                            End If
                            'Prochain dossier est MA
                    End Select

                Case TailleEntreprise.TailleEntrepriseEnum.De50A99
                    Select Case sousDossier.sdoss_type
                        Case "EA1"
                            If aucuneCEPF = False Then
                                ' An evaluation mode other than the two handled ones leaves the
                                ' definition Nothing.
                                Select Case ModeEvaluation.ToModeEvaluation(sousDossier.sdoss_mode_evaluation)
                                    Case ModeEvaluation.ModeEval.MethodeLORVODOR
                                        rapportDef = New Rapport("50_99AffichageMethodeLORVODOR", configXML)
                                    Case ModeEvaluation.ModeEval.MethodeAutre
                                        rapportDef = New Rapport("50_99AffichageAutreMethode", configXML)
                                End Select
                            ElseIf aucuneCEPF = True Then
                                rapportDef = New Rapport("50_99AffichageSansCEPF", configXML)
                            End If
                        Case "EA2"
                            Select Case MethodeEstimationEcart.ToMethodeEstimationEcart(sousDossier.sdoss_methode_estimation)
                                Case MethodeEstimationEcart.MethodeEstimationEcartEnum.Globale
                                    rapportDef = New Rapport("50_992emeAffichageGlobal", configXML)
                                Case MethodeEstimationEcart.MethodeEstimationEcartEnum.Individuelle
                                    rapportDef = New Rapport("50_992emeAffichageIndviduelle", configXML)
                            End Select
                            'Prochain dossier est MA2
                    End Select
                Case TailleEntreprise.TailleEntrepriseEnum.CentEtPlus
                    Select Case sousDossier.sdoss_type
                        Case "EA1"
                            If aucuneCEPF = False Then
                                Select Case ModeEvaluation.ToModeEvaluation(sousDossier.sdoss_mode_evaluation)
                                    Case ModeEvaluation.ModeEval.MethodeLORVODOR
                                        rapportDef = New Rapport("100pAffichageMethodeLORVODOR", configXML)
                                    Case ModeEvaluation.ModeEval.MethodeAutre
                                        rapportDef = New Rapport("100pAffichageAutreMethode", configXML)
                                End Select
                            ElseIf aucuneCEPF = True Then
                                rapportDef = New Rapport("100pAffichageSansCEPF", configXML)
                            End If
                        Case "EA2"
                            Select Case MethodeEstimationEcart.ToMethodeEstimationEcart(sousDossier.sdoss_methode_estimation)
                                Case MethodeEstimationEcart.MethodeEstimationEcartEnum.Globale
                                    rapportDef = New Rapport("100p2emeAffichageGlobal", configXML)
                                Case MethodeEstimationEcart.MethodeEstimationEcartEnum.Individuelle
                                    rapportDef = New Rapport("100p2emeAffichageIndividuelle", configXML)
                            End Select
                            'Prochain dossier est Maintien
                    End Select
                Case Else
                    'Impossible de déterminer un rapport
            End Select

        Else 'Rapports de maintien
            ' Contains("N") is a case-sensitive substring test on the whole type string.
            dossierNonMtn = sousDossier.sdoss_type.Contains("N")
            If (Not sousDossier.Issdoss_maintien_realise_parNull) Then
                Select Case RealisationMaintient.ToRealisationMaintient(sousDossier.sdoss_maintien_realise_par)
                    Case RealisationMaintient.RealisationMaintienLACEtat.comiteConjoint
                        If Not dossierNonMtn Then
                            rapportDef = New Rapport("MaintienEmployeurSeul", configXML)
                        End If
                    Case RealisationMaintient.RealisationMaintienLACEtat.comiteFormel
                        If Not dossierNonMtn Then
                            rapportDef = New Rapport("MaintienComite", configXML)
                        End If
                    Case RealisationMaintient.RealisationMaintienLACEtat.employeurSeul
                        If Not dossierNonMtn Then
                            rapportDef = New Rapport("MaintienAssociation", configXML)
                        End If
                End Select
            End If
        End If
        Return rapportDef
    End Function

    ''' <summary>
    ''' New-display counterpart: ENA types when EstDossierMaintient is False, and only types
    ''' containing "N" otherwise. For comiteConjoint the choice also reads this instance's
    ''' ExisteProcPartComplete, not a column of the row passed in.
    ''' </summary>
    Public Function GetRapportDefNouvelAffichage(ByVal sousDossier As Sous_dossierDataSet.Sous_dossierRow, ByVal configXML As Xml.XmlDocument) As Rapport
        Dim rapportDef As Rapport = Nothing

        Dim categModele As Categorie_Emploi
        Dim aucuneCEPF As Boolean
        Dim dossierNonMtn As Boolean

        If Not TypeSousDossier.EstDossierMaintient(sousDossier.sdoss_type) Then
            aucuneCEPF = False
            categModele = New Categorie_Emploi(sousDossier.DossierID)
            aucuneCEPF = categModele.GetNombreCategoriePredominance(
                New Categorie_EmploiCritere With {.Sous_dossierID = sousDossier.Sous_dossierID, .Categ_decis_predomin = "F"}) = 0

            Select Case TailleEntreprise.ToTailleEntreprise(sousDossier.sdoss_taille_entreprise)
                Case TailleEntreprise.TailleEntrepriseEnum.De10A49
                    Select Case sousDossier.sdoss_type
                        Case "ENA"
                            rapportDef = New Rapport("10_49NouvelAffichage", configXML)
                    End Select
                Case TailleEntreprise.TailleEntrepriseEnum.De50A99
                    Select Case sousDossier.sdoss_type
                        Case "ENA1"
                            If Not aucuneCEPF Then
                                rapportDef = New Rapport("50_99NouvelAffichage1", configXML)
                            Else
                                rapportDef = New Rapport("50_99NouvelAffichageSansCEPF", configXML)
                            End If
                        Case "ENA2"
                            rapportDef = New Rapport("50_99NouvelAffichage2", configXML)
                    End Select

                Case TailleEntreprise.TailleEntrepriseEnum.CentEtPlus
                    Select Case sousDossier.sdoss_type
                        Case "ENA1"
                            If Not aucuneCEPF Then
                                rapportDef = New Rapport("100pNouvelAffichage1", configXML)
                            Else
                                rapportDef = New Rapport("100pNouvelAffichageSansCEPF", configXML)
                            End If
                        Case "ENA2"
                            rapportDef = New Rapport("100pNouvelAffichage2", configXML)
                    End Select
                    'Prochain dossier est Maintien
                Case Else
                    'Impossible de déterminer un rapport
            End Select
        Else 'Rapports de maintien
            dossierNonMtn = sousDossier.sdoss_type.Contains("N")
            If (Not sousDossier.Issdoss_maintien_realise_parNull) Then
                Select Case RealisationMaintient.ToRealisationMaintient(sousDossier.sdoss_maintien_realise_par)
                    Case RealisationMaintient.RealisationMaintienLACEtat.comiteConjoint
                        If dossierNonMtn Then
                            ' A Nothing ExisteProcPartComplete is not true, so the report without
                            ' participation is chosen.
                            If ExisteProcPartComplete Then
                                rapportDef = New Rapport("MaintienNouvelAffichageEmployeurSeulParticipation", configXML)
                            Else
                                rapportDef = New Rapport("MaintienNouvelAffichageEmployeurSeul", configXML)
                            End If
                        End If
                    Case RealisationMaintient.RealisationMaintienLACEtat.comiteFormel
                        If dossierNonMtn Then
                            rapportDef = New Rapport("MaintienNouvelAffichageComite", configXML)
                        Else
                        End If
                    Case RealisationMaintient.RealisationMaintienLACEtat.employeurSeul
                        If dossierNonMtn Then
                            rapportDef = New Rapport("MaintienNouvelAffichageAssociation", configXML)
                        Else
                        End If
                End Select
            End If
        End If
        Return rapportDef
    End Function

    ''' <summary>
    ''' When the report row is the displayed row, that row is copied into a new table with ImportRow
    ''' and the unsaved MaintientRealisePar is applied to the copy, so the pick follows the
    ''' on-screen choice without modifying the real row; otherwise the report row is loaded by ID.
    ''' </summary>
    Public Function GetRapportDefNouvelAffichage() As Rapport
        Dim sousDossierTemp As Sous_dossierDataSet.Sous_dossierRow = Me.SousDossier
        If Me.SousDossier.Sous_dossierID = RapportNouvelAffichageSousDossierID Then
            Dim sousDossierDataTable = New Sous_dossierDataSet.Sous_dossierDataTable
            sousDossierDataTable.ImportRow(Me.SousDossier)
            Dim sousDossierRow As Sous_dossierDataSet.Sous_dossierRow = CType(sousDossierDataTable.Rows(0), Sous_dossierDataSet.Sous_dossierRow)
            If (Me.MaintientRealisePar <> RealisationMaintient.RealisationMaintienLACEtat.nonDefini) Then sousDossierRow.sdoss_maintien_realise_par = RealisationMaintient.ToInteger(MaintientRealisePar)
            sousDossierTemp = sousDossierRow
        Else
            Dim sousDossierModel As New Sous_dossier(MainContext.DossiersID)
            sousDossierTemp = sousDossierModel.GetData(New Sous_dossierCritere With {.Sous_dossierID = Me.RapportNouvelAffichageSousDossierID}).FirstOrDefault
        End If

        Return GetRapportDefNouvelAffichage(sousDossierTemp, MainContext.ConfigXML)
    End Function

    ''' <summary>
    ''' Same copy-or-load logic as GetRapportDefNouvelAffichage; the else branch reads
    ''' RapportAffichageSousDossierID again, which queries once more.
    ''' </summary>
    Public Function GetRapportDefAffichage() As Rapport
        Dim sousDossierTemp As Sous_dossierDataSet.Sous_dossierRow = Me.SousDossier
        If Me.SousDossier.Sous_dossierID = RapportAffichageSousDossierID Then
            Dim sousDossierDataTable = New Sous_dossierDataSet.Sous_dossierDataTable
            sousDossierDataTable.ImportRow(Me.SousDossier)
            Dim sousDossierRow As Sous_dossierDataSet.Sous_dossierRow = CType(sousDossierDataTable.Rows(0), Sous_dossierDataSet.Sous_dossierRow)
            If (Me.MaintientRealisePar <> RealisationMaintient.RealisationMaintienLACEtat.nonDefini) Then sousDossierRow.sdoss_maintien_realise_par = RealisationMaintient.ToInteger(MaintientRealisePar)
            sousDossierTemp = sousDossierRow
        Else
            Dim sousDossierModel As New Sous_dossier(MainContext.DossiersID)
            sousDossierTemp = sousDossierModel.GetData(New Sous_dossierCritere With {.Sous_dossierID = Me.RapportAffichageSousDossierID}).FirstOrDefault
        End If

        Return GetRapportDefAffichage(sousDossierTemp, MainContext.ConfigXML)
    End Function

    ''' <summary>
    ''' Only a RetirerNombre result of "EA" or "MA" has a notice report; other types return Nothing.
    ''' </summary>
    Public Function GetRapportDefAvisAffichage(ByVal sousDossier As Sous_dossierDataSet.Sous_dossierRow, ByVal configXML As Xml.XmlDocument) As Rapport
        Dim rapportDef As Rapport = Nothing

        Select Case TypeSousDossier.RetirerNombre(sousDossier.sdoss_type)
            Case "EA", "MA"
                rapportDef = New Rapport("AvisAffichage", configXML)
                'Prochain dossier est MA1, MNA
            Case Else
                'Impossible de déterminer un rapport
        End Select

        Return rapportDef
    End Function

    ''' <summary>
    ''' No copy of the row is needed here because the notice definition depends only on the row
    ''' type, not on MaintientRealisePar.
    ''' </summary>
    Public Function GetRapportDefAvisAffichage() As Rapport
        Dim sousDossierTemp As Sous_dossierDataSet.Sous_dossierRow = Me.SousDossier
        If Me.SousDossier.Sous_dossierID <> RapportAvisAffichageSousDossierID Then
            Dim sousDossierModel As New Sous_dossier(MainContext.DossiersID)
            sousDossierTemp = sousDossierModel.GetData(New Sous_dossierCritere With {.Sous_dossierID = Me.RapportAvisAffichageSousDossierID}).FirstOrDefault
        End If
        Return GetRapportDefAvisAffichage(sousDossierTemp, MainContext.ConfigXML)
    End Function

    Public Function ObtenirRapportDefinitionEcartsSalariauxNouvelAffichage() As Rapport
        Return New Rapport("EvolutionEcartsSalariauxNouvelAffichage", MainContext.ConfigXML)
    End Function

    ''' <summary>
    ''' Logs only when SousDossier is the current sub-file; a redirected earlier row is not logged.
    ''' </summary>
    Public Sub Journaliser()
        If SousDossier.Sous_dossierID = MainContext.SousDossierID Then
            Dim _modelSousDossier As New Sous_dossier(MainContext.DossiersID)
            _modelSousDossier.JournaliserAvecDossierPrecedent(SousDossier.Sous_dossierID)
        End If
    End Sub

    ''' <summary>
    ''' Loads every history row of the dossier and filters in memory: a row matches when its PDF
    ''' name equals the report's Libelle or its non-null rapportID equals the report's ID, and its
    ''' sub-file ID equals that of RapportAffichageSousDossier, which the filter reads again for
    ''' each row tested.
    ''' </summary>
    Public Function EstRapportHistorique(ByVal objRapport As Rapport) As Boolean
        Dim rapHist As Historique_AffichageDataSet.Historique_AffichageRow

        Dim modelRapportsIC = New Historique_Affichage(RapportAffichageSousDossier.DossierID)

        rapHist = modelRapportsIC.GetData(New Historique_AffichageCritere).Where(Function(h) (h.histo_nom_pdf_rap_affich = objRapport.Libelle OrElse
                                                                                        ((Not h.IsrapportIDNull) AndAlso h.rapportID = objRapport.RapportID)) AndAlso
                                                                                        h.sous_dossier_ID = RapportAffichageSousDossier.Sous_dossierID).Select(Function(h) h).FirstOrDefault

        If rapHist Is Nothing Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Same match as EstRapportHistorique, then checks the recorded PDF name under
    ''' Rapports_Affichage. If that name is a rooted path, Path.Combine returns it unchanged and the
    ''' directory is ignored.
    ''' </summary>
    Public Function EstRapportHistoriqueEtFichierExistant(ByVal objRapport As Rapport) As Boolean
        Dim rapHist As Historique_AffichageDataSet.Historique_AffichageRow
        Dim modelRapportsHisto As Historique_Affichage
        Dim estFichierExistant As Boolean = False

        modelRapportsHisto = New Historique_Affichage(RapportAffichageSousDossier.DossierID)

        rapHist = modelRapportsHisto.GetData(New Historique_AffichageCritere).Where(Function(h) (h.histo_nom_pdf_rap_affich = objRapport.Libelle OrElse
                                                                                        ((Not h.IsrapportIDNull) AndAlso h.rapportID = objRapport.RapportID)) AndAlso
                                                                                        h.sous_dossier_ID = RapportAffichageSousDossier.Sous_dossierID).Select(Function(h) h).FirstOrDefault

        If rapHist IsNot Nothing Then
            Dim cheminFichier As String = System.IO.Path.Combine(
             RepertoiresLORVODOR.Rapports_Affichage,
                     rapHist.histo_nom_pdf_rap_affich)

            estFichierExistant = System.IO.File.Exists(
                cheminFichier)
        End If

        Return estFichierExistant

    End Function

    ''' <summary>
    ''' The property name serves as the running result. In the display case it needs a date, a
    ''' respondent and description that are not blank, and EstResultatAffiche answered False, plus
    ''' mode-specific answers. Whitespace-only text counts as blank here, although Validation
    ''' accepts it.
    ''' </summary>
    Public ReadOnly Property EstMsgResultDispoAffiche As Boolean
        Get
            If EstAffichageDisponible Then
                'Conditions pour le premier affichage
                EstMsgResultDispoAffiche = DateAffichage IsNot Nothing AndAlso
                    Not String.IsNullOrWhiteSpace(Repondant) AndAlso
                    Not String.IsNullOrWhiteSpace(DescriptionAffichage) AndAlso
                    EstResultatAffiche IsNot Nothing AndAlso
                    Not EstResultatAffiche

                ' Only the basic Affichage mode requires the association answer.
                If AffichageCourant = ModeAffichage.Affichage Then
                    EstMsgResultDispoAffiche = EstMsgResultDispoAffiche AndAlso
                        ExisteAssRepEmploye IsNot Nothing
                End If

                If AffichageCourant = ModeAffichage.Affichage OrElse
                   AffichageCourant = ModeAffichage.Affichage1_50 OrElse
                   AffichageCourant = ModeAffichage.Affichage1_100 OrElse
                   AffichageCourant = ModeAffichage.AffichageMaintien OrElse
                   AffichageCourant = ModeAffichage.AffichageMaintienConjoint OrElse
                   AffichageCourant = ModeAffichage.AffichageMaintientComite Then
                    EstMsgResultDispoAffiche = EstMsgResultDispoAffiche AndAlso
                        DateDonneesExercice IsNot Nothing
                End If

                If AffichageCourant = ModeAffichage.AffichageMaintien OrElse
                   AffichageCourant = ModeAffichage.AffichageMaintienConjoint OrElse
                   AffichageCourant = ModeAffichage.AffichageMaintientComite Then

                    EstMsgResultDispoAffiche = EstMsgResultDispoAffiche AndAlso
                        MaintientRealisePar <> RealisationMaintient.RealisationMaintienLACEtat.nonDefini
                End If
            ElseIf EstNouvelAffichageDisponible Then
                If EstNouvelAffichageDisponible Then
                    ' Requires a date and the modification answer, a non-blank description when
                    ' the answer is True, and ConservationDonnees explicitly False; And binds
                    ' tighter than OrElse, so the description test applies only to a True answer.
                    EstMsgResultDispoAffiche = DateNouvelAffichage IsNot Nothing AndAlso
                        EstModifNouvelAffichage IsNot Nothing AndAlso
                        (Not EstModifNouvelAffichage OrElse
                        EstModifNouvelAffichage And Not String.IsNullOrWhiteSpace(DescModifNouvelAffichage)) AndAlso
                        ConservationDonnees IsNot Nothing AndAlso
                        Not ConservationDonnees
                End If
            Else
                EstMsgResultDispoAffiche = False
            End If
        End Get

    End Property

    ''' <summary>
    ''' The new-display text uses ChrW(160), a no-break space, around "Oui" so the guillemets stay
    ''' on the same line as the word; the first message uses plain spaces.
    ''' </summary>
    Public ReadOnly Property MsgResultDispo() As String
        Get

            Dim messageAffiche As String = "Lorsque les résultats sont disponibles aux personnes salariées, " &
                    "le bouton « Oui » doit être sélectionné pour passer à l'étape de la préparation du nouvel affichage."

            If EstNouvelAffichageDisponible Then
                messageAffiche = "Lorsque le nouvel affichage est disponible aux personnes salariées, " &
                    "le bouton «" & ChrW(160) & "Oui" & ChrW(160) & "» doit être sélectionné pour terminer. Vous passerez ainsi au processus suivant."
            End If

            Return messageAffiche
        End Get
    End Property
#End Region
End Class
#End Region
