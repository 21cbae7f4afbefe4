' Manages a three-tab screen over the indemnity calculations of the current sub-dossier. The
' titulaire tab lists CalculIndemnite records and creates, renames or deletes them. The preference
' tab loads a selected record's stored result and exposes its PreferencesCalcul as editable
' properties. The calculation tab asks ServiceCalculIndemnite for payment and indemnity data and
' saves it back as serialized XML. SelectionCalculIndemnite and ResultatCalculIndemniteCourant are
' the shared state that every tab reads, and the base class's MettreAjour, Validation and
' SupprimerElement are dispatched on TabSelection. Most setters reset the change flag through
' SetEstEtatChange, so the order in which loaders assign properties decides whether the screen
' ends up marked as modified.
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.ViewModel.Enums
Public Class CalculIndemniteViewModel
    Inherits Base.ViewModelBase


#Region "Fields"

#Region "ModalitesVersement"
    ''' <summary>
    ''' Payment schedule of the current result. Its setter subscribes NotifierViewModel to it so
    ''' total changes flow back to the view.
    ''' </summary>
    Private _modalitesVersements As DonneesVersement
    ''' <summary>
    ''' Indemnity detail of the current result, wired to NotifierViewModel the same way as the
    ''' payment schedule.
    ''' </summary>
    Private _detailIndemnites As DonneesIndemnite
    Private _justification As String
    ''' <summary>
    ''' Compared with "$" only by the NombreHeuresSemaine validation rule. No code in this class
    ''' assigns it, unlike the sub-dossier mode that the other methods read from MainContext.
    ''' </summary>
    Public ModeVersement As String
#End Region

#Region "Preference"

    ''' <summary>
    ''' Indemnity events of the loaded titulaire, fetched in AssignerProprietesPreferences with the
    ''' sub-dossier's payment mode.
    ''' </summary>
    Private _listeEvenements As List(Of EvenementIndemnite)

    ''' <summary>
    ''' Set from the sub-dossier in InitialiserProprietes. It feeds the coherence check against
    ''' DatePremierePeriode and the calculation-tab navigation check.
    ''' </summary>
    Private _datePremierVersement As Date?
    Private _frequencePaiement As Integer
    Private _datePremierePeriode As Date?
    Private _nombreVersements As Integer
    Private _nombreHeuresSemaine As Decimal
    ''' <summary>
    ''' When False and no current result is loaded, every preference column fails validation
    ''' whatever its value.
    ''' </summary>
    Public AppliquerPreferenceSelectionne As Boolean
#End Region

#Region "Titulaire"
    ''' <summary>
    ''' Records shown on the titulaire tab. ObtenirLesCalculsIndemnites always supplies a new list,
    ''' so reassigning it always notifies.
    ''' </summary>
    Private _listeCalculsIndemnites As List(Of CalculIndemnite)
    Private _listeCategoriesEmplois As List(Of CategorieEmploi)
    Private _listeTitulaires As List(Of String)
    ''' <summary>
    ''' The record every tab works from. Loaders and savers read its IndemniteID and most of them
    ''' throw a null reference when it is Nothing.
    ''' </summary>
    Private _selectionCalculIndemnite As CalculIndemnite
    Private _selectionCategorieEmploi As CategorieEmploi
    ''' <summary>
    ''' Used only for binding. Unlike the selection properties, it triggers no reload or change
    ''' evaluation.
    ''' </summary>
    Private _filtreCategorieEmploi As CategorieEmploi
    Private _selectionTitulaire As String

#End Region

#Region "Onglets"

    ''' <summary>
    ''' Raised by AllerVersOngletPreference so the view can switch to the requested tab.
    ''' </summary>
    Public Event ChangerTabCalculIndemnite As EventHandler(Of ChangerTabCalculIndemniteEventArgs)
    ''' <summary>
    ''' Result loaded for the selected record. It is replaced by AssignerProprietesPreferences and
    ''' AssignerProprietesCalcul, and the preference setters compare new values against its
    ''' PreferencesCalcul to decide whether to clear the change flag.
    ''' </summary>
    Public ResultatCalculIndemniteCourant As ResultatCalculerIndemnite
    ''' <summary>
    ''' Set from the service result when loading, and to CalculEnregistre after MettreAjourCalcul.
    ''' Any other value makes the calculation tab report unsaved work.
    ''' </summary>
    Public EtatCalculCourant As EnumResultatCalcul

#End Region


#End Region

#Region "Properties"

