' Handles the paid non-worked hours part of the calculation view model: annual vacation with its
' service-year tiers, statutory holidays, sick leave, breaks and other leave. Each of these is
' kept as a data row plus backing fields that the bindings read. The Amorcer methods clear those
' fields without notifying, and the Assigner methods copy them back from the current rows and
' raise change notices; in the delete path each reset is followed by its Assigner call.
' MettreAjourHeuresChomeesEtPayees writes the selected sub-type through its model class,
' SupprimerHeuresChomeesEtPayees deletes one sub-type or all of them, and
' ValidationHeuresChomeesEtPayees builds the error text for each column. Two loaders at the end
' fetch pecuniary benefit values for the selected group.
Imports System.ComponentModel
Imports System.Text
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.ViewModel.Enums

Partial Public Class OutilDeCalculViewModel
    Inherits Base.ViewModelBase

#Region "Attributes"

#Region "Heures chômées et payées"

    ''' <summary>
    ''' Row of the holiday record; AmorcerProprietesConge clears it together with the fifteen
    ''' holiday flags.
    ''' </summary>
    Private WithEvents _conge As CongeDataSet.CongeRow

#End Region

#End Region

#Region "Methods"

#Region "Private Methods"

#Region "Heures chômées et payées"

    ''' <summary>
    ''' Clears the holiday row and all fifteen flags without raising notices; callers follow with
    ''' AssignerProprietesConge so the bindings see the cleared state.
    ''' </summary>
    Protected Sub AmorcerProprietesConge()
        _conge = Nothing
        _ferieVac01JourDeLAn = Nothing
        _ferieVac02LendemainJourDeLAn = Nothing
        _ferieVac03VendrediSaint = Nothing
        _ferieVac04Paques = Nothing
        _ferieVac05LundiDePaques = Nothing
        _ferieVac06FeteDesPatriotes = Nothing
        _ferieVac07SaintJeanBaptise = Nothing
        _ferieVac08LaConfederation = Nothing
        _ferieVac09FeteDuTravail = Nothing
        _ferieVac10ActionDeGrace = Nothing
        _ferieVac11JourDuSouvenir = Nothing
        _ferieVac12VeilleDeNoel = Nothing
        _ferieVac13Noel = Nothing
        _ferieVac14LendemainDeNoel = Nothing
        _ferieVac15VeilleDuJourDeLAn = Nothing
    End Sub

    ''' <summary>
    ''' Same reset for sick leave: the row and its day count.
    ''' </summary>
    Protected Sub AmorcerProprietesMaladie()
        _maladie = Nothing
        _maladieNbrJrs = Nothing
    End Sub

    ''' <summary>
    ''' Same reset for breaks: the row and the start-of-shift, meal and end-of-shift values.
    ''' </summary>
    Protected Sub AmorcerProprietesPause()
        _pause = Nothing
        _pauseDebutQuart = Nothing
        _pauseRepas = Nothing
        _pauseFinQuart = Nothing
    End Sub

    ''' <summary>
    ''' Other leave is held as one table field, so resetting it is a single assignment.
    ''' </summary>
    Protected Sub AmorcerProprietesAutreConge()
        _autreConge = Nothing
    End Sub

    ''' <summary>
    ''' Assigner les propriétés des heures chômées et payées.
    ''' </summary>
    Protected Sub AssignerProprietesCP()

        ' Assigner les propriétés de vacances.
        AssignerProprietesVacances()
        ' Assigner les propriétés de congés.
        AssignerProprietesConge()
        ' Assigner les propriétés de maladie.
        AssignerProprietesMaladie()
        ' Assigner les propriétés de pauses.
        AssignerProprietesPause()
        ' Assigner les propriétés d'autre congé.
        AssignerProprietesAutreConge()

        ' Raised after every sub-type has been assigned, so the selected sub-type and the totals
        ' are re-read against the refreshed fields.
        OnPropertyChanged(New PropertyChangedEventArgs("SousTypeAvantageCPSelectionne"))
        OnPropertyChanged(New PropertyChangedEventArgs("HresChomeesPayees"))
        OnPropertyChanged(New PropertyChangedEventArgs("TotalNb_hres"))

    End Sub

    Private Sub AssignerProprietesVacances()

        ' With no annual vacation row the field keeps its previous value, and the notices below
        ' still fire.
        If (VacancesAnnuelles IsNot Nothing) Then
            _vacNbrAnRepresentatif = VacancesAnnuelles.vac_nbr_an_representatif
        End If

        OnPropertyChanged(New PropertyChangedEventArgs("VacancesAnnuelles"))
        OnPropertyChanged(New PropertyChangedEventArgs("VacancesServices"))
        OnPropertyChanged(New PropertyChangedEventArgs("VacNbrAnRepresentatif"))

    End Sub

    ''' <summary>
    ''' Copies the fifteen flags from columns ferie_vac01 to ferie_vac15 in order; with no row the
    ''' fields keep what they hold, which is Nothing right after AmorcerProprietesConge.
    ''' </summary>
    Private Sub AssignerProprietesConge()

        If (Conge IsNot Nothing) Then
            _ferieVac01JourDeLAn = Conge.ferie_vac01
            _ferieVac02LendemainJourDeLAn = Conge.ferie_vac02
            _ferieVac03VendrediSaint = Conge.ferie_vac03
            _ferieVac04Paques = Conge.ferie_vac04
            _ferieVac05LundiDePaques = Conge.ferie_vac05
            _ferieVac06FeteDesPatriotes = Conge.ferie_vac06
            _ferieVac07SaintJeanBaptise = Conge.ferie_vac07
            _ferieVac08LaConfederation = Conge.ferie_vac08
            _ferieVac09FeteDuTravail = Conge.ferie_vac09
            _ferieVac10ActionDeGrace = Conge.ferie_vac10
            _ferieVac11JourDuSouvenir = Conge.ferie_vac11
            _ferieVac12VeilleDeNoel = Conge.ferie_vac12
            _ferieVac13Noel = Conge.ferie_vac13
            _ferieVac14LendemainDeNoel = Conge.ferie_vac14
            _ferieVac15VeilleDuJourDeLAn = Conge.ferie_vac15
        End If

        ' Every flag is announced even when nothing was copied, so a view bound after a reset
        ' shows the cleared values.
        OnPropertyChanged(New PropertyChangedEventArgs("FerieVac01JourDeLAn"))
        OnPropertyChanged(New PropertyChangedEventArgs("FerieVac02LendemainJourDeLAn"))
        OnPropertyChanged(New PropertyChangedEventArgs("FerieVac03VendrediSaint"))
        OnPropertyChanged(New PropertyChangedEventArgs("FerieVac04Paques"))
        OnPropertyChanged(New PropertyChangedEventArgs("FerieVac05LundiDePaques"))
        OnPropertyChanged(New PropertyChangedEventArgs("FerieVac06FeteDesPatriotes"))
        OnPropertyChanged(New PropertyChangedEventArgs("FerieVac07SaintJeanBaptise"))
        OnPropertyChanged(New PropertyChangedEventArgs("FerieVac08LaConfederation"))
        OnPropertyChanged(New PropertyChangedEventArgs("FerieVac09FeteDuTravail"))
        OnPropertyChanged(New PropertyChangedEventArgs("FerieVac10ActionDeGrace"))
        OnPropertyChanged(New PropertyChangedEventArgs("FerieVac11JourDuSouvenir"))
        OnPropertyChanged(New PropertyChangedEventArgs("FerieVac12VeilleDeNoel"))
        OnPropertyChanged(New PropertyChangedEventArgs("FerieVac13Noel"))
        OnPropertyChanged(New PropertyChangedEventArgs("FerieVac14LendemainDeNoel"))
        OnPropertyChanged(New PropertyChangedEventArgs("FerieVac15VeilleDuJourDeLAn"))

    End Sub

    Private Sub AssignerProprietesMaladie()

        ' Only the day count is read from the sick-leave row; its sub-type and description are
        ' written on save.
        If (Maladie IsNot Nothing) Then
            _maladieNbrJrs = Maladie.Autre_conge_nbr_jrs
        End If

        OnPropertyChanged(New PropertyChangedEventArgs("MaladieNbrJrs"))

    End Sub

    Private Sub AssignerProprietesPause()

        ' Copies the three break values; without a Pause row they stay as they were.
        If (Pause IsNot Nothing) Then
            _pauseDebutQuart = Pause.pause_debut_quart
            _pauseRepas = Pause.pause_repas
            _pauseFinQuart = Pause.pause_fin_quart
        End If

        OnPropertyChanged(New PropertyChangedEventArgs("PauseDebutQuart"))
        OnPropertyChanged(New PropertyChangedEventArgs("PauseRepas"))
        OnPropertyChanged(New PropertyChangedEventArgs("PauseFinQuart"))

    End Sub

    ''' <summary>
    ''' Other leave is bound as a whole table, so there are no fields to copy; the flag that enables
    ''' adding an entry is re-announced with it.
    ''' </summary>
    Private Sub AssignerProprietesAutreConge()

        OnPropertyChanged(New PropertyChangedEventArgs("AutreConge"))
        OnPropertyChanged(New PropertyChangedEventArgs("IsAjouterAutreCongeEnabled"))

    End Sub

    ''' <summary>
    ''' Saves whichever sub-type is selected; at most one branch of the If chain runs. Afterwards
    ''' the cached tables are dropped and the totals re-announced so the bindings read them again.
    ''' </summary>
    Private Sub MettreAjourHeuresChomeesEtPayees()

        ' Visite un avantage de la catégorie d'emploi.
        If (SousTypeAvantageCPSelectionne IsNot Nothing) Then
            ' Runs before any save branch, whenever a sub-type is selected.
            InitializerCategorieEmploiAvantage(TypeAvantage.TypeAvantageValeur.HeuresChomeesEtPayees, SousTypeAvantageCPSelectionne)
        End If

        ' Sauvegarder les vaconces services.

        If (IsSousTypeAvantageCPVacancesSelectionne) Then

            Dim vacancesAnnuellesDr As Vacances_annuellesDataSet.vacances_annuellesRow = Me.VacancesAnnuelles
            ' Each model is scoped to the dossier and sub-dossier from MainContext and to the
            ' selected benefit group.
            Dim vacancesAnnuellesModel As New Vacances_annuelles(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)

            ' With no stored row, a detached row is created from a fresh table, and the id test
            ' below then decides between insert and update.
            If (vacancesAnnuellesDr Is Nothing) Then
                vacancesAnnuellesDr = New Vacances_annuellesDataSet.vacances_annuellesDataTable().Newvacances_annuellesRow()
            End If

            vacancesAnnuellesDr.vac_nbr_an_representatif = Me.VacNbrAnRepresentatif
            vacancesAnnuellesDr.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id
            vacancesAnnuellesDr.Sous_type_avntg_idsous = SousTypeAvantageCPSelectionne.Sous_type_avntg_id

            ' A non-negative vac_an_id is treated as a stored record and updated; any other value
            ' is inserted, with vac_an_num set to 0.
            If (vacancesAnnuellesDr.vac_an_id >= 0) Then
                vacancesAnnuellesModel.Update(vacancesAnnuellesDr)
            Else
                vacancesAnnuellesDr.vac_an_num = 0
                vacancesAnnuellesModel.Insert(vacancesAnnuellesDr)
            End If

            Dim vacanceServiceModele As New Vacance_service(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)

            ' Supprimer les vacances de services.
            Dim vacancesServicesCrt As New Vacance_serviceCritere() With {.Vac_an_id = vacancesAnnuellesDr.vac_an_id}
            ' Tiers are replaced rather than merged: every stored tier of this annual record is
            ' deleted, then the rows from VacancesServices are inserted again. The lookup uses
            ' vac_an_id as the row holds it after the Update or Insert above.
            Dim vacancesServicesDt As Vacance_serviceDataSet.vacance_serviceDataTable = vacanceServiceModele.GetData(vacancesServicesCrt)
            For Each vacancesServicesDr As Vacance_serviceDataSet.vacance_serviceRow In vacancesServicesDt
                vacanceServiceModele.Delete(vacancesServicesDr.vac_serv_id)
            Next
            vacancesServicesDt = Me.VacancesServices
            For Each vacancesServicesDr As Vacance_serviceDataSet.vacance_serviceRow In vacancesServicesDt

                ' Tiers with a zero minimum, maximum or week count are not saved; for example min
                ' 1, max 5, weeks 0 is skipped.
                If (vacancesServicesDr.vac_nbr_an_min = 0 OrElse vacancesServicesDr.vac_nbr_an_max = 0 OrElse vacancesServicesDr.vac_nbr_sem = 0) Then
                    Continue For
                End If

                ' Links each kept tier to the annual record before inserting it.
                vacancesServicesDr.vac_an_id = vacancesAnnuellesDr.vac_an_id
                vacanceServiceModele.Insert(vacancesServicesDr)
            Next
            ' Sauvegarder les congés.
        ElseIf (IsSousTypeAvantageCPCongesSelectionne) Then

            ' Unlike vacation and sick leave, insert or update is decided by whether a Conge row
            ' existed, not by its id.
            Dim insertion As Boolean = False
            Dim congeModele As Conge
            Dim congeDr As CongeDataSet.CongeRow
            congeDr = Me.Conge
            congeModele = New Conge(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)

            If (congeDr Is Nothing) Then
                congeDr = New CongeDataSet.CongeDataTable().NewCongeRow()
                insertion = True
            End If

            ' All fifteen flags are written from the view model properties on every save, changed
            ' or not.
            congeDr.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id
            congeDr.ferie_vac01 = FerieVac01JourDeLAn
            congeDr.ferie_vac02 = FerieVac02LendemainJourDeLAn
            congeDr.ferie_vac03 = FerieVac03VendrediSaint
            congeDr.ferie_vac04 = FerieVac04Paques
            congeDr.ferie_vac05 = FerieVac05LundiDePaques
            congeDr.ferie_vac06 = FerieVac06FeteDesPatriotes
            congeDr.ferie_vac07 = FerieVac07SaintJeanBaptise
            congeDr.ferie_vac08 = FerieVac08LaConfederation
            congeDr.ferie_vac09 = FerieVac09FeteDuTravail
            congeDr.ferie_vac10 = FerieVac10ActionDeGrace
            congeDr.ferie_vac11 = FerieVac11JourDuSouvenir
            congeDr.ferie_vac12 = FerieVac12VeilleDeNoel
            congeDr.ferie_vac13 = FerieVac13Noel
            congeDr.ferie_vac14 = FerieVac14LendemainDeNoel
            congeDr.ferie_vac15 = FerieVac15VeilleDuJourDeLAn

            If (insertion) Then
                congeModele.Insert(congeDr)
            Else
                congeModele.Update(congeDr)
            End If

        ElseIf (IsSousTypeAvantageCPMaladieSelectionne) Then

            ' Sick leave is stored as an Autre_conge row tagged with the Maladie sub-type and an
            ' empty description.
            Dim maladieDr As Autre_congeDataSet.Autre_congeRow = Me.Maladie
            Dim autreCongeModele As New Autre_conge(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)

            If (maladieDr Is Nothing) Then
                maladieDr = New Autre_congeDataSet.Autre_congeDataTable().NewAutre_congeRow()
            End If

            maladieDr.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id
            maladieDr.Autre_conge_nbr_jrs = Me.MaladieNbrJrs
            maladieDr.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.Maladie
            maladieDr.Autre_conge_desc = String.Empty

            ' Same id rule as vacation: a non-negative Autre_conge_id updates, and anything else
            ' inserts.
            If (maladieDr.Autre_conge_id >= 0) Then
                autreCongeModele.Update(maladieDr)
            Else
                autreCongeModele.Insert(maladieDr)
            End If

            ' Sauvegarder les pauses.
        ElseIf (IsSousTypeAvantageCPPausesSelectionne) Then

            ' Breaks follow the holiday pattern: a missing row means insert.
            Dim insertion As Boolean = False
            Dim pauseModele As Pause
            Dim pauseDr As PauseDataSet.PauseRow

            pauseDr = Me.Pause
            pauseModele = New Pause(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)

            If (pauseDr Is Nothing) Then
                pauseDr = New PauseDataSet.PauseDataTable().NewPauseRow()
                insertion = True
            End If

            pauseDr.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id
            pauseDr.pause_debut_quart = Me.PauseDebutQuart
            pauseDr.pause_repas = Me.PauseRepas
            pauseDr.pause_fin_quart = Me.PauseFinQuart

            If (insertion) Then
                pauseModele.Insert(pauseDr)
            Else
                pauseModele.Update(pauseDr)
            End If

        ElseIf (IsSousTypeAvantageCPAutreSelectionne) Then

            ' Saved other-leave rows get consecutive sub-type ids starting at 6, in table order.
            Dim autreCongeDt As Autre_congeDataSet.Autre_congeDataTable = Me.AutreConge
            Dim autreCongeMdl As New Autre_conge(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)
            Dim sousTypeAvntgId As Integer = 6

            For Each aDr As Autre_congeDataSet.Autre_congeRow In autreCongeDt

                ' Ne pas sauvegarder les valeurs 0.

                If (aDr.Autre_conge_nbr_jrs.Equals(0D)) Then

                    ' A zero-day row is deleted if it was stored and is otherwise just dropped, so
                    ' it never takes a sub-type id.
                    If (aDr.Autre_conge_id >= 0) Then
                        autreCongeMdl.Delete(aDr.Autre_conge_id)
                    End If

                    ' Sauvegarder les valeurs plus grande que 0.
                Else
                    ' Example: rows of 3, 0 and 5 days get sub-types 6, none and 7. Removing a
                    ' middle row therefore renumbers the rows after it on the next save.
                    aDr.Sous_type_avntg_id = sousTypeAvntgId
                    sousTypeAvntgId += 1
                    If (aDr.Autre_conge_id >= 0) Then
                        autreCongeMdl.Update(aDr)
                    Else
                        autreCongeMdl.Insert(aDr)
                    End If
                End If
            Next

        End If

        ' Clearing the cached fields and announcing them makes bound views read these properties
        ' again after the write; RemunerationsFlexibles is re-announced as well.
        _vacancesAnnuelles = Nothing
        _vacancesServices = Nothing
        _autreConge = Nothing
        _hresChomeesPayees = Nothing

        OnPropertyChanged(New PropertyChangedEventArgs("VacancesAnnuelles"))
        OnPropertyChanged(New PropertyChangedEventArgs("VacancesServices"))
        OnPropertyChanged(New PropertyChangedEventArgs("AutreConge"))
        OnPropertyChanged(New PropertyChangedEventArgs("IsAjouterAutreCongeEnabled"))
        OnPropertyChanged(New PropertyChangedEventArgs("HresChomeesPayees"))

        OnPropertyChanged(New PropertyChangedEventArgs("RemunerationsFlexibles"))

    End Sub

    ''' <summary>
    ''' Deletes the stored data of the paid non-worked hours. With a groupeAvantage argument every
    ''' sub-type is removed; without one, only the selected sub-type is removed. The argument only
    ''' acts as that switch, because the models are always built from GroupAvantageSelectionne.
    ''' </summary>
    Private Sub SupprimerHeuresChomeesEtPayees(Optional ByVal groupeAvantage As Groupe_avantageDataSet.Groupe_avantageRow = Nothing)

        ' Supprimer les congés fériés maladie
        If (groupeAvantage IsNot Nothing OrElse IsSousTypeAvantageCPMaladieSelectionne) Then
            ' Nothing is deleted when there is no sick-leave row. Otherwise the row is removed by
            ' its id, and the fields are reset and re-announced.
            If (Maladie IsNot Nothing) Then
                Dim autreCongeModele As New Autre_conge(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)
                Dim maladieDr As Autre_congeDataSet.Autre_congeRow = Me.Maladie
                autreCongeModele.Delete(maladieDr.Autre_conge_id)
                AmorcerProprietesMaladie()
                AssignerProprietesMaladie()
            End If
        End If

        ' Supprimer les congés fériés.
        If (groupeAvantage IsNot Nothing OrElse IsSousTypeAvantageCPCongesSelectionne) Then
            If (Conge IsNot Nothing) Then
                Dim congeModele As New Conge(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)
                Dim congeDr As CongeDataSet.CongeRow = Me.Conge
                ' Holiday and break records are deleted by Groupe_avantage_id rather than by a row
                ' id.
                congeModele.Delete(congeDr.Groupe_avantage_id)
                AmorcerProprietesConge()
                AssignerProprietesConge()
            End If
        End If

        ' Supprimer les vaconces services.
        If (groupeAvantage IsNot Nothing OrElse IsSousTypeAvantageCPVacancesSelectionne) Then

            ' Tiers are deleted one by one before the annual record they refer to; this loop runs
            ' even when VacancesAnnuelles is Nothing.
            Dim vacancesServicesModele As New Vacance_service(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)
            Dim vacancesServicesDt As Vacance_serviceDataSet.vacance_serviceDataTable = Me.VacancesServices

            For Each vacancesServicesDr As Vacance_serviceDataSet.vacance_serviceRow In vacancesServicesDt
                vacancesServicesModele.Delete(vacancesServicesDr.vac_serv_id)
            Next

            If (VacancesAnnuelles IsNot Nothing) Then

                Dim vacancesAnnuellesModel As New Vacances_annuelles(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)
                Dim vacancesAnnuellesDr As Vacances_annuellesDataSet.vacances_annuellesRow = Me.VacancesAnnuelles

                vacancesAnnuellesModel.Delete(vacancesAnnuellesDr.vac_an_id)
            End If

            ' The reset and its notices run whether or not an annual record was deleted.
            AmorcerProprietesVacances()
            AssignerProprietesVacances()
        End If

        ' Supprimer les pauses.
        If (groupeAvantage IsNot Nothing OrElse IsSousTypeAvantageCPPausesSelectionne) Then
            If (Pause IsNot Nothing) Then
                Dim pauseModele As New Pause(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)
                Dim pauseDr As PauseDataSet.PauseRow = Me.Pause
                pauseModele.Delete(pauseDr.Groupe_avantage_id)
                AmorcerProprietesPause()
                AssignerProprietesPause()
            End If
        End If

        ' Supprimer Autre congé.
        If (groupeAvantage IsNot Nothing OrElse IsSousTypeAvantageCPAutreSelectionne) Then

            Dim autreCongeMdl As New Autre_conge(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)

            ' Supprimer l'acréditation.
            If (groupeAvantage IsNot Nothing) Then
                ' A whole-group delete removes every other-leave row. A single sub-type delete
                ' removes only the first row with exactly 365 days, and the other rows stay
                ' stored.
                For Each aDr In AutreConge
                    autreCongeMdl.Delete(aDr.Autre_conge_id)
                Next
            Else
                Dim autreCongeDr As Autre_congeDataSet.Autre_congeRow = AutreConge.Where(Function(p) p.Autre_conge_nbr_jrs = 365).FirstOrDefault()
                If (autreCongeDr IsNot Nothing) Then
                    autreCongeMdl.Delete(autreCongeDr.Autre_conge_id)
                End If
            End If
            ' Reset and notify even when no row was deleted.
            AmorcerProprietesAutreConge()
            AssignerProprietesAutreConge()
        End If

        ' Assigner les propriétés des heures chômées et payées dans le ViewModel principal pour forcer la mise à jour de la ui.
        _hresChomeesPayees = Nothing

        ' Clearing _hresChomeesPayees and raising its notice makes the totals reload after the
        ' delete.
        OnPropertyChanged(New PropertyChangedEventArgs("HresChomeesPayees"))
        OnPropertyChanged(New PropertyChangedEventArgs("RemunerationsFlexibles"))

    End Sub

    ''' <summary>
    ''' Returns the error text for one bound column, or Nothing when the column passes; only the
    ''' rules of the selected sub-type run. Each failure appends "- message" and a newline, and the
    ''' message text is looked up by key through GetDomaineValeurMessage.
    ''' </summary>
    Protected Function ValidationHeuresChomeesEtPayees(ByVal columnName As String) As String

        Dim msgError As String = Nothing
        Dim sb As New StringBuilder()

        If (IsSousTypeAvantageCPVacancesSelectionne) Then

            Select Case columnName
                Case "VacNbrAnRepresentatif"
                    If (VacNbrAnRepresentatif Is Nothing) Then
                        sb.AppendFormat("- {0}{1}", Me.GetDomaineValeurMessage("OCC-000026"), Environment.NewLine)
                    End If
                Case "VacancesServices"
                    ' A tier must have min, max and weeks either all filled or all empty. The
                    ' first test catches min and max disagreeing; when they agree, the second test
                    ' catches weeks disagreeing. Example: min 1, max 5, weeks 0 passes the first
                    ' test and fails the second.
                    For Each dr As Vacance_serviceDataSet.vacance_serviceRow In VacancesServices

                        ' Valider l'obligation d'entrée des valeur min, max et nb_hreq.
                        If (Me.EstVideOuEgal(dr.vac_nbr_an_min, 0D) = Me.EstVideOuEgal(dr.vac_nbr_an_max, 0D)) Then
                            If (Me.EstVideOuEgal(dr.vac_nbr_an_min, 0D) <> Me.EstVideOuEgal(dr.vac_nbr_sem, 0D)) Then
                                sb.AppendFormat("- {0}{1}", Me.GetDomaineValeurMessage("OCC-000026"), Environment.NewLine)
                            End If
                        Else
                            sb.AppendFormat("- {0}{1}", Me.GetDomaineValeurMessage("OCC-000026"), Environment.NewLine)
                        End If

                        ' A lone tier row whose three fields all pass EstVideOuEgal is
                        ' also rejected, so the table cannot be left with a single row in that
                        ' state.
                        If (Me.EstVideOuEgal(dr.vac_nbr_an_min, 0D) AndAlso Me.EstVideOuEgal(dr.vac_nbr_an_max, 0D) AndAlso Me.EstVideOuEgal(dr.vac_nbr_sem, 0D) AndAlso VacancesServices.Count = 1) Then
                            sb.AppendFormat("- {0}{1}", Me.GetDomaineValeurMessage("OCC-000026"), Environment.NewLine)
                        End If

                    Next

                    ' Valider La séquence des années.
                    ValiderSequence(VacancesServices, sb)

                    ' Ordering by vac_nbr_an_max and taking the last row gives the tier with the
                    ' largest maximum; tiers ending at 5, 10 and 25 give 25.
                    Dim lastDr As Vacance_serviceDataSet.vacance_serviceRow = VacancesServices.OrderBy(Function(dr) dr.vac_nbr_an_max).LastOrDefault()

                    ' A zero maximum skips this check. Otherwise the largest maximum must equal
                    ' VacNbrAnRepresentatif, so 25 against 20 adds the OCC-000014 message. When
                    ' VacNbrAnRepresentatif is Nothing, the comparison yields Nothing, which If
                    ' treats as false.
                    If (lastDr IsNot Nothing AndAlso lastDr.vac_nbr_an_max <> 0) Then
                        Dim anneesMax As Decimal = lastDr.vac_nbr_an_max
                        If (anneesMax <> Me.VacNbrAnRepresentatif) Then
                            sb.AppendFormat("- {0}{1}", Me.GetDomaineValeurMessage("OCC-000014"), Environment.NewLine)
                        End If
                    End If

            End Select

        ElseIf (IsSousTypeAvantageCPCongesSelectionne) Then

            ' At least one of the fifteen holidays must be checked. This test ignores columnName,
            ' so it reports for whichever column is validated.
            If (Not FerieVac01JourDeLAn _
                AndAlso Not FerieVac02LendemainJourDeLAn _
                AndAlso Not FerieVac03VendrediSaint _
                AndAlso Not FerieVac04Paques _
                AndAlso Not FerieVac05LundiDePaques _
                AndAlso Not FerieVac06FeteDesPatriotes _
                AndAlso Not FerieVac07SaintJeanBaptise _
                AndAlso Not FerieVac08LaConfederation _
                AndAlso Not FerieVac09FeteDuTravail _
                AndAlso Not FerieVac10ActionDeGrace _
                AndAlso Not FerieVac11JourDuSouvenir _
                AndAlso Not FerieVac12VeilleDeNoel _
                AndAlso Not FerieVac13Noel _
                AndAlso Not FerieVac14LendemainDeNoel _
                AndAlso Not FerieVac15VeilleDuJourDeLAn) Then
                sb.AppendFormat("- {0}{1}", Me.GetDomaineValeurMessage("OCC-000026"), Environment.NewLine)
            End If

        ElseIf (IsSousTypeAvantageCPMaladieSelectionne) Then

            Select Case columnName
                Case "MaladieNbrJrs"
                    ' A missing or zero day count gives the required-value message.
                    If (Me.MaladieNbrJrs IsNot Nothing AndAlso Me.MaladieNbrJrs = 0D) OrElse Me.MaladieNbrJrs Is Nothing Then
                        sb.AppendFormat("- {0}{1}", Me.GetDomaineValeurMessage("OCC-000026"), Environment.NewLine)
                    End If
                    ' A count of 400 adds the OCC-000015 message. When the count is Nothing, this
                    ' comparison yields Nothing and adds no message, so a missing value gives one
                    ' message, not two.
                    If (Me.MaladieNbrJrs > 365D) Then
                        sb.AppendFormat("- {0}{1}", Me.GetDomaineValeurMessage("OCC-000015"), Environment.NewLine)
                    End If
            End Select

        ElseIf (IsSousTypeAvantageCPPausesSelectionne) Then

            Select Case columnName
                Case "PauseDebutQuart"
                    ' Each break value is required on its own, and only the column being validated
                    ' is checked.
                    If (Me.PauseDebutQuart Is Nothing) Then
                        sb.AppendFormat("- {0}{1}", Me.GetDomaineValeurMessage("OCC-000026"), Environment.NewLine)
                    End If
                Case "PauseRepas"
                    If (Me.PauseRepas Is Nothing) Then
                        sb.AppendFormat("- {0}{1}", Me.GetDomaineValeurMessage("OCC-000026"), Environment.NewLine)
                    End If
                Case "PauseFinQuart"
                    If (Me.PauseFinQuart Is Nothing) Then
                        sb.AppendFormat("- {0}{1}", Me.GetDomaineValeurMessage("OCC-000026"), Environment.NewLine)
                    End If
            End Select

        ElseIf (IsSousTypeAvantageCPAutreSelectionne) Then

            Select Case columnName
                Case "AutreConge"
                    For Each autreCongeDr As Autre_congeDataSet.Autre_congeRow In Me.AutreConge
                        ' Description and day count must both be given or both be empty. A
                        ' description with 0 days, or days without a description, adds the
                        ' required-value message.
                        If (String.IsNullOrEmpty(autreCongeDr.Autre_conge_desc) <> Me.EstVideOuEgal(autreCongeDr.Autre_conge_nbr_jrs, 0D)) Then
                            sb.AppendFormat("- {0}{1}", Me.GetDomaineValeurMessage("OCC-000026"), Environment.NewLine)
                        End If
                    Next
            End Select

        End If

        If (sb.Length > 0) Then
            ' Substring(2) strips the "- " of the first entry only; "- A", newline, "- B", newline
            ' becomes "A", newline, "- B", newline.
            msgError = sb.ToString().Substring(2)
        End If

        Return msgError

    End Function
