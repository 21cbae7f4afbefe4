Imports LORVODOR.Model
Imports LORVODOR.Data.Entites
Imports System.ComponentModel
Imports System.Text
Imports System.Linq
Imports System.Collections.Generic
Imports System.Windows
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Utilitaires
Imports System.Reflection
Imports LORVODOR.ViewModel.Base
Namespace Base
''' <summary>
''' Classe ViewModel de base qui met à la disposition aux classes enfants les éléments suivants :
''' - Implémente les interfaces INotifyPropertyChanged et IDataErrorInfo<br/>
''' - Fournit un lien vers le <see cref="DataContext.MainWindowDataContext"/>
''' </summary>
Public MustInherit Class ViewModelBase
    Implements INotifyPropertyChanged, IDataErrorInfo
    Implements IDisposable

    Public Event Disposed As EventHandler
    ''' <summary>
    ''' Called through OnPreviewPropertyChanged and cleared on Dispose.
    ''' </summary>
    Public PreviewPropertyChangedHandler As PreviewPropertyChanged
    Private _estEtatChange As Boolean
    ''' <summary>
    ''' True until any notification is raised, and set again by RemiseAZero.
    ''' </summary>
    Private _estVide As Boolean
    Private _mainContext As MainWindowDataContext

    ''' <summary>
    ''' Délégué utilisé pour notifier qu'une propriété est sur le point de changer
    ''' </summary>
    Public Delegate Sub PreviewPropertyChanged(ByVal sender As Object, ByVal e As PreviewPropertyChangedEventArgs)

    ''' <summary>
    ''' Représente la liste des propriétés à la source de l'erreur dans la classe
    ''' </summary>
    ''' <remarks>
    ''' Cette propriété doit être redéfinie à chaque création de classe. Elle est utilisée par <see cref="ViewModelBase.Error"/>
    ''' </remarks>
    ''' <seealso cref="ViewModelBase.Error"/>
    Protected MustOverride ReadOnly Property ProprietesListe As List(Of String)
    ''' <summary>
    ''' Méthode automatique de validation de l'erreur
    ''' </summary>
    ''' <param name="columnName">Nom de la propriété ayant potentiellement une erreur</param>
    ''' <remarks>Cette méthode utilise obligatoirement le DataAnnotation pour la validation et doit être redéfinie dans les classes enfants</remarks>
    Protected MustOverride ReadOnly Property Validation(ByVal columnName As String) As String
    ''' <summary>
    ''' Structure de validation des étapes de création de dossier
    ''' </summary>
    ''' <param name="args">Eléments de validation complémentaire à prendre en compte</param>
    ''' <remarks>Cette fonction retourne null si aucune erreur n'a été rencontrée lors de la validation des erreurs</remarks>
    Public MustOverride Function ValiderEtape(ByVal args As String) As PropertyExceptionArgs

    ''' <summary>
    ''' Cette propriété définie le domaine d'où viennent les messages statiques utilisés par la classe
    ''' </summary>
    Protected MustOverride ReadOnly Property Domaine() As String

    ''' <summary>
    ''' Amorce les propriétés particulière de la classe enfant
    ''' </summary>
    ''' <remarks>Méthode permettant d'amorcer les propriétés afin de les préparer à un ajout à la base de données.</remarks>
    Protected MustOverride Sub AmorcerProprietes()

    ''' <summary>
    ''' Instancie la classe enfant en tant que telle et l'affecte à la propriété Lien
    ''' </summary>
    ''' <remarks>
    ''' Lorsque cette méthode est appelée, elle doit initier la classe (instanciation) faisant un appel à une classe Model
    ''' </remarks>
    Protected MustOverride Sub InitierClasse()

    ''' <summary>
    ''' Appel le Model de la classe enfant afin de mettre à jour la base de données
    ''' </summary>
    ''' <returns>Retourne True si la mise à jour est un succès, False si elle est un échec</returns>
    ''' <remarks>Utiliser le Model class pour réaliser les opérations.</remarks>
    Protected MustOverride Function MettreAjour() As Boolean

    ''' <summary>
    ''' Effectue la suppression de l'élément géré par la classe dans la base de données
    ''' </summary>
    ''' <returns>Retourne True si la suppression est un succès, False si elle est un échec</returns>
    ''' <remarks>Utiliser le Model class pour réaliser les opérations.</remarks>
    Protected MustOverride Function SupprimerElement() As Boolean

    ''' <summary>
    ''' Assigner les propriétés aux éléments de la classe enfant. Comme lorvodor classes sont statiques, l'assignation des propriétés
    ''' n'entraine pas une re-lecture de la base de données. C'est une assignation incrémentale
    ''' </summary>
    ''' <remarks>Assigne, par exemple, l'ID de l'élément actif à la propriété ModelClass.ID</remarks>
    Protected MustOverride Sub AssignerProprietesSpecifique()

    ''' <summary>
    ''' Doit être implémenter pour chaque classe enfant. Cette méthode est appelée automatiquement lorsque l'ID de l'étape en cours
    ''' a changé et que l'élément en cours est instancié. Cela permet de charger automatiquement les informations d'une page lorsqu'elle est
    ''' activée
    ''' </summary>
    Protected MustOverride Sub EtapeIDChanged()

    ''' <summary>
    ''' Indique si l'état de la classe a changé et ne correspond plus à l'état dans la base de données.
    ''' </summary>
    ''' <remarks>Utiliser <see cref="SetEstEtatChange"/> affin de s'assurer que l'évènement PropertyChanged soit émit</remarks>
    Public Overridable ReadOnly Property EstEtatChange() As Boolean
        Get
            Return _estEtatChange
        End Get
    End Property


    ''' <summary>
    ''' Évènement émis lorsque la vue affichant la classe enfant demande un affichage d'un MessageBox
    ''' </summary>
    Public Event AfficherMessageRequete As EventHandler(Of AfficherMessageEventArgs)

    ''' <summary>
    ''' Permet de demander l'affichage d'un MessageBox.Show dans la vue de façon centralisée à partir de la classe Parent
    ''' </summary>
    ''' <param name="message">Message à afficher dans la MessagBox</param>
    ''' <param name="messageBoutons">Boutons à afficher dans la MessageBox</param>
    Protected Function AfficherMessageView(ByVal message As String, ByVal messageBoutons As MessageBoxButton) As MessageBoxResult
        Dim messageBoxRequeteEventArgs As New AfficherMessageEventArgs(message, messageBoutons)

        ' Handlers run synchronously and write their answer into resultat. With no handler, the
        ' default value held by the args is returned.
        RaiseEvent AfficherMessageRequete(Me, messageBoxRequeteEventArgs)

        Return messageBoxRequeteEventArgs.resultat
    End Function

    ''' <summary>
    ''' Modifie la valeur de EstEtatChange
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Force l'émission de l'évènement PropertyChanged plus que requis pour EstEtatChanger (afin de changer l'état des vues)</remarks>
    Protected Overridable Sub SetEstEtatChange(ByVal value As Boolean)
        If _estEtatChange <> value Then
            'Provoque PropertyChanged car la méthode OnPropertyChanged modifie indirectement EstEtatChange à True
            _estEtatChange = value
            ' Raising through OnPropertyChanged skips re-marking for this name but still clears
            ' EstVide and refreshes step availability.
            OnPropertyChanged(New PropertyChangedEventArgs("EstEtatChange"))
        End If
    End Sub

    ''' <summary>
    ''' Indique si la classe ne contient pas d'instance
    ''' </summary>
    Public ReadOnly Property EstVide As Boolean
        Get
            Return _estVide
        End Get
    End Property

    ''' <summary>
    ''' Évènement notifiant le ViewModel que sa vue a été changée et que sa valeur est différente de
    ''' ce qu'il y a dans la base de données. Donc une sauvegarde est requise (avec l'appel de la méthode Sauvegarder)
    ''' </summary>
    Public Event PropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Contextes de l'application accessible à toutes les classes de l'application pour interragir entre elles
    ''' </summary>
    Protected ReadOnly Property MainContext As MainWindowDataContext
        Get
            Return _mainContext
        End Get
    End Property
    ''' <summary>
    ''' Évènement exécuté lorsque la classe possède des erreurs de validations
    ''' </summary>
    Public Event PropertyException As EventHandler(Of PropertyExceptionArgs)

    Private Property AutoriserValidation As Boolean
    Public ReadOnly Property [Error] As String Implements IDataErrorInfo.Error
        Get
            ' Only the properties named by ProprietesListe are checked. The result is empty
            ' whenever validation is disabled.
            Return CombinerErreurs(Me.ProprietesListe)
        End Get
    End Property

    ''' <summary>
    ''' Retourne toutes les erreurs d'une classe sous un string
    ''' </summary>
    ''' <param name="listeProp">Liste des propriétés à valider, si la propriété de la classe est nulle alors toutes les propriétés sont validées.</param>
    ''' <returns>Retourne l'ensemble des erreurs de lorvodor éléments</returns>
    Protected Function CombinerErreurs(ByVal listeProp As List(Of String)) As String
        'Une liste d'erreurs
        Dim listeErreurs As New List(Of String)
        Dim sbListeErreurs As New StringBuilder
        Dim erreur As String

        Dim sProp As String
        ' A Nothing list yields an empty string, which Sauvegarder treats as no error.
        If Not (listeProp Is Nothing) Then
            For Each sProp In listeProp
                erreur = Me.Item(sProp)

                ' Identical messages coming from different properties are listed once. For
                ' example, two properties returning the same text produce a single "- text" line.
                If Not String.IsNullOrEmpty(erreur) AndAlso Not listeErreurs.Contains(erreur) Then
                    listeErreurs.Add(erreur)
                    sbListeErreurs.AppendFormat("- {0}{1}", erreur, Environment.NewLine)
                End If
            Next
        End If

        ' Each message ends with a newline. Messages "A" and "B" give "- A", newline, "- B",
        ' newline.
        Return sbListeErreurs.ToString
    End Function
    Public ReadOnly Property Item(ByVal columnName As String) As String Implements IDataErrorInfo.Item
        Get
            Dim errorMessage As String = Nothing
            ' While validation is disabled, every property reports no error. This keeps a fresh or
            ' reset screen free of error markers until it is edited or saved.
            If AutoriserValidation Then
                errorMessage = Validation(columnName)
            End If

            Return errorMessage
        End Get
    End Property