#Region "ModalitesVersements"
#Region "Vue"
    ''' <summary>
    ''' Builds a new ObservableCollection copy of the payment data on every read. Raising
    ''' VueModalitesVersements is therefore what makes the view rebind to fresh rows. Returns
    ''' Nothing when no schedule is loaded.
    ''' </summary>
    Public ReadOnly Property VueModalitesVersements As ObjectModel.ObservableCollection(Of Versement)
        Get
            If _modalitesVersements IsNot Nothing Then
                Return New Collections.ObjectModel.ObservableCollection(Of Versement)(_modalitesVersements)
            End If
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property VueDetailIndemnites As ComponentModel.ICollectionView
        Get
            ' Uses the default collection view that WPF keeps for the current indemnity object, so
            ' bindings share one view per instance.
            Return Windows.Data.CollectionViewSource.GetDefaultView(_detailIndemnites)
        End Get
    End Property
#End Region
    Public Property ModalitesVersements As DonneesVersement
        Get
            Return _modalitesVersements
        End Get
        Set(value As DonneesVersement)
            ' Reference comparison: assigning the same instance again neither resubscribes nor
            ' notifies.
            If _modalitesVersements IsNot value Then
                _modalitesVersements = value
                If _modalitesVersements IsNot Nothing Then
                    ' Both detail objects route their PropertyChanged to NotifierViewModel, which
                    ' tells them apart only by property name.
                    AddHandler _modalitesVersements.PropertyChanged, AddressOf NotifierViewModel
                End If
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("VueModalitesVersements"))
                ' Mettre à jour le versement forfaitaire
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("VersementForfaitaire"))
            End If
        End Set
    End Property
    Public Property DetailIndemnites As DonneesIndemnite
        Get
            Return _detailIndemnites
        End Get
        Set(value As DonneesIndemnite)
            ' Same reference check as the payment setter: a new instance is wired and announced,
            ' the same one is ignored.
            If _detailIndemnites IsNot value Then
                _detailIndemnites = value
                If _detailIndemnites IsNot Nothing Then
                    AddHandler _detailIndemnites.PropertyChanged, AddressOf NotifierViewModel
                End If
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("VueDetailIndemnites"))
                ' Mettre à jour l'indemnité forfaitaire
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("IndemniteForfaitaire"))
            End If
        End Set
    End Property
    ''' <summary>
    ''' Falls back to zero when no schedule is loaded, so the bound total never reads Nothing.
    ''' </summary>
    Public ReadOnly Property VersementForfaitaire As Decimal
        Get
            If _modalitesVersements IsNot Nothing Then
                Return _modalitesVersements.VersementTotal
            End If
            Return Decimal.Zero
        End Get
    End Property
    ''' <summary>
    ''' Zero when no indemnity detail is loaded, otherwise the detail's IndemniteTotal as it stands.
    ''' </summary>
    Public ReadOnly Property IndemniteForfaitaire As Decimal
        Get
            If _detailIndemnites IsNot Nothing Then
                Return _detailIndemnites.IndemniteTotal
            End If
            Return Decimal.Zero
        End Get
    End Property
    Public Property Justification As String
        Get
            Return _justification
        End Get
        Set(value As String)
            ' VB string inequality treats Nothing and an empty string as equal, so switching
            ' between them does nothing.
            If _justification <> value Then
                _justification = value
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("Justification"))
                ' Only clears the change flag, when the text returns to the saved justification.
                ' Marking a change is left to other code.
                If ResultatCalculIndemniteCourant IsNot Nothing AndAlso ResultatCalculIndemniteCourant.Justification = value Then
                    SetEstEtatChange(False)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Loads the calculation tab. It needs a selection with an IndemniteID. It reads names from the
    ''' stored record, asks the service to calculate with MettreAJour False, and pushes the returned
    ''' payments, indemnities and justification into the bound properties. Any other case clears
    ''' them all.
    ''' </summary>
    Protected Sub AssignerProprietesCalcul()
        If SelectionCalculIndemnite IsNot Nothing Then
            If SelectionCalculIndemnite.IndemniteID IsNot Nothing Then
                ' The stored record is re-read here only for the display names. Payment and
                ' indemnity data come from the calculation call below.
                Dim calcul As CalculIndemnite = ObtenirUnCalculIndemnite(CType(SelectionCalculIndemnite.IndemniteID, Integer))
                If calcul IsNot Nothing Then
                    NomTitulaire = calcul.NomTitulaire
                    NomCategorieEmploi = calcul.NomCategorieEmploi
                End If
                Dim resultatRetourApp As ExtrantCalculerIndemnite
                ' False is passed as the MettreAJour flag of the service input, unlike the
                ' method's default of True.
                resultatRetourApp = ObtenirModalitesVersementEtIndemnites(False)
                ResultatCalculIndemniteCourant = resultatRetourApp.ResultatCalculerIndemnite
                EtatCalculCourant = resultatRetourApp.ResultatCalcul
                If ResultatCalculIndemniteCourant IsNot Nothing Then
                    ' Notification is switched on before the object is bound. A non-null result is
                    ' assumed to carry DonneesIndemnite.
                    ResultatCalculIndemniteCourant.DonneesIndemnite.ActiverNotification()
                    ModalitesVersements = ResultatCalculIndemniteCourant.DonneesVersement
                    DetailIndemnites = ResultatCalculIndemniteCourant.DonneesIndemnite
                    Justification = ResultatCalculIndemniteCourant.Justification
                Else

                    ModalitesVersements = Nothing
                    DetailIndemnites = Nothing
                    Justification = Nothing
                End If
                ' Skips the reset below, which serves the missing-selection and missing-ID cases.
                Exit Sub
            End If
        End If
        NomTitulaire = Nothing
        NomCategorieEmploi = Nothing
        ModalitesVersements = Nothing
        DetailIndemnites = Nothing
        Justification = Nothing
    End Sub

    ''' <summary>
    ''' Copies the edited detail, schedule and justification back into the current result. It
    ''' serializes the whole result to XML and saves a record with the same IndemniteID, stamped
    ''' with the current time. It then marks the state saved and returns True. It needs both the
    ''' current result and the selection to be non-null.
    ''' </summary>
    Protected Function MettreAjourCalcul() As Boolean
        ResultatCalculIndemniteCourant.DonneesIndemnite = DetailIndemnites
        ResultatCalculIndemniteCourant.DonneesVersement = ModalitesVersements
        ResultatCalculIndemniteCourant.Justification = Justification
        ' The XML written here is what ObtenirUnCalculIndemnite later turns back into
        ' ResultatCalculeIndemnite.
        Dim calcIndem As CalculIndemnite = New CalculIndemnite With {.DateCalcul = Date.Now,
                                                           .IndemniteID = SelectionCalculIndemnite.IndemniteID,
                                                           .ContenuXML = (New ServiceSerialisation).SerialiserXml(ResultatCalculIndemniteCourant, True, False)}
        Dim servCalcul = New ServiceCalculIndemnite(MainContext.DossiersID)
        servCalcul.EnregistrerCalculIndemnite(New IntrantEnregistrerCalculIndemnite With {.CalculIndemnite = calcIndem})
        ' Marks the calculation as saved so EstEtatChange stops forcing True on the calculation
        ' tab.
        EtatCalculCourant = EnumResultatCalcul.CalculEnregistre
        Return True
    End Function
    ''' <summary>
    ''' Discards calculation-tab edits by repeating the load of AssignerProprietesCalcul. The change
    ''' flag is cleared only when the service returns a result.
    ''' </summary>
    Public Sub AnnulerModificationsAuxCalculsCourants()
        Dim resultatRetourApp = ObtenirModalitesVersementEtIndemnites(False)
        ResultatCalculIndemniteCourant = resultatRetourApp.ResultatCalculerIndemnite
        EtatCalculCourant = resultatRetourApp.ResultatCalcul
        If ResultatCalculIndemniteCourant IsNot Nothing Then
            ResultatCalculIndemniteCourant.DonneesIndemnite.ActiverNotification()
            ModalitesVersements = ResultatCalculIndemniteCourant.DonneesVersement
            DetailIndemnites = ResultatCalculIndemniteCourant.DonneesIndemnite
            Justification = ResultatCalculIndemniteCourant.Justification
            SetEstEtatChange(False)
        End If
    End Sub
    Public Function ComporteUnCalculNonEnregistreSurOngletCalcul() As Boolean

        ' Any state other than CalculEnregistre counts as unsaved, including whatever the service
        ' returned on load.
        Return Not (EtatCalculCourant = EnumResultatCalcul.CalculEnregistre)
    End Function
    ''' <summary>
    ''' Ties the two detail objects together. An indemnity total change is pushed into the payment
    ''' schedule through Notifier and the schedule view is rebuilt. A payment total change
    ''' re-announces ModalitesVersements and VersementForfaitaire. Other property names are ignored.
    ''' </summary>
    Private Sub NotifierViewModel(sender As Object, e As ComponentModel.PropertyChangedEventArgs)
        Select Case e.PropertyName
            Case "IndemniteTotal"
                ' Générer à nouveau la vue des modalités de versement en cas de changement au niveau des indemnités
                ' Dans le changement itératif d'une indemnité
                _modalitesVersements.Notifier(DetailIndemnites.IndemniteTotal)
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("VueModalitesVersements"))
                ' Mettre à jour le versement forfaitaire
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("IndemniteForfaitaire"))
            Case "VersementTotal"
                ' Enregistrer une modification dans les modalités de versement 
                ' Dans le changement itératif d'un versement
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("ModalitesVersements"))
                ' Mettre à jour le versement forfaitaire
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("VersementForfaitaire"))
        End Select
    End Sub

#End Region

