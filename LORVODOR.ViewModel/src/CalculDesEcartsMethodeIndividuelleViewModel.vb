' Drives a screen that shows one job category's individual-method gap results, computed both by
' point value and by rule of three, and lets the user save which method applies. Setting
' CategorieSelectionne, either directly or through SelectionnerCategorie, runs the inherited
' AssignerProprietes. AssignerProprietesSpecifique then copies the row's nullable columns into
' backing fields and raises change notifications for every bound property, computed ones included.
' Data tables load lazily from models built with MainContext.DossiersID, are filtered by
' MainContext.SousDossierID and stay cached in fields. MettreAjour saves the chosen method, drops
' the category cache and reselects the same category from freshly loaded rows.
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.ViewModel.Base

Public Class CalculDesEcartsMethodeIndividuelleViewModel
    Inherits ViewModelBase
    Public Sub New(mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
    End Sub

#Region "Methodes"
    ''' <summary>
    ''' Resets every field that AssignerProprietesSpecifique fills from the row. That method assigns
    ''' a field only when its column is not null, so without this reset a null column would keep the
    ''' previous category's value. Fields are written directly here, so no change notification is
    ''' raised.
    ''' </summary>
    Protected Overrides Sub AmorcerProprietes()
        _nomCategorie = Nothing
        _choixModInd = Nothing
        _tauxHoraire = Nothing
        _tauxMetIndPoint = Nothing
        _ecartMetIndPoint = Nothing
        _tauxMetIndRegleTrois = Nothing
        _ecartMetIndRegleTrois = Nothing
        _comparateursRegle3 = Nothing
        _comparateursValPt = Nothing
    End Sub

    ''' <summary>
    ''' Change notifications are raised after the If block, so they also fire when no category is
    ''' selected and bindings refresh to the cleared values.
    ''' </summary>
    Protected Overrides Sub AssignerProprietesSpecifique()
        If Not CategorieSelectionne Is Nothing Then
            _nomCategorie = CategorieSelectionne.categ_nom
            ' Unlike the other columns, Renum_glob is read without a null check.
            _tauxHoraire = CDbl(CategorieSelectionne.Renum_glob)

            If Not CategorieSelectionne.Iscateg_choix_mod_indNull Then
                _choixModInd = CategorieSelectionne.categ_choix_mod_ind
            End If

            If Not CategorieSelectionne.IsM_ind_pointNull Then
                _tauxMetIndPoint = CategorieSelectionne.M_ind_point
            End If

            If Not CategorieSelectionne.IsEcart_methd_inv_valPointNull Then
                _ecartMetIndPoint = CategorieSelectionne.Ecart_methd_inv_valPoint
            End If

            If Not CategorieSelectionne.IsRegle_troisNull Then
                _tauxMetIndRegleTrois = CategorieSelectionne.Regle_trois
            End If

            If Not CategorieSelectionne.IsEcart_methd_inv_RegTroisNull Then
                _ecartMetIndRegleTrois = CategorieSelectionne.Ecart_methd_inv_RegTrois
            End If

            If Not CategorieSelectionne.IscomparateurRegle3LongNull Then
                _comparateursRegle3 = CategorieSelectionne.comparateurRegle3Long
            End If

            If Not CategorieSelectionne.IscomparateurValPtLongNull Then
                _comparateursValPt = CategorieSelectionne.comparateurValPtLong
            End If
        End If

        ' The list includes derived properties (the Affiche strings, IsNotPaire, the availability
        ' flags and the two comparator arrays) because their getters read the fields or
        ' CategorieSelectionne rather than raising their own notifications.
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("NomCategorie"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("TauxHoraire"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ChoixModInd"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("TauxMetIndPoint"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EcartMetIndPoint"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EcartMetIndPointAffiche"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("TauxMetIndRegleTrois"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EcartMetIndRegleTrois"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EcartMetIndRegleTroisAffiche"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ComparateursValPt"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ComparateursRegle3"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsNotPaire"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EstMethodeRegleTroisDisponible"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EstMethodeValeurUnPointDisponible"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategoriesValeurPoint"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategoriesRegle3"))
    End Sub

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "CalculDesEcartsMethodeIndividuelle"
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()
    End Sub

    Protected Overrides Sub InitierClasse()
    End Sub

    ''' <summary>
    ''' Only the method choice is persisted. The stored row is fetched by ID, changed only when
    ''' ChoixModInd has a value (null keeps the stored choice) and saved. The category list is then
    ''' reloaded so the selection points at current data. Returns True whenever no exception occurs.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean
        If Not CategorieSelectionne Is Nothing Then
            Dim modelCategorie As New Model.Categorie_Emploi(Me.MainContext.DossiersID)

            ' The view row behind CategorieSelectionne is not written to; the editable row is
            ' loaded separately through the Categorie_Emploi model, keyed by the same
            ' categ_empl_ID.
            Dim categorie = modelCategorie.GetData(New LORVODOR.Data.Entites.Categorie_EmploiCritere With {.Categ_empl_ID = CategorieSelectionne.categ_empl_ID}).FirstOrDefault
            If Not ChoixModInd Is Nothing Then
                categorie.categ_choix_mod_ind = ChoixModInd
            End If
            modelCategorie.Update(categorie)

            ' Clearing the cache makes the Categories getter on the next line query again, and the
            ' reselection reruns the property assignment from the refreshed row.
            Categories = Nothing
            CategorieSelectionne = Categories.Where(Function(c) c.categ_empl_ID = categorie.categ_empl_ID).FirstOrDefault

        End If

        Return True
    End Function

    Protected Overrides ReadOnly Property ProprietesListe As System.Collections.Generic.List(Of String)
        Get
            Return New List(Of String)
        End Get
    End Property

    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

    Default Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Checks run in a fixed order: a failure from the method-evaluation rule is returned first,
    ''' and the page-access rule is consulted only when that rule passes.
    ''' </summary>
    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        Dim exception = RMU_15_ValiderMethodeEvaluation(args)
        If Not exception Is Nothing Then
            Return exception
        End If
        Return RMU_00_ValiderAccesPage()
    End Function

    ''' <summary>
    ''' Chooses a default category in two passes. The first pass takes the first row where both
    ''' categ_choix_mod_ind and Paire are null. Failing that, it takes the first row where Paire is
    ''' null, whatever its choice. Example: with rows A (choice 1, Paire null) and B (choice null,
    ''' Paire null), B is chosen; with only A, the second pass picks A. If neither pass matches, the
    ''' selection becomes Nothing.
    ''' </summary>
    Public Sub SelectionnerCategorie()
        Dim categorieSelectionnerMod = Categories.Where(Function(r As LORVODOR.Data.Entites.V_categ_ResltDataSet.V_categ_ResltRow)
                                                            ' Not (Not x OrElse Not y) equals x AndAlso y, so
                                                            ' this is true only when both columns are null.
                                                            Return Not (Not r.Iscateg_choix_mod_indNull OrElse Not r.IsPaireNull)
                                                        End Function).FirstOrDefault

        If categorieSelectionnerMod Is Nothing Then
            categorieSelectionnerMod = Categories.Where(Function(r As LORVODOR.Data.Entites.V_categ_ResltDataSet.V_categ_ResltRow)
                                                            Return (r.IsPaireNull)
                                                        End Function).FirstOrDefault
        End If

        CategorieSelectionne = categorieSelectionnerMod
    End Sub

#End Region

#Region "Proprietes"
    ''' <summary>
    ''' Loaded on first read for the current sous-dossier. Setting Nothing forces a reload on the
    ''' next read, which MettreAjour relies on.
    ''' </summary>
    Public Property Categories As V_categ_ResltDataSet.V_categ_ResltDataTable
        Get
            If _categories Is Nothing Then
                Dim modelCategorie As New Model.V_categ_Reslt(MainContext.DossiersID)
                _categories = modelCategorie.GetData(New LORVODOR.Data.Entites.V_categ_ResltCritere With {.Sous_dossierID = MainContext.SousDossierID})
            End If
            Return _categories
        End Get
        Set(value As V_categ_ResltDataSet.V_categ_ResltDataTable)
            _categories = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Categories"))
        End Set
    End Property

    ''' <summary>
    ''' Every assignment reruns AssignerProprietes, even with the same row, so all displayed fields
    ''' follow the selection.
    ''' </summary>
    Public Property CategorieSelectionne As V_categ_ResltDataSet.V_categ_ResltRow
        Get
            Return _categorieSelectionne
        End Get
        Set(value As V_categ_ResltDataSet.V_categ_ResltRow)
            _categorieSelectionne = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategorieSelectionne"))
            AssignerProprietes()
        End Set
    End Property

    Public Property NomCategorie As String
        Get
            Return _nomCategorie
        End Get
        Set(value As String)
            _nomCategorie = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("NomCategorie"))
        End Set
    End Property

    ''' <summary>
    ''' Matches categ_choix_mod_ind in the comparator table, where 1 feeds CategoriesValeurPoint and
    ''' 2 feeds CategoriesRegle3. MettreAjour writes it back only when it has a value.
    ''' </summary>
    Public Property ChoixModInd As Integer?
        Get
            Return _choixModInd
        End Get
        Set(value As Integer?)
            _choixModInd = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ChoixModInd"))
        End Set
    End Property

    Public Property TauxHoraire As Double?
        Get
            Return _tauxHoraire
        End Get
        Set(value As Double?)
            _tauxHoraire = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("TauxHoraire"))
        End Set
    End Property

    Public Property TauxMetIndPoint As Double?
        Get
            Return _tauxMetIndPoint
        End Get
        Set(value As Double?)
            _tauxMetIndPoint = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("TauxMetIndPoint"))
        End Set
    End Property

    ''' <summary>
    ''' EcartMetIndPointAffiche is derived from this value, so it is notified as well.
    ''' </summary>
    Public Property EcartMetIndPoint As Double?
        Get
            Return _ecartMetIndPoint
        End Get
        Set(value As Double?)
            _ecartMetIndPoint = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EcartMetIndPoint"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EcartMetIndPointAffiche"))
        End Set
    End Property

    ''' <summary>
    ''' Nothing when the gap is null, "-" when it is zero or negative, otherwise two decimals in the
    ''' current culture. For example 3.456 gives "3.46", and 0 or -1.2 gives "-".
    ''' </summary>
    Public ReadOnly Property EcartMetIndPointAffiche As String
        Get
            Dim ecartMetInd As String = Nothing
            If Not Me.EcartMetIndPoint Is Nothing Then
                If Me.EcartMetIndPoint > 0 Then
                    ecartMetInd = Me.EcartMetIndPoint.Value.ToString("0.00")
                Else
                    ecartMetInd = "-"
                End If
            End If
            Return ecartMetInd
        End Get
    End Property

    Public Property TauxMetIndRegleTrois As Double?
        Get
            Return _tauxMetIndRegleTrois
        End Get
        Set(value As Double?)
            _tauxMetIndRegleTrois = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("TauxMetIndRegleTrois"))
        End Set
    End Property

    ''' <summary>
    ''' EcartMetIndRegleTroisAffiche is derived from this value, so it is notified as well.
    ''' </summary>
    Public Property EcartMetIndRegleTrois As Double?
        Get
            Return _ecartMetIndRegleTrois
        End Get
        Set(value As Double?)
            _ecartMetIndRegleTrois = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EcartMetIndRegleTrois"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EcartMetIndRegleTroisAffiche"))
        End Set
    End Property

    ''' <summary>
    ''' Same formatting rule as EcartMetIndPointAffiche, applied to the rule-of-three gap.
    ''' </summary>
    Public ReadOnly Property EcartMetIndRegleTroisAffiche As String
        Get
            Dim ecartMetInd As String = Nothing
            If Not Me.EcartMetIndRegleTrois Is Nothing Then
                If Me.EcartMetIndRegleTrois > 0 Then
                    ecartMetInd = Me.EcartMetIndRegleTrois.Value.ToString("0.00")
                Else
                    ecartMetInd = "-"
                End If
            End If
            Return ecartMetInd
        End Get
    End Property

    ''' <summary>
    ''' Has no setter; only AssignerProprietesSpecifique changes the field, and it raises the
    ''' notification itself.
    ''' </summary>
    Public ReadOnly Property ComparateursRegle3 As String
        Get
            Return _comparateursRegle3
        End Get
    End Property

    Public ReadOnly Property ComparateursValPt As String
        Get
            Return _comparateursValPt
        End Get
    End Property

    ''' <summary>
    ''' True when the selected row's Paire column is null and False when nothing is selected, so it
    ''' never actually returns Nothing despite the nullable type.
    ''' </summary>
    Public ReadOnly Property IsNotPaire As Boolean?
        Get
            Dim NotPaire = False
            If Not Me.CategorieSelectionne Is Nothing Then
                NotPaire = Me.CategorieSelectionne.IsPaireNull
            End If
            Return NotPaire
        End Get
    End Property

    ''' <summary>
    ''' Restricted to rows whose Categ_decis_predomin is "M". It is cached for the life of this
    ''' instance, and no code here clears it.
    ''' </summary>
    Public ReadOnly Property CategoriesMasculine As V_categ_reslt_renmr_globlDataSet.V_categ_reslt_renmr_globlDataTable
        Get
            If _categoriesMasculine Is Nothing Then
                Dim modelCategorie As New Model.V_categ_reslt_renmr_globl(MainContext.DossiersID)
                _categoriesMasculine = modelCategorie.GetData(New LORVODOR.Data.Entites.V_categ_reslt_renmr_globlCritere With
                                                              {.Sous_dossierID = MainContext.SousDossierID,
                                                               .Categ_decis_predomin = "M"})
            End If
            Return _categoriesMasculine
        End Get
    End Property

    ''' <summary>
    ''' One results row per category is looked up by categ_empl_ID in the two availability flags
    ''' below.
    ''' </summary>
    Public ReadOnly Property ResultatsCategories As LORVODOR.Data.Entites.Categ_reslt_calclDataSet.categ_reslt_calclDataTable
        Get
            If _resultatsCategories Is Nothing Then
                Dim modelResultats As New Model.Categ_reslt_calcl(MainContext.DossiersID)
                _resultatsCategories = modelResultats.GetData(New Data.Entites.Categ_reslt_calclCritere With {.Sous_dossierID = MainContext.SousDossierID})
            End If
            Return _resultatsCategories
        End Get
    End Property


    ''' <summary>
    ''' Pairs a catgr_id_CEPF category with a catgr_id_CEPM category under a method code. Both
    ''' comparator arrays join against this table.
    ''' </summary>
    Private ReadOnly Property Comparateurs As LORVODOR.Data.Entites.Catgr_calcl_comprDataSet.catgr_calcl_comprDataTable
        Get
            If _comparateurs Is Nothing Then
                Dim modelComparateurs As New Model.Catgr_calcl_compr(MainContext.DossiersID)
                _comparateurs = modelComparateurs.GetData(New Data.Entites.Catgr_calcl_comprCritere With {.Sous_dossierID = MainContext.SousDossierID})
            End If
            Return _comparateurs
        End Get
    End Property

    ''' <summary>
    ''' Returns the "M" categories paired with the selected category under method 1. Each comparator
    ''' row whose catgr_id_CEPF is the selected ID contributes the category whose ID matches its
    ''' catgr_id_CEPM. Returns Nothing without a selection and an empty array when no pair matches.
    ''' </summary>
    Public ReadOnly Property CategoriesValeurPoint As LORVODOR.Data.Entites.V_categ_reslt_renmr_globlDataSet.V_categ_reslt_renmr_globlRow()
        Get
            If Not CategorieSelectionne Is Nothing Then
                Return (From c In CategoriesMasculine
                         Join catComp In Comparateurs
                         On c.categ_empl_ID Equals catComp.catgr_id_CEPM
                         Where catComp.catgr_id_CEPF = CategorieSelectionne.categ_empl_ID And catComp.categ_choix_mod_ind = 1
                         Select c).ToArray
            End If
            Return Nothing
        End Get
    End Property


    ''' <summary>
    ''' Same join as CategoriesValeurPoint, but keeps only pairs whose method code is 2.
    ''' </summary>
    Public ReadOnly Property CategoriesRegle3 As LORVODOR.Data.Entites.V_categ_reslt_renmr_globlDataSet.V_categ_reslt_renmr_globlRow()
        Get
            If Not CategorieSelectionne Is Nothing Then
                Return (From c In CategoriesMasculine
                         Join catComp In Comparateurs
                         On c.categ_empl_ID Equals catComp.catgr_id_CEPM
                         Where catComp.catgr_id_CEPF = CategorieSelectionne.categ_empl_ID And catComp.categ_choix_mod_ind = 2
                         Select c).ToArray
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' True only when the selected category has a results row with a non-null rule-of-three value.
    ''' FirstOrDefault over Booleans yields False when no results row exists.
    ''' </summary>
    Public ReadOnly Property EstMethodeRegleTroisDisponible As Boolean
        Get
            Dim estMethodeRegleTroisDisp = False
            If Not CategorieSelectionne Is Nothing Then
                estMethodeRegleTroisDisp = (From r In Me.ResultatsCategories
                                            Where r.categ_empl_ID = Me.CategorieSelectionne.categ_empl_ID
                                        Select Not r.Ismethd_indiv_regle_troisNull).FirstOrDefault
            End If
            Return estMethodeRegleTroisDisp
        End Get
    End Property

    ''' <summary>
    ''' Same lookup as EstMethodeRegleTroisDisponible, but it tests the point-value column.
    ''' </summary>
    Public ReadOnly Property EstMethodeValeurUnPointDisponible As Boolean
        Get
            Dim estMethodeRegleTroisDisp = False
            If Not CategorieSelectionne Is Nothing Then
                estMethodeRegleTroisDisp = (From r In Me.ResultatsCategories
                                            Where r.categ_empl_ID = Me.CategorieSelectionne.categ_empl_ID
                                   Select Not r.Ismethd_indiv_valr_pointNull).FirstOrDefault
            End If
            Return estMethodeRegleTroisDisp
        End Get
    End Property

    ''' <summary>
    ''' Reads straight through to MainContext and raises no notification of its own.
    ''' </summary>
    Public ReadOnly Property EstEvenementEcartPresent As Boolean
        Get
            Return MainContext.EstEvenementEcartPresent
        End Get
    End Property
#End Region

#Region "attributs"
    ''' <summary>
    ''' Of the cached tables, only _categories is ever reset (by MettreAjour); the other three keep
    ''' their first load.
    ''' </summary>
    Private _categories As V_categ_ResltDataSet.V_categ_ResltDataTable
    Private _resultatsCategories As LORVODOR.Data.Entites.Categ_reslt_calclDataSet.categ_reslt_calclDataTable
    Private _categoriesMasculine As V_categ_reslt_renmr_globlDataSet.V_categ_reslt_renmr_globlDataTable
    Private _comparateurs As LORVODOR.Data.Entites.Catgr_calcl_comprDataSet.catgr_calcl_comprDataTable
    Private _categorieSelectionne As V_categ_ResltDataSet.V_categ_ResltRow
    Private _nomCategorie As String
    Private _choixModInd As Integer?
    Private _tauxHoraire As Double?
    Private _tauxMetIndPoint As Double?
    Private _ecartMetIndPoint As Double?
    Private _tauxMetIndRegleTrois As Double?
    Private _ecartMetIndRegleTrois As Double?
    Private _comparateursRegle3 As String
    Private _comparateursValPt As String
#End Region

End Class
