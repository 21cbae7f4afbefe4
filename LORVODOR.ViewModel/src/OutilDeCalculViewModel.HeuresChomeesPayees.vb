' Part of a view model for a benefit group's paid non-worked hours: Conge, Maladie, Pause and
' other-leave rows, annual vacation with its service tiers, fifteen Ferie flags, and several
' nullable inputs. Row and table properties load themselves on first read from data services keyed
' by the main context's dossier and sub-dossier and by the selected benefit group, then cache the
' result in their backing field until a setter replaces it. Two selection properties, the chosen
' sub-type and the chosen paid-hours row, keep each other in step by writing each other's backing
' field directly rather than calling the other setter. Column edits in the service-tier and
' other-leave tables are relayed as property-change notifications. ValiderSequence checks that
' service tiers follow one another without gaps or overlaps.
Imports LORVODOR.Model
Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel.Enums
Imports System.Text
Imports LORVODOR.Utilitaires

Partial Public Class OutilDeCalculViewModel
    Inherits Base.ViewModelBase

    ''' <summary>
    ''' Represente le Conge du groupe d'avantage
    ''' </summary>
    ''' <value>CongeDataSet.CongeRow</value>
    ''' <returns>CongeDataSet.CongeRow</returns>
    Public Property Conge As CongeDataSet.CongeRow
        Get
            ' The query runs only while the field is Nothing and a group is selected.
            ' FirstOrDefault yields Nothing when the group has no Conge row, so an empty result is
            ' queried again on every later read. Setting the property to Nothing clears the cache
            ' the same way.
            If _conge Is Nothing AndAlso GroupAvantageSelectionne IsNot Nothing Then
                Dim srv As New Conge(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)
                _conge = srv.GetData(New CongeCritere() With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id}).FirstOrDefault()
            End If
            Return _conge
        End Get
        Set(ByVal value As CongeDataSet.CongeRow)
            _conge = value
            OnPropertyChanged("Conge")
        End Set
    End Property

    Private WithEvents _maladie As Autre_congeDataSet.Autre_congeRow
    ''' <summary>
    ''' Represente la Maladie du GroupeAvantage
    ''' </summary>
    ''' <value>Autre_congeDataSet.Autre_congeRow</value>
    ''' <returns>Autre_congeDataSet.Autre_congeRow</returns>
    Public Property Maladie As Autre_congeDataSet.Autre_congeRow
        Get
            ' Cached as for Conge. If the group has no Maladie row, the field stays Nothing and
            ' the query repeats on each read.
            If _maladie Is Nothing AndAlso GroupAvantageSelectionne IsNot Nothing Then
                Dim srv As New Autre_conge(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)
                ' Autre_conge rows hold several sub-types, so the filter on
                ' SousTypeAvantage.SousTypeAvantageValeur.Maladie picks the Maladie row only.
                _maladie = srv.GetData(New Autre_congeCritere() With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id,
                                                                      .Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.Maladie}).FirstOrDefault()
            End If
            Return _maladie
        End Get
        Set(ByVal value As Autre_congeDataSet.Autre_congeRow)
            _maladie = value
            OnPropertyChanged("Maladie")
        End Set
    End Property

    Private WithEvents _pause As PauseDataSet.PauseRow
    ''' <summary>
    ''' Represente la Pause du groupeAvantage
    ''' </summary>
    ''' <value>PauseDataSet.PauseRow</value>
    ''' <returns>PauseDataSet.PauseRow</returns>
    Public Property Pause As PauseDataSet.PauseRow
        Get
            ' Same lazy, per-group cache as Conge. A value given to the setter is returned as is
            ' until it is set to Nothing.
            If _pause Is Nothing AndAlso GroupAvantageSelectionne IsNot Nothing Then
                Dim srv As New Pause(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)
                _pause = srv.GetData(New PauseCritere() With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id}).FirstOrDefault()
            End If
            Return _pause
        End Get
        Set(ByVal value As PauseDataSet.PauseRow)
            _pause = value
            OnPropertyChanged("Pause")
        End Set
    End Property

    ''' <summary>
    ''' Because the field is WithEvents, assigning it in the getter or the setter moves the
    ''' ColumnChanged handler below onto the new table and off the old one.
    ''' </summary>
    Private WithEvents _autreConge As Autre_congeDataSet.Autre_congeDataTable

    Public Property AutreConge As Autre_congeDataSet.Autre_congeDataTable
        Get
            ' Loaded like Maladie: the group's Autre_conge rows, but the Maladie one.
            If _autreConge Is Nothing AndAlso GroupAvantageSelectionne IsNot Nothing Then
                Dim srv As New Autre_conge(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)
                _autreConge = srv.GetData(New Autre_congeCritere() With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id})
                ' ToList takes a snapshot first, because removing rows while enumerating the table
                ' itself would invalidate the enumeration. Rows.Remove takes the row out of the
                ' table rather than marking it deleted. Count, IsAjouterAutreCongeEnabled and
                ' AjouterAutreConge's position therefore all exclude it. Example: rows Maladie, A
                ' and B leave A and B, with Count 2.
                For Each maladieDr In _autreConge.Where(Function(a) a.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.Maladie).ToList()
                    _autreConge.Rows.Remove(maladieDr)
                Next
            End If
            Return _autreConge
        End Get
        Set(ByVal value As Autre_congeDataSet.Autre_congeDataTable)
            _autreConge = value
            OnPropertyChanged("AutreConge")
        End Set
    End Property


    Private WithEvents _hresChomeesPayees As V_Hre_chome_payeDataSet.V_Hre_chome_payeDataTable
    ''' <summary>
    ''' Represente les heures chomes et payees
    ''' </summary>
    ''' <value>V_Hre_chome_payeDataSet.V_Hre_chome_payeDataTable</value>
    ''' <returns>V_Hre_chome_payeDataSet.V_Hre_chome_payeDataTable</returns>
    Public Property HresChomeesPayees As V_Hre_chome_payeDataSet.V_Hre_chome_payeDataTable
        Get
            ' Unlike the other loaders, the service is built before the group test and takes only
            ' the dossier ID. With no group the field stays Nothing, TotalNb_hres reports 0, and
            ' the next read tries again.
            If _hresChomeesPayees Is Nothing Then
                Dim Srv As New V_Hre_chome_paye(MainContext.DossiersID)
                If GroupAvantageSelectionne IsNot Nothing Then
                    _hresChomeesPayees = Srv.GetData(New V_Hre_chome_payeCritere() With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id})
                End If
            End If
            Return _hresChomeesPayees
        End Get
        Set(ByVal value As V_Hre_chome_payeDataSet.V_Hre_chome_payeDataTable)
            _hresChomeesPayees = value
            OnPropertyChanged("HresChomeesPayees")
        End Set
    End Property

    ''' <summary>
    ''' Paid non-worked hours of the group: the sum of Nb_hres. 0 when no group is selected.
    ''' </summary>
    Public ReadOnly Property TotalNb_hres As Decimal
        Get
            ' Reading HresChomeesPayees may trigger its lazy load. A loaded but empty table also
            ' sums to 0. Example: rows with Nb_hres 7.5 and 2 give 9.5.
            If HresChomeesPayees Is Nothing Then Return 0D
            Return HresChomeesPayees.Sum(Function(row) row.Nb_hres)
        End Get
    End Property

    Private WithEvents _vacancesAnnuelles As Vacances_annuellesDataSet.vacances_annuellesRow
    ''' <summary>
    ''' Represente les vacances annuelles du groupeAvantage
    ''' </summary>
    ''' <value>Vacances_annuellesDataSet.vacances_annuellesRow</value>
    ''' <returns>Vacances_annuellesDataSet.vacances_annuellesRow</returns>
    Public Property VacancesAnnuelles As Vacances_annuellesDataSet.vacances_annuellesRow
        Get
            ' Its vac_an_id is the key VacancesServices filters on, so this row is read before the
            ' service tiers load.
            If _vacancesAnnuelles Is Nothing AndAlso GroupAvantageSelectionne IsNot Nothing Then
                Dim srv As New Vacances_annuelles(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)
                _vacancesAnnuelles = srv.GetData(New Vacances_annuellesCritere() With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id}).FirstOrDefault()
            End If
            Return _vacancesAnnuelles
        End Get
        Set(ByVal value As Vacances_annuellesDataSet.vacances_annuellesRow)
            _vacancesAnnuelles = value
            OnPropertyChanged("VacancesAnnuelles")
        End Set
    End Property

    Private WithEvents _vacancesServices As Vacance_serviceDataSet.vacance_serviceDataTable
    ''' <summary>
    ''' Represente les vacances de services du groupeAvantage
    ''' </summary>
    ''' <value>Vacance_serviceDataSet.vacance_serviceDataTable</value>
    ''' <returns>Vacance_serviceDataSet.vacance_serviceDataTable</returns>
    Public Property VacancesServices As Vacance_serviceDataSet.vacance_serviceDataTable
        Get
            ' The field is given a table, loaded or new, before the padding loop. This order
            ' matters because AjouterVacancesServices reads this property again, and with the
            ' field still Nothing that read would re-enter this branch.
            If _vacancesServices Is Nothing Then
                ' With no VacancesAnnuelles row there is no vac_an_id to filter on, so an empty
                ' table is built below instead.
                If VacancesAnnuelles IsNot Nothing Then
                    Dim srv As New Vacance_service(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)
                    _vacancesServices = srv.GetData(New Vacance_serviceCritere() With {.Vac_an_id = VacancesAnnuelles.vac_an_id})
                End If
                If _vacancesServices Is Nothing Then
                    _vacancesServices = New Vacance_serviceDataSet.vacance_serviceDataTable()
                End If
                ' Pads to at least three rows with zero placeholders. One stored tier shows with
                ' two blank rows, and three or more stored tiers get none. Padding runs only on
                ' the load that fills the field, not on a table passed to the setter.
                Do While _vacancesServices.Rows.Count < 3
                    AjouterVacancesServices()
                Loop
            End If
            Return _vacancesServices
        End Get
        Set(ByVal value As Vacance_serviceDataSet.vacance_serviceDataTable)
            _vacancesServices = value
            OnPropertyChanged("VacancesServices")
        End Set
    End Property

    ''' <summary>
    ''' Appends a row whose four numeric columns are 0. Because it goes through VacancesServices, a
    ''' call made before any load first loads and pads to three, then adds a fourth row.
    ''' ValiderSequence's ascending sort puts such min-0 rows first and skips their gap test.
    ''' </summary>
    Public Sub AjouterVacancesServices()
        Dim dr As Vacance_serviceDataSet.vacance_serviceRow = VacancesServices.Newvacance_serviceRow()
        dr.vac_an_id = 0
        dr.vac_nbr_an_min = 0
        dr.vac_nbr_an_max = 0
        dr.vac_nbr_sem = 0
        VacancesServices.Rows.Add(dr)
    End Sub

    Public Sub AjouterAutreConge()
        ' _autreConge is read directly, so the table must already be loaded by a read of AutreConge (the grid's).
        Dim dr As Autre_congeDataSet.Autre_congeRow = _autreConge.NewAutre_congeRow()
        ' The position is one past the current count. Example: with 2 other-leave rows the new row
        ' gets ToSousTypeAvantage(3). The Maladie row, removed on load, is not counted.
        Dim position As Integer = _autreConge.Count + 1
        dr.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id
        dr.Sous_type_avntg_id = SousTypeAvantage.ToSousTypeAvantage(position)
        dr.Autre_conge_desc = String.Empty
        dr.Autre_conge_nbr_jrs = 0

        _autreConge.AddAutre_congeRow(dr)
        ' Lets bound controls re-read the flag, which turns False when this add brings the count
        ' to 5.
        OnPropertyChanged("IsAjouterAutreCongeEnabled")
    End Sub

    ''' <summary>
    ''' VacNbrAnRepresentatif, like the Ferie and pause properties below, only stores its value and
    ''' raises PropertyChanged under its own name, with no range check.
    ''' </summary>
    Private _vacNbrAnRepresentatif As Nullable(Of Decimal)
    Public Property VacNbrAnRepresentatif As Nullable(Of Decimal)
        Get
            Return _vacNbrAnRepresentatif
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            _vacNbrAnRepresentatif = value
            OnPropertyChanged("VacNbrAnRepresentatif")
        End Set
    End Property

    ''' <summary>
    ''' FerieVac01 to FerieVac15 are fifteen independent Boolean flags. None of their setters reads
    ''' or writes the loaded rows in this class part.
    ''' </summary>
    Private _ferieVac01JourDeLAn As Boolean
    Public Property FerieVac01JourDeLAn As Boolean
        Get
            Return _ferieVac01JourDeLAn
        End Get
        Set(ByVal value As Boolean)
            _ferieVac01JourDeLAn = value
            OnPropertyChanged("FerieVac01JourDeLAn")
        End Set
    End Property

    Private _ferieVac02LendemainJourDeLAn As Boolean
    Public Property FerieVac02LendemainJourDeLAn As Boolean
        Get
            Return _ferieVac02LendemainJourDeLAn
        End Get
        Set(ByVal value As Boolean)
            _ferieVac02LendemainJourDeLAn = value
            OnPropertyChanged("FerieVac02LendemainJourDeLAn")
        End Set
    End Property

    Private _ferieVac03VendrediSaint As Boolean
    Public Property FerieVac03VendrediSaint As Boolean
        Get
            Return _ferieVac03VendrediSaint
        End Get
        Set(ByVal value As Boolean)
            _ferieVac03VendrediSaint = value
            OnPropertyChanged("FerieVac03VendrediSaint")
        End Set
    End Property

    Private _ferieVac04Paques As Boolean
    Public Property FerieVac04Paques As Boolean
        Get
            Return _ferieVac04Paques
        End Get
        Set(ByVal value As Boolean)
            _ferieVac04Paques = value
            OnPropertyChanged("FerieVac04Paques")
        End Set
    End Property


    Private _ferieVac05LundiDePaques As Boolean
    Public Property FerieVac05LundiDePaques As Boolean
        Get
            Return _ferieVac05LundiDePaques
        End Get
        Set(ByVal value As Boolean)
            _ferieVac05LundiDePaques = value
            OnPropertyChanged("FerieVac05LundiDePaques")
        End Set
    End Property

    Private _ferieVac06FeteDesPatriotes As Boolean
    Public Property FerieVac06FeteDesPatriotes As Boolean
        Get
            Return _ferieVac06FeteDesPatriotes
        End Get
        Set(ByVal value As Boolean)
            _ferieVac06FeteDesPatriotes = value
            OnPropertyChanged("FerieVac06FeteDesPatriotes")
        End Set
    End Property


    Private _ferieVac07SaintJeanBaptise As Boolean
    Public Property FerieVac07SaintJeanBaptise As Boolean
        Get
            Return _ferieVac07SaintJeanBaptise
        End Get
        Set(ByVal value As Boolean)
            _ferieVac07SaintJeanBaptise = value
            OnPropertyChanged("FerieVac07SaintJeanBaptise")
        End Set
    End Property


    Private _ferieVac08LaConfederation As Boolean
    Public Property FerieVac08LaConfederation As Boolean
        Get
            Return _ferieVac08LaConfederation
        End Get
        Set(ByVal value As Boolean)
            _ferieVac08LaConfederation = value
            OnPropertyChanged("FerieVac08LaConfederation")
        End Set
    End Property

    Private _ferieVac09FeteDuTravail As Boolean
    Public Property FerieVac09FeteDuTravail As Boolean
        Get
            Return _ferieVac09FeteDuTravail
        End Get
        Set(ByVal value As Boolean)
            _ferieVac09FeteDuTravail = value
            OnPropertyChanged("FerieVac09FeteDuTravail")
        End Set
    End Property
    
    Private _ferieVac10ActionDeGrace As Boolean
    Public Property FerieVac10ActionDeGrace As Boolean
        Get
            Return _ferieVac10ActionDeGrace
        End Get
        Set(ByVal value As Boolean)
            _ferieVac10ActionDeGrace = value
            OnPropertyChanged("FerieVac10ActionDeGrace")
        End Set
    End Property

    Private _ferieVac11JourDuSouvenir As Boolean
    Public Property FerieVac11JourDuSouvenir As Boolean
        Get
            Return _ferieVac11JourDuSouvenir
        End Get
        Set(ByVal value As Boolean)
            _ferieVac11JourDuSouvenir = value
            OnPropertyChanged("FerieVac11JourDuSouvenir")
        End Set
    End Property


    Private _ferieVac12VeilleDeNoel As Boolean
    Public Property FerieVac12VeilleDeNoel As Boolean
        Get
            Return _ferieVac12VeilleDeNoel
        End Get
        Set(ByVal value As Boolean)
            _ferieVac12VeilleDeNoel = value
            OnPropertyChanged("FerieVac12VeilleDeNoel")
        End Set
    End Property


    Private _ferieVac13Noel As Boolean
    Public Property FerieVac13Noel As Boolean
        Get
            Return _ferieVac13Noel
        End Get
        Set(ByVal value As Boolean)
            _ferieVac13Noel = value
            OnPropertyChanged("FerieVac13Noel")
        End Set
    End Property

    Private _ferieVac14LendemainDeNoel As Boolean
    Public Property FerieVac14LendemainDeNoel As Boolean
        Get
            Return _ferieVac14LendemainDeNoel
        End Get
        Set(ByVal value As Boolean)
            _ferieVac14LendemainDeNoel = value
            OnPropertyChanged("FerieVac14LendemainDeNoel")
        End Set
    End Property

    Private _ferieVac15VeilleDuJourDeLAn As Boolean
    Public Property FerieVac15VeilleDuJourDeLAn As Boolean
        Get
            Return _ferieVac15VeilleDuJourDeLAn
        End Get
        Set(ByVal value As Boolean)
            _ferieVac15VeilleDuJourDeLAn = value
            OnPropertyChanged("FerieVac15VeilleDuJourDeLAn")
        End Set
    End Property

    Private _maladieNbrJrs As Nullable(Of Decimal)
    Public Property MaladieNbrJrs As Nullable(Of Decimal)
        Get
            Return _maladieNbrJrs
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            _maladieNbrJrs = value
            OnPropertyChanged("MaladieNbrJrs")
            ' The value is stored and notified before this check, so an out-of-range number such
            ' as 366 stays in the property and is only reported through OnPropertyException. 365
            ' passes. For Nothing, the lifted comparison yields Nothing, which If treats as False,
            ' so nothing is raised.
            If _maladieNbrJrs > 365 Then
                OnPropertyException(New PropertyExceptionArgs(GetDomaineValeurMessage("OCC-000015")))
            End If
        End Set
    End Property

    ''' <summary>
    ''' The three pause values are Nullable Integer and, unlike MaladieNbrJrs, have no bound check.
    ''' </summary>
    Private _pauseDebutQuart As Nullable(Of Integer)
    Public Property PauseDebutQuart As Nullable(Of Integer)
        Get
            Return _pauseDebutQuart
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _pauseDebutQuart = value
            OnPropertyChanged("PauseDebutQuart")
        End Set
    End Property

    Private _pauseRepas As Nullable(Of Integer)
    Public Property PauseRepas As Nullable(Of Integer)
        Get
            Return _pauseRepas
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _pauseRepas = value
            OnPropertyChanged("PauseRepas")
        End Set
    End Property

    Private _pauseFinQuart As Nullable(Of Integer)
    Public Property PauseFinQuart As Nullable(Of Integer)
        Get
            Return _pauseFinQuart
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _pauseFinQuart = value
            OnPropertyChanged("PauseFinQuart")
        End Set
    End Property

    Public ReadOnly Property SousTypesAvantagesHeuresChomeesEtPayees As V_sous_type_avantageDataSet.V_sous_type_avantageDataTable
        Get
            ' A new table is built on every read, so rows from two reads are distinct objects, and
            ' changes made to the returned table are not kept.
            Dim sousTypesAvantagesList = New V_sous_type_avantageDataSet.V_sous_type_avantageDataTable
            ' ImportRow copies each sub-type except ChargesSociales and BanqueHeures into the new
            ' table, leaving SousTypesAvantages untouched.
            For Each sousTypesAvantagesRow As V_sous_type_avantageDataSet.V_sous_type_avantageRow In SousTypesAvantages.Where(Function(x) x.Sous_type_avntg_id <> SousTypeAvantage.SousTypeAvantageValeur.ChargesSociales And
                                                                                                                   x.Sous_type_avntg_id <> SousTypeAvantage.SousTypeAvantageValeur.BanqueHeures)
                sousTypesAvantagesList.ImportRow(sousTypesAvantagesRow)
            Next
            'Ajout de l'autre logique
            Dim sousTypeAutre As V_sous_type_avantageDataSet.V_sous_type_avantageRow = sousTypesAvantagesList.NewV_sous_type_avantageRow()
            ' The appended row does not come from the data. Its AutresID id is what routes a
            ' selection through the AutresID branches of SousTypeAvantageCPSelectionne and
            ' IsSousTypeAvantageCPAutreSelectionne.
            sousTypeAutre.Sous_type_avntg_id = AutresID
            sousTypeAutre.Type_avantage_id = 0
            sousTypeAutre.Sous_type_avntg_desc = "Autres"
            sousTypeAutre.Type_avntg_type_donne = 3
            sousTypeAutre.Type_avantage_desc = String.Empty
            sousTypesAvantagesList.AddV_sous_type_avantageRow(sousTypeAutre)
            Return sousTypesAvantagesList
        End Get
    End Property

    Private _sousTypeAvantageCPSelectionne As V_sous_type_avantageDataSet.V_sous_type_avantageRow
    Public Property SousTypeAvantageCPSelectionne As V_sous_type_avantageDataSet.V_sous_type_avantageRow
        Get
            Return _sousTypeAvantageCPSelectionne
        End Get
        Set(value As V_sous_type_avantageDataSet.V_sous_type_avantageRow)
            ' Writes _hreChomeePayeeSelectionne directly rather than through its setter. The
            ' reverse mapping, AmorcerProprietesCP and AssignerProprietesCP therefore do not run
            ' from here, and the two setters never call each other.
            _sousTypeAvantageCPSelectionne = value
            If _sousTypeAvantageCPSelectionne IsNot Nothing Then
                If _sousTypeAvantageCPSelectionne.Sous_type_avntg_id = AutresID Then
                    ' For the Autres entry, the paid-hours row is found by Autre_conge_id =
                    ' IdAutresChomes instead of by sub-type id. Any other entry matches on
                    ' Sous_type_avntg_id. FirstOrDefault gives Nothing when no row matches.
                    _hreChomeePayeeSelectionne = HresChomeesPayees.Where(Function(x) x.Autre_conge_id = IdAutresChomes).FirstOrDefault()
                Else
                    _hreChomeePayeeSelectionne = HresChomeesPayees.Where(Function(x) x.Sous_type_avntg_id = _sousTypeAvantageCPSelectionne.Sous_type_avntg_id).FirstOrDefault()
                End If
            Else
                ' Clearing the sub-type also clears the selected paid-hours row.
                _hreChomeePayeeSelectionne = Nothing
            End If
            ' Raises changes for the pair and for all five Is… flags, since each flag is derived
            ' from the sub-type just set.
            OnPropertyChanged("SousTypeAvantageCPSelectionne")
            OnPropertyChanged("HreChomeePayeeSelectionne")
            OnPropertyChanged("IsSousTypeAvantageCPVacancesSelectionne")
            OnPropertyChanged("IsSousTypeAvantageCPCongesSelectionne")
            OnPropertyChanged("IsSousTypeAvantageCPMaladieSelectionne")
            OnPropertyChanged("IsSousTypeAvantageCPPausesSelectionne")
            OnPropertyChanged("IsSousTypeAvantageCPAutreSelectionne")
            SetEstEtatChange(False)
        End Set
    End Property

    Private _hreChomeePayeeSelectionne As V_Hre_chome_payeDataSet.V_Hre_chome_payeRow

    Public Property HreChomeePayeeSelectionne As V_Hre_chome_payeDataSet.V_Hre_chome_payeRow
        Get
            Return _hreChomeePayeeSelectionne
        End Get
        Set(ByVal value As V_Hre_chome_payeDataSet.V_Hre_chome_payeRow)
            _hreChomeePayeeSelectionne = value
            If _hreChomeePayeeSelectionne IsNot Nothing Then
                ' A row whose sub-type is CPAutre01 to CPAutre05 selects the list entry whose
                ' Type_avantage_id equals ToTypeAvantage of that id. Any other row selects the
                ' entry with the same sub-type id. A Nothing row leaves the sub-type selection
                ' unchanged.
                If _hreChomeePayeeSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.CPAutre01 OrElse
                   _hreChomeePayeeSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.CPAutre02 OrElse
                _hreChomeePayeeSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.CPAutre03 OrElse
                _hreChomeePayeeSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.CPAutre04 OrElse
                _hreChomeePayeeSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.CPAutre05 Then
                    ' Reading SousTypesAvantagesHeuresChomeesEtPayees rebuilds its table, so the
                    ' entry stored here is a fresh copy, not a row of any previously read list.
                    _sousTypeAvantageCPSelectionne = SousTypesAvantagesHeuresChomeesEtPayees.Where(Function(X) X.Type_avantage_id = SousTypeAvantage.ToTypeAvantage(_hreChomeePayeeSelectionne.Sous_type_avntg_id)).FirstOrDefault()
                Else
                    _sousTypeAvantageCPSelectionne = SousTypesAvantagesHeuresChomeesEtPayees.Where(Function(X) X.Sous_type_avntg_id = _hreChomeePayeeSelectionne.Sous_type_avntg_id).FirstOrDefault()
                End If
            End If
            ' AmorcerProprietesCP runs before AssignerProprietesCP, and both run before the
            ' notifications, so listeners read the properties after both have run. They run even
            ' when the row is Nothing.
            AmorcerProprietesCP()
            AssignerProprietesCP()
            OnPropertyChanged("HreChomeePayeeSelectionne")
            OnPropertyChanged("SousTypeAvantageCPSelectionne")
            SetEstEtatChange(False)
        End Set
    End Property


    ''' <summary>
    ''' Each Is… flag compares the selected sub-type's id with one value and is False when nothing
    ''' is selected.
    ''' </summary>
    Public ReadOnly Property IsSousTypeAvantageCPVacancesSelectionne As Boolean
        Get
            Dim estVacances As Boolean = False

            If SousTypeAvantageCPSelectionne IsNot Nothing Then
                estVacances = SousTypeAvantageCPSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.Vacances
            End If

            Return estVacances
        End Get
    End Property

    Public ReadOnly Property IsSousTypeAvantageCPCongesSelectionne As Boolean
        Get
            Dim estConges As Boolean = False

            If SousTypeAvantageCPSelectionne IsNot Nothing Then
                estConges = SousTypeAvantageCPSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.Conges
            End If

            Return estConges
        End Get
    End Property
    Public ReadOnly Property IsSousTypeAvantageCPMaladieSelectionne As Boolean
        Get
            Dim estMaladie As Boolean = False

            If SousTypeAvantageCPSelectionne IsNot Nothing Then
                estMaladie = SousTypeAvantageCPSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.Maladie
            End If

            Return estMaladie
        End Get
    End Property

    Public ReadOnly Property IsSousTypeAvantageCPPausesSelectionne As Boolean
        Get
            Dim estPause As Boolean = False

            If SousTypeAvantageCPSelectionne IsNot Nothing Then
                estPause = SousTypeAvantageCPSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.Pauses
            End If

            Return estPause
        End Get
    End Property

    ''' <summary>
    ''' True when the selected entry carries AutresID, as the entry appended by
    ''' SousTypesAvantagesHeuresChomeesEtPayees does.
    ''' </summary>
    Public ReadOnly Property IsSousTypeAvantageCPAutreSelectionne As Boolean
        Get
            Dim estAutre As Boolean = False

            If SousTypeAvantageCPSelectionne IsNot Nothing Then
                estAutre = SousTypeAvantageCPSelectionne.Sous_type_avntg_id = AutresID
            End If

            Return estAutre
        End Get
    End Property

    Public ReadOnly Property IsAjouterAutreCongeEnabled As Boolean
        Get
            ' Reading AutreConge here also performs its lazy load, which AjouterAutreConge relies
            ' on. With no group selected it is Nothing and the result is True. Example: 4 rows
            ' give True, and after AjouterAutreConge adds a fifth, False.
            If AutreConge IsNot Nothing AndAlso AutreConge.Count = 5 Then
                Return False
            End If
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Appends one formatted line to erreurs for each problem found; the caller reads the builder
    ''' afterwards. An empty table adds nothing.
    ''' </summary>
    Private Sub ValiderSequence(ByVal vacancesServicesDT As Vacance_serviceDataSet.vacance_serviceDataTable, ByRef erreurs As StringBuilder)
        ' Nothing converts to 0 for Decimal, which the gap test below reads as having no previous
        ' tier.
        Dim maxPalierPrecedent As Decimal = Nothing

        ' Rows are checked in ascending vac_nbr_an_min order, so all-zero rows come first and
        ' leave maxPalierPrecedent at 0. The first real tier is then never compared with a predecessor.
        ' Example: tiers 1-5 and 6-10 pass, while tiers 1-5 and 7-10 fail because 7 is not 5 + 1.
        For Each vacServRow As Vacance_serviceDataSet.vacance_serviceRow In vacancesServicesDT.OrderBy(Function(x) x.vac_nbr_an_min)

            ' Example: a row 10 to 5 adds a message here and the loop goes on to the next row.
            If vacServRow.vac_nbr_an_min > vacServRow.vac_nbr_an_max Then
                erreurs.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000013"), Environment.NewLine)
            End If
            ' A gap or overlap adds one message and ends the check. Min greater than max only adds
            ' a message and goes on, so the same message code can appear more than once. A row
            ' with min 0 skips this test but still sets maxPalierPrecedent to its max.
            If maxPalierPrecedent <> 0 AndAlso vacServRow.vac_nbr_an_min <> 0 AndAlso vacServRow.vac_nbr_an_min <> maxPalierPrecedent + 1 Then
                erreurs.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000013"), Environment.NewLine)
                Exit Sub
            End If

            maxPalierPrecedent = vacServRow.vac_nbr_an_max
        Next

    End Sub


    ''' <summary>
    ''' Relays each column edit in the service-tier table as a PropertyChanged named after the
    ''' column, for example vac_nbr_sem, so anything listening for that name refreshes. Through
    ''' WithEvents, the handler follows whichever table the field currently holds.
    ''' </summary>
    Private Sub _vacancesServices_ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs) Handles _vacancesServices.ColumnChanged
        OnPropertyChanged(e.Column.ColumnName)
    End Sub

    ''' <summary>
    ''' Same relay for the other-leave table: an edit of Autre_conge_nbr_jrs raises PropertyChanged
    ''' with that column name.
    ''' </summary>
    Private Sub _autreConge_ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs) Handles _autreConge.ColumnChanged
        OnPropertyChanged(e.Column.ColumnName)
    End Sub

    ''' <summary>
    ''' Resets the backing fields directly instead of the properties, so no PropertyChanged is
    ''' raised. _hrsNormId becomes 0 and the others Nothing.
    ''' </summary>
    Private Sub AmorcerProprietesHeuresNormales()
        _hrsNormId = 0
        _hrsNormDesc = Nothing
        _nombrHrsJour = Nothing
        _nombrJrsSemaine = Nothing
        _nombrSemAn = Nothing
    End Sub

End Class