#End Region

#Region "Avantages à valeur pécuniaire"

    ''' <summary>
    ''' Values of the selected group for one benefit type, as the global pay calculation wrote them (master grids).
    ''' </summary>
    Private Function ChargerAvantagesValPecuniaires(ByVal typeAvantageId As TypeAvantage.TypeAvantageValeur) As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgDataTable
        ' Fetches every value of the selected group, then removes from the table the rows of other
        ' benefit types.
        Dim valeurs = (New V_grp_avntg_ss_t_avntg(MainContext.DossiersID)).GetData(New V_grp_avntg_ss_t_avntgCritere With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id})
        ' ToList collects the rows to remove first, because removing rows from the table while
        ' enumerating it would end the enumeration with an exception.
        For Each autreType In valeurs.Where(Function(v) v.Type_avantage_id <> typeAvantageId).ToList()
            valeurs.RemoveV_grp_avntg_ss_t_avntgRow(autreType)
        Next
        Return valeurs
    End Function

    ''' <summary>
    ''' Values entered for the selected group and benefit type (detail grids): those of the sub-type, the "other"
    ''' entries for AutresID, or all of them without a sub-type.
    ''' </summary>
    Private Function ChargerAvantagesValPecuniairesUserControl(ByVal typeAvantageId As TypeAvantage.TypeAvantageValeur, ByVal sousType As V_sous_type_avantageDataSet.V_sous_type_avantageRow) As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable
        ' Group and type always filter the query, and the sub-type adds at most one more filter.
        Dim critere As New V_avantage_val_pecuniaireCritere With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id, .Type_avantage_id = typeAvantageId}
        ' The AutresID sub-type filters by IsAutreAvantage instead of its own id. Any other
        ' sub-type filters by its id, and Nothing leaves only group and type.
        If sousType IsNot Nothing AndAlso sousType.Sous_type_avntg_id = AutresID Then
            critere.IsAutreAvantage = 1
        ElseIf sousType IsNot Nothing Then
            critere.Sous_type_avntg_id = sousType.Sous_type_avntg_id
        End If
        Return (New V_avantage_val_pecuniaire(MainContext.DossiersID)).GetData(critere)
    End Function

#End Region

#End Region

#End Region

End Class
