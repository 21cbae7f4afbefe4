' Backs the page where the company name, group, size, activity and deadline date are entered or
' edited for the dossier's selected sub-file. Selecting a sub-file by ID loads its row from a
' sub-file table that is fetched once and cached, then copies the row's values and the dossier's
' names into the fields; RemiseAZero clears that cache and reloads. The size and activity setters
' compare the new value with the selected row's type code. They either clear the code so
' MettreAjour derives a new one, or refuse the change and raise a property exception carrying a
' message. Validation reports missing or duplicate entries per property, and MettreAjour copies
' the entries into the dossier and sub-file rows and hands them to the page's handler.
Imports System.ComponentModel
Imports System.Windows
Imports LORVODOR.BD
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.Utilitaires
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.ViewModel.Enums.ActiviteARealiser
Imports LORVODOR.ViewModel.Enums.TailleEntreprise

Partial Public Class SousDossierViewModel
    Inherits ViewModelBase

    ''' <summary>
    ''' Cached sub-file rows of the current dossier; filled on the first read of SousDossiers and
    ''' set back to Nothing by RemiseAZero, so the next read queries again.
    ''' </summary>
    Private _sousDossiers As Sous_dossierDataSet.Sous_dossierDataTable
    Private _nomEntreprise As String
    Private _nomGroupe As String
    Private _tailleEntreprise As TailleEntrepriseEnum = TailleEntrepriseEnum.NonDefini
    Private _activiteARealiser As ActiviteARealiserEnum = ActiviteARealiserEnum.NonDefini
    ''' <summary>
    ''' Only one of the two dates is kept: switching ActiviteARealiser clears the other, and
    ''' MettreAjour saves the one matching the activity into sdoss_date_delai_real.
    ''' </summary>
    Private _dateExerciceInitial As Date? = Nothing
    Private _dateEvaluationMaintient As Date? = Nothing
    ''' <summary>
    ''' Read only when no sub-file row is selected; with a row, IsEnabledDateEvaluationMaintient is
    ''' derived from the activity instead.
    ''' </summary>
    Private _isEnabledDateEvaluationMaintient As Boolean = False
    ''' <summary>
    ''' Starts at -1 so that the constructor's assignment of any other ID counts as a change and
    ''' loads the properties; clearing the selection stores 0.
    ''' </summary>
    Private _iDSousDossierSelectionne As Integer = -1

    ''' <summary>
    ''' Fournie par la page : lance la routine qui crée ou modifie le dossier et son sous-dossier.
    ''' </summary>
    Public Delegate Sub AfficherRoutineCreerDossier(ByRef dossier As DossiersDataSet.DossiersRow, ByRef sousDossier As Sous_dossierDataSet.Sous_dossierRow)
    ''' <summary>
    ''' Set by the constructor and called only by MettreAjour; when it is Nothing, MettreAjour fills
    ''' the rows but hands them to no one.
    ''' </summary>
    Private AfficherRoutineCreerDossierHandler As AfficherRoutineCreerDossier

    ''' <summary>
    ''' String de domaine associé à cette classe
    ''' </summary>
    Protected Overrides ReadOnly Property Domaine() As String
        Get
            Return "sousDossier"
        End Get
    End Property

    ''' <summary>
    ''' Each name here is also a Case label in Validation; a name spelled differently from its Case
    ''' gets no check.
    ''' </summary>
    Protected Overrides ReadOnly Property ProprietesListe() As List(Of String)
        Get
            Dim liste As New List(Of String)
            liste.Add("NomEntreprise")
            liste.Add("NomGroupe")
            liste.Add("TailleEntreprise")
            liste.Add("ActiviteARealiser")
            liste.Add("DateExerciceInitial")
            liste.Add("DateEvaluationMaintient")
            Return liste
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing when the named property is valid, otherwise the message for its code; names
    ''' with no Case always pass.
    ''' </summary>
    Default Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            Dim result As String = Nothing
            Select Case columnName
                Case "NomEntreprise", "NomGroupe"
                    ' The empty-name message is given only for NomEntreprise, although NomGroupe
                    ' shares this Case.
                    If String.IsNullOrEmpty(NomEntreprise) AndAlso columnName = "NomEntreprise" Then
                        result = GetDomaineValeurMessage("OUV-000001")
                    End If
                    ' The duplicate check runs only while no dossier is loaded (DossiersID 0), so
                    ' an existing dossier never matches itself. Both fields report it: a company
                    ' and group that already form a dossier make the query return a row, and each
                    ' field shows OUV-010000.
                    If Not String.IsNullOrEmpty(NomEntreprise) AndAlso MainContext.DossiersID = 0 Then
                        Dim serviceDossier As New Dossiers
                        ' Queries the data layer on every validation of either field, using the
                        ' current group (possibly Nothing) and company as criteria.
                        If serviceDossier.GetData(New DossiersCritere With {.Doss_nom_groupe = NomGroupe, .Doss_nom_entreprise = NomEntreprise}).Rows.Count > 0 Then
                            result = GetDomaineValeurMessage("OUV-010000")
                        End If

                    End If
                Case "TailleEntreprise"
                    If TailleEntreprise = TailleEntrepriseEnum.NonDefini Then
                        result = GetDomaineValeurMessage("OUV-000002")
                    End If
                Case "ActiviteARealiser"
                    If ActiviteARealiser = ActiviteARealiserEnum.NonDefini Then
                        result = GetDomaineValeurMessage("OUV-000014")
                    End If
                Case "DateExerciceInitial"
                    ' A deadline date is required only for the date field that matches the chosen
                    ' activity; the other may stay empty.
                    If ActiviteARealiser = ActiviteARealiserEnum.ExerciceInitial Then
                        If Not DateExerciceInitial.HasValue Then
                            result = GetDomaineValeurMessage("OUV-000100")
                        End If
                    End If
                Case "DateEvaluationMaintient"
                    If ActiviteARealiser = ActiviteARealiserEnum.EvaluationMaintient Then
                        If Not DateEvaluationMaintient.HasValue Then
                            result = GetDomaineValeurMessage("OUV-000200")
                        End If
                    End If
            End Select
            Return result
        End Get
    End Property

    Public Overrides ReadOnly Property EstEtapeSuivanteDisponible As Boolean
        Get
            ' The step can advance only while the base Error text is null or empty.
            Return String.IsNullOrEmpty([Error])
        End Get
    End Property

    Public ReadOnly Property EstNavigationDisponible As Boolean
        Get
            ' Navigation is off while the context's scenarios include acceuilSansDossier.
            Return Not MainContext.Scenarios.Contains(Scenario.ScenarioValeur.acceuilSansDossier)
        End Get
    End Property

    Public Property SousDossierSelectionne As Sous_dossierDataSet.Sous_dossierRow
        Get
            If SousDossiers IsNot Nothing Then
                ' Looks the row up by ID in the cached table; an ID with no matching row, such as
                ' the initial -1, gives Nothing.
                Return (From sd In SousDossiers Where sd.Sous_dossierID = IDSousDossierSelectionne Select sd).FirstOrDefault
            End If
            Return Nothing
        End Get
        Set(ByVal value As Sous_dossierDataSet.Sous_dossierRow)
            ' Goes through IDSousDossierSelectionne, so choosing a different row reloads all
            ' properties; Nothing stores 0, which AssignerProprietesSpecifique treats as no
            ' selection.
            If value IsNot Nothing Then
                IDSousDossierSelectionne = value.Sous_dossierID
            Else
                IDSousDossierSelectionne = 0
            End If
        End Set
    End Property


    Public ReadOnly Property SousDossiers As Sous_dossierDataSet.Sous_dossierDataTable
        Get
            ' Loads only when a dossier is loaded (DossiersID above 0); otherwise returns Nothing
            ' without caching, so a later read retries.
            If _sousDossiers Is Nothing AndAlso MainContext.DossiersID > 0 Then
                _sousDossiers = New Model.Sous_dossier(MainContext.DossiersID).GetData(New Sous_dossierCritere With {.DossierID = MainContext.DossiersID})
            End If
            Return _sousDossiers
        End Get
    End Property

    Public Property NomEntreprise As String
        Get
            Return _nomEntreprise
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing and an empty string as equal, so switching
            ' between them raises no change.
            If _nomEntreprise <> value Then
                ' The name of a loaded sub-file's dossier changes only once the page confirms it (NAV-170000).
                Dim apercu As New PreviewPropertyChangedEventArgs("NomEntreprise") With {.Value = value}
                ' The preview is raised only for a loaded sub-file; a new one takes the name at
                ' once. A handler that sets Cancel keeps the old name, and no change is raised.
                If IDSousDossierSelectionne > 0 Then OnPreviewPropertyChanged(apercu)
                If Not apercu.Cancel Then
                    _nomEntreprise = value
                    OnPropertyChanged(New PropertyChangedEventArgs("NomEntreprise"))
                End If
            End If
        End Set
    End Property

    Public Property NomGroupe As String
        Get
            Return _nomGroupe
        End Get
        Set(ByVal value As String)
            If _nomGroupe <> value Then
                _nomGroupe = value
                OnPropertyChanged(New PropertyChangedEventArgs("NomGroupe"))
            End If
        End Set
    End Property

    Public ReadOnly Property IsEnabledNomGroupe As Boolean
        Get
            ' The group name is disabled only for the 10-49 size, whose setter also clears
            ' NomGroupe.
            Return (TailleEntreprise <> TailleEntrepriseEnum.De10A49)
        End Get
    End Property

    Public Property TailleEntreprise As TailleEntrepriseEnum
        Get
            Return _tailleEntreprise
        End Get
        Set(ByVal value As TailleEntrepriseEnum)
            If _tailleEntreprise <> value Then
                Dim estChangementValide = True
                ' Checks run only with a selected row; with no row, or a size other than the three
                ' below, any change is accepted.
                If SousDossierSelectionne IsNot Nothing Then
                    Select Case value

                        Case TailleEntrepriseEnum.De10A49
                            ' A row without a type accepts the new size. Otherwise EA1 has its
                            ' type cleared so MettreAjour derives a new one, ENA1, EA2 and ENA2
                            ' refuse with NAV-150000, and any other type refuses with NAV-140000.
                            ' Example: a row of type EA moving to De10A49 falls to the last branch
                            ' and is refused.
                            If Not SousDossierSelectionne.Issdoss_typeNull Then
                                If SousDossierSelectionne.sdoss_type = "EA1" Then
                                    ' The row itself is changed here, before the size is stored,
                                    ' so the cleared type stays on the row even if the page never
                                    ' saves.
                                    SousDossierSelectionne.Setsdoss_typeNull()
                                ElseIf SousDossierSelectionne.sdoss_type = "ENA1" OrElse SousDossierSelectionne.sdoss_type = "EA2" OrElse SousDossierSelectionne.sdoss_type = "ENA2" Then
                                    estChangementValide = False
                                    OnPropertyException(New PropertyExceptionArgs(GetDomaineValeurMessage("NAV-150000")))
                                Else
                                    estChangementValide = False
                                    OnPropertyException(New PropertyExceptionArgs(GetDomaineValeurMessage("NAV-140000")))

                                End If
                            End If


                        Case TailleEntrepriseEnum.De50A99, TailleEntrepriseEnum.CentEtPlus
                            ' For 50-99 and 100+, EA1 and EA are cleared, ENA, ENA1, EA2 and ENA2
                            ' refuse with NAV-160000, and others refuse with NAV-140000. Example:
                            ' a row of type EA1 moving to CentEtPlus is cleared and accepted.
                            If Not SousDossierSelectionne.Issdoss_typeNull Then
                                If SousDossierSelectionne.sdoss_type = "EA1" OrElse SousDossierSelectionne.sdoss_type = "EA" Then
                                    SousDossierSelectionne.Setsdoss_typeNull()
                                ElseIf SousDossierSelectionne.sdoss_type = "ENA" OrElse SousDossierSelectionne.sdoss_type = "ENA1" OrElse SousDossierSelectionne.sdoss_type = "EA2" OrElse SousDossierSelectionne.sdoss_type = "ENA2" Then
                                    estChangementValide = False
                                    OnPropertyException(New PropertyExceptionArgs(GetDomaineValeurMessage("NAV-160000")))
                                Else
                                    estChangementValide = False
                                    OnPropertyException(New PropertyExceptionArgs(GetDomaineValeurMessage("NAV-140000")))

                                End If
                            End If
                    End Select
                End If
                If estChangementValide Then
                    _tailleEntreprise = value
                    ' The 10-49 size has no group; NomGroupe is cleared through its property so
                    ' its change is raised too.
                    If _tailleEntreprise = TailleEntrepriseEnum.De10A49 Then

                        NomGroupe = Nothing
                    End If
                    OnPropertyChanged(New PropertyChangedEventArgs("TailleEntreprise"))
                    ' IsEnabledNomGroupe depends on the size, so it is raised along with it.
                    OnPropertyChanged(New PropertyChangedEventArgs("IsEnabledNomGroupe"))

                End If

            End If
        End Set
    End Property

    Public Property ActiviteARealiser As ActiviteARealiserEnum
        Get
            Return _activiteARealiser
        End Get
        Set(ByVal value As ActiviteARealiserEnum)
            If _activiteARealiser <> value Then
                Dim estChangementValide = True
                If SousDossierSelectionne IsNot Nothing Then
                    ' No type check runs while the activity is still NonDefini, such as on the
                    ' first assignment made while properties are being loaded.
                    If _activiteARealiser <> ActiviteARealiserEnum.NonDefini Then

                        Select Case value
                            Case ActiviteARealiserEnum.ExerciceInitial
                                If Not SousDossierSelectionne.Issdoss_typeNull Then

                                    ' Refused with NAV-120000 when the type is M1NA, or when it is
                                    ' M1A while the dossier has more than one sub-file and none of
                                    ' their types contains V.
                                    If SousDossierSelectionne.sdoss_type = "M1NA" _
                                        OrElse (SousDossierSelectionne.sdoss_type = "M1A" AndAlso SousDossiers.Count > 1 AndAlso Not (From sd As Sous_dossierDataSet.Sous_dossierRow In SousDossiers Where Not sd.Issdoss_typeNull AndAlso sd.sdoss_type.Contains("V")).Any AndAlso SousDossierSelectionne.sdoss_type = "M1A") Then
                                        estChangementValide = False
                                        OnPropertyException(New PropertyExceptionArgs(GetDomaineValeurMessage("NAV-120000")))
                                    Else
                                        ' Otherwise the change is refused with NAV-000003 if any
                                        ' sub-file type contains V.
                                        If (From sd As Sous_dossierDataSet.Sous_dossierRow In SousDossiers Where Not sd.Issdoss_typeNull AndAlso sd.sdoss_type.Contains("V")).Any Then
                                            estChangementValide = False
                                            OnPropertyException(New PropertyExceptionArgs(GetDomaineValeurMessage("NAV-000003")))
                                        Else
                                            ' With a single sub-file, a type without E is cleared.
                                            ' Example: a lone M1A row switched to ExerciceInitial
                                            ' has its type cleared and MettreAjour derives a new
                                            ' one, while a lone EA1 row keeps its type.
                                            If SousDossiers.Count = 1 Then
                                                If Not SousDossierSelectionne.sdoss_type.Contains("E") Then
                                                    SousDossierSelectionne.Setsdoss_typeNull()
                                                End If
                                            End If
                                        End If
                                    End If


                                End If

                            Case ActiviteARealiserEnum.EvaluationMaintient
                                If Not SousDossierSelectionne.Issdoss_typeNull Then
                                    ' Toward EvaluationMaintient, EA and EA1 are cleared and any
                                    ' other non-null type is refused with NAV-130000; a row
                                    ' without a type accepts the change.
                                    If SousDossierSelectionne.sdoss_type = "EA" OrElse SousDossierSelectionne.sdoss_type = "EA1" Then
                                        SousDossierSelectionne.Setsdoss_typeNull()
                                    Else
                                        estChangementValide = False
                                        OnPropertyException(New PropertyExceptionArgs(GetDomaineValeurMessage("NAV-130000")))

                                    End If
                                End If
                        End Select

                    End If
                End If
                If estChangementValide Then
                    _activiteARealiser = value
                    ' Only the date of the chosen activity is kept.
                    If _activiteARealiser = ActiviteARealiserEnum.ExerciceInitial Then

                        IsEnabledDateEvaluationMaintient = False
                        ' The field is cleared directly because the DateEvaluationMaintient setter
                        ' ignores Nothing while a sub-file is in context, so setting it through
                        ' the property would keep the old date.
                        _dateEvaluationMaintient = Nothing
                    Else

                        ' Any activity other than ExerciceInitial, NonDefini included, enables the
                        ' evaluation date and clears the initial date through its setter.
                        IsEnabledDateEvaluationMaintient = True
                        DateExerciceInitial = Nothing
                    End If
                    OnPropertyChanged(New PropertyChangedEventArgs("ActiviteARealiser"))
                    ' Both dates and both enabled flags depend on the activity, so all of them are
                    ' raised after it.
                    OnPropertyChanged(New PropertyChangedEventArgs("DateExerciceInitial"))
                    OnPropertyChanged(New PropertyChangedEventArgs("DateEvaluationMaintient"))
                    OnPropertyChanged(New PropertyChangedEventArgs("IsEnabledDateEvaluationMaintient"))
                    OnPropertyChanged(New PropertyChangedEventArgs("IsEnabledDateExerciceInitial"))

                End If
            End If
        End Set
    End Property

    Public Property DateExerciceInitial As Date?
        Get
            Return _dateExerciceInitial
        End Get
        Set(ByVal value As Date?)
            ' No equality check: each assignment raises a change even when the value is the same.
            _dateExerciceInitial = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateExerciceInitial"))
        End Set
    End Property

    Public ReadOnly Property IsEnabledDateExerciceInitial As Boolean
        Get
            ' With a row, the field is enabled when the row's type is EA1 or EA and a date is set,
            ' or when the row has no type and the activity is ExerciceInitial. Example: an EA row
            ' without a date, or an M1A row, gives False.
            If SousDossierSelectionne IsNot Nothing Then
                Dim SDType As String = ""
                If Not SousDossierSelectionne.Issdoss_typeNull Then
                    SDType = SousDossierSelectionne.sdoss_type
                End If
                If (SDType = "EA1" OrElse SDType = "EA") AndAlso DateExerciceInitial.HasValue Then
                    Return True
                ElseIf String.IsNullOrEmpty(SDType) AndAlso ActiviteARealiser = ActiviteARealiserEnum.ExerciceInitial Then
                    Return True

                Else
                    Return False
                End If
            Else
                ' With no row, the flag follows the activity alone.
                Return (ActiviteARealiser = ActiviteARealiserEnum.ExerciceInitial)
            End If
        End Get
    End Property

    Public Property DateEvaluationMaintient As Date?
        Get
            Return _dateEvaluationMaintient
        End Get
        Set(ByVal value As Date?)
            ' With a sub-file in context, a date is accepted only if it falls on or after every
            ' event of the current maintenance sub-file, or of the sub-file itself when there is
            ' none. An empty event list lets any date pass.
            If MainContext.SousDossier IsNot Nothing Then
                Dim listeEvenements As List(Of Evenement)
                Dim serviceEvenement As IServiceGestionEvenement = New ServiceGestionEvenement(MainContext.DossiersID)

                ' IIf evaluates both branches before choosing; the chosen ID is then converted to
                ' Integer.
                listeEvenements = serviceEvenement.ObtenirListeEvenement(New IntrantObtenirListeEvenement With {.SousDossierMaintienID = CInt(IIf(MainContext.SousDossierMaintienCourantID.HasValue, MainContext.SousDossierMaintienCourantID, MainContext.SousDossierID))}).ListeEvenements

                ' Nothing is ignored here, so the stored date stays; ActiviteARealiser clears the
                ' field directly instead.
                If value.HasValue Then
                    If listeEvenements.All(Function(e) e.DateEvenement <= value) Then
                        _dateEvaluationMaintient = value
                        OnPropertyChanged(New PropertyChangedEventArgs("DateEvaluationMaintient"))
                    Else
                        ' A date earlier than some event shows NAV-000118 and keeps the previous
                        ' value.
                        AfficherMessageView(GetDomaineValeurMessage("NAV-000118"), MessageBoxButton.OK)

                    End If
                End If
            Else
                ' With no sub-file in context, any value, Nothing included, is stored.
                _dateEvaluationMaintient = value
                OnPropertyChanged(New PropertyChangedEventArgs("DateEvaluationMaintient"))
            End If

        End Set
    End Property

    Public Property IsEnabledDateEvaluationMaintient As Boolean
        Get
            ' With a row, the flag is derived from the activity, and the value stored by
            ' ActiviteARealiser is ignored.
            If SousDossierSelectionne IsNot Nothing Then
                Return (ActiviteARealiser = ActiviteARealiserEnum.EvaluationMaintient)
            Else
                Return _isEnabledDateEvaluationMaintient
            End If
        End Get
        Set(ByVal value As Boolean)
            _isEnabledDateEvaluationMaintient = value
        End Set
    End Property


    Public Property IDSousDossierSelectionne As Integer
        Get
            Return _iDSousDossierSelectionne
        End Get
        Set(ByVal value As Integer)
            ' Only an actual change reloads, through the base AssignerProprietes, which
            ' RemiseAZero also calls after clearing the cache.
            If _iDSousDossierSelectionne <> value Then
                _iDSousDossierSelectionne = value
                AssignerProprietes()
            End If
        End Set
    End Property



    Public Sub New(ByVal mainContext As MainWindowDataContext, afficherRoutineCreerDossierHandler As AfficherRoutineCreerDossier)
        ' The base is built first so that MainContext is set before the ID assignment reads it;
        ' the handler is stored afterwards, since loading does not use it.
        MyBase.New(mainContext)
        IDSousDossierSelectionne = Me.MainContext.SousDossierID
        Me.AfficherRoutineCreerDossierHandler = afficherRoutineCreerDossierHandler
    End Sub

    Public Overrides Sub RemiseAZero()
        ' The cache is cleared before the base reset and the reload, so the rows are fetched again
        ' through Model.Sous_dossier.
        _sousDossiers = Nothing
        MyBase.RemiseAZero()
        AssignerProprietes()
    End Sub

    Protected Overrides Sub AmorcerProprietes()
        ' Fields are reset directly, without change notifications.
        _nomEntreprise = Nothing
        _nomGroupe = Nothing
        _tailleEntreprise = TailleEntrepriseEnum.NonDefini
        _activiteARealiser = ActiviteARealiserEnum.NonDefini
        _dateExerciceInitial = Nothing
        _dateEvaluationMaintient = Nothing
        _isEnabledDateEvaluationMaintient = False
    End Sub

    Protected Overrides Sub AssignerProprietesSpecifique()
        ' With no positive ID, the fields keep their values and only the notifications below run.
        If IDSousDossierSelectionne > 0 Then
            Dim sousDossier As Sous_dossierDataSet.Sous_dossierRow = SousDossierSelectionne

            ' The names come from the dossier in context, not from the row; a null group leaves
            ' _nomGroupe as it was.
            _nomEntreprise = MainContext.Dossier.doss_nom_entreprise
            If Not MainContext.Dossier.Isdoss_nom_groupeNull Then
                _nomGroupe = MainContext.Dossier.doss_nom_groupe
            End If

            ' The stored size is cast straight to the enum, bypassing the checks in the size
            ' setter.
            _tailleEntreprise = CType(sousDossier.sdoss_taille_entreprise, TailleEntrepriseEnum)


            If Not sousDossier.Issdoss_typeNull Then
                ' Set through the property, so its checks and date clearing apply; the dates are
                ' read after this step so that the clearing does not wipe them. A row without a
                ' type leaves the activity as it was.
                ActiviteARealiser = TypeSousDossierToActiviteARealiser(sousDossier.sdoss_type)
            End If

            If Not sousDossier.Issdoss_date_delai_realNull Then
                ' The stored deadline goes into the date of the loaded activity; with NonDefini it
                ' is not read.
                Select Case ActiviteARealiser

                    Case ActiviteARealiserEnum.ExerciceInitial
                        _dateExerciceInitial = sousDossier.sdoss_date_delai_real
                    Case ActiviteARealiserEnum.EvaluationMaintient
                        _dateEvaluationMaintient = sousDossier.sdoss_date_delai_real

                End Select
            End If
        End If


        ' Raised even when nothing was loaded, so bindings refresh after a reset.
        OnPropertyChanged(New PropertyChangedEventArgs("NomEntreprise"))
        OnPropertyChanged(New PropertyChangedEventArgs("NomGroupe"))
        OnPropertyChanged(New PropertyChangedEventArgs("TailleEntreprise"))
        OnPropertyChanged(New PropertyChangedEventArgs("IsEnabledNomGroupe"))
        OnPropertyChanged(New PropertyChangedEventArgs("ActiviteARealiser"))
        OnPropertyChanged(New PropertyChangedEventArgs("ActiviteARealiser"))
        OnPropertyChanged(New PropertyChangedEventArgs("DateExerciceInitial"))
        OnPropertyChanged(New PropertyChangedEventArgs("IsEnabledDateExerciceInitial"))
        OnPropertyChanged(New PropertyChangedEventArgs("DateEvaluationMaintient"))
        OnPropertyChanged(New PropertyChangedEventArgs("IsEnabledDateEvaluationMaintient"))
    End Sub

    ''' <summary>
    ''' Copies the entries into the dossier row (the loaded one, or a new one with a negative ID)
    ''' and into the selected sub-file row (or a new one). A sub-file without a type gets the type of
    ''' its activity and size (EA, EA1 or M1A). The page's handler then runs the CreerDossier routine,
    ''' which inserts or updates both.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean
        Dim dossier As DossiersDataSet.DossiersRow = MainContext.Dossier
        If dossier Is Nothing Then
            dossier = New DossiersDataSet.DossiersDataTable().NewDossiersRow()
        End If
        dossier.doss_nom_entreprise = NomEntreprise
        ' An empty group is stored as null in the row.
        If String.IsNullOrEmpty(NomGroupe) Then dossier.Setdoss_nom_groupeNull() Else dossier.doss_nom_groupe = NomGroupe

        Dim sousDossier As Sous_dossierDataSet.Sous_dossierRow = SousDossierSelectionne
        If sousDossier Is Nothing Then
            sousDossier = New Sous_dossierDataSet.Sous_dossierDataTable().NewSous_dossierRow()
        End If
        sousDossier.sdoss_taille_entreprise = TailleEntreprise
        ' An existing type is kept; a new row, or a type cleared by the size or activity setters,
        ' gets one derived from the current activity and size.
        If sousDossier.Issdoss_typeNull Then
            sousDossier.sdoss_type = ActiviteARealiserToTypeSousDossier(ActiviteARealiser, TailleEntreprise)
        End If
        ' Value throws when the chosen date is empty, so this relies on the date that Validation
        ' requires; with NonDefini, the evaluation date is taken.
        sousDossier.sdoss_date_delai_real = If(ActiviteARealiser = ActiviteARealiserEnum.ExerciceInitial, DateExerciceInitial, DateEvaluationMaintient).Value

        If AfficherRoutineCreerDossierHandler IsNot Nothing Then
            ' Both rows are passed ByRef, so the handler may replace them.
            AfficherRoutineCreerDossierHandler(dossier, sousDossier)
        End If
        ' Returns True whether or not a handler ran.
        Return True
    End Function

    ''' <summary>
    ''' A sub-file is removed by the SupprimerSousDossier routine, not from this page.
    ''' </summary>
    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' In a maintenance with no event in progress, the open event (status "Ouvert"), if there is
    ''' one, becomes the event in progress.
    ''' </summary>
    Public Sub ActiverEvenementOuvert()
        ' Skipped outside a maintenance, when an event is already in progress, or while history is
        ' being consulted.
        If MainContext.SousDossierMaintienCourantID.HasValue AndAlso MainContext.EvenementEnCours Is Nothing _
            AndAlso MainContext.EtatApplication <> EnumEtatApplication.ConsultationHistorique Then
            Dim serviceEvenement As IServiceGestionEvenement = New ServiceGestionEvenement(MainContext.DossiersID)
            ' Only the first event with status Ouvert is taken.
            Dim evenementOuvert As Evenement = serviceEvenement.ObtenirListeEvenement(New IntrantObtenirListeEvenement With {.SousDossierMaintienID = MainContext.SousDossierMaintienCourantID}).ListeEvenements.FirstOrDefault(Function(e) e.StatutEvenement = "Ouvert")
            If evenementOuvert IsNot Nothing Then
                MainContext.EvenementEnCours = evenementOuvert
            End If
        End If
    End Sub

    Protected Overrides Sub EtapeIDChanged()

    End Sub

    Protected Overrides Sub InitierClasse()
        ' Resynchronises with the context's sub-file ID; properties reload only if the ID differs.
        IDSousDossierSelectionne = MainContext.SousDossierID
    End Sub

    Public Overrides Function ValiderEtape(ByVal args As String) As PropertyExceptionArgs
        ' No step-level exception is returned; field checks come from Validation.
        ValiderEtape = Nothing

    End Function


End Class