#Region "Preferences"
    Public Property ListeEvenements As List(Of EvenementIndemnite)
        Get
            Return _listeEvenements
        End Get
        Set(value As List(Of EvenementIndemnite))
            ' Reassigning the list clears the change flag because it comes from loading, not from
            ' user input.
            If (_listeEvenements IsNot value) Then
                _listeEvenements = value
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("ListeEvenements"))
                SetEstEtatChange(False)
            End If

        End Set
    End Property
    Public Property DatePremierVersement As Date?
        Get
            Return _datePremierVersement
        End Get
        Set(value As Date?)
            ' No equality check: every assignment notifies and clears the change flag.
            _datePremierVersement = value
            OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("DatePremierVersement"))
            SetEstEtatChange(False)
        End Set
    End Property
    Public Property FrequencePaiement As Integer
        Get
            Return _frequencePaiement
        End Get
        Set(value As Integer)
            If (_frequencePaiement <> value) Then
                _frequencePaiement = value
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("FrequencePaiement"))
                ' Clears the flag only when the value equals the stored frequency. For example,
                ' stored 4, set to 2, then back to 4, clears it on the second set.
                If ResultatCalculIndemniteCourant IsNot Nothing AndAlso ResultatCalculIndemniteCourant.PreferencesCalcul IsNot Nothing AndAlso ResultatCalculIndemniteCourant.PreferencesCalcul.FrequenceVersement = value Then
                    SetEstEtatChange(False)
                End If

            End If

        End Set
    End Property
    Public Property DatePremierePeriode As Date?
        Get
            Return _datePremierePeriode
        End Get
        Set(value As Date?)
            ' Returns early only when both old and new values are Nothing. Any other assignment
            ' notifies even if the date is the same.
            If _datePremierePeriode Is Nothing AndAlso value Is Nothing Then
                Return

            End If
            _datePremierePeriode = value
            OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("DatePremierePeriode"))
            ' When value is Nothing the nullable comparison yields Nothing, which If treats as
            ' False, so clearing the date never clears the flag.
            If ResultatCalculIndemniteCourant IsNot Nothing AndAlso ResultatCalculIndemniteCourant.PreferencesCalcul IsNot Nothing AndAlso ResultatCalculIndemniteCourant.PreferencesCalcul.DateDebutAjustement = value Then
                SetEstEtatChange(False)
            End If
        End Set
    End Property
    Public Property NombreVersements As Integer
        Get
            Return _nombreVersements
        End Get
        Set(value As Integer)
            If (_nombreVersements <> value) Then
                _nombreVersements = value
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("NombreVersements"))
                ' Same rule as the frequency: the flag is cleared only on a match with the stored
                ' NombreVersement.
                If ResultatCalculIndemniteCourant IsNot Nothing AndAlso ResultatCalculIndemniteCourant.PreferencesCalcul IsNot Nothing AndAlso ResultatCalculIndemniteCourant.PreferencesCalcul.NombreVersement = value Then
                    SetEstEtatChange(False)
                End If
            End If

        End Set
    End Property
    Public Property NombreHeuresSemaine As Decimal
        Get
            Return _nombreHeuresSemaine
        End Get
        Set(value As Decimal)
            ' Lorsque Nothing est passé comme argument, le setter attribue sa valeur par défaut au champs associé.
            If (_nombreHeuresSemaine <> value) Then
                _nombreHeuresSemaine = value
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("NombreHeuresSemaine"))
                ' Compared with the stored suggested hours. For example, with 35 stored, entering
                ' 35 clears the flag and 37.5 leaves it untouched.
                If ResultatCalculIndemniteCourant IsNot Nothing AndAlso ResultatCalculIndemniteCourant.PreferencesCalcul IsNot Nothing AndAlso ResultatCalculIndemniteCourant.PreferencesCalcul.NombreHeureSuggere = value Then
                    SetEstEtatChange(False)
                End If
            End If

        End Set
    End Property
    ''' <summary>
    ''' Loads the preference tab from the selected record's stored result. The result is assigned
    ''' before the preferences are copied so each preference setter finds matching stored values and
    ''' clears the change flag. Without a selection, ID, record or stored result, every field is
    ''' reset.
    ''' </summary>
    Protected Sub AssignerProprietesPreferences()

        If SelectionCalculIndemnite IsNot Nothing Then
            If SelectionCalculIndemnite.IndemniteID IsNot Nothing Then
                Dim calcul As CalculIndemnite = ObtenirUnCalculIndemnite(CType(SelectionCalculIndemnite.IndemniteID, Integer))
                If calcul IsNot Nothing AndAlso calcul.ResultatCalculeIndemnite IsNot Nothing Then
                    NomTitulaire = calcul.NomTitulaire
                    NomCategorieEmploi = calcul.NomCategorieEmploi
                    ' Events are fetched for the stored titulaire using the sub-dossier's payment
                    ' mode string as it stands.
                    ListeEvenements = ObtenirEvenementsIndemnites(calcul.ResultatCalculeIndemnite.Titulaire, MainContext.SousDossier.sdoss_mode_versement)
                    ResultatCalculIndemniteCourant = calcul.ResultatCalculeIndemnite
                    If ResultatCalculIndemniteCourant.PreferencesCalcul IsNot Nothing Then
                        AssignerPreferencesDeCalcul(ResultatCalculIndemniteCourant)
                    Else
                        ' A stored result without preferences shows zeros and an empty date, which
                        ' the validation rules reject.
                        MettrePreferencesDeCalculAnul()
                    End If

                    Exit Sub
                End If
            End If
        End If
        MettreTousLesChampsAnul()
    End Sub
    ''' <summary>
    ''' Copies the four editable preferences. DatePremierVersement is not among them, since it comes
    ''' from the sub-dossier.
    ''' </summary>
    Private Sub AssignerPreferencesDeCalcul(calcul As ResultatCalculerIndemnite)
        FrequencePaiement = calcul.PreferencesCalcul.FrequenceVersement
        DatePremierePeriode = calcul.PreferencesCalcul.DateDebutAjustement
        NombreVersements = calcul.PreferencesCalcul.NombreVersement
        NombreHeuresSemaine = calcul.PreferencesCalcul.NombreHeureSuggere
    End Sub
    ''' <summary>
    ''' Full reset used when nothing can be loaded. It also drops the current result, so later saves
    ''' start from a new one.
    ''' </summary>
    Private Sub MettreTousLesChampsAnul()
        NomTitulaire = Nothing
        NomCategorieEmploi = Nothing
        ResultatCalculIndemniteCourant = Nothing
        ListeEvenements = Nothing
        MettrePreferencesDeCalculAnul()
    End Sub
    Private Sub MettrePreferencesDeCalculAnul()
        ' Zero is the value the validation rules reject for frequency and count, so an empty tab
        ' shows errors until filled in.
        FrequencePaiement = 0
        DatePremierePeriode = Nothing
        NombreVersements = 0
        NombreHeuresSemaine = 0
    End Sub
    ''' <summary>
    ''' Saves the preference tab. It fails only on the date coherence check. It makes sure a result
    ''' and preferences exist, writes the edited values into them, serializes the result and saves
    ''' it under the selection's IndemniteID. A message is shown when a value that affects the
    ''' calculation changed. It needs SelectionCalculIndemnite to be non-null.
    ''' </summary>
    Protected Function MettreAjourPreferences() As Boolean
        If ValiderCoherencePreference() = False Then
            Return False
        End If

        Dim servCalcul As ServiceCalculIndemnite = New ServiceCalculIndemnite(MainContext.DossiersID)
        If ResultatCalculIndemniteCourant Is Nothing Then
            ResultatCalculIndemniteCourant = New ResultatCalculerIndemnite()
            ResultatCalculIndemniteCourant.Titulaire = New Titulaire()
            ResultatCalculIndemniteCourant.PreferencesCalcul = New PreferencesCalcul()
        ElseIf ResultatCalculIndemniteCourant.PreferencesCalcul Is Nothing Then
            ResultatCalculIndemniteCourant.PreferencesCalcul = New PreferencesCalcul()
        End If
        ' Snapshot of the current calculation parameters, taken before the edited values are
        ' written. Without current parameters it stays an empty instance and is never used.
        Dim precalc As PreferencesCalcul = New PreferencesCalcul
        If ResultatCalculIndemniteCourant.ParametresCalculCourant IsNot Nothing Then
            Dim preCalcul As PreferencesCalcul = New PreferencesCalcul()
            preCalcul.DateDebutAjustement = ResultatCalculIndemniteCourant.ParametresCalculCourant.PreferenceCalculCourant.DateDebutAjustement
            preCalcul.DatePremierVersement = ResultatCalculIndemniteCourant.ParametresCalculCourant.PreferenceCalculCourant.DatePremierVersement
            preCalcul.FrequenceVersement = ResultatCalculIndemniteCourant.ParametresCalculCourant.PreferenceCalculCourant.FrequenceVersement
            preCalcul.ModeCalculAjustement = ResultatCalculIndemniteCourant.ParametresCalculCourant.PreferenceCalculCourant.ModeCalculAjustement
            preCalcul.NombreHeureSuggere = ResultatCalculIndemniteCourant.ParametresCalculCourant.PreferenceCalculCourant.NombreHeureSuggere
            preCalcul.NombreVersement = ResultatCalculIndemniteCourant.ParametresCalculCourant.PreferenceCalculCourant.NombreVersement
            precalc = preCalcul
        End If
        With ResultatCalculIndemniteCourant.PreferencesCalcul
            ' IIf evaluates both branches, and converting Nothing to Date gives the default Date
            ' value, so a missing date is stored as that default.
            .DatePremierVersement = CType(IIf(DatePremierVersement IsNot Nothing, DatePremierVersement.Value, Nothing), Date)
            .FrequenceVersement = FrequencePaiement
            .DateDebutAjustement = CType(IIf(DatePremierePeriode IsNot Nothing, DatePremierePeriode.Value, Nothing), Date)
            .NombreVersement = NombreVersements
            .NombreHeureSuggere = NombreHeuresSemaine
            ' Payment mode "$" maps to Prorata and any other value maps to Taux_Horaire.
            ' ValiderNavigationVersOngletCalcul uses the same mapping.
            .ModeCalculAjustement = CType(IIf(MainContext.SousDossier.sdoss_mode_versement = "$", EnumModeCalculAjustement.Prorata, EnumModeCalculAjustement.Taux_Horaire), Data.Entites.EnumModeCalculAjustement)
        End With

        If ResultatCalculIndemniteCourant.ParametresCalculCourant IsNot Nothing Then
            ' Puts the pre-edit snapshot back, so the comparisons below still measure the new
            ' preferences against the values held before this save.
            ResultatCalculIndemniteCourant.ParametresCalculCourant.PreferenceCalculCourant = precalc
        End If
        Dim calc As CalculIndemnite = New CalculIndemnite With {.IndemniteID = SelectionCalculIndemnite.IndemniteID,
                                                                .NumeroCategorieEmploi = ResultatCalculIndemniteCourant.Titulaire.NumeroCategorieEmploi,
                                                                .NomTitulaire = ResultatCalculIndemniteCourant.Titulaire.NomTitulaire,
                                                                .SousDossierID = MainContext.SousDossierID,
                                                                .ContenuXML = (New ServiceSerialisation).SerialiserXml(ResultatCalculIndemniteCourant, True, False)}
        ' The selection's calculation date is carried over only when ComparerEtatCalcul reports
        ' CalculEnregistre. Otherwise the new record keeps the DateCalcul it was created with.
        If ResultatCalculIndemniteCourant.ParametresCalculCourant IsNot Nothing AndAlso ResultatCalculIndemniteCourant.PreferencesCalcul.ComparerEtatCalcul(ResultatCalculIndemniteCourant.ParametresCalculCourant.PreferenceCalculCourant) = EnumResultatCalcul.CalculEnregistre Then
            calc.DateCalcul = SelectionCalculIndemnite.DateCalcul
        End If
        servCalcul.EnregistrerCalculIndemnite(New IntrantEnregistrerCalculIndemnite With {.CalculIndemnite = calc})
        ' Refreshes whether the calculation tab is available, based on the selection.
        DefinirEtatOnglets()
        If ResultatCalculIndemniteCourant.ParametresCalculCourant IsNot Nothing Then
            ' Frequency, start date or suggested hours differing from the snapshot triggers the
            ' message. A change to the number of payments alone does not.
            If ResultatCalculIndemniteCourant.ParametresCalculCourant.PreferenceCalculCourant.FrequenceVersement <> ResultatCalculIndemniteCourant.PreferencesCalcul.FrequenceVersement OrElse ResultatCalculIndemniteCourant.ParametresCalculCourant.PreferenceCalculCourant.DateDebutAjustement <> ResultatCalculIndemniteCourant.PreferencesCalcul.DateDebutAjustement OrElse ResultatCalculIndemniteCourant.ParametresCalculCourant.PreferenceCalculCourant.NombreHeureSuggere <> ResultatCalculIndemniteCourant.PreferencesCalcul.NombreHeureSuggere Then
                AfficherMessageSuiteAenregistrementPreferences()
            End If
        End If
        Return True
    End Function
    Protected Sub AfficherMessageSuiteAenregistrementPreferences()
        AfficherMessageView(GetDomaineValeurMessage("OUC-000015"), Windows.MessageBoxButton.OK)
    End Sub
    ''' <summary>
    ''' Restores the four editable preferences from the stored result, or the empty defaults when
    ''' none is stored. The change flag is left for the setters to settle.
    ''' </summary>
    Public Sub AnnulerModificationsAuxPreferencesDeCalculCourantes()
        If ResultatCalculIndemniteCourant IsNot Nothing AndAlso ResultatCalculIndemniteCourant.PreferencesCalcul IsNot Nothing Then
            DatePremierePeriode = ResultatCalculIndemniteCourant.PreferencesCalcul.DateDebutAjustement
            FrequencePaiement = ResultatCalculIndemniteCourant.PreferencesCalcul.FrequenceVersement
            NombreVersements = ResultatCalculIndemniteCourant.PreferencesCalcul.NombreVersement
            NombreHeuresSemaine = ResultatCalculIndemniteCourant.PreferencesCalcul.NombreHeureSuggere
        Else
            DatePremierePeriode = Nothing
            FrequencePaiement = 0
            NombreVersements = 0
            NombreHeuresSemaine = 0
        End If

    End Sub
    Public Sub AppliquerPreferences()
        ' Runs only when the base class reports no validation error. The calculation data is then
        ' reloaded whatever MettreAjourPreferences returned.
        If String.IsNullOrEmpty([Error]) Then
            MettreAjourPreferences()
            AssignerProprietesCalcul()
        End If

    End Sub

