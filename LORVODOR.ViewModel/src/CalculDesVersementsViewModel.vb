' Backs the payment-calculation step of a sub-file: it loads the sub-file's job categories, tracks
' the selected category, and exposes the first payment date, the payment mode and up to five
' yearly payment dates with their visibility flags. Selecting a category calls AssignerProprietes,
' which copies the sub-file and category values into the private fields and re-raises change
' notifications for every derived property. The two editable values that can be vetoed, the date
' and the mode, raise a preview event first when they differ from what the sub-file holds.
' MettreAjour writes the values back, invalidates dependent indemnity calculations, then reloads
' the categories and reselects the same one. Most flags depend on whether an event is in progress
' and whether the sub-file is of maintenance type.
Imports System.ComponentModel
Imports LORVODOR.ViewModel.Interface
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.Data.Entites.V_categ_CalculDesVersementsDataSet
Imports LORVODOR.Data.Entites.V_remunerationGlobaleDetailleeDataSet
Imports LORVODOR.ViewModel.Enums

Partial Public Class CalculDesVersementsViewModel
    Inherits ViewModelBase

#Region " Attributs "
    ''' <summary>
    ''' Working copies of the step's editable values; AmorcerProprietes resets all but
    ''' ActionsVisibles to Nothing, and AssignerProprietesSpecifique refills them from the sub-file
    ''' and the selected category.
    ''' </summary>
    Private _nomCategorie As String
    Private _datePremierVersement As Nullable(Of DateTime)
    Private _modeVersement As String
    Private _ecartCalcDollar As Nullable(Of Decimal)
    Private _ecartCalcPourcen As Nullable(Of Decimal)
    Private _nbrVersement As Nullable(Of Integer)
    Private _actionsVisibles As Boolean

    ''' <summary>
    ''' Lazy cache for the category grid; setting it to Nothing makes the next read of Categories
    ''' query the model again.
    ''' </summary>
    Private _categories As V_categ_CalculDesVersementsDataTable
    ''' <summary>
    ''' The row shown as the current category; it may be Nothing, in which case the category-derived
    ''' fields keep whatever AmorcerProprietes left in them.
    ''' </summary>
    Private _categorieSelectionne As V_categ_CalculDesVersementsRow

#End Region

#Region " Constructeurs "

    ''' <summary>
    ''' The base constructor receives the main context before AssignerProprietes runs, because every
    ''' property read here goes through MainContext.
    ''' </summary>
    Public Sub New(mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
        Me.AssignerProprietes()
    End Sub

#End Region

#Region " Differentes proprietes de l'etape "

    ''' <summary>
    ''' Clears the working values so that a later fill starts from nothing; _modeVersement set to
    ''' Nothing also makes the ModeVersement getter re-derive its default on the next read.
    ''' </summary>
    Protected Overrides Sub AmorcerProprietes()

        _nomCategorie = Nothing
        _datePremierVersement = Nothing
        _modeVersement = Nothing
        _ecartCalcDollar = Nothing
        _ecartCalcPourcen = Nothing
        _nbrVersement = Nothing

        ' Read-only and estimate states hide the step's actions; every other application state
        ' shows them.
        If MainContext.EtatApplication = EnumEtatApplication.LECTURE OrElse MainContext.EtatApplication = EnumEtatApplication.ESTIME Then
            Me.ActionsVisibles = False
        Else
            Me.ActionsVisibles = True
        End If
    End Sub

    ''' <summary>
    ''' The date comes from the sub-file, while the gap amounts, payment count, name and mode come
    ''' from the selected category row; each nullable column is copied only when it is not null, so
    ''' a null column leaves the field at its previous value.
    ''' </summary>
    Protected Overrides Sub AssignerProprietesSpecifique()
        If (Not MainContext.SousDossier.Issdoss_date_premier_versementNull()) Then
            _datePremierVersement = MainContext.SousDossier.sdoss_date_premier_versement
        End If
        'Assigne seulement si une categorie est sélectionnée (sinon, CategorieSelectionne = nothing)
        If Not Me.CategorieSelectionne Is Nothing Then
            _nomCategorie = Me.CategorieSelectionne.categ_nom
            If (Not Me.CategorieSelectionne.Iscateg_ecart_calc_dollarNull()) Then _ecartCalcDollar = Me.CategorieSelectionne.categ_ecart_calc_dollar
            If (Not Me.CategorieSelectionne.Iscateg_ecart_calc_pourcenNull()) Then _ecartCalcPourcen = Me.CategorieSelectionne.categ_ecart_calc_pourcen
            If (Not Me.CategorieSelectionne.Iscateg_nbr_versementNull()) Then _nbrVersement = Me.CategorieSelectionne.categ_nbr_versement
            If (Not Me.CategorieSelectionne.Issdoss_mode_versementNull()) Then _modeVersement = Me.CategorieSelectionne.sdoss_mode_versement
        End If

        ' Notifications are raised for the computed properties too (types, mode flags, the five
        ' dates and their visibility), since none of them raise their own change events and the
        ' view would otherwise keep stale values.
        Me.OnPropertyChanged(New PropertyChangedEventArgs("NomCategorie"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("DatePremierVersement"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("ModeVersement"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("EcartCalcDollar"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("EcartCalcPourcen"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("NbrVersement"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("IsTypeSousDossierExercice"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("IsTypeSousDossierMaintien"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("IsModeVersementDollarSelectionne"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("IsModeVersementPourcSelectionne"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("IsEcartCategorieDefined"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("DateVersement1"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("DateVersement2"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("DateVersement3"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("DateVersement4"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("DateVersement5"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("IsDateVersement1Visible"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("IsDateVersement2Visible"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("IsDateVersement3Visible"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("IsDateVersement4Visible"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("IsDateVersement5Visible"))
    End Sub

    ''' <summary>
    ''' Key identifying this step's domain to the base class.
    ''' </summary>
    Protected Overrides ReadOnly Property Domaine() As String
        Get
            Return "CalculDesVersements"
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()
        ''Do Nothing
    End Sub

    Protected Overrides Sub InitierClasse()
        '' Do Nothing
    End Sub

    ''' <summary>
    ''' Names the same two properties that Validation checks, so the list and the Select Case in
    ''' Validation must be kept in step.
    ''' </summary>
    Protected Overrides ReadOnly Property ProprietesListe() As System.Collections.Generic.List(Of String)
        Get
            Dim liste As New List(Of String)
            liste.Add("DatePremierVersement")
            liste.Add("NbrVersement")
            Return liste
        End Get
    End Property

    ''' <summary>
    ''' Writes the first payment date and the payment mode on the sub-file (dbo.UpdateSous_dossier),
    ''' and, for an exercise, the number of payments of the selected category
    ''' (dbo.UpdateCategorie_Emploi). Indemnity calculations depending on the date are marked invalid,
    ''' as on the Modalites step. The grid is then reloaded and the same category reselected.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean
        ' Requires DatePremierVersement to hold a value, since .Value is read directly; Validation
        ' reports the missing date before this point is reached through normal step validation.
        MainContext.SousDossier.sdoss_date_premier_versement = DatePremierVersement.Value
        MainContext.SousDossier.sdoss_mode_versement = ModeVersement
        Dim modeleSousDossier As New Model.Sous_dossier(MainContext.DossiersID)
        modeleSousDossier.Update(MainContext.SousDossier)

        ' The category id is captured before the grid is reloaded, because the row object held by
        ' CategorieSelectionne belongs to the table that is discarded further down.
        Dim idCategorie As Integer? = Nothing
        If CategorieSelectionne IsNot Nothing Then
            idCategorie = CategorieSelectionne.categ_empl_ID
            ' The payment count is stored on the category only for an exercise sub-file and only
            ' when a count was entered; a maintenance sub-file never changes the category.
            If IsTypeSousDossierExercice AndAlso NbrVersement.HasValue Then
                Dim modeleCategorie As New Categorie_Emploi(MainContext.DossiersID)
                ' The category is fetched again by its id through its own model so that the update
                ' works on a Categorie_Emploi row rather than on the read-only view row used by
                ' the grid.
                Dim categorie = modeleCategorie.GetData(New Categorie_EmploiCritere With {.Categ_empl_ID = idCategorie}).FirstOrDefault
                If categorie IsNot Nothing Then
                    categorie.categ_nbr_versement = NbrVersement.Value
                    modeleCategorie.Update(categorie)
                End If
            End If
        End If

        Dim serviceCalcul As IServiceCalculIndemnite = New ServiceCalculIndemnite(MainContext.DossiersID)
        ' Both date and mode are taken from the sub-file just updated, so the validation sees the
        ' values that were saved; invalid calculations are flagged and inactive ones removed.
        Dim extrant = serviceCalcul.ValiderCalculIndemnite(New IntrantValiderCalculIndemnite With {
            .DatePremierVersement = MainContext.SousDossier.sdoss_date_premier_versement,
            .IdSousDossier = MainContext.SousDossierID,
            .MettreAJourInvalide = True,
            .SupprimeInactive = True,
            .ModeVersement = MainContext.SousDossier.sdoss_mode_versement})
        ' The user is told only when at least one calculation was marked invalid; a count of zero
        ' saves silently.
        If extrant.NombreCalculInvalide > 0 Then
            AfficherMessageView(GetDomaineValeurMessage("COM-000011"), System.Windows.MessageBoxButton.OK)
        End If

        ' Assigning Nothing forces the Categories getter to query the model again on the next
        ' line, so the grid reflects the values just written.
        Categories = Nothing
        ' Reselecting raises AssignerProprietes through the setter, which refreshes every field
        ' from the reloaded row; with no category selected before saving, idCategorie is Nothing
        ' and the selection stays Nothing.
        CategorieSelectionne = Categories.Where(Function(c) idCategorie.HasValue AndAlso c.categ_empl_ID = idCategorie.Value).FirstOrDefault
        Return True
    End Function

    ''' <summary>
    ''' Deleting is not offered on this step, so it always reports False.
    ''' </summary>
    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns Nothing when the column is valid; any other column name also yields Nothing.
    ''' </summary>
    Default Protected Overrides ReadOnly Property Validation(ByVal columnName As String) As String
        Get
            Dim errorMessage As String = Nothing

            Select Case columnName
                ' The first payment date is mandatory for both sub-file types; only the message
                ' differs, COM-000005 for an exercise sub-file and COM-000007 otherwise.
                Case "DatePremierVersement"
                    If Not DatePremierVersement.HasValue Then
                        'Si dossier d'exercice
                        If IsTypeSousDossierExercice Then
                            errorMessage = Me.GetDomaineValeurMessage("COM-000005")
                        Else
                            errorMessage = Me.GetDomaineValeurMessage("COM-000007")
                        End If
                    End If

                ' The payment count is required only for an exercise sub-file, so a maintenance
                ' sub-file with no count passes.
                Case "NbrVersement"
                    If Not NbrVersement.HasValue AndAlso IsTypeSousDossierExercice Then
                        errorMessage = Me.GetDomaineValeurMessage("COM-000006")
                    End If
            End Select

            ' Retourne le message d'erreur. 
            Return errorMessage
        End Get
    End Property

    ''' <summary>
    ''' The estimation-method rule is checked first and, if it returns an error, that error is
    ''' returned without checking page access; otherwise the page-access rule decides.
    ''' </summary>
    Public Overrides Function ValiderEtape(ByVal args As String) As PropertyExceptionArgs
        ValiderEtape = Me.RMU_16_ValiderMethodeEstimation(args)
        If Not ValiderEtape Is Nothing Then
            Return ValiderEtape
        End If



        'Accessibilité de la page
        Return RMU_00_ValiderAccesPage()

    End Function
#End Region

#Region " PROPRIETES SPECIFIQUES DE L'ETAPE "


    ''' <summary>
    ''' An event in progress switches off exercise handling and every payment-date flag below.
    ''' </summary>
    Private Function EstModeEvenement() As Boolean
        Return Not IsNothing(MainContext.EvenementEnCours)
    End Function

    ''' <summary>
    ''' Fournir la ligne de categorie du dossier (categorie de niveau 2)
    ''' </summary>
    Public Function SelectionnerCategorie() As V_categ_CalculDesVersementsRow
        ' Picks the first category with a non-null, non-zero dollar gap whose payment count is
        ' still null or zero, that is, the first one whose spreading has yet to be entered.
        Dim ligneCategorie As V_categ_CalculDesVersementsRow

        ligneCategorie = Categories.Where(Function(ligne) _
                                              ligne.Iscateg_ecart_calc_dollarNull() = False AndAlso
                                              Not ligne.categ_ecart_calc_dollar.Equals(0) AndAlso
                                              (ligne.Iscateg_nbr_versementNull() OrElse ligne.categ_nbr_versement.Equals(0))
                                          ).FirstOrDefault


        ' si aucune categorie, on choisit celle du premier emploi pour avoir les infos de categorie
        If ligneCategorie Is Nothing Then
            ' Fallback: the first category with a non-zero dollar gap, whatever its count; if none
            ' has a gap, the result is Nothing.
            ligneCategorie = Categories.Where(Function(ligne) _
                                                  ligne.Iscateg_ecart_calc_dollarNull() = False AndAlso
                                                  Not ligne.categ_ecart_calc_dollar.Equals(0)
                                               ).FirstOrDefault

        End If

        Return ligneCategorie

    End Function


#End Region

#Region " PROPRIETES PUBLIQUES "
    ''' <summary>
    ''' Categories pour le DataGrid
    ''' </summary>    
    Public Property Categories() As V_categ_CalculDesVersementsDataTable
        Get
            ''Lazy Load !!
            If _categories Is Nothing Then
                'Chargement des categories liees aux emplois du dossier (categorie de niveau 2)
                Dim model As New V_categ_CalculDesVersements(MainContext.DossiersID)
                ' The query is filtered on the active sub-file id, so changing sub-files requires
                ' clearing the cache by setting Categories to Nothing.
                Dim critere As New V_categ_CalculDesVersementsCritere
                critere.Sous_dossierID = MainContext.SousDossierID
                _categories = model.GetData(critere)
            End If

            Return _categories
        End Get
        Set(ByVal value As V_categ_CalculDesVersementsDataTable)
            _categories = value
            OnPropertyChanged(New PropertyChangedEventArgs("Categories"))
        End Set
    End Property

    ''' <summary>
    ''' Categorie selectionnee a afficher (categorie de niveau 2)
    ''' </summary>    
    Public Property CategorieSelectionne() As V_categ_CalculDesVersementsRow
        Get
            ' Plain getter; the row is kept as-is, so it becomes detached from the grid once
            ' Categories is replaced.
            Return _categorieSelectionne
        End Get
        Set(ByVal value As V_categ_CalculDesVersementsRow)
            ' The notification goes out before AssignerProprietes, and AssignerProprietes then
            ' rewrites the working fields from the new row and notifies the derived properties.
            _categorieSelectionne = value
            OnPropertyChanged(New PropertyChangedEventArgs("CategorieSelectionne"))
            AssignerProprietes()
        End Set
    End Property

    Public Property NomCategorie() As String
        Get
            Return _nomCategorie
        End Get
        Set(ByVal value As String)
            _nomCategorie = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("NomCategorie"))
        End Set
    End Property

    Public Property DatePremierVersement() As Nullable(Of Date)
        Get
            Return _datePremierVersement
        End Get
        Set(ByVal value As Nullable(Of Date))


            ' The setter proceeds when the current value is null or differs from the new one, so
            ' assigning the same non-null date does nothing.
            If Not _datePremierVersement.HasValue OrElse Not Nullable.Equals(_datePremierVersement, value) Then
                Dim canChange = True
                Dim previewArgs As PreviewPropertyChangedEventArgs

                ' The preview is raised only when the sub-file already holds a saved date and the
                ' new value differs from it; with no saved date, the change is always accepted.
                If Not MainContext.SousDossier.Issdoss_date_premier_versementNull Then
                    Dim dateInitiale As Date = MainContext.SousDossier.sdoss_date_premier_versement
                    If Not dateInitiale.Equals(value) Then
                        previewArgs = New PreviewPropertyChangedEventArgs("DatePremierVersement")
                        previewArgs.Value = value

                        Me.OnPreviewPropertyChanged(previewArgs)
                        ' A listener that sets Cancel keeps the old value and suppresses the
                        ' change notification.
                        canChange = Not previewArgs.Cancel
                    End If


                End If

                If canChange Then

                    _datePremierVersement = value
                    Me.OnPropertyChanged(New PropertyChangedEventArgs("DatePremierVersement"))
                End If
            End If
        End Set
    End Property

    ''' <summary>Date du premier versement du critère.</summary>
    Public ReadOnly Property DateVersement1() As Nullable(Of Date)
        Get

            ' Equal to the first payment date, or Nothing while no date is set.
            DateVersement1 = Nothing
            If DatePremierVersement IsNot Nothing Then
                DateVersement1 = CDate(DatePremierVersement)
            End If

        End Get

    End Property

    ''' <summary>Date du 2e versement du critère.</summary>
    Public ReadOnly Property DateVersement2() As Nullable(Of Date)
        Get

            DateVersement2 = Nothing
            If DatePremierVersement IsNot Nothing Then
                ' One year after the first payment, computed with AddYears; Nothing when no first
                ' date is set.
                DateVersement2 = CDate(DatePremierVersement).AddYears(1)
            End If

        End Get

    End Property

    ''' <summary>Date du 3e versement du critère.</summary>
    Public ReadOnly Property DateVersement3() As Nullable(Of Date)
        Get

            DateVersement3 = Nothing
            If DatePremierVersement IsNot Nothing Then
                ' Two years after the first payment.
                DateVersement3 = CDate(DatePremierVersement).AddYears(2)
            End If

        End Get

    End Property

    ''' <summary>Date du 4e versement du critère.</summary>
    Public ReadOnly Property DateVersement4() As Nullable(Of Date)
        Get

            DateVersement4 = Nothing
            If DatePremierVersement IsNot Nothing Then
                ' Three years after the first payment.
                DateVersement4 = CDate(DatePremierVersement).AddYears(3)
            End If

        End Get

    End Property

    ''' <summary>Date du 5e versement du critère.</summary>
    Public ReadOnly Property DateVersement5() As Nullable(Of Date)
        Get

            DateVersement5 = Nothing
            If DatePremierVersement IsNot Nothing Then
                ' Four years after the first payment.
                DateVersement5 = CDate(DatePremierVersement).AddYears(4)
            End If

        End Get

    End Property


    ''' <summary>Accessible uniquement en mode dossier</summary>
    ''' <returns>états de données</returns>
    Public ReadOnly Property IsDateVersement1Visible() As Boolean
        Get
            ' Hidden during an event, whatever the categories contain.
            If EstModeEvenement() Then Return False
            'Le versement doit avoir de l'écart et sous dossier doit être exercice.
            IsDateVersement1Visible = False
            If Categories IsNot Nothing Then

                ' Visible when some category has a count of at least 1 and a positive first
                ' payment amount, a first date is set and the sub-file is of exercise type.
                IsDateVersement1Visible = (Categories.Where(Function(ligne) _
                                                                ligne.Iscateg_nbr_versementNull() = False AndAlso ligne.categ_nbr_versement >= 1 AndAlso
                                                                      ligne.IsVersement_1Null() = False AndAlso ligne.Versement_1 > 0
                                                                     ).Count > 0 AndAlso DatePremierVersement IsNot Nothing AndAlso IsTypeSousDossierExercice)
            End If

        End Get
    End Property

    ''' <summary>Accessible uniquement en mode dossier</summary>
    ''' <returns>états de données</returns>
    Public ReadOnly Property IsDateVersement2Visible() As Boolean
        Get
            ' Hidden during an event.
            If EstModeEvenement() Then Return False
            'Le versement doit avoir de l'écart et sous dossier doit être exercice.            
            IsDateVersement2Visible = False
            If Categories IsNot Nothing Then

                ' Same rule as the first payment, but with a count of at least 2 and a positive
                ' Versement_2 on the same category row.
                IsDateVersement2Visible = (Categories.Where(Function(ligne) _
                                                                ligne.Iscateg_nbr_versementNull() = False AndAlso ligne.categ_nbr_versement >= 2 AndAlso
                                                                      ligne.IsVersement_2Null() = False AndAlso ligne.Versement_2 > 0
                                                                     ).Count > 0 AndAlso DatePremierVersement IsNot Nothing AndAlso IsTypeSousDossierExercice)
            End If

        End Get

    End Property

    ''' <summary>Accessible uniquement en mode dossier</summary>
    ''' <returns>états de données</returns>
    Public ReadOnly Property IsDateVersement3Visible() As Boolean
        Get
            ' Hidden during an event.
            If EstModeEvenement() Then Return False
            'Le versement doit avoir de l'écart et sous dossier doit être exercice.
            IsDateVersement3Visible = False
            If Categories IsNot Nothing Then

                ' Requires one category row with a count of at least 3 and a positive Versement_3.
                IsDateVersement3Visible = (Categories.Where(Function(ligne) _
                                                                ligne.Iscateg_nbr_versementNull() = False AndAlso ligne.categ_nbr_versement >= 3 AndAlso
                                                                      ligne.IsVersement_3Null() = False AndAlso ligne.Versement_3 > 0
                                                                     ).Count > 0 AndAlso DatePremierVersement IsNot Nothing AndAlso IsTypeSousDossierExercice)
            End If

        End Get

    End Property

    ''' <summary>Accessible uniquement en mode dossier</summary>
    ''' <returns>états de données</returns>
    Public ReadOnly Property IsDateVersement4Visible() As Boolean
        Get
            ' Hidden during an event.
            If EstModeEvenement() Then Return False
            'Le versement doit avoir de l'écart et sous dossier doit être exercice.
            IsDateVersement4Visible = False
            If Categories IsNot Nothing Then

                ' Requires one category row with a count of at least 4 and a positive Versement_4.
                IsDateVersement4Visible = (Categories.Where(Function(ligne) _
                                                                ligne.Iscateg_nbr_versementNull() = False AndAlso ligne.categ_nbr_versement >= 4 AndAlso
                                                                      ligne.IsVersement_4Null() = False AndAlso ligne.Versement_4 > 0
                                                                     ).Count > 0 AndAlso DatePremierVersement IsNot Nothing AndAlso IsTypeSousDossierExercice)
            End If

        End Get

    End Property

    ''' <summary>Accessible uniquement en mode dossier</summary>
    ''' <returns>états de données</returns>
    Public ReadOnly Property IsDateVersement5Visible() As Boolean
        Get
            ' Hidden during an event.
            If EstModeEvenement() Then Return False
            'Le versement doit avoir de l'écart et sous dossier doit être exercice.
            IsDateVersement5Visible = False
            If Categories IsNot Nothing Then

                ' Unlike the four flags above, this one requires a count of exactly 5 rather than
                ' at least 5, together with a positive Versement_5.
                IsDateVersement5Visible = (Categories.Where(Function(ligne) _
                                                                ligne.Iscateg_nbr_versementNull() = False AndAlso ligne.categ_nbr_versement = 5 AndAlso
                                                                      ligne.IsVersement_5Null() = False AndAlso ligne.Versement_5 > 0
                                                                     ).Count > 0 AndAlso DatePremierVersement IsNot Nothing AndAlso IsTypeSousDossierExercice)
            End If

        End Get

    End Property

    ''' <summary>
    ''' The default is filled in on first read and cached in _modeVersement; AmorcerProprietes
    ''' clears the cache so that the next read re-derives it.
    ''' </summary>
    Public Property ModeVersement() As String
        Get
            ' si mode versement pas assigner (ex: sous-dossier pg la premiere fois), mode par defaut = dollar
            If _modeVersement Is Nothing Then
                'Utiliser le sous-dossier actif comme source de vérité
                If Not MainContext.SousDossier.Issdoss_mode_versementNull() Then
                    ' The sub-file's stored mode wins over the dollar default.
                    _modeVersement = MainContext.SousDossier.sdoss_mode_versement
                Else
                    ' Without a stored mode, the dollar mode's character code becomes the value.
                    _modeVersement = Enums.ModeVersement.ModeVersementToChar(Enums.ModeVersement.ModeVersementValeur.Dollar)
                End If
            End If
            Return _modeVersement

        End Get
        Set(ByVal value As String)
            Dim canChange = True
            Dim previewArgs As PreviewPropertyChangedEventArgs

            ' The preview is raised only when the sub-file has a stored mode that differs from the
            ' new value; assigning the stored mode or setting a mode on a sub-file without one is
            ' never vetoed.
            If Not MainContext.SousDossier.Issdoss_mode_versementNull() AndAlso Not MainContext.SousDossier.sdoss_mode_versement.Equals(value) Then
                previewArgs = New PreviewPropertyChangedEventArgs("ModeVersement")
                previewArgs.Value = value
                Me.OnPreviewPropertyChanged(previewArgs)
                canChange = Not previewArgs.Cancel
            End If

            ' When a listener cancels, the field keeps its previous value and no change
            ' notification is raised.
            If canChange Then
                _modeVersement = value
                Me.OnPropertyChanged(New PropertyChangedEventArgs("ModeVersement"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dollar gap copied from the selected category; IsEcartCategorieDefined reads the row itself,
    ''' not this field.
    ''' </summary>
    Public Property EcartCalcDollar() As Nullable(Of Decimal)
        Get
            Return _ecartCalcDollar
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            _ecartCalcDollar = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("EcartCalcDollar"))
        End Set
    End Property

    ''' <summary>
    ''' Percentage gap copied from the selected category.
    ''' </summary>
    Public Property EcartCalcPourcen() As Nullable(Of Decimal)
        Get
            Return _ecartCalcPourcen
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            _ecartCalcPourcen = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("EcartCalcPourcen"))
        End Set
    End Property

    ''' <summary>
    ''' Entered payment count; MettreAjour writes it to the category only for an exercise sub-file.
    ''' </summary>
    Public Property NbrVersement() As Nullable(Of Integer)
        Get
            Return _nbrVersement
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _nbrVersement = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("NbrVersement"))
        End Set
    End Property

    ''' <summary>
    ''' Set from the application state in AmorcerProprietes; true outside the read-only and estimate
    ''' states.
    ''' </summary>
    Public Property ActionsVisibles() As Boolean
        Get
            Return _actionsVisibles
        End Get
        Set(ByVal value As Boolean)
            _actionsVisibles = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ActionsVisibles"))
        End Set
    End Property

    ''' <summary>
    ''' Selon le mode d'évaluation et le sous-dossier choisie
    '''  Le tableau d'étalement des versements n'est possible que sur dossier d'exercice selon le formulaire d'origine.
    ''' donc, sous-dossier d'exercice peut calculer un étalement sur 1 à 5 versements, par contre, sous-dossier maintien il y a égalité des versements
    ''' </summary>
    ''' <returns>états de données</returns>
    Public ReadOnly Property EstEtalementVersementVisible() As Boolean
        Get

            'Il faut faire ce test, il semble que pour un dossier maintien, le champs du nbr de versement est à 1 au lieu de null.  Bug pas réglable. On est en VB6
            If EstModeEvenement() Then Return False
            ' Spreading is shown only when no event is in progress, the sub-file is not of
            ' maintenance type and at least one payment date is visible; for example,
            ' NbVersementMax of 0 hides it even on an exercise sub-file.
            If TypeSousDossier.EstDossierMaintient(MainContext.SousDossier.sdoss_type) OrElse NbVersementMax <= 0 Then
                Return False
            Else
                Return True
            End If
        End Get

    End Property

    ''' <summary>
    ''' Fournir le nombre de versement de la categorie (peut varier de 1 a 5)
    ''' </summary>
    Public ReadOnly Property NbVersementMax() As Integer
        Get

            '0 : aucun versement (pour la table de repartition)

            Dim retour As Integer = 0
            ' Select Case True takes the first case that is True, checking from 5 down; for
            ' example, with payments 1 to 3 visible and 4 and 5 hidden, the result is 3. Each flag
            ' queries the categories again, so one read may run up to five filters.
            Select Case True
                Case IsDateVersement5Visible
                    retour = 5
                Case IsDateVersement4Visible
                    retour = 4
                Case IsDateVersement3Visible
                    retour = 3
                Case IsDateVersement2Visible
                    retour = 2
                Case IsDateVersement1Visible
                    retour = 1
            End Select

            Return retour

        End Get
    End Property

    ''' <returns>états de données</returns>
    Public ReadOnly Property IsTypeSousDossierExercice() As Boolean
        Get
            ' During an event this reports False, which makes IsTypeSousDossierMaintien True even
            ' when the sub-file is of exercise type.
            If EstModeEvenement() Then Return False
            'Possibiliter d'avoir plusieurs versement que pour dossier d'exercice (puisque dossiers maintien, ils sont egaux)
            Return Not TypeSousDossier.EstDossierMaintient(MainContext.SousDossier.sdoss_type)

        End Get
    End Property

    ''' <returns>états de données</returns>
    Public ReadOnly Property IsTypeSousDossierMaintien() As Boolean
        Get
            ' Plain negation, so it is also True whenever an event is in progress.
            Return Not IsTypeSousDossierExercice

        End Get

    End Property

    ''' <returns>états de données</returns>
    Public ReadOnly Property IsModeVersementDollarSelectionne() As Boolean
        Get
            ' Compares the current mode with the dollar character code; ModeVersement's getter
            ' supplies a default, so the Nothing check guards only against a setter call with
            ' Nothing.
            Dim retour As Boolean = False
            If ModeVersement IsNot Nothing Then
                retour = ModeVersement.Equals(Enums.ModeVersement.ModeVersementToChar(Enums.ModeVersement.ModeVersementValeur.Dollar))
            End If

            ' And evaluates both operands; the result is True only for an exercise sub-file using
            ' the dollar mode.
            Return retour And IsTypeSousDossierExercice
        End Get
    End Property

    ''' <returns>états de données</returns>
    Public ReadOnly Property IsModeVersementPourcSelectionne() As Boolean
        Get
            Dim retour As Boolean = False
            If ModeVersement IsNot Nothing Then
                ' Same test against the percentage character code, again restricted to an exercise
                ' sub-file.
                retour = ModeVersement.Equals(Enums.ModeVersement.ModeVersementToChar(Enums.ModeVersement.ModeVersementValeur.Pourcentage))
            End If
            Return retour And IsTypeSousDossierExercice
        End Get
    End Property

    ''' <summary>
    ''' Determiner si l'écart est defini
    ''' </summary>
    Public ReadOnly Property IsEcartCategorieDefined() As Boolean
        Get
            ' True only when a category is selected and its dollar gap is non-null and non-zero;
            ' the percentage gap plays no part here.
            If CategorieSelectionne Is Nothing OrElse CategorieSelectionne.Iscateg_ecart_calc_dollarNull() OrElse
               CategorieSelectionne.categ_ecart_calc_dollar.Equals(0) Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property


#End Region


    Public Overrides ReadOnly Property EstEtapeSuivanteDisponible() As Boolean
        Get

            Dim retour As Boolean = False

            ' Exercise branch: the step can be left only when no category with a non-zero dollar
            ' gap still lacks a payment count, using the same filter as the first pass of
            ' SelectionnerCategorie.
            If IsTypeSousDossierExercice Then 'Dossier exercice

                'en création, si demandé, désactiver étalement de versement si aucune categorie de niveau 2 a de l'écart
                Dim nbCategAvecEcart As Integer = Categories.Where(Function(ligne) _
                                                                      ligne.Iscateg_ecart_calc_dollarNull() = False AndAlso
                                                                      Not ligne.categ_ecart_calc_dollar.Equals(0) AndAlso
                                                                      (ligne.Iscateg_nbr_versementNull() OrElse ligne.categ_nbr_versement.Equals(0))
                                                                     ).Count
                ' For example, two gap categories with counts 3 and 0 give nbCategAvecEcart = 1,
                ' so retour is False until the second count is entered.
                retour = nbCategAvecEcart = 0


            Else 'Dossier maintien

                ' Maintenance branch: here a gap counts only when it is strictly positive, so
                ' negative gaps are ignored, unlike the exercise branch, which takes any non-zero
                ' gap.
                Dim nbCategAvecEcart As Integer = Categories.Where(Function(ligne) _
                                                                       ligne.Iscateg_ecart_calc_dollarNull() = False AndAlso
                                                                       ligne.categ_ecart_calc_dollar > 0).Count

                'Pour la cration
                If MainContext.EtatApplication = EnumEtatApplication.Creation Then
                    ' In creation, moving on requires a first payment date unless no category has
                    ' a positive gap; other states always allow it.
                    retour = DatePremierVersement IsNot Nothing OrElse nbCategAvecEcart = 0

                Else 'Modification, on veut que le user accede toujours a cette page
                    retour = True
                End If

            End If

            ' The base class's own condition must also hold; either one being False blocks the
            ' next step.
            If Not MyBase.EstEtapeSuivanteDisponible OrElse Not retour Then
                Return False
            Else
                Return True
            End If

        End Get
    End Property

    Public ReadOnly Property Count_RemunerationGlobaleDetaille_Pct() As Integer
        Get

            ' A new model is built and queried on every read, so the count always reflects the
            ' database but costs a query each time.
            Dim _modelRemunerationGlobaleDetaillee As New V_remunerationGlobaleDetaillee(MainContext.DossiersID)
            Return _modelRemunerationGlobaleDetaillee.Count_RemunerationGlobaleDetaille_Pct(MainContext.SousDossierID)


        End Get
    End Property

    Public ReadOnly Property EstEvenementEcartPresent As Boolean
        Get
            ' Passes through the main context's flag unchanged.
            Return MainContext.EstEvenementEcartPresent
        End Get
    End Property

End Class