#Region "Structure de validation"
    ''' <summary>
    ''' Valide le dossier et ses états courants et retourne un message en cas d'erreur
    ''' </summary>
    Public Function RMU_00_ValiderAccesPage() As PropertyExceptionArgs
        Dim messageErreur As PropertyExceptionArgs = Nothing

        ' Access is refused only when no case or no sub-case is selected; every other application
        ' state passes.
        If Me.MainContext.EtatApplication = EnumEtatApplication.AucunDossier_00 Or Me.MainContext.EtatApplication = EnumEtatApplication.AucunSousDossierSelectionne_01 Then
            Return New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-000002"))
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Valide le dossier et ses sous dossiers
    ''' </summary>
    Protected Function RMU_01_ValiderDossierEntreprise() As PropertyExceptionArgs
        Dim estValide As Boolean = True
        Dim messageErreur As PropertyExceptionArgs = Nothing

        ' OrElse short-circuits, so the null checks guard the member accesses after them. The size
        ' must be set and be a defined TailleEntreprise.TailleEntrepriseEnum value, and the deadline date must be
        ' set.
        If Me.MainContext.Dossier Is Nothing OrElse Me.MainContext.SousDossier Is Nothing _
            OrElse String.IsNullOrEmpty(Me.MainContext.Dossier.doss_nom_entreprise) _
            OrElse Me.MainContext.SousDossier.Issdoss_taille_entrepriseNull() _
            OrElse Not [Enum].IsDefined(GetType(TailleEntreprise.TailleEntrepriseEnum), Me.MainContext.SousDossier.sdoss_taille_entreprise) _
            OrElse Me.MainContext.SousDossier.Issdoss_date_delai_realNull() Then
            estValide = False

        End If

        If estValide = False Then
            messageErreur = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-180000"))
        End If

        Return messageErreur
    End Function

    ''' <summary>
    ''' Valide la ou les catégories associés au service actif.
    ''' </summary>
    Protected Function RMU_02_ValiderEmploisEtCategorie() As PropertyExceptionArgs
        Dim messageErreur As New System.Text.StringBuilder
        Dim resultat As PropertyExceptionArgs = Nothing

        resultat = RMU_01_ValiderDossierEntreprise()
        ' Each rule first runs the one before it and returns that error unchanged. The message
        ' shown is always the one from the earliest failing step.
        If resultat Is Nothing Then
            Dim categorieEmploiBO As New LORVODOR.Model.Categorie_Emploi(Me.MainContext.DossiersID)
            Dim emploiBO As New LORVODOR.Model.Emplois(Me.MainContext.DossiersID)

            ' S'il y a des emplois non assignés à une catégorie
            If emploiBO.GetNombreEmploisNonAssignes(New EmploisCritere() With {.Sous_dossierID = Me.MainContext.SousDossierID}) > 0 Then
                messageErreur.AppendLine(Me.GetDomaineValeurMessage("NAV-190000"))
            ElseIf categorieEmploiBO.GetData(New Categorie_EmploiCritere() With {.Sous_dossierID = Me.MainContext.SousDossierID}).Count = 0 Then
                messageErreur.AppendLine(Me.GetDomaineValeurMessage("NAV-200000"))
            End If

            If messageErreur.Length > 0 Then
                resultat = New PropertyExceptionArgs(messageErreur.ToString())
            End If
        End If

        Return resultat
    End Function

    ''' <summary>
    ''' Valide les prédominances ou les résultats si le sous dossier est un maintien
    ''' </summary>
    ''' <remarks>Appel RMU 2</remarks>
    Protected Function RMU_03_ValiderPredominance(ByVal args As String) As PropertyExceptionArgs
        Dim messageErreur As New System.Text.StringBuilder
        Dim resultat As PropertyExceptionArgs = Nothing

        resultat = RMU_02_ValiderEmploisEtCategorie()
        If resultat Is Nothing Then
            Dim typeResultat As ResultatOperation.ResultatEnum = ResultatOperation.ResultatEnum.NonDefini
            'On vérifie s'il y a des catégories sans aucune prédominance
            Dim categorieEmploiBO As New LORVODOR.Model.Categorie_Emploi(Me.MainContext.DossiersID)
            Dim nbCatSansDecisions As Integer = categorieEmploiBO.GetNombreCategorieSansDecision(New LORVODOR.Data.Entites.Categorie_EmploiCritere() With {.Sous_dossierID = Me.MainContext.SousDossierID})

            ' The checks run in order: undecided categories, then no male-predominant category,
            ' then no female-predominant one. Only the first hit is reported.
            If nbCatSansDecisions > 0 Then
                messageErreur.AppendLine(Me.GetDomaineValeurMessage("NAV-210000"))

                'On vérifie s'il y a des catégories sans aucune prédominance masculine
            ElseIf categorieEmploiBO.GetNombreCategoriePredominance(New LORVODOR.Data.Entites.Categorie_EmploiCritere() With {.Categ_decis_predomin = LORVODOR.ViewModel.Enums.Sexe.SexeToString(LORVODOR.ViewModel.Enums.Sexe.SexeValeur.Masculin), .Sous_dossierID = Me.MainContext.SousDossierID}) = 0 Then
                ' Both branches show NAV-220000. Only Type differs, which lets the caller tell a
                ' maintenance sub-case apart.
                If TypeSousDossier.EstDossierMaintient(Me.MainContext.SousDossier.sdoss_type) Then
                    messageErreur.AppendLine(Me.GetDomaineValeurMessage("NAV-220000"))
                    typeResultat = ResultatOperation.ResultatEnum.ErreurAucuneCategoriePredomM_Maintient
                Else
                    messageErreur.AppendLine(Me.GetDomaineValeurMessage("NAV-220000"))
                    typeResultat = ResultatOperation.ResultatEnum.ErreurAucuneCategoriePredomM
                End If
            ElseIf categorieEmploiBO.GetNombreCategoriePredominance(New LORVODOR.Data.Entites.Categorie_EmploiCritere() With {.Categ_decis_predomin = LORVODOR.ViewModel.Enums.Sexe.SexeToString(LORVODOR.ViewModel.Enums.Sexe.SexeValeur.Feminin), .Sous_dossierID = Me.MainContext.SousDossierID}) = 0 Then
                ' While an event is in progress, a different message replaces NAV-230000.
                If Not IsNothing(Me.MainContext.EvenementEnCours) Then
                    messageErreur.AppendLine(Me.GetDomaineValeurMessage("NAV-000099"))
                Else
                    messageErreur.AppendLine(Me.GetDomaineValeurMessage("NAV-230000"))
                End If
                typeResultat = ResultatOperation.ResultatEnum.AffichageResultatOuCategorie
            End If

            If messageErreur.Length > 0 Then
                resultat = New PropertyExceptionArgs(messageErreur.ToString())
                ' Type stays NonDefini for the undecided-category message.
                resultat.Type = typeResultat
            End If
        End If

        Return resultat
    End Function


    ''' <summary>
    ''' Valide la méthode d'évaluation choisi pour le sous dossier
    ''' </summary>
    ''' <remarks>Appel RMU 3</remarks>
    Protected Function RMU_11_ValiderMethodeEvaluationLORVODOR(ByVal args As String) As PropertyExceptionArgs
        Dim resultat As PropertyExceptionArgs = RMU_03_ValiderPredominance(args)

        ' A null evaluation mode passes this check; only MethodeAutre blocks.
        If resultat Is Nothing AndAlso Me.MainContext.SousDossier.Issdoss_mode_evaluationNull = False AndAlso ModeEvaluation.ToModeEvaluation(Me.MainContext.SousDossier.sdoss_mode_evaluation) = ModeEvaluation.ModeEval.MethodeAutre Then
            resultat = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-240000"))
        End If

        Return resultat
    End Function

    ''' <summary>
    ''' Valider les niveaux de formations pour l'affichage de résultats du sous dossier
    ''' </summary>
    ''' <returns>Retourne null si la validation ne comporte aucune erreur sinon retourne le message d'erreur correspondant</returns>
    ''' <remarks>Appel RMU 4</remarks>
    Protected Function RMU_12_ValiderNiveauxFormationCategorie(ByVal args As String) As PropertyExceptionArgs
        Dim resultat As PropertyExceptionArgs = RMU_11_ValiderMethodeEvaluationLORVODOR(args)

        If resultat Is Nothing Then
            Dim categorieEmploiBO As New LORVODOR.Model.Categorie_Emploi(Me.MainContext.DossiersID)
            If categorieEmploiBO.ValiderNiveauxFormationCategorie(Me.MainContext.SousDossierID) = False Then
                'Lorsque nous désirons afficher la page Résultat du sous-dossier, on ne bloque pas l'affichage
                If String.IsNullOrEmpty(args) OrElse args.Contains("Affichage") = False Then
                    resultat = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-250000"))
                End If
            End If
        End If

        Return resultat
    End Function


    ''' <summary>
    ''' Valider la pondération des catégorie d'emplois du sous dossier
    ''' </summary>
    ''' <returns>Retourne null si la validation ne comporte aucune erreur sinon retourne le message d'erreur correspondant</returns>
    ''' <remarks>Appel RMU 5</remarks>
    Protected Function RMU_13_ValiderPonderationSousDossier(ByVal args As String) As PropertyExceptionArgs
        Dim resultat As PropertyExceptionArgs = RMU_12_ValiderNiveauxFormationCategorie(args)

        If resultat Is Nothing Then
            Dim sousDossierBO As New LORVODOR.Model.Sous_dossier(Me.MainContext.DossiersID)
            If sousDossierBO.ValiderPonderationSousDossier(Me.MainContext.SousDossierID) = False Then
                'Lorsque nous désirons afficher la page Résultat du sous-dossier, on ne bloque pas l'affichage
                If String.IsNullOrEmpty(args) OrElse args.Contains("Affichage") = False Then
                    resultat = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-260000"))
                End If
            End If
        End If

        Return resultat
    End Function


    ''' <summary>
    ''' Valider la pondération et la décision des catégorie d'emplois du sous dossier
    ''' </summary>
    ''' <returns>Retourne null si la validation ne comporte aucune erreur sinon retourne le message d'erreur correspondant</returns>
    ''' <remarks>Appel RMU 6</remarks>
    Protected Function RMU_15_ValiderMethodeEvaluation(ByVal args As String) As PropertyExceptionArgs
        Dim resultat As PropertyExceptionArgs = Nothing
        Dim modeEval As ModeEvaluation.ModeEval = ModeEvaluation.ModeEval.NonDefini

        If Me.MainContext.SousDossier.Issdoss_mode_evaluationNull = False Then
            modeEval = ModeEvaluation.ToModeEvaluation(Me.MainContext.SousDossier.sdoss_mode_evaluation)
        End If

        ' NonDefini and the LORVODOR method go through the full chain, including training levels
        ' and weighting. MethodeAutre skips both and instead requires a weighting on every
        ' category.
        Select Case modeEval
            Case ModeEvaluation.ModeEval.NonDefini, ModeEvaluation.ModeEval.MethodeLORVODOR
                resultat = RMU_13_ValiderPonderationSousDossier(args)
            Case ModeEvaluation.ModeEval.MethodeAutre
                'S'il n'y a pas toutes les prédominances d'inscrites
                resultat = RMU_03_ValiderPredominance(args)
                If resultat Is Nothing Then
                    Dim cateEmploiBO As New LORVODOR.Model.Categorie_Emploi(Me.MainContext.DossiersID)
                    Dim nbPonderationNulle As Integer = cateEmploiBO.GetNbPonderationNullMethodeAutreSousDossier(Me.MainContext.SousDossierID)
                    If nbPonderationNulle > 0 Then
                        resultat = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-350000"))
                    End If
                End If
        End Select

        ' The company-size check runs only when the evaluation checks above passed.
        If resultat Is Nothing AndAlso Me.MainContext.SousDossier.Issdoss_taille_entrepriseNull = False Then

            Dim taille As TailleEntreprise.TailleEntrepriseEnum = TailleEntreprise.ToTailleEntreprise(Me.MainContext.SousDossier.sdoss_taille_entreprise)
            If taille = TailleEntreprise.TailleEntrepriseEnum.De50A99 OrElse taille = TailleEntreprise.TailleEntrepriseEnum.CentEtPlus Then
                ' AndAlso binds tighter than OrElse. A null type blocks in any application state,
                ' while a type other than EA2 or ENA2 blocks only in ResultatDeuxiemeCalcul_08.
                If Me.MainContext.SousDossier.Issdoss_typeNull OrElse (Me.MainContext.SousDossier.sdoss_type <> "EA2" AndAlso Me.MainContext.SousDossier.sdoss_type <> "ENA2") _
                        AndAlso Me.MainContext.EtatApplication = EnumEtatApplication.ResultatDeuxiemeCalcul_08 Then
                    resultat = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-270000"))
                End If
            End If
        End If

        Return resultat
    End Function

    ''' <summary>
    ''' Valider la méthode d'estimation des écarts d'un sous dossier
    ''' </summary>
    ''' <returns>Retourne null si la validation ne comporte aucune erreur sinon retourne le message d'erreur correspondant</returns>
    ''' <remarks>Appel RMU 7</remarks>
    Protected Function RMU_16_ValiderMethodeEstimation(ByVal args As String) As PropertyExceptionArgs
        Dim resultat As PropertyExceptionArgs = RMU_15_ValiderMethodeEvaluation(args)

        If resultat Is Nothing Then
            Dim modeEstimation As MethodeEstimationEcart.MethodeEstimationEcartEnum = MethodeEstimationEcart.MethodeEstimationEcartEnum.NonDefini
            ' The row is re-read from the database rather than taken from MainContext, so the
            ' saved estimation method is used. A row must exist for SousDossierID.
            Dim sdossRow As LORVODOR.Data.Entites.Sous_dossierDataSet.Sous_dossierRow = (New LORVODOR.Model.Sous_dossier(Me.MainContext.DossiersID)).GetData(New LORVODOR.Data.Entites.Sous_dossierCritere() With {.Sous_dossierID = Me.MainContext.SousDossierID}).FirstOrDefault
            If sdossRow.Issdoss_methode_estimationNull = False Then
                modeEstimation = MethodeEstimationEcart.ToMethodeEstimationEcart(sdossRow.sdoss_methode_estimation)

                ' Only the individual method needs a modality chosen per category; other methods
                ' pass.
                If modeEstimation = MethodeEstimationEcart.MethodeEstimationEcartEnum.Individuelle Then
                    Dim categorieEmploiBO As New LORVODOR.Model.Categorie_Emploi(Me.MainContext.DossiersID)
                    Dim nb As Integer = categorieEmploiBO.GetNbCategorieChoixModaliteNulle(Me.MainContext.SousDossierID)
                    If nb > 0 Then
                        resultat = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-360000"))
                    End If
                End If
            Else
                'Lorsque nous désirons afficher la page Résultat du sous-dossier, on ne bloque pas l'affichage
                If String.IsNullOrEmpty(args) OrElse args.Contains("Affichage") = False Then
                    ' A missing estimation method blocks the other screens but not the results
                    ' display.
                    resultat = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-280000"))
                End If
            End If
        End If

        Return resultat
    End Function

    ''' <summary>
    ''' Effectue les validations requise avec NAV-29
    ''' </summary>
    ''' <returns>Retourne null si la validation ne comporte aucune erreur sinon retourne le message d'erreur correspondant</returns>
    Protected Function RMU_21_ValiderEcartSalariaux(ByVal args As String) As PropertyExceptionArgs
        Dim resultat As PropertyExceptionArgs = Nothing
        Dim modeEval As ModeEvaluation.ModeEval = ModeEvaluation.ModeEval.NonDefini
        If Me.MainContext.SousDossier.Issdoss_mode_evaluationNull = False Then
            modeEval = ModeEvaluation.ToModeEvaluation(Me.MainContext.SousDossier.sdoss_mode_evaluation)
        End If

        ' Created up front because both the weighting check and the gap check below use it.
        Dim categorieEmploiBO As New LORVODOR.Model.Categorie_Emploi(Me.MainContext.DossiersID)
        Dim nbPonderationNulle As Integer
        Select Case modeEval
            Case ModeEvaluation.ModeEval.MethodeAutre
                resultat = RMU_03_ValiderPredominance(args)
                If resultat Is Nothing Then
                    nbPonderationNulle = categorieEmploiBO.GetNbPonderationNullMethodeAutreSousDossier(Me.MainContext.SousDossierID)
                    If nbPonderationNulle > 0 Then
                        resultat = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-350000"))
                    End If
                End If
            Case Else
                resultat = RMU_13_ValiderPonderationSousDossier(args)
        End Select

        'Écart salariaux requis
        If resultat Is Nothing Then
            Dim nbCategorieEcart As Integer = categorieEmploiBO.GetNbCategorieEcartNull(Me.MainContext.SousDossierID)
            If nbCategorieEcart > 0 OrElse ((nbCategorieEcart > 0) AndAlso (Me.MainContext.SousDossier.Issdoss_date_premier_versementNull)) Then
                ' With gaps missing, the second-result state always blocks, and the first-result
                ' state blocks only without a first payment date. Other states leave the result
                ' empty, so the size check below still runs.
                Select Case Me.MainContext.EtatApplication
                    Case EnumEtatApplication.ResultatDeuxiemeCalcul_08
                        resultat = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-290000"))

                    Case EnumEtatApplication.ResultatPremierCalcul_04
                        If Me.MainContext.SousDossier.Issdoss_date_premier_versementNull Then
                            resultat = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-300000"))
                        End If
                End Select
            Else
                'Vérifie si le sous dossier est un dossier 2
                If Me.MainContext.SousDossier.Issdoss_taille_entrepriseNull() = False Then
                    Dim taille As TailleEntreprise.TailleEntrepriseEnum = TailleEntreprise.ToTailleEntreprise(Me.MainContext.SousDossier.sdoss_taille_entreprise)
                    If taille = TailleEntreprise.TailleEntrepriseEnum.De50A99 OrElse taille = TailleEntreprise.TailleEntrepriseEnum.CentEtPlus Then
                        ' For 50 to 99 and 100 or more employees, the type must be EA2, ENA2 or a
                        ' maintenance type. A null type always blocks.
                        If Me.MainContext.SousDossier.Issdoss_typeNull OrElse (Me.MainContext.SousDossier.sdoss_type <> "EA2" AndAlso Me.MainContext.SousDossier.sdoss_type <> "ENA2" AndAlso TypeSousDossier.EstDossierMaintient(Me.MainContext.SousDossier.sdoss_type) = False) Then
                            resultat = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-270000"))
                        End If
                    End If
                End If
            End If
        End If

        'Vérifie si le sous dossier est un dossier 2
        If resultat Is Nothing AndAlso Me.MainContext.SousDossier.Issdoss_taille_entrepriseNull() = False Then

            Dim taille As TailleEntreprise.TailleEntrepriseEnum = TailleEntreprise.ToTailleEntreprise(Me.MainContext.SousDossier.sdoss_taille_entreprise)
            If taille = TailleEntreprise.TailleEntrepriseEnum.De50A99 OrElse taille = TailleEntreprise.TailleEntrepriseEnum.CentEtPlus Then
                If Me.MainContext.SousDossier.Issdoss_typeNull OrElse (Me.MainContext.SousDossier.sdoss_type <> "EA2" AndAlso Me.MainContext.SousDossier.sdoss_type <> "ENA2" AndAlso TypeSousDossier.EstDossierMaintient(Me.MainContext.SousDossier.sdoss_type) = False) Then
                    resultat = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-270000"))
                End If
            End If
        End If

        Return resultat
    End Function

    ''' <summary>
    ''' Validation PremierAffichage
    ''' </summary>
    ''' <returns>Retourne null si la validation ne comporte aucune erreur sinon retourne le message d'erreur correspondant</returns>
    Protected Function RMU_22_ValiderPremierAffichage() As PropertyExceptionArgs
        ' The first display stops at male predominance. Unlike RMU_03, it neither checks female
        ' predominance nor sets Type.
        Dim resultat As PropertyExceptionArgs = RMU_02_ValiderEmploisEtCategorie()
        If resultat Is Nothing Then
            Dim categorieEmploiBO As New LORVODOR.Model.Categorie_Emploi(Me.MainContext.DossiersID)
            Dim nbCatSansDecisions As Integer = categorieEmploiBO.GetNombreCategorieSansDecision(New LORVODOR.Data.Entites.Categorie_EmploiCritere() With {.Sous_dossierID = Me.MainContext.SousDossierID})

            If nbCatSansDecisions > 0 Then
                resultat = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-210000"))
            ElseIf categorieEmploiBO.GetNombreCategoriePredominance(New LORVODOR.Data.Entites.Categorie_EmploiCritere() With {.Categ_decis_predomin = LORVODOR.ViewModel.Enums.Sexe.SexeToString(LORVODOR.ViewModel.Enums.Sexe.SexeValeur.Masculin), .Sous_dossierID = Me.MainContext.SousDossierID}) = 0 Then
                resultat = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-220000"))
            End If
        End If

        Return resultat
    End Function
    ''' <summary>
    ''' Validation DeuxiemeAffichage
    ''' </summary>
    ''' <returns>Retourne null si la validation ne comporte aucune erreur sinon retourne le message d'erreur correspondant</returns>
    Protected Function RMU_23_ValiderDeuxiemeAffichage(ByVal args As String) As PropertyExceptionArgs
        Dim resultat As PropertyExceptionArgs = RMU_16_ValiderMethodeEstimation(args)
        If resultat Is Nothing Then
            Dim categorieEmploiBO As New LORVODOR.Model.Categorie_Emploi(Me.MainContext.DossiersID)
            ' This blocks only when some category lacks a gap and no first payment date is
            ' recorded.
            If (categorieEmploiBO.GetNbCategorieEcartNull(Me.MainContext.SousDossierID) > 0) AndAlso Me.MainContext.SousDossier.Issdoss_date_premier_versementNull() Then
                resultat = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-290000"))
            End If
        End If

        Return resultat
    End Function
    ''' <summary>
    ''' Valide s'il n'a aucun calcul d'indemnité en cours.
    ''' </summary>
    ''' <param name="args">Nom de l'écran appelant le RMU.</param>
    Protected Function RMU_24_ValiderEtatCalculsIndemnites(ByVal args As String) As PropertyExceptionArgs
        Dim resultat As PropertyExceptionArgs = Nothing
        ' Any calculation still flagged EstACalculer blocks navigation.
        If Me.ObtenirNombreCalculsIndemnitesIncomplets() > 0 Then
            resultat = New PropertyExceptionArgs(Me.GetDomaineValeurMessage("NAV-000113"))
        End If
        Return resultat
    End Function

    ''' <summary>
    ''' Retourne le nombre de calculs d'indemnité du sous dossier qui restent à calculer.
    ''' </summary>
    Private Function ObtenirNombreCalculsIndemnitesIncomplets() As Integer
        Dim serviceCalculIndemnite As IServiceCalculIndemnite = New ServiceCalculIndemnite(Me.MainContext.DossiersID)
        Return serviceCalculIndemnite.ObtenirCalculIndemnite(New IntrantObtenirCalculIndemnite() With {.IdSousDossier = Me.MainContext.SousDossierID}).ListeCalculIndemnite.Where(Function(calcul) calcul.EstACalculer).Count()
    End Function

    ''' <summary>
    ''' Valide s'il y a date du premier versement d'enregistré dans la base de données.
    ''' </summary>
    Protected Function RMU_25_ValiderDatePremierVersement() As PropertyExceptionArgs
        Dim resultat As PropertyExceptionArgs = Nothing
        ' This check stands alone and does not run the earlier rules.
        If MainContext.SousDossier.Issdoss_date_premier_versementNull Then
            resultat = New PropertyExceptionArgs(GetDomaineValeurMessage("NAV-000005"))
        End If
        Return resultat
    End Function

    Private _domaineValeurs As DomaineValeurDataSet.DomaineValeurDataTable
    Private ReadOnly Property DomaineValeurs As DomaineValeurDataSet.DomaineValeurDataTable
        Get
            ' The message table for Domaine is read once per instance and kept until Dispose
            ' clears it.
            If _domaineValeurs Is Nothing Then
                _domaineValeurs = (New DomaineValeur()).GetData(New DomaineValeurCritere With {.Domaine = Domaine})
            End If

            Return _domaineValeurs
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Classe-mère de tous modèles de vue. Tous les modèles de vue doivent hériter de cette classe.
    ''' </summary>
    Private Sub New()
        MyBase.New()
        Me._estVide = True
        Me._estEtatChange = False
    End Sub
    ''' <summary>
    ''' Classe-mère de tous modèles de vue. Tous les modèles de vue doivent hériter de cette classe.
    ''' </summary>
    ''' <param name="mainContext">Un context principale qui unifie l'ensemble des autres contextes de l'applicaton.</param>
    Public Sub New(ByVal mainContext As MainWindowDataContext)
        ' The parameterless constructor sets the instance to empty and unchanged before the
        ' context is attached.
        MyClass.New()
        Me._mainContext = mainContext
        ' The handler keeps this instance reachable from the context until Dispose removes it.
        AddHandler Me._mainContext.PropertyChanged, AddressOf _mainContext_PropertyChanged

        ' These overridable calls run before the derived constructor body and its field
        ' initializers. Overrides must not rely on state those set.
        InitierClasse()
        AmorcerProprietes()
    End Sub

    Public Function Sauvegarder() As Boolean
        'Le drapeau de vérification d'erreur est activé
        Me.AutoriserValidation = True

        Dim estSauvegarde As Boolean = False

        ' Validation is enabled just above, so Error really evaluates every listed property. An
        ' empty result means no error and lets the update run.
        If String.IsNullOrEmpty(Me.Error) Then
            estSauvegarde = Me.MettreAjour()
        End If

        ' On failure, validation stays enabled so the view keeps showing the errors that prevented
        ' the save.
        If estSauvegarde Then
            'L'état n'est plus changé
            Me.SetEstEtatChange(False)
            'Le drapeau de vérification d'erreur est désactivé
            Me.AutoriserValidation = False
        End If

        Return estSauvegarde
    End Function

    ''' <summary>
    ''' Remettre à zéro les propriétés de la classe
    ''' </summary>
    Public Overridable Sub RemiseAZero()
        InitierClasse()
        AmorcerProprietes()

        ' A Nothing property name tells bindings that every property changed. It also passes the
        ' EstEtatChange test above, so it marks the state changed, enables validation and clears
        ' EstVide; the next lines undo all three.
        Me.OnPropertyChanged(New PropertyChangedEventArgs(Nothing))

        Me.AutoriserValidation = False

        ' This runs after the reset notification, which had set the flag to True.
        SetEstEtatChange(False)
        ' This must stay after the OnPropertyChanged call, which has just set the flag to False.
        Me._estVide = True
    End Sub

    Public Function Supprimer() As Boolean
        Return SupprimerElement()
    End Function

    ''' <summary>
    ''' Assigner les nouvelles propriétés provenant de la base de données vers la classe instanciée par le Model.
    ''' </summary>
    Protected Sub AssignerProprietes()
        Me.AmorcerProprietes()
        Me.AssignerProprietesSpecifique()
        ' The flag is cleared last. If the assignments go through OnPropertyChanged they set it to
        ' True, and a freshly loaded screen must not look modified.
        SetEstEtatChange(False)
    End Sub

    ''' <summary>
    ''' Retourne le message associé à l'ID passé en argument provenant du domaine DomaineValeur.
    ''' </summary>
    ''' <param name="ID">ID du DomaineValeur</param>
    Public Function GetDomaineValeurMessage(ByVal ID As String) As String
        ' A missing ID yields Nothing from the domain table. The common messages are then tried,
        ' but only while a main context is attached. The result can still be Nothing.
        Dim chaineRetour As String = (From domaineValeur In Me.DomaineValeurs Where domaineValeur.ID = ID Select domaineValeur.Message).FirstOrDefault

        If String.IsNullOrEmpty(chaineRetour) AndAlso Me.MainContext IsNot Nothing Then
            chaineRetour = Me.MainContext.GetDomaineValeurMessageCommun(ID)
        End If

        Return chaineRetour
    End Function