#Region "validation"
    ''' <summary>
    ''' Per-column validation for the preference tab. It returns Nothing when the column is valid or
    ''' not listed. Each rule also fails when AppliquerPreferenceSelectionne is False and no result
    ''' is loaded. For example, FrequencePaiement 0 gives an error, and 3 with a result loaded gives
    ''' Nothing.
    ''' </summary>
    Default Protected ReadOnly Property ValidationPreferences(columnName As String) As String

        Get
            Dim erreur As String = Nothing
            Select Case columnName
                Case "FrequencePaiement"
                    If FrequencePaiement <= 0 OrElse (AppliquerPreferenceSelectionne = False AndAlso ResultatCalculIndemniteCourant Is Nothing) Then
                        erreur = GetDomaineValeurMessage("OUC-000006")
                    End If
                Case "DatePremierePeriode"
                    If DatePremierePeriode Is Nothing OrElse (AppliquerPreferenceSelectionne = False AndAlso ResultatCalculIndemniteCourant Is Nothing) Then
                        erreur = GetDomaineValeurMessage("OUC-000007")
                    End If
                ' The key is "NombreDeVersements", matching ProprietesListe, not the property name
                ' NombreVersements.
                Case "NombreDeVersements"
                    If NombreVersements <= 0 OrElse (AppliquerPreferenceSelectionne = False AndAlso ResultatCalculIndemniteCourant Is Nothing) Then
                        erreur = GetDomaineValeurMessage("OUC-000008")
                    End If
                Case "NombreHeuresSemaine"
                    ' Hours are checked only when ModeVersement is "$". In other modes zero hours
                    ' pass unless no result is loaded.
                    If (ModeVersement = "$" AndAlso NombreHeuresSemaine <= 0) OrElse (AppliquerPreferenceSelectionne = False AndAlso ResultatCalculIndemniteCourant Is Nothing) Then
                        erreur = GetDomaineValeurMessage("OUC-000009")
                    End If

            End Select
            Return erreur
        End Get
    End Property

    ' Cette fonction répond à la règle de validation 'OUC-00014' et affiche un message dans la vue lorsque la date
    ' de première période est devancée par celle du premier versement.
    Protected Function ValiderCoherencePreference() As Boolean
        ' Equal dates also fail, because the first period must start strictly before the first
        ' payment.
        If DatePremierePeriode IsNot Nothing AndAlso DatePremierVersement IsNot Nothing AndAlso DatePremierePeriode >= DatePremierVersement Then
            AfficherMessageView(GetDomaineValeurMessage("OUC-000014"), Windows.MessageBoxButton.OK)
            Return False
        End If
        Return True
    End Function

