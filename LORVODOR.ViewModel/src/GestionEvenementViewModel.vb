' Drives the event-management screen for the current maintien: it loads, shows, validates, saves
' and deletes the events of a sub-file and tracks which one is current. Data flows from
' ServiceGestionEvenement into the Evenements collection, from a selected Evenement into the edit
' fields through RemplirChampsEvenement, and back out through MettreAjour. Selecting an event goes
' through the EvenementSelectionne setter, which applies the open/closed rules before
' ModifierEvenementEnCours publishes it to MainContext. Saving a new event first calls
' ValiderContexte, whose result picks the source sub-file. Most reloads and refills end with
' SetEstEtatChange(False), so they do not count as user edits.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Model
Imports LORVODOR.Model.Base
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires
Imports LORVODOR.ViewModel.Enums
Imports System.Windows

Partial Public Class GestionEvenementViewModel
    Inherits ViewModelBase

    ''' <summary>
    ''' Reassigned whole by each reload, save or delete; never edited in place.
    ''' </summary>
    Private _evenements As ObservableCollection(Of Evenement)
    Private _evenementSelectionne As Evenement
    ''' <summary>
    ''' Set only by SelectionnerEvntFerme and exposed read-only through EvntNum.
    ''' </summary>
    Private _evntNum As Integer
    Private _idEvnt As Integer
    Private _titreEvnt As String
    Private _dateEvnt As String
    Private _descriptionEvnt As String
    Private _dateFinEvnt As Date?
    Private _visibiliteActions As Boolean
    Private _estModeEvenement As Boolean

    ''' <summary>
    ''' Both display flags are True only when a current maintien exists and its display flag is null
    ''' or False; every other case hides both.
    ''' </summary>
    Public Sub New(ByVal mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
        If mainContext.SousDossierMaintienCourant IsNot Nothing Then

            ' Rétro-compatibilité : les valeurs par defaut sont affichées si le champ est Nothing,
            ' ainsi que si le flag est à False (automatique)
            If mainContext.SousDossierMaintienCourant.IsSdoss_mode_aff_actifNull OrElse
                mainContext.SousDossierMaintienCourant.Sdoss_mode_aff_actif = False Then
                VisibiliteActions = True
                EstModeEvenement = True
            Else
                VisibiliteActions = False
                EstModeEvenement = False
            End If
        Else
            VisibiliteActions = False
            EstModeEvenement = False
        End If

    End Sub

    ''' <summary>
    ''' Domain key passed to the base class.
    ''' </summary>
    Protected Overrides ReadOnly Property Domaine() As String
        Get
            Return "gestionEvenements"
        End Get
    End Property

    ''' <summary>
    ''' The first call loads from the service. Later calls only re-sort the existing list by date
    ''' into a new collection, assigning the field directly so no Evenements notification is raised
    ''' here. Either way, the change flag is cleared.
    ''' </summary>
    Protected Overrides Sub AmorcerProprietes()
        If _evenements Is Nothing Then
            RafraichirEvenements()
        Else
            _evenements = New ObservableCollection(Of Evenement)(_evenements.OrderBy(Function(evnt) evnt.DateEvenement))
        End If

        SetEstEtatChange(False)
    End Sub

    Protected Overrides Sub AssignerProprietesSpecifique()

    End Sub

    Protected Overrides Sub EtapeIDChanged()

    End Sub

    Protected Overrides Sub InitierClasse()

    End Sub

    ''' <summary>
    ''' Validation receives these names as columnName, so each entry needs a matching Case there to
    ''' be checked.
    ''' </summary>
    Protected Overrides ReadOnly Property ProprietesListe As List(Of String)
        Get
            Dim proprietes As New List(Of String)
            With proprietes
                .Add("IdEvnt")
                .Add("TitreEvnt")
                .Add("Description")
                .Add("DateEvnt")
                .Add("DateFinEvnt")
            End With
            Return proprietes
        End Get
    End Property

    ''' <summary>
    ''' Supprime un evenement de la liste
    ''' </summary>
    Protected Overrides Function SupprimerElement() As Boolean
        Dim evenementService As IServiceGestionEvenement = New ServiceGestionEvenement(MainContext.DossiersID)
        ' The service returns the list after deletion, and it replaces the bound collection in the
        ' order the service gives it.
        Evenements = New ObservableCollection(Of Evenement)(evenementService.SupprimerEvenement(New IntrantSupprimerEvenement With {.IdSousDossier = MainContext.SousDossierID, .SousDossierMaintienID = MainContext.SousDossierMaintienCourantID.Value}).ListeEvenements)
        If _evenementSelectionne Is Nothing Then
            RemplirChampsEvenement(Nothing)
        End If

        ' Mirrors MettreAjour, which removes this dynamic scenario when the flag is False.
        If MainContext.AfficherScenarioPremierMaintient Then
            MainContext.AjouterScenarioDynamique(Scenario.ScenarioValeur.evenementPremierMaintient)
        End If

        SetEstEtatChange(False)
        Return True
    End Function

    ''' <summary>
    ''' Enregistre l'événement affiché. Un nouvel événement (IdEvnt = 0) est inscrit sous le
    ''' sous-dossier que ValiderContexte retient (copie du sous-dossier, V2_AjoutEvenement); un
    ''' événement existant est mis à jour (V2_MAJEvenement). L'événement enregistré devient
    ''' l'événement en cours.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean
        Dim idSousDossierSource As Integer = 0
        ' Only a new event (ID 0) goes through the context checks; for an existing event the
        ' source stays 0.
        If IdEvnt = 0 Then
            ' True makes ValiderContexte show its messages; -1 means a check failed or the user
            ' declined, so nothing is saved.
            idSousDossierSource = ValiderContexte(True)
            If idSousDossierSource = -1 Then Return False
        End If

        ' CDate throws when DateEvnt is not a parseable date, and .Value throws when there is no
        ' current maintien ID.
        Dim evenement As New Evenement With {.ID = IdEvnt, .TitreEvenement = TitreEvnt, .Description = DescriptionEvnt,
                                             .DateEvenement = CDate(DateEvnt), .DateFinEvenement = DateFinEvnt,
                                             .SousDossierMaintienID = MainContext.SousDossierMaintienCourantID.Value}
        Dim evenementService As IServiceGestionEvenement = New ServiceGestionEvenement(MainContext.DossiersID)
        Evenements = New ObservableCollection(Of Evenement)(evenementService.EnregistrerEvenement(New IntrantEnregistrerEvenement With {.Evenement = evenement, .IdSousDossierSource = idSousDossierSource}).ListeEvenements.OrderBy(Function(ev) ev.DateEvenement))

        If Not MainContext.AfficherScenarioPremierMaintient Then
            MainContext.RetirerScenarioDynamique(Scenario.ScenarioValeur.evenementPremierMaintient)
        End If

        ' A new event has no ID yet, so it is found by date. This works because ValiderContexte
        ' rejects a second event on the same date. An existing event is found by ID.
        Dim evenementEnregistre As Evenement = Evenements.FirstOrDefault(Function(ev) If(evenement.ID = 0, ev.DateEvenement = evenement.DateEvenement, ev.ID = evenement.ID))
        ModifierEvenementEnCours(evenementEnregistre)
        RemplirChampsEvenement(evenementEnregistre)
        Return True
    End Function

    ''' <summary>
    ''' Relit la liste des événements du maintien courant, triée par date. Une relecture n'est pas
    ''' une modification.
    ''' </summary>
    Private Sub RafraichirEvenements()
        Dim evenementService As IServiceGestionEvenement = New ServiceGestionEvenement(MainContext.DossiersID)
        ' Reads from the maintien ID when there is one, else from the sub-file ID (see
        ' RecupererSousDossierEffectif).
        Evenements = New ObservableCollection(Of Evenement)(evenementService.ObtenirListeEvenement(New IntrantObtenirListeEvenement With {.SousDossierMaintienID = RecupererSousDossierEffectif()}).ListeEvenements.OrderBy(Function(ev) ev.DateEvenement))
        SetEstEtatChange(False)
    End Sub

    ''' <summary>
    ''' Retient le numéro de l'événement fermé choisi (EvntNum).
    ''' </summary>
    Private Sub SelectionnerEvntFerme(ByVal ev As Evenement)
        ' The field is written directly and the notification is raised by hand, because EvntNum
        ' has no setter.
        _evntNum = ev.NumeroEvenement
        OnPropertyChanged(New PropertyChangedEventArgs("EvntNum"))
    End Sub

    ''' <summary>
    ''' Determine s'il existe un evenement ouvert dans la liste
    ''' </summary>
    Private Function EstUnEvenementOuvert() As Boolean
        For Each evenementEnCours In Evenements
            ' Status is compared as the literal string "Ouvert"; any other spelling counts as not
            ' open.
            If evenementEnCours.StatutEvenement = "Ouvert" Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' True when nothing is selected or the selected event has not been saved yet (ID 0).
    ''' </summary>
    Private Function EstNouvelEvenement() As Boolean
        If EvenementSelectionne Is Nothing Then
            Return True
        Else
            If EvenementSelectionne.ID = 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Permet de personnaliser les règles de validation
    ''' </summary>
    ''' <param name="columnName">Nom de la propriété</param>
    ''' <value>Nom de la propriété</value>
    ''' <returns>Message de validation si un message est nécessaire</returns>
    ''' <remarks>Utliser getDomaineValeurMessage pour obtenir format DomaineValeur de message</remarks>
    Protected Overrides ReadOnly Property Validation(ByVal columnName As String) As String
        Get
            Dim errorMessage As String = Nothing
            Select Case columnName
                Case "IdEvnt"
                    ' And evaluates both calls. The error appears only when an open event already
                    ' exists and the user is on a new event, since only one event may be open.
                    If EstUnEvenementOuvert() And EstNouvelEvenement() Then
                        errorMessage = GetDomaineValeurMessage("NAV-000106")
                    End If
                Case "TitreEvnt"
                    ' Title, date and description are required, except in the open-plus-new case
                    ' above, where only the IdEvnt message is shown.
                    If String.IsNullOrEmpty(TitreEvnt) And Not (EstUnEvenementOuvert() And EstNouvelEvenement()) Then
                        errorMessage = GetDomaineValeurMessage("NAV-000101")
                    End If
                Case "DateEvnt"
                    If String.IsNullOrEmpty(DateEvnt) And Not (EstUnEvenementOuvert() And EstNouvelEvenement()) Then
                        errorMessage = GetDomaineValeurMessage("NAV-000102")
                    End If
                Case "Description"
                    If String.IsNullOrEmpty(DescriptionEvnt) And Not (EstUnEvenementOuvert() And EstNouvelEvenement()) Then
                        errorMessage = GetDomaineValeurMessage("NAV-000104")
                    End If
                Case "DateFinEvnt"
                    If DateFinEvnt.HasValue Then
                        ' Skips the default Date value, so an unset end date is never compared.
                        If DateFinEvnt.Value <> Nothing Then
                            If Not String.IsNullOrEmpty(DateEvnt) Then
                                ' The end date must be strictly later: an end date equal to
                                ' DateEvnt also fails.
                                If DateFinEvnt <= CDate(DateEvnt) Then
                                    errorMessage = GetDomaineValeurMessage("NAV-000114")
                                End If
                            End If
                        End If
                    End If
            End Select
            ' Nothing means the field is valid.
            Return errorMessage
        End Get
    End Property

    ''' <summary>
    ''' Si l'application est en mode maintient, retourne l'id du sous-dossier, sinon
    ''' retourne l'id fiche contextuel
    ''' </summary>
    Private Function RecupererSousDossierEffectif() As Integer
        ' The nullable maintien ID wins when it has a value (e.g. 42 gives 42); otherwise
        ' SousDossierID is used.
        Return If(MainContext.SousDossierMaintienCourantID, MainContext.SousDossierID)
    End Function

    ''' <summary>
    ''' Valide que la date de réalisation de la fiche a été précisée.
    ''' Utilise la logique métier récupérée dans Fiche_contextuelle.ObtenirFiche(),
    ''' mais qui est spécifique à cette vue (gestion événements)
    ''' </summary>
    ''' <param name="args"></param>
    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs

        ' Il se peut qu'un contexte fermé ne comporte pas de fiche contextuel ?
        Dim sousDossierService As New Sous_dossier(MainContext.DossiersID)
        Dim sousDossier As SousDossierPartiel =
            sousDossierService.ObtenirSousDossiersMaintient(New IntrantObtenirSousDossiersMaintient With {.IdSousDossierMaintien = RecupererSousDossierEffectif}).ListeSousDossiersMaintient.ToList.FirstOrDefault(Function(sd) sd.TypeSousDossier = EnumTypeSousDossier.FICHE)

        ' A missing FICHE sub-file and a FICHE whose deadline equals Nothing give the same
        ' NAV-180000 error; a Nothing result lets the step proceed.
        If sousDossier Is Nothing OrElse sousDossier.DateDelaiRealisation = Nothing Then
            Return New PropertyExceptionArgs(GetDomaineValeurMessage("NAV-180000"))
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Set les valeurs des propriétés de l'evntnement affiché à
    ''' celle de l'Evenement passé en paramètre
    ''' </summary>
    Private Sub RemplirChampsEvenement(ev As Evenement)

        ' Nothing clears every field; IdEvnt becomes 0, which makes EstActiveDateEvnt True again.
        If ev Is Nothing Then
            TitreEvnt = Nothing
            DescriptionEvnt = Nothing
            DateEvnt = Nothing
            IdEvnt = Nothing
            DateFinEvnt = Nothing
        Else
            TitreEvnt = ev.TitreEvenement
            DescriptionEvnt = ev.Description
            DateEvnt = ev.DateEvenement
            IdEvnt = ev.ID
            DateFinEvnt = ev.DateFinEvenement
        End If

        ' Notifications are raised again even when a setter already raised or skipped one, so the
        ' view always refreshes after a fill.
        OnPropertyChanged(New PropertyChangedEventArgs("TitreEvnt"))
        OnPropertyChanged(New PropertyChangedEventArgs("DescriptionEvnt"))
        OnPropertyChanged(New PropertyChangedEventArgs("DateEvnt"))
        OnPropertyChanged(New PropertyChangedEventArgs("DateFinEvnt"))
        OnPropertyChanged(New PropertyChangedEventArgs("IdEvnt"))
        ' EstActiveDateEvnt depends on _idEvnt but has no setter, so it must be announced here.
        OnPropertyChanged(New PropertyChangedEventArgs("EstActiveDateEvnt"))
        ' A programmatic fill is not a user change.
        SetEstEtatChange(False)

    End Sub

    Public ReadOnly Property EvntNum() As Integer
        Get
            Return _evntNum
        End Get
    End Property

    ''' <summary>
    ''' Always sets the local selection. MainContext.EvenementEnCours is left untouched during
    ''' historical consultation, so browsing history does not move the application's current event.
    ''' </summary>
    Public Sub ModifierEvenementEnCours(value As Evenement)
        _evenementSelectionne = value
        If (MainContext.EtatApplication <> EnumEtatApplication.ConsultationHistorique) Then
            MainContext.EvenementEnCours = _evenementSelectionne
        End If
        OnPropertyChanged(New PropertyChangedEventArgs("EvenementSelectionne"))
    End Sub

    Public Property EvenementSelectionne As Evenement
        Get
            Return _evenementSelectionne
        End Get
        Set(ByVal value As Evenement)

            ' Clearing runs in every application state. Afterward both values are Nothing, so the
            ' block below is skipped.
            If IsNothing(value) Then
                ModifierEvenementEnCours(Nothing)
                RemplirChampsEvenement(Nothing)
            End If

            ' During historical consultation a non-null selection is ignored: fields and current
            ' event stay as they were.
            If MainContext.EtatApplication <> EnumEtatApplication.ConsultationHistorique Then
                If _evenementSelectionne IsNot value Then
                    If Not IsNothing(value) Then

                        ' Only "Ouvert" and "Fermé" are handled; a value with any other status
                        ' changes nothing.
                        Select Case value.StatutEvenement

                            ' Cas 1
                            ' Si l'evenement sur lequel on clique est ouvert
                            Case "Ouvert"
                                ModifierEvenementEnCours(value)
                                RemplirChampsEvenement(value)
                                Exit Select

                            ' Cas 2
                            ' Si l'evenement sur lequel on clique est un evenement déjà fermé
                            Case "Fermé"
                                ' S'il y a deja un evenement ouvert, avertir que l'on ne peut pas faire deux evnt ouverts
                                If Evenements.Any(Function(ev) ev.StatutEvenement = "Ouvert") Then
                                    ' A closed event cannot be reopened while another is open. The
                                    ' warning is shown and the list is reloaded instead of
                                    ' applying the selection.
                                    AfficherMessageView(GetDomaineValeurMessage("NAV-000004"), MessageBoxButton.OK)
                                    Dim EvenementOuvert As Evenement = Evenements.First(Function(ev) ev.StatutEvenement = "Ouvert")
                                    ' Reloading replaces the collection, which drops the clicked
                                    ' item from the view's selection.
                                    RafraichirEvenements()

                                    ' S'il n'y a aucun evenement ouvert, afficher le message d'avertissement
                                Else
                                    ' Reached only when no event is open; if some status is
                                    ' neither value, the click is ignored.
                                    If Evenements.All(Function(ev) ev.StatutEvenement = "Fermé") Then
                                        Dim ancienEvenementSelectionne As Evenement = _evenementSelectionne

                                        ' The most recent closed event is taken without asking.
                                        ' For example, with closed events on day 3 and day 8,
                                        ' clicking day 8 selects it at once, while clicking day 3
                                        ' asks first.
                                        If value.DateEvenement = _evenements.Max(Function(ev) ev.DateEvenement) Then
                                            SelectionnerEvntFerme(value)
                                            ModifierEvenementEnCours(value)
                                            RemplirChampsEvenement(value)
                                        Else
                                            ' NAV-000112 asks for confirmation. Yes selects the
                                            ' older event; No clears the current event and reloads
                                            ' the list.
                                            If AfficherMessageView(GetDomaineValeurMessage("NAV-000112"), MessageBoxButton.YesNo) = MessageBoxResult.Yes Then
                                                SelectionnerEvntFerme(value)
                                                ModifierEvenementEnCours(value)
                                                RemplirChampsEvenement(value)
                                            Else
                                                ModifierEvenementEnCours(Nothing)
                                                RafraichirEvenements()
                                            End If
                                        End If
                                    End If
                                End If
                        End Select
                    End If
                End If
            End If

        End Set
    End Property


    Public Property Evenements As ObservableCollection(Of Evenement)
        Get
            Return _evenements
        End Get
        Set(ByVal value As ObservableCollection(Of Evenement))
            ' Reference comparison: only a new collection instance raises the notification.
            If Not _evenements Is value Then
                _evenements = value
                OnPropertyChanged(New PropertyChangedEventArgs("Evenements"))
            End If
        End Set
    End Property

    Public Property IdEvnt As Integer
        Get
            Return _idEvnt
        End Get
        Set(ByVal value As Integer)
            ' Setting 0 after clearing raises nothing, because the value is unchanged.
            If _idEvnt <> value Then
                _idEvnt = value
                OnPropertyChanged(New PropertyChangedEventArgs("IdEvnt"))
            End If
        End Set
    End Property

    Public Property TitreEvnt As String
        Get
            Return _titreEvnt
        End Get
        Set(ByVal value As String)
            ' VB string <> treats Nothing and "" as equal, so switching between them raises no
            ' notification.
            If _titreEvnt <> value Then
                _titreEvnt = value
                OnPropertyChanged(New PropertyChangedEventArgs("TitreEvnt"))
            End If
        End Set
    End Property

    Public Property DateEvnt As String
        Get
            Return _dateEvnt
        End Get
        Set(ByVal value As String)
            If _dateEvnt <> value Then
                _dateEvnt = value
                OnPropertyChanged(New PropertyChangedEventArgs("DateEvnt"))
            End If
        End Set
    End Property

    Public Property DateFinEvnt As Date?
        Get
            Return _dateFinEvnt
        End Get
        Set(value As Date?)
            ' No equality check: every assignment notifies, including during
            ' RemplirChampsEvenement.
            _dateFinEvnt = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateFinEvnt"))
        End Set
    End Property

    Public Property DescriptionEvnt As String
        Get
            Return _descriptionEvnt
        End Get
        Set(ByVal value As String)
            If _descriptionEvnt <> value Then
                _descriptionEvnt = value
                OnPropertyChanged(New PropertyChangedEventArgs("DescriptionEvnt"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Affiche ou non les boutons d'actions au bas de la page
    ''' </summary>
    Public Property VisibiliteActions As Boolean
        Get
            Return _visibiliteActions
        End Get
        Set(value As Boolean)
            If _visibiliteActions <> value Then
                _visibiliteActions = value
                OnPropertyChanged(New PropertyChangedEventArgs("VisibiliteActions"))
                ' Toggling the display does not count as an edit.
                SetEstEtatChange(False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Affiche ou non les événements en bas de page
    ''' </summary>
    Public Property EstModeEvenement As Boolean
        Get
            Return _estModeEvenement
        End Get
        Set(value As Boolean)
            If _estModeEvenement <> value Then
                _estModeEvenement = value
                OnPropertyChanged(New PropertyChangedEventArgs("EstModeEvenement"))
                SetEstEtatChange(False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Permet de savoir si la date d'evenement est ouverte pour la saisie
    ''' </summary>
    ''' <remarks>Ainsi la fleche "première saisie" revient</remarks>
    Public ReadOnly Property EstActiveDateEvnt As Boolean
        Get
            ' The date can be typed only for an event not yet saved; once saved, the date is
            ' fixed.
            Return (_idEvnt = 0)
        End Get
    End Property

    ''' <summary>
    ''' Confirme que le contexte est prêt à être ouvert avant de l'ouvrir
    ''' ou jette les exceptions
    ''' </summary>
    Public Function ValiderContexte(ByVal activerMessage As Boolean) As Integer

        Dim sousDossier As New Sous_dossier(MainContext.DossiersID)
        ' .Value requires a current maintien ID; the list holds every sub-file of that maintien,
        ' including the FICHE and any immediate-measure sub-files.
        Dim sousDossierPartiels As List(Of SousDossierPartiel) = sousDossier.ObtenirSousDossiersMaintient(New IntrantObtenirSousDossiersMaintient With {.IdSousDossierMaintien = MainContext.SousDossierMaintienCourantID.Value}).ListeSousDossiersMaintient
        Dim sdPrincipaux As List(Of SousDossierPartiel)
        Dim sdPrincipal As SousDossierPartiel

        ' S'il y a déjà un événement à cette date, avertir l'utilisateur
        If Evenements.Any(Function(ev) ev.DateEvenement = Date.Parse(DateEvnt)) Then
            ' Every check returns -1 on failure. activerMessage only controls whether the user
            ' sees why.
            If activerMessage Then
                AfficherMessageView(GetDomaineValeurMessage("NAV-000109"), MessageBoxButton.OK)
            End If
            Return -1
        End If

        ' The FICHE sub-file carries the realization deadline that bounds the event date.
        sdPrincipal = sousDossierPartiels.FirstOrDefault(Function(a) a.TypeSousDossier = EnumTypeSousDossier.FICHE)
        If sdPrincipal Is Nothing Then
            If activerMessage Then
                AfficherMessageView(GetDomaineValeurMessage("NAV-180000"), MessageBoxButton.OK)
            End If
            Return -1
        End If

        ' A date after the deadline is refused; a date equal to it is accepted.
        If Date.Parse(DateEvnt) > sdPrincipal.DateDelaiRealisation Then
            If activerMessage Then
                AfficherMessageView(GetDomaineValeurMessage("NAV-000108"), MessageBoxButton.OK)
            End If
            Return -1
        End If

        ' An immediate-measure sub-file dated after the new event triggers a Yes/No warning.
        ' Without messages this check never rejects, and .Value expects every such sub-file to
        ' have a date.
        If sousDossierPartiels.Where(Function(sd) sd.TypeSousDossier = EnumTypeSousDossier.MESURES_IMMEDIATES AndAlso sd.DateEvenement.Value > Date.Parse(DateEvnt)).ToList.Any Then
            If activerMessage Then
                If AfficherMessageView(GetDomaineValeurMessage("NAV-000107"), MessageBoxButton.YesNo) = MessageBoxResult.No Then
                    Return -1
                End If
            End If
        End If


        ' Immediate-measure sub-files strictly before the event date are candidate sources. One
        ' dated on the event date itself is neither before nor after.
        sdPrincipaux = sousDossierPartiels.Where(Function(sd) sd.TypeSousDossier = EnumTypeSousDossier.MESURES_IMMEDIATES AndAlso sd.DateEvenement.Value < Date.Parse(DateEvnt)).ToList
        ' First cannot fail here, since the FICHE existence was checked above.
        sdPrincipal = sousDossierPartiels.Where(Function(sd) sd.TypeSousDossier = EnumTypeSousDossier.FICHE).First

        If sdPrincipaux.Count > 0 Then
            ' The latest earlier immediate-measure sub-file is the source. For example, with
            ' sub-files on day 2 and day 6 and an event on day 9, the one on day 6 is returned; if
            ' there is none, the FICHE is the source.
            Return sdPrincipaux.OrderByDescending(Function(sd) sd.DateEvenement).First.IDSousDossier
        Else
            Return sdPrincipal.IDSousDossier
        End If

    End Function

    ''' <summary>
    ''' Resets the maintien's display flag to False and saves it, which by the constructor's rule
    ''' means events are shown. It then shows both panels and puts the application in Modification.
    ''' </summary>
    Public Sub ReactiverModeEvenement()

        ' Cette fonction réactive le mode événement après le maintient.
        ' Précédemment, après un maintient, on desactivait le mode événement de façon non explicite.
        Dim sousDossier As Sous_dossier

        MainContext.SousDossierMaintienCourant.Sdoss_mode_aff_actif = False
        sousDossier = New Sous_dossier(MainContext.DossiersID)
        ' The update is made through the Sous_dossier_Base type.
        DirectCast(sousDossier, Sous_dossier_Base).Update(MainContext.SousDossierMaintienCourant)

        VisibiliteActions = True
        EstModeEvenement = True
        MainContext.EtatApplication = EnumEtatApplication.Modification
    End Sub
End Class
