' Edits one integer value, categ_valeur_pontg, for each job category of the current sub-file.
' Setting IDcategorieSelectionne picks a row and reruns the property assignment, so NomCategorie
' and ValeurPontg reflect that row. MettreAjour writes ValeurPontg back to the row, saves it,
' drops the cached table and view so they reload, and then reselects the same ID. Validation
' rejects a missing or zero value. The next step opens only when no category has a null or zero
' value.
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Utilitaires
Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.Model

Partial Public Class ValeursAutreMethodeViewModel
    Inherits ViewModelBase


#Region " Constructeurs "

    Public Sub New(ByVal mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
    End Sub

#End Region

#Region " Declaration "

    Protected Overrides Sub AmorcerProprietes()
        _nomCategorie = Nothing
        _valeurPontg = Nothing
    End Sub

    Protected Overrides ReadOnly Property Domaine() As String
        Get
            Return "ValeursAutreMethode"
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()

    End Sub

    Protected Overrides Sub InitierClasse()

    End Sub

    ''' <summary>
    ''' Finds the selected row in Categories, writes ValeurPontg into it and saves it through a
    ''' Categorie_Emploi model for the current file.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean
        Dim pontageRow As Categorie_EmploiDataSet.Categorie_EmploiRow
        pontageRow = Categories.Where(Function(c) c.categ_empl_ID.Equals(IDcategorieSelectionne)).FirstOrDefault
        ' Convert.ToInt32 turns a null Nullable into 0, so an empty field is stored as 0.
        pontageRow.categ_valeur_pontg = Convert.ToInt32(ValeurPontg)
        Dim cat_empl_Model As New Categorie_Emploi(MainContext.DossiersID)
        cat_empl_Model.Update(pontageRow)
        ' Clearing both caches makes their getters reload from storage on the next read, and each
        ' setter raises a change notification for bound views.
        Categories = Nothing
        CategoriesDataView = Nothing
        ' The ID setter always calls AssignerProprietes, even when the value is the same, so this
        ' reloads the fields from the freshly loaded table.
        IDcategorieSelectionne = pontageRow.categ_empl_ID
        Return True
    End Function

    Protected Overrides ReadOnly Property ProprietesListe() As System.Collections.Generic.List(Of String)
        Get
            Dim liste As New Generic.List(Of String)
            liste.Add("ValeurPontg")
            Return liste
        End Get
    End Property

    ''' <summary>
    ''' Copies the name and the points of the selected category into the fields. With no matching
    ''' category (ID 0), the fields stay empty as AmorcerProprietes left them.
    ''' </summary>
    Protected Overrides Sub AssignerProprietesSpecifique()
        Dim categorie = Categories.Where(Function(c) c.categ_empl_ID = IDcategorieSelectionne).FirstOrDefault
        If categorie IsNot Nothing Then
            _nomCategorie = categorie.categ_nom
            If Not categorie.Iscateg_valeur_pontgNull Then _valeurPontg = categorie.categ_valeur_pontg
        End If
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("NomCategorie"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ValeurPontg"))
    End Sub

    ''' <summary>
    ''' Deleting is not supported here, so this always reports no deletion.
    ''' </summary>
    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns the error text for a column, or Nothing when it is valid. Only ValeurPontg is
    ''' checked.
    ''' </summary>
    Default Protected Overrides ReadOnly Property Validation(ByVal columnName As String) As String
        Get
            Dim ErrorString As String = Nothing
            Select Case columnName
                Case "ValeurPontg"
                    ' For a null value, ValeurPontg = 0 yields Nothing, which If treats as False,
                    ' so the Is Nothing test is what catches the empty case.
                    If ValeurPontg = 0 OrElse ValeurPontg Is Nothing Then
                        ErrorString = GetDomaineValeurMessage("COM-000004")
                    End If
            End Select
            Return ErrorString
        End Get
    End Property

    Public Overrides Function ValiderEtape(ByVal args As String) As PropertyExceptionArgs
        Return RMU_03_ValiderPredominance(args)
    End Function


#End Region

#Region " Propriétés "

    Private _categories As Categorie_EmploiDataSet.Categorie_EmploiDataTable
    Public Property Categories() As Categorie_EmploiDataSet.Categorie_EmploiDataTable
        Get
            ' Loaded for the current sub-file on first read and after MettreAjour drops the cache.
            If _categories Is Nothing Then
                _categories = New Categorie_Emploi(MainContext.DossiersID).GetData(New Categorie_EmploiCritere With {.Sous_dossierID = MainContext.SousDossierID})
            End If
            Return _categories
        End Get
        Set(ByVal value As Categorie_EmploiDataSet.Categorie_EmploiDataTable)
            _categories = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Categories"))
        End Set
    End Property

    Private _categoriesDataView As DataView
    Public Property CategoriesDataView() As DataView
        Get
            If _categoriesDataView Is Nothing Then
                ' Builds the view over a detached copy of the rows, so edits made through the view
                ' do not reach Categories.
                _categoriesDataView = Categories.CopyToDataTable.AsDataView
            End If
            Return _categoriesDataView
        End Get
        Set(ByVal value As DataView)
            _categoriesDataView = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategoriesDataView"))
        End Set
    End Property

    ''' <summary>
    ''' Raises a change notification only when the name actually differs.
    ''' </summary>
    Public Property NomCategorie() As String
        Get
            Return _nomCategorie
        End Get
        Set(ByVal value As String)
            If _nomCategorie <> value Then
                _nomCategorie = value
                OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("NomCategorie"))
            End If
        End Set
    End Property
    Private _nomCategorie As String


    ''' <summary>
    ''' Unlike NomCategorie, this notifies on every assignment, even an unchanged value.
    ''' </summary>
    Public Property ValeurPontg() As Nullable(Of Int32)
        Get
            Return _valeurPontg
        End Get
        Set(ByVal value As Nullable(Of Int32))
            _valeurPontg = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ValeurPontg"))
        End Set
    End Property
    Private _valeurPontg As Nullable(Of Int32)

    Public Property CategorieSelectionneDataRowView() As System.Data.DataRowView
        Get
            Return _categorieSelectionneDataRowView
        End Get
        Set(ByVal value As System.Data.DataRowView)
            _categorieSelectionneDataRowView = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategorieSelectionneDataRowView"))
        End Set
    End Property
    Private _categorieSelectionneDataRowView As System.Data.DataRowView

    Public Property IDcategorieSelectionne() As Integer
        Get
            Return _iDcategorieSelectionne
        End Get
        Set(ByVal value As Integer)
            ' The order matters: the new ID is stored first, so the assignment that follows reads
            ' the right category.
            _iDcategorieSelectionne = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IDcategorieSelectionne"))
            AssignerProprietes()
        End Set
    End Property
    Private _iDcategorieSelectionne As Integer

    ''' <summary>
    ''' Needs both the base condition and no category with a null or zero value. For example, with
    ''' three categories whose values are 5, 0 and 2, the second one blocks the step.
    ''' </summary>
    Public Overrides ReadOnly Property EstEtapeSuivanteDisponible() As Boolean
        Get
            Dim catsManquantes = (From cat In Categories Where (cat.Iscateg_valeur_pontgNull OrElse cat.categ_valeur_pontg = 0) Select cat).FirstOrDefault
            If MyBase.EstEtapeSuivanteDisponible AndAlso catsManquantes Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
#End Region

End Class