#End Region

    ''' <summary>
    ''' Allows the calculation tab only with a selection, a loaded result and its preferences. The
    ''' final say goes to ValiderParametresDuCalcul, called with the sub-dossier's first payment
    ''' date (the default Date when missing) and the mode mapped from "$" as in
    ''' MettreAjourPreferences.
    ''' </summary>
    Public Function ValiderNavigationVersOngletCalcul() As Boolean
        Dim datePremierVersementApp As Date = If(DatePremierVersement IsNot Nothing, DatePremierVersement.Value, New Date())
        Dim modeVersementApp As EnumModeCalculAjustement = CType(IIf(MainContext.SousDossier.sdoss_mode_versement = "$", EnumModeCalculAjustement.Prorata, EnumModeCalculAjustement.Taux_Horaire), Data.Entites.EnumModeCalculAjustement)
        If SelectionCalculIndemnite Is Nothing Then Return False
        If ResultatCalculIndemniteCourant Is Nothing Then Return False
        If ResultatCalculIndemniteCourant.PreferencesCalcul Is Nothing Then
            Return False
        End If
        If Not ResultatCalculIndemniteCourant.PreferencesCalcul.ValiderParametresDuCalcul(datePremierVersementApp, modeVersementApp) Then Return False
        Return True
    End Function

#End Region