#Region "Évènement"
    ''' <summary>
    ''' Évènement déclenchée lorsqu'une information de la classe-mère a modifiée.
    ''' </summary>
    ''' <param name="e">ProproeyName et PropertyExceptionArgs (erreur survenue)</param>
    Protected Sub OnPropertyChanged(ByVal e As PropertyChangedEventArgs)
        ' Once disposed, notifications are dropped entirely, so a detached view model never marks
        ' itself changed and raises no events.
        If (Not Me.disposedValue) Then
            ' A notification for EstEtatChange itself must not mark the state changed again.
            ' Otherwise SetEstEtatChange(False) would call back here and immediately set the flag
            ' back to True.
            If e.PropertyName <> "EstEtatChange" Then
                'Provoque PropertyChanged car la méthode SetEstEtatChange est transparente 
                Me.SetEstEtatChange(True)
                ' Any edit turns validation on, so field errors start showing from the first
                ' change rather than only on save.
                Me.AutoriserValidation = True
            End If

            ' Every notification clears EstVide, including the blanket reset notification. Callers
            ' that want the instance to stay empty must set the flag again afterwards.
            _estVide = False

            RaiseEvent PropertyChanged(Me, e)

            'Lorsque la propriété change elle peut affecter les étapes suivantes ou précédente.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("EstEtapeSuivanteDisponible"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("EstEtapePrecedenteDisponible"))
        End If
    End Sub

    ''' <summary>
    ''' Évènement déclenchée lorsqu'une information de la classe-mère possède une erreur de validation.
    ''' </summary>
    ''' <param name="e">ProproeyName et PropertyExceptionArgs (erreur survenue)</param>
    Protected Overridable Sub OnPropertyException(ByVal e As PropertyExceptionArgs)
        RaiseEvent PropertyException(Me, e)
    End Sub


    ''' <summary>
    ''' Méthode de validation par exception
    ''' </summary>
    Protected Sub ValiderProprieteAvecException(ByVal nomPropriete As String)

        If Not String.IsNullOrEmpty(Me.Validation(nomPropriete)) Then
            ' Validation is evaluated twice here, so it must return the same message both times.
            ' Unlike Item, this check ignores AutoriserValidation.
            OnPropertyException(New PropertyExceptionArgs(Me.Validation(nomPropriete), nomPropriete))
        End If
    End Sub

    Private Sub _mainContext_PropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)
        If (Not Me.disposedValue) Then
            Select Case e.PropertyName
                ' Only a change of the current step reloads this screen, and only when a sub-case
                ' is selected.
                Case "IDEtapeCourante"
                    'Une nouvelle étape est lancée et cette étape est une étape gérée par cette classe : 
                    'on inite lorvodor propriétés par rapport à la base de données.
                    If Not Me.MainContext.SousDossier Is Nothing Then
                        ' The step hook runs first; after it, the properties are re-seeded from
                        ' the model.
                        EtapeIDChanged()
                        Me.AssignerProprietes()

                    End If
            End Select
        End If
    End Sub

    Protected Overridable Sub OnPreviewPropertyChanged(ByVal e As PreviewPropertyChangedEventArgs)
        If Not PreviewPropertyChangedHandler Is Nothing Then
            ' Invoked late-bound. An exception thrown by the handler arrives wrapped in a
            ' TargetInvocationException.
            PreviewPropertyChangedHandler.DynamicInvoke(Me, e)
        End If
    End Sub

#End Region

#Region "IDisposable Support"
    'Pour détecter des appels redondants
    Private disposedValue As Boolean

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not disposedValue Then
            ' The context must be unhooked before it is set to Nothing just below.
            RemoveHandler Me._mainContext.PropertyChanged, AddressOf _mainContext_PropertyChanged

            Me._mainContext = Nothing
            Me._domaineValeurs = Nothing
            Me.PreviewPropertyChangedHandler = Nothing

            OnDisposed(New EventArgs())
        End If
        ' This is set on every call, so a second Dispose does nothing and Disposed is raised only
        ' once.
        disposedValue = True
    End Sub

#Region " IDisposable Support "
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ne modifiez pas ce code. Mettez le code de nettoyage dans Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

    Protected Sub OnDisposed(ByVal e As EventArgs)
        RaiseEvent Disposed(Me, e)
    End Sub

#Region "Gestion des étapes suivante & précédente"
    ''' <summary>
    ''' Indique la possibilité d'accéder à l'étape suivante.
    ''' </summary>
    Public Overridable ReadOnly Property EstEtapeSuivanteDisponible As Boolean
        Get
            ' By default, navigation is always available; overrides restrict it.
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Indique la possibilité d'accéder à l'étape précédente.
    ''' </summary>
    Public Overridable ReadOnly Property EstEtapePrecedenteDisponible As Boolean
        Get
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Retourne le message à être affiché lors de la tentation de changer pour l'étape suivante.
    ''' </summary>
    Public Overridable ReadOnly Property MessageNavigationEtapeSuivante As String
        Get
            Return Me.MessageNavigationEtape
        End Get
    End Property
    ''' <summary>
    ''' Retourne le message à être affiché lors de la tentation de changer pour l'étape précédente.
    ''' </summary>
    Public Overridable ReadOnly Property MessageNavigationEtapePrecedente As String
        Get
            Return Me.MessageNavigationEtape
        End Get
    End Property
    ''' <summary>
    ''' Retourne le message à être affiché lors de la tentation de changer d'étape.
    ''' </summary>
    Public Overridable ReadOnly Property MessageNavigationEtape As String
        Get
            ' Both directions share this message unless overridden.
            Return Me.GetDomaineValeurMessage("OUV-000400")
        End Get
    End Property
    ''' <summary>
    ''' Indique si le contexte de navigation suivante peut annuler la saisie. Default = True.
    ''' </summary>
    Public Overridable ReadOnly Property NavigationPeutAnnulerSaisieEtapeSuivante As Boolean
        Get
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Indique si le contexte de navigation précédente peut annuler la saisie. Default = True.
    ''' </summary>
    Public Overridable ReadOnly Property NavigationPeutAnnulerSaisieEtapePrecedente As Boolean
        Get
            Return True
        End Get
    End Property
#End Region

End Class
End Namespace