#Region "Titulaire"
    Public Property ListeCalculsIndemnites As List(Of CalculIndemnite)
        Get
            Return _listeCalculsIndemnites
        End Get
        Set(value As List(Of CalculIndemnite))
            If (_listeCalculsIndemnites IsNot value) Then
                _listeCalculsIndemnites = value
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("ListeCalculsIndemnites"))
                SetEstEtatChange(False)

            End If
        End Set
    End Property

    Public Property ListeCategoriesEmplois As List(Of CategorieEmploi)
        Get
            ' Fetched from the service on first read and cached until the property is assigned
            ' again.
            If _listeCategoriesEmplois Is Nothing Then
                _listeCategoriesEmplois = ObtenirLesCategoriesEmploi()
            End If
            Return _listeCategoriesEmplois
        End Get
        Set(value As List(Of CategorieEmploi))
            If _listeCategoriesEmplois IsNot value Then
                _listeCategoriesEmplois = value
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("ListeCategoriesEmplois"))
                SetEstEtatChange(False)
            End If
        End Set
    End Property
    Public Property ListeTitulaires As List(Of String)
        Get
            Return _listeTitulaires
        End Get
        Set(value As List(Of String))
            If _listeTitulaires IsNot value Then
                ' Stores a sorted copy, so the reference check above never matches a later
                ' assignment and each one re-sorts and notifies. Assigning Nothing throws in
                ' OrderBy.
                _listeTitulaires = value.OrderBy(Function(SD) SD).ToList()
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("ListeTitulaires"))
                EvaluerSiModificationsEnCoursPourCategorieEmploi()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Selecting a record cascades: the change flag is cleared, then the category with the same
    ''' number is selected, which also loads the lazy category list, then the titulaire name. The
    ''' later setters re-evaluate the flag against this selection, so matching values leave it
    ''' False.
    ''' </summary>
    Public Property SelectionCalculIndemnite As CalculIndemnite
        Get
            Return _selectionCalculIndemnite
        End Get
        Set(value As CalculIndemnite)
            If _selectionCalculIndemnite IsNot value Then
                _selectionCalculIndemnite = value
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("SelectionCalculIndemnite"))
                SetEstEtatChange(False)
                If _selectionCalculIndemnite IsNot Nothing Then
                    ' The category is matched by number, while the change evaluation compares by
                    ' name.
                    SelectionCategorieEmploi = (From c In ListeCategoriesEmplois
                                         Where c.NumeroCategorieEmploi = _selectionCalculIndemnite.NumeroCategorieEmploi).FirstOrDefault()
                    ' A record whose category number is missing from the list leaves
                    ' SelectionTitulaire unchanged.
                    If SelectionCategorieEmploi IsNot Nothing Then
                        SelectionTitulaire = _selectionCalculIndemnite.NomTitulaire
                    End If
                End If

            End If

        End Set
    End Property
    Public Property SelectionCategorieEmploi As CategorieEmploi
        Get
            Return _selectionCategorieEmploi
        End Get
        Set(value As CategorieEmploi)
            ' Clearing the category keeps the current ListeTitulaires, since only a non-null
            ' category reloads it.
            If _selectionCategorieEmploi IsNot value Then
                _selectionCategorieEmploi = value
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("SelectionCategorieEmploi"))
                EvaluerSiModificationsEnCoursPourCategorieEmploi()
                If _selectionCategorieEmploi IsNot Nothing Then
                    ListeTitulaires = _selectionCategorieEmploi.ListeTitulaires
                End If

            End If
        End Set
    End Property
    Public Property FiltreCategorieEmploi As CategorieEmploi
        Get
            Return _filtreCategorieEmploi
        End Get
        Set(value As CategorieEmploi)
            If _filtreCategorieEmploi IsNot value Then
                _filtreCategorieEmploi = value
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("FiltreCategorieEmploi"))
            End If
        End Set
    End Property
    Public Property SelectionTitulaire As String
        Get
            Return _selectionTitulaire
        End Get
        Set(value As String)
            ' IsNot compares string references, so an equal name held in a different string
            ' instance still notifies and re-evaluates.
            If _selectionTitulaire IsNot value Then
                _selectionTitulaire = value
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("SelectionTitulaire"))
                EvaluerSiModificationsEnCoursPourNomTitulaire()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Loads the titulaire tab. When the sub-dossier has no records yet, one record per titulaire
    ''' of every category is created in bulk mode and the list is fetched again. The selection is
    ''' then cleared.
    ''' </summary>
    Protected Sub AssignerProprietesTitulaire()
        Dim CalculIndemniteCourant = SelectionCalculIndemnite
        ListeCalculsIndemnites = ObtenirLesCalculsIndemnites()
        If ListeCalculsIndemnites Is Nothing OrElse ListeCalculsIndemnites.Count = 0 Then
            For Each c In ListeCategoriesEmplois
                For Each titu In c.ListeTitulaires
                    ' Bulk mode suppresses the duplicate message, so an existing category and name
                    ' pair is skipped without prompting.
                    AjouterTitulaire(c, Nothing, titu, True)
                Next
            Next
            ListeCalculsIndemnites = ObtenirLesCalculsIndemnites()
        End If

        DeselectionnerTitulaire()
    End Sub
    ''' <summary>
    ''' Titulaire-tab rules: a selected category with a positive number, and a non-empty titulaire
    ''' name.
    ''' </summary>
    Protected ReadOnly Property ValidationTitulaire(columnName As String) As String

        Get
            Dim erreur As String = Nothing
            Select Case columnName
                Case "CategorieEmploi"
                    If SelectionCategorieEmploi Is Nothing OrElse SelectionCategorieEmploi.NumeroCategorieEmploi <= 0 Then
                        erreur = GetDomaineValeurMessage("OUC-000002")
                    End If

                Case "NomTitulaire"
                    If String.IsNullOrEmpty(SelectionTitulaire) Then
                        erreur = GetDomaineValeurMessage("OUC-000003")
                    End If
            End Select
            Return erreur
        End Get
    End Property
    ' Cette fonction répond à la règle de validation 'OUC-00004' mais autorise les situations où le titulaire ou la catégorie
    ' d'emploi est modifiée à retrouver la situation déjà existante de la base de donnée.
    Protected Function ValiderCoherenceTitulaire(CategEmploi As CategorieEmploi, Titulaire As String, estAjoutEnMasse As Boolean) As Boolean
        ' Any existing record with the same category number and name is rejected, including the
        ' record currently being edited.
        If EmploiEtTitulaireExisteDeja(CategEmploi, Titulaire) Then
            If Not estAjoutEnMasse Then
                AfficherMessageView(GetDomaineValeurMessage("OUC-000004"), Windows.MessageBoxButton.OK)
            End If
            Return False
        End If
        Return True
    End Function
    Private Function EmploiEtTitulaireExisteDeja(CategEmploi As CategorieEmploi, Titulaire As String) As Boolean
        ' And does not short-circuit: both comparisons run for each record. ListeCalculsIndemnites
        ' and the category must be non-null.
        Return ListeCalculsIndemnites.Where(Function(c) c.NumeroCategorieEmploi = CategEmploi.NumeroCategorieEmploi And c.NomTitulaire = Titulaire).Count > 0
    End Function
    ''' <summary>
    ''' Creates or updates a record. Without CalcIndemnite, a fresh result with an empty titulaire
    ''' is built and no IndemniteID is set. Otherwise the stored result is reused and its ID kept.
    ''' The titulaire fields are written into the result, which is serialized to XML, saved, and the
    ''' selection cleared.
    ''' </summary>
    Private Function AjouterTitulaire(CategEmploi As CategorieEmploi, CalcIndemnite As CalculIndemnite, Titulaire As String, estAjoutEnMasse As Boolean) As Boolean
        Dim servCalcul As ServiceCalculIndemnite = New ServiceCalculIndemnite(MainContext.DossiersID)
        Dim calcPrecedent As CalculIndemnite
        Dim dateCalcul As Date? = Nothing
        If Not ValiderCoherenceTitulaire(CategEmploi, Titulaire, estAjoutEnMasse) Then
            Return False
        End If
        Dim resultatCalcul As ResultatCalculerIndemnite = New ResultatCalculerIndemnite()
        If CalcIndemnite Is Nothing Then
            resultatCalcul = New ResultatCalculerIndemnite()
            resultatCalcul.Titulaire = New Titulaire()
        Else
            ' The stored result and its Titulaire are assumed present for an existing record.
            resultatCalcul = CalcIndemnite.ResultatCalculeIndemnite
            ' Vérifie si catégorie d'emploi identique pour conserver la date de calcul
            ' Sinon laisser à null pour afficher la balise "calcul à faire" dans l'arbre
            If resultatCalcul.Titulaire.NumeroCategorieEmploi = CategEmploi.NumeroCategorieEmploi Then
                dateCalcul = CalcIndemnite.DateCalcul
            End If
        End If
        calcPrecedent = New CalculIndemnite()
        With resultatCalcul.Titulaire
            .NomCategorieEmploi = CategEmploi.NomCategorieEmploi
            .NomTitulaire = Titulaire
            .NumeroCategorieEmploi = CategEmploi.NumeroCategorieEmploi
        End With
        Dim calcMiseAjour As CalculIndemnite = New CalculIndemnite With {.NumeroCategorieEmploi = CategEmploi.NumeroCategorieEmploi,
                                                                  .NomTitulaire = Titulaire,
                                                                  .SousDossierID = MainContext.SousDossierID,
                                                                  .ContenuXML = (New ServiceSerialisation).SerialiserXml(resultatCalcul, True, False),
                                                                  .DateCalcul = dateCalcul
                                                                  }
        If CalcIndemnite IsNot Nothing Then
            calcMiseAjour.IndemniteID = CalcIndemnite.IndemniteID
        End If
        ' Saving clears the selection right after, so the caller must refresh the list itself, as
        ' MettreAjourTitulaire does.
        servCalcul.EnregistrerCalculIndemnite(New IntrantEnregistrerCalculIndemnite With {.CalculIndemnite = calcMiseAjour})
        DeselectionnerTitulaire()
        Return True
    End Function
    ''' <summary>
    ''' The calculation is cleared first. EvaluerSiModificationsEnCoursPourCategorieEmploi reads
    ''' SelectionCategorieEmploi.NomCategorieEmploi whenever a calculation and a category are selected,
    ''' so clearing the category while a calculation is still selected would report a change.
    ''' </summary>
    Public Sub DeselectionnerTitulaire()
        SelectionCalculIndemnite = Nothing
        SelectionCategorieEmploi = Nothing
        SelectionTitulaire = Nothing
    End Sub
    Protected Function MettreAjourTitulaire() As Boolean
        ' Uses whatever category and name are selected on the tab, and the selected record when
        ' one exists.
        Dim retour As Boolean = AjouterTitulaire(SelectionCategorieEmploi, SelectionCalculIndemnite, SelectionTitulaire, False)
        ' The list is refetched even when the duplicate check rejected the save.
        ListeCalculsIndemnites = ObtenirLesCalculsIndemnites()
        Return retour
    End Function
    Protected Function SupprimerTitulaire() As Boolean
        ' Requires a selection with an IndemniteID. The list is refetched and the selection
        ' cleared after the service call.
        Dim indemniteId As Integer? = SelectionCalculIndemnite.IndemniteID
        Dim servCalcul As ServiceCalculIndemnite = New ServiceCalculIndemnite(MainContext.DossiersID)
        servCalcul.SupprimerCalculIndemnite(New IntrantSupprimerCalculIndemnite With {.IdIndemnite = CType(indemniteId, Integer)})
        ListeCalculsIndemnites = ObtenirLesCalculsIndemnites()
        DeselectionnerTitulaire()
        Return True
    End Function
    ''' <summary>
    ''' The flag is True when the selected record's category name differs from the chosen category,
    ''' or when no record is selected but a category is chosen, which is a new entry in progress.
    ''' Otherwise it ends False.
    ''' </summary>
    Private Sub EvaluerSiModificationsEnCoursPourCategorieEmploi()
        SetEstEtatChange(False)
        If SelectionCalculIndemnite IsNot Nothing Then
            If SelectionCategorieEmploi Is Nothing OrElse SelectionCalculIndemnite.NomCategorieEmploi <> SelectionCategorieEmploi.NomCategorieEmploi Then
                SetEstEtatChange(True)
            End If
        ElseIf SelectionCategorieEmploi IsNot Nothing Then
            SetEstEtatChange(True)
        End If
    End Sub
    Private Sub EvaluerSiModificationsEnCoursPourNomTitulaire()
        SetEstEtatChange(False)
        If SelectionCalculIndemnite IsNot Nothing Then
            ' VB string inequality treats Nothing and an empty name as equal, so clearing an empty
            ' name is no change.
            If SelectionCalculIndemnite.NomTitulaire <> SelectionTitulaire Then
                SetEstEtatChange(True)
            End If
        ElseIf Not String.IsNullOrEmpty(SelectionTitulaire) Then
            SetEstEtatChange(True)
        End If
    End Sub
    Public Function ValiderNavigationVersOngletPreference() As Boolean
        Return SelectionCalculIndemnite IsNot Nothing
    End Function
    ''' <summary>
    ''' Raises the tab-change event only when a record is selected. Otherwise nothing happens.
    ''' </summary>
    Public Sub AllerVersOngletPreference()
        If ValiderNavigationVersOngletPreference() Then
            Dim e = New ChangerTabCalculIndemniteEventArgs(Tabs.TabPreference)
            RaiseEvent ChangerTabCalculIndemnite(Me, e)
        End If

    End Sub
#End Region

#Region "Tabs"
    ''' <summary>
    ''' Values order the three tabs. They drive the dispatch in MettreAjour, SupprimerElement,
    ''' Validation and InitialiserProprietes.
    ''' </summary>
    Public Enum Tabs
        TabTitulaire
        TabPreference
        TabCalcul
    End Enum
#End Region
#End Region

#Region "Constructors"
    Public Sub New(ByVal mainContext As DataContext.MainWindowDataContext)
        MyBase.New(mainContext)
    End Sub
#End Region

#Region "Properties"


    Private _tabSelection As Tabs
    ''' <summary>
    ''' No equality check: each assignment notifies and clears the change flag, even when
    ''' reselecting the same tab.
    ''' </summary>
    Public Property TabSelection As Tabs
        Get
            Return _tabSelection
        End Get
        Set(value As Tabs)
            _tabSelection = value
            OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("TabSelection"))
            SetEstEtatChange(False)
        End Set
    End Property

    Private _estOngletCalculDisponible As Boolean
    Public Property EstOngletCalculDisponible As Boolean
        Get
            Return _estOngletCalculDisponible
        End Get
        Set(value As Boolean)
            If value <> _estOngletCalculDisponible Then
                _estOngletCalculDisponible = value
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("EstOngletCalculDisponible"))
                SetEstEtatChange(False)
            End If
        End Set
    End Property
    Private _nomTitulaire As String
    ''' <summary>
    ''' Display name of the loaded record, set by the loaders. This is separate from
    ''' SelectionTitulaire, which the titulaire tab edits.
    ''' </summary>
    Public Property NomTitulaire As String
        Get
            Return _nomTitulaire
        End Get
        Set(value As String)
            If _nomTitulaire IsNot value Then
                _nomTitulaire = value
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("NomTitulaire"))
                SetEstEtatChange(False)
            End If
        End Set
    End Property
    Private _nomCategorieEmploi As String
    Public Property NomCategorieEmploi As String
        Get
            Return _nomCategorieEmploi
        End Get
        Set(value As String)
            If _nomCategorieEmploi IsNot value Then
                _nomCategorieEmploi = value
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("NomCategorieEmploi"))
                SetEstEtatChange(False)
            End If
        End Set
    End Property
#End Region

#Region "Etat de changement"

    Private _estEtatChange As Boolean
    Private _messageNavigationEtape As String
    ''' <summary>
    ''' On the calculation tab with an unsaved calculation this returns True regardless of the
    ''' stored flag. The getter also chooses which navigation message MessageNavigationEtape will
    ''' return, so that message reflects the last read of this property.
    ''' </summary>
    Public Overrides ReadOnly Property EstEtatChange As Boolean
        Get

            If TabSelection = Tabs.TabCalcul AndAlso ComporteUnCalculNonEnregistreSurOngletCalcul() Then
                _messageNavigationEtape = GetDomaineValeurMessage("OUC-000013")
                Return True
            Else
                _messageNavigationEtape = GetDomaineValeurMessage("OUV-000400")
                Return _estEtatChange
            End If

        End Get
    End Property

    Public Overrides ReadOnly Property MessageNavigationEtape As String
        Get
            ' Before EstEtatChange has ever been read, falls back to the same message used when no
            ' unsaved calculation blocks navigation.
            If _messageNavigationEtape IsNot Nothing Then
                Return _messageNavigationEtape
            Else
                Return GetDomaineValeurMessage("OUV-000400")
            End If

        End Get
    End Property

    Protected Overrides Sub SetEstEtatChange(value As Boolean)
        ' Compares with the computed EstEtatChange, not the field. On the calculation tab with
        ' unsaved work, setting True changes nothing, while setting False writes the field and
        ' notifies even though EstEtatChange stays True.
        If EstEtatChange <> value Then
            _estEtatChange = value
            OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("EstEtatChange"))
        End If
    End Sub
    Public Sub SetEtatChangeFalse()
        SetEstEtatChange(False)
    End Sub
#End Region

#Region "Methods"

#Region "Base (doit être réduit au minimum)"

    Protected Overrides Sub AmorcerProprietes()
    End Sub

    Protected Overrides Sub AssignerProprietesSpecifique()
    End Sub

    Protected Overrides ReadOnly Property Domaine() As String
        Get
            Return "CalculIndemnites"
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()
    End Sub

    Protected Overrides Sub InitierClasse()
    End Sub

    ''' <summary>
    ''' TabPreference saves the calculation data through MettreAjourCalcul. Preferences are saved
    ''' through AppliquerPreferences instead. The calculation tab reports success without saving.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean
        Select Case TabSelection
            Case Tabs.TabTitulaire

                Return MettreAjourTitulaire()
            Case Tabs.TabPreference
                Return MettreAjourCalcul()
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' These keys match the Select Case cases of the two validation properties.
    ''' DatePremierVersement and NbrVersements have no case there, so they always validate to
    ''' Nothing.
    ''' </summary>
    Protected Overrides ReadOnly Property ProprietesListe() As List(Of String)
        Get
            Dim liste As List(Of String) = New List(Of String)
            liste.Add("CategorieEmploi")
            liste.Add("NomTitulaire")
            liste.Add("FrequencePaiement")
            liste.Add("DatePremierePeriode")
            liste.Add("NombreDeVersements")
            liste.Add("NombreHeuresSemaine")
            liste.Add("DatePremierVersement")
            liste.Add("NbrVersements")

            Return liste
        End Get
    End Property

    ''' <summary>
    ''' Only the titulaire tab deletes anything. The other tabs return True without acting.
    ''' </summary>
    Protected Overrides Function SupprimerElement() As Boolean
        Dim retour As Boolean = True
        Select Case TabSelection
            Case Tabs.TabTitulaire
                retour = SupprimerTitulaire()
            Case Tabs.TabPreference

            Case Tabs.TabCalcul
        End Select
        Return retour
    End Function

    ''' <summary>
    ''' The calculation tab has no rules, so every column returns Nothing there.
    ''' </summary>
    Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            Dim erreur As String = Nothing
            Select Case TabSelection
                Case Tabs.TabTitulaire
                    erreur = ValidationTitulaire(columnName)
                Case Tabs.TabPreference
                    erreur = ValidationPreferences(columnName)

            End Select
            Return erreur
        End Get
    End Property
    ''' <summary>
    ''' Réalise les diverses validations requises lors du passage d'une étape à l'autre par le travailleur.
    ''' </summary>
    ''' <param name="args">Argument de type chaîne de caractères utilisé pour la validation par 
    ''' étape au besoin.</param>
    ''' <returns>Un objet de type PropertyExceptionArgs, qui contient un booléen relatif à la réussite 
    ''' de l'opération ainsi qu'un message relatif à l'exception, sinon.</returns>
    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs


        ' A sub-dossier with no female-predominant job category stops the step with a message
        ' before the other checks run.
        If ObtenirNombreCategoriesEmploiPredominanceFeminine() = 0 Then
            Return New PropertyExceptionArgs(GetDomaineValeurMessage("NAV-230000"))
        Else
            Dim messageException As PropertyExceptionArgs = Nothing
            ' The checks run in order and the first non-null result is returned. Nothing comes
            ' back when both pass.
            messageException = RMU_25_ValiderDatePremierVersement()
            If messageException Is Nothing Then
                messageException = RMU_00_ValiderAccesPage()
            End If

            Return messageException

        End If

    End Function

    Private Function ObtenirNombreCategoriesEmploiPredominanceFeminine() As Integer

        Dim servDB As Categorie_Emploi = New Categorie_Emploi(MainContext.DossiersID)
        ' Counts categories of the current sub-dossier whose predominance criterion equals the
        ' string Sexe.SexeToString gives for Feminin.
        Dim intrant As Categorie_EmploiCritere = New Categorie_EmploiCritere With {.Categ_decis_predomin = Sexe.SexeToString(Sexe.SexeValeur.Feminin), .Sous_dossierID = MainContext.SousDossierID}
        Return servDB.GetNombreCategoriePredominance(intrant)

    End Function
#End Region

#Region "Affectation des propriétés"
    ''' <summary>
    ''' Resets the shared fields and loads the requested tab. On the preference tab, preferences
    ''' load first and then the calculation, which replaces ResultatCalculIndemniteCourant with the
    ''' service result. The calculation tab only gets the reset. The final call clears any change
    ''' flag raised while loading.
    ''' </summary>
    Public Sub InitialiserProprietes(tabCourant As Tabs)

        DatePremierVersement = MainContext.SousDossier.sdoss_date_premier_versement
        NomTitulaire = Nothing
        NomCategorieEmploi = Nothing
        Justification = Nothing
        ' Cleared first so the titulaire loader always assigns a new list and notifies.
        ListeCalculsIndemnites = Nothing
        Select Case tabCourant
            Case Tabs.TabTitulaire
                AssignerProprietesTitulaire()
            Case Tabs.TabPreference
                AssignerProprietesPreferences()
                AssignerProprietesCalcul()
            Case Tabs.TabCalcul

        End Select
        SetEstEtatChange(False)
    End Sub
#End Region
    ''' <summary>
    ''' The calculation tab is available exactly when a record is selected.
    ''' </summary>
    Public Sub DefinirEtatOnglets()
        If SelectionCalculIndemnite IsNot Nothing Then
            EstOngletCalculDisponible = True
        Else
            EstOngletCalculDisponible = False

        End If

    End Sub
#Region "Interaction Services"

    Protected Function ObtenirLesCalculsIndemnites() As List(Of CalculIndemnite)
        Dim intrant As IntrantObtenirCalculIndemnite
        Dim servCalculIndemnite As IServiceCalculIndemnite = New ServiceCalculIndemnite(MainContext.DossiersID)
        Dim liste As ExtrantObtenirCalculIndemnite
        intrant = New IntrantObtenirCalculIndemnite With {.IdSousDossier = MainContext.SousDossierID}
        liste = servCalculIndemnite.ObtenirCalculIndemnite(intrant)
        ' Sorted by IndemniteID, and each call returns a new list, so list setters always see a
        ' different reference.
        Dim retourListe As List(Of CalculIndemnite) = liste.ListeCalculIndemnite.OrderBy(Function(calcul) calcul.IndemniteID).ToList()
        Return New List(Of CalculIndemnite)(retourListe)
    End Function

    Protected Function ObtenirUnCalculIndemnite(ByVal IDIndemnite As Integer) As CalculIndemnite
        Dim intrant As IntrantObtenirCalculIndemnite
        Dim servCalculIndemnite As IServiceCalculIndemnite = New ServiceCalculIndemnite(MainContext.DossiersID)
        Dim liste As ExtrantObtenirCalculIndemnite
        intrant = New IntrantObtenirCalculIndemnite With {.IdSousDossier = MainContext.SousDossierID,
                                                          .IdIndemnite = IDIndemnite}
        liste = servCalculIndemnite.ObtenirCalculIndemnite(intrant)
        ' Filtered by ID within the sub-dossier. Returns Nothing when no record matches.
        Return liste.ListeCalculIndemnite.FirstOrDefault()
    End Function

    Protected Function ObtenirEvenementsIndemnites(ByVal titulaire As Titulaire, modeVersement As String) As List(Of EvenementIndemnite)

        Dim intrant As IntrantObtenirEvenementIndemnite
        Dim servCalculIndemnite As ServiceCalculIndemnite = New ServiceCalculIndemnite(MainContext.DossiersID)
        Dim extrant As ExtrantObtenirEvenementIndemnite
        intrant = New IntrantObtenirEvenementIndemnite With {.Titulaire = titulaire, .SousDossierMaintienID = MainContext.SousDossierID, .ModeVersement = modeVersement}
        extrant = servCalculIndemnite.ObtenirEvenementIndemnite(intrant)
        ' Events are ordered by NumeroEvenement before being handed to ListeEvenements.
        Return New List(Of EvenementIndemnite)(extrant.ListeEvenementsIndemnite.OrderBy(Function(e As EvenementIndemnite) e.NumeroEvenement))

    End Function

    ''' <summary>
    ''' Obtient les catégories d'emplois à partir de la base de données.
    ''' </summary>
    ''' <returns>Une liste de catégories d'emplois.</returns>
    Protected Function ObtenirLesCategoriesEmploi() As List(Of CategorieEmploi)
        Dim intrant As IntrantObtenirCategorieEmploi
        Dim servCalculIndemnite As IServiceCalculIndemnite = New ServiceCalculIndemnite(MainContext.DossiersID)
        Dim liste As ExtrantObtenirCategorieEmploi
        intrant = New IntrantObtenirCategorieEmploi With {.IdSousDossier = MainContext.SousDossierID}
        liste = servCalculIndemnite.ObtenirCategorieEmploi(intrant)
        ' Sorted by category number, which is the key the selection setter matches records on.
        Return New List(Of CategorieEmploi)(liste.ListeCategorieEmplois.OrderBy(Function(categorie) categorie.NumeroCategorieEmploi))
    End Function

    ''' <summary>
    ''' Requires a selection. This class always passes False, so the default True is never used
    ''' here.
    ''' </summary>
    Protected Function ObtenirModalitesVersementEtIndemnites(Optional obtentionAvecEnregistrement As Boolean = True) As ExtrantCalculerIndemnite
        Dim intrant As IntrantCalculerIndemnite
        Dim servCalculIndemnite As IServiceCalculIndemnite = New ServiceCalculIndemnite(MainContext.DossiersID)
        intrant = New IntrantCalculerIndemnite With {.IdSousDossier = MainContext.SousDossierID, .IdIndemnite = SelectionCalculIndemnite.IndemniteID, .DatePremierVersement = MainContext.SousDossier.sdoss_date_premier_versement, .MettreAJour = obtentionAvecEnregistrement,
                                                     .ModeVersement = MainContext.SousDossier.sdoss_mode_versement}
        Return servCalculIndemnite.CalculerIndemnite(intrant)
    End Function
    Public Function ObtenirLesDatesDeVersements() As List(Of String)
        Dim liste As List(Of String)
        ' Display dates come from ZoneDateVersement built from the sub-dossier's first payment
        ' date.
        Dim zone As ZoneDateVersement = New ZoneDateVersement(MainContext.SousDossier.sdoss_date_premier_versement)
        liste = zone.DatesPourAffichage
        Return liste
    End Function
#End Region

#End Region
End Class
