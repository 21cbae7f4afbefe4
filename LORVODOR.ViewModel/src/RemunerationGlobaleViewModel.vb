Imports System.ComponentModel
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.ViewModel.Enums.SousTypeAvantage

''' <summary>
''' Global compensation step. For each job category of the sub-file, the flexible pay and the
''' benefits with a monetary value are entered either in detail (one value per benefit sub-type,
''' Categorie_Emploi_Avantage) or as one global amount per hour (Categorie_Emploi), and an
''' authorised gap can be entered with its justification.
''' </summary>
Public Class RemunerationGlobaleViewModel
    Inherits ViewModelBase

    ''' <summary>
    ''' Tabs of the page, in the order of the TabItems.
    ''' </summary>
    Public Enum Tabs
        RemunerationFlexible
        AvantagesValeurPecuniaire
        EcartsAutorises
    End Enum

#Region "Attributs"
    Private WithEvents _categories As VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageDataTable
    Private WithEvents _avantages As VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet.vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable
    Private _categorieSelectionne As VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageRow
    Private _remunFlexible As Boolean = True
    Private _avantagePecun As Boolean = True
    Private _tabAffiche As Tabs
    Private _annulee As Boolean

    ''' <summary>
    ''' Benefit types counted as benefits with a monetary value (everything but normal hours and
    ''' flexible pay).
    ''' </summary>
    Private Shared ReadOnly TypesAvantagesValeurPecuniaire As Integer() = {TypeAvantage.TypeAvantageValeur.HeuresChomeesEtPayees, TypeAvantage.TypeAvantageValeur.Assurances, TypeAvantage.TypeAvantageValeur.Retraite, TypeAvantage.TypeAvantageValeur.AutresAvantagesHorsSalaire}
#End Region

    Public Sub New(ByVal mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
    End Sub

#Region "Propriétés"

    ''' <summary>
    ''' Categories of the sub-file with their global pay (dbo.GetvueCategorie_Emploi_Groupe_avantage).
    ''' </summary>
    Public ReadOnly Property Categories As VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageDataTable
        Get
            If _categories Is Nothing Then
                _categories = New VueCategorie_Emploi_Groupe_avantage(MainContext.DossiersID).GetData(New vueCategorie_Emploi_Groupe_avantageCritere With {.Sous_dossierID = MainContext.SousDossierID})
            End If
            Return _categories
        End Get
    End Property

    Public Property CategorieSelectionne As VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageRow
        Get
            Return _categorieSelectionne
        End Get
        Set(value As VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageRow)
            If value IsNot _categorieSelectionne Then
                _categorieSelectionne = value
                _avantages = Nothing
                OnPropertyChanged(New PropertyChangedEventArgs("CategorieSelectionne"))
                AssignerProprietes()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Benefit sub-types of the selected category with their values
    ''' (dbo.GetvueCategorie_Emploi_Avantage_Sous_type_avantage); Nothing without a selection.
    ''' </summary>
    Public ReadOnly Property Avantages As VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet.vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable
        Get
            If _avantages Is Nothing AndAlso CategorieSelectionne IsNot Nothing Then
                _avantages = New VueCategorie_Emploi_Avantage_Sous_type_avantage(MainContext.DossiersID).GetData(New vueCategorie_Emploi_Avantage_Sous_type_avantageCritere With {.Categ_empl_ID = CategorieSelectionne.categ_empl_ID})
            End If
            Return _avantages
        End Get
    End Property

    ''' <summary>
    ''' Flexible pay sub-types; an "other" sub-type shows once it is added (its description set).
    ''' </summary>
    Public ReadOnly Property AvantagesRemunerationFlexible As DataView
        Get
            Return VueAvantages(String.Format("Type_avantage_id = {0}", CInt(TypeAvantage.TypeAvantageValeur.RemunerationFlexible)))
        End Get
    End Property

    Public ReadOnly Property AvantagesValeurPecuniaire As DataView
        Get
            Return VueAvantages(String.Format("Type_avantage_id IN ({0})", String.Join(",", TypesAvantagesValeurPecuniaire)))
        End Get
    End Property

    ''' <summary>
    ''' True: flexible pay entered in detail; False: one global amount. The page confirms a switch
    ''' (preview "RemunFlexible"), which clears what was entered the other way.
    ''' </summary>
    Public Property RemunFlexible As Boolean
        Get
            Return _remunFlexible
        End Get
        Set(value As Boolean)
            If value <> _remunFlexible AndAlso ConfirmerChangement("RemunFlexible", value) Then
                _remunFlexible = value
                ViderSaisie(value, {CInt(TypeAvantage.TypeAvantageValeur.RemunerationFlexible)}, Categories.categ_remun_flexibleColumn)
                OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexible"))
                OnPropertyChanged(New PropertyChangedEventArgs("SontMontantGlobaux"))
            ElseIf value <> _remunFlexible Then
                ' Refused: the radio buttons read the kept value back.
                OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexible"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same as RemunFlexible for the benefits with a monetary value (preview "AvantagePecun").
    ''' </summary>
    Public Property AvantagePecun As Boolean
        Get
            Return _avantagePecun
        End Get
        Set(value As Boolean)
            If value <> _avantagePecun AndAlso ConfirmerChangement("AvantagePecun", value) Then
                _avantagePecun = value
                ViderSaisie(value, TypesAvantagesValeurPecuniaire, Categories.categ_avantage_pecunColumn)
                OnPropertyChanged(New PropertyChangedEventArgs("AvantagePecun"))
                OnPropertyChanged(New PropertyChangedEventArgs("SontMontantGlobaux"))
            ElseIf value <> _avantagePecun Then
                OnPropertyChanged(New PropertyChangedEventArgs("AvantagePecun"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' True when the selected category has an amount entered globally, which the calculation tool
    ''' would replace.
    ''' </summary>
    Public ReadOnly Property SontMontantGlobaux As Boolean
        Get
            Return CategorieSelectionne IsNot Nothing AndAlso (Not RemunFlexible OrElse Not AvantagePecun)
        End Get
    End Property

    Public Property TabAffiche As Tabs
        Get
            Return _tabAffiche
        End Get
        Set(value As Tabs)
            _tabAffiche = value
        End Set
    End Property

    ''' <summary>
    ''' Setting True drops every edit not saved and reloads the selected category's entry modes.
    ''' </summary>
    Public Property Annulee As Boolean
        Get
            Return _annulee
        End Get
        Set(value As Boolean)
            _annulee = value
            If value Then
                Categories.RejectChanges()
                If _avantages IsNot Nothing Then _avantages.RejectChanges()
                AssignerProprietes()
            End If
        End Set
    End Property

#End Region

#Region "Méthodes"

    Public Sub AjouterRFAutre()
        AjouterAutre(SousTypeAvantageValeur.RFAutre01, SousTypeAvantageValeur.RFAutre05, TypeAvantage.TypeAvantageValeur.RemunerationFlexible)
    End Sub

    Public Sub AjouterAssAutre()
        AjouterAutre(SousTypeAvantageValeur.AssAutre01, SousTypeAvantageValeur.AssAutre05, TypeAvantage.TypeAvantageValeur.Assurances)
    End Sub

    Public Sub AjouterRTAutre()
        AjouterAutre(SousTypeAvantageValeur.RTAutre01, SousTypeAvantageValeur.RTAutre05, TypeAvantage.TypeAvantageValeur.Retraite)
    End Sub

    Public Sub AjouterCPAutre()
        AjouterAutre(SousTypeAvantageValeur.CPAutre01, SousTypeAvantageValeur.CPAutre05, TypeAvantage.TypeAvantageValeur.HeuresChomeesEtPayees)
    End Sub

    Public Sub AjouterHSAutre()
        AjouterAutre(SousTypeAvantageValeur.HSAutre01, SousTypeAvantageValeur.HSAutre05, TypeAvantage.TypeAvantageValeur.AutresAvantagesHorsSalaire)
    End Sub

    ''' <summary>
    ''' Shows the first "other" sub-type of the range not shown yet, by giving it an empty
    ''' description; the row is created when the view has none. Nothing happens once all five are
    ''' shown or without a selected category.
    ''' </summary>
    Private Sub AjouterAutre(premier As SousTypeAvantageValeur, dernier As SousTypeAvantageValeur, type As TypeAvantage.TypeAvantageValeur)
        If Avantages Is Nothing Then Return
        For id As Integer = premier To dernier
            Dim ligne = Avantages.FirstOrDefault(Function(a) a.Sous_type_avntg_id = id)
            If ligne Is Nothing Then
                ligne = CType(Avantages.NewRow(), VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet.vueCategorie_Emploi_Avantage_Sous_type_avantageRow)
                ligne.Sous_type_avntg_id = id
                ligne.Type_avantage_id = type
                ligne.categ_empl_ID = CategorieSelectionne.categ_empl_ID
                ligne.IsSous_type_avantageAutre = 1
                ligne.IsGroupeAvantage = 0
                ligne.Descrip = String.Empty
                Avantages.Rows.Add(ligne)
                Exit For
            ElseIf ligne.IsNull("Descrip") Then
                ligne.Descrip = String.Empty
                Exit For
            End If
        Next
        OnPropertyChanged(New PropertyChangedEventArgs("AvantagesRemunerationFlexible"))
        OnPropertyChanged(New PropertyChangedEventArgs("AvantagesValeurPecuniaire"))
    End Sub

    Private Function VueAvantages(filtreType As String) As DataView
        If Avantages Is Nothing Then Return Nothing
        Return New DataView(Avantages, filtreType & " AND IsGroupeAvantage = 0 AND (IsSous_type_avantageAutre = 0 OR Descrip IS NOT NULL)", "Sous_type_avntg_id", DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' Asks the page (preview) before switching between detailed and global entry.
    ''' </summary>
    Private Function ConfirmerChangement(nomPropriete As String, valeur As Boolean) As Boolean
        If CategorieSelectionne Is Nothing Then Return False
        Dim apercu As New PreviewPropertyChangedEventArgs(nomPropriete) With {.Value = valeur}
        OnPreviewPropertyChanged(apercu)
        Return Not apercu.Cancel
    End Function

    ''' <summary>
    ''' Clears what was entered the other way: the detailed values of the types when switching to a
    ''' global amount, the global amount when switching to detailed entry.
    ''' </summary>
    Private Sub ViderSaisie(saisieDetaillee As Boolean, types As Integer(), colonneGlobale As DataColumn)
        If saisieDetaillee Then
            CategorieSelectionne(colonneGlobale) = DBNull.Value
        ElseIf Avantages IsNot Nothing Then
            For Each ligne In Avantages.Where(Function(a) types.Contains(a.Type_avantage_id) AndAlso a.IsGroupeAvantage = 0)
                ligne("Valeur") = DBNull.Value
            Next
        End If
    End Sub

    ''' <summary>
    ''' Hourly amount of a detailed value: a percentage applies to the category's hourly rate.
    ''' </summary>
    Private Shared Function MontantHoraire(ligne As VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet.vueCategorie_Emploi_Avantage_Sous_type_avantageRow, tauxHoraire As Decimal) As Decimal
        If ligne.IsNull("Valeur") Then Return 0D
        If Not ligne.IsNull("TypeDonnee") AndAlso ligne.TypeDonnee = TypeDonneeAvantage.TypeDonneeAvantageValeur.Pourcentage Then
            Return tauxHoraire * ligne.Valeur / 100D
        End If
        Return ligne.Valeur
    End Function

    Private Sub _categories_ColumnChanged(sender As Object, e As DataColumnChangeEventArgs) Handles _categories.ColumnChanged
        SetEstEtatChange(True)
    End Sub

    Private Sub _avantages_ColumnChanged(sender As Object, e As DataColumnChangeEventArgs) Handles _avantages.ColumnChanged
        SetEstEtatChange(True)
    End Sub

#End Region

#Region "ViewModelBase"

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "RemunerationGlobale"
        End Get
    End Property

    Protected Overrides ReadOnly Property ProprietesListe As List(Of String)
        Get
            Return New List(Of String) From {"EcartAutorise"}
        End Get
    End Property

    ''' <summary>
    ''' An authorised gap must be justified.
    ''' </summary>
    Default Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            If columnName = "EcartAutorise" AndAlso _categories IsNot Nothing Then
                If _categories.Any(Function(c) c.RowState <> DataRowState.Deleted AndAlso Not c.Iscateg_ecart_autoriseNull AndAlso c.categ_ecart_autorise <> 0 _
                                       AndAlso (c.Iscateg_just_ecart_autoriseNull OrElse String.IsNullOrWhiteSpace(c.categ_just_ecart_autorise))) Then
                    Return GetDomaineValeurMessage("RGL-000001")
                End If
            End If
            Return Nothing
        End Get
    End Property

    Protected Overrides Sub AmorcerProprietes()
        _remunFlexible = True
        _avantagePecun = True
    End Sub

    ''' <summary>
    ''' Entry modes of the selected category: global when a global amount is stored and no detailed
    ''' value is, detailed otherwise.
    ''' </summary>
    Protected Overrides Sub AssignerProprietesSpecifique()
        If CategorieSelectionne IsNot Nothing Then
            Dim detail = If(Avantages IsNot Nothing, Avantages.Where(Function(a) a.IsGroupeAvantage = 0 AndAlso Not a.IsNull("Valeur")).ToList(), New List(Of VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet.vueCategorie_Emploi_Avantage_Sous_type_avantageRow))
            _remunFlexible = CategorieSelectionne.Iscateg_remun_flexibleNull OrElse detail.Any(Function(a) a.Type_avantage_id = TypeAvantage.TypeAvantageValeur.RemunerationFlexible)
            _avantagePecun = CategorieSelectionne.Iscateg_avantage_pecunNull OrElse detail.Any(Function(a) TypesAvantagesValeurPecuniaire.Contains(a.Type_avantage_id))
        End If
        OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexible"))
        OnPropertyChanged(New PropertyChangedEventArgs("AvantagePecun"))
        OnPropertyChanged(New PropertyChangedEventArgs("SontMontantGlobaux"))
        OnPropertyChanged(New PropertyChangedEventArgs("Avantages"))
        OnPropertyChanged(New PropertyChangedEventArgs("AvantagesRemunerationFlexible"))
        OnPropertyChanged(New PropertyChangedEventArgs("AvantagesValeurPecuniaire"))
    End Sub

    Protected Overrides Sub EtapeIDChanged()
        _categories = Nothing
        _avantages = Nothing
        _categorieSelectionne = Nothing
        OnPropertyChanged(New PropertyChangedEventArgs("Categories"))
    End Sub

    Protected Overrides Sub InitierClasse()
    End Sub

    ''' <summary>
    ''' Saves the detailed values of the selected category (dbo.Add/UpdateCategorie_Emploi_Avantage);
    ''' in detailed mode its flexible pay and benefits become the sum of those values per hour. Every
    ''' category changed is then written (dbo.UpdateCategorie_Emploi) and the list is read again, which
    ''' recomputes the global pay; the same category stays selected.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean
        Dim idCategorie As Integer? = Nothing
        If CategorieSelectionne IsNot Nothing Then
            idCategorie = CategorieSelectionne.categ_empl_ID
            EnregistrerAvantages()
        End If

        Dim modeleCategorie As New Categorie_Emploi(MainContext.DossiersID)
        For Each ligne In Categories.Where(Function(c) c.RowState = DataRowState.Modified)
            Dim categorie = modeleCategorie.GetData(New Categorie_EmploiCritere With {.Categ_empl_ID = ligne.categ_empl_ID}).FirstOrDefault
            If categorie IsNot Nothing Then
                For Each colonne As String In {"categ_remun_flexible", "categ_avantage_pecun", "categ_ecart_autorise", "categ_just_ecart_autorise"}
                    categorie(colonne) = ligne(colonne)
                Next
                modeleCategorie.Update(categorie)
            End If
        Next

        _categories = Nothing
        _avantages = Nothing
        OnPropertyChanged(New PropertyChangedEventArgs("Categories"))
        _categorieSelectionne = Categories.FirstOrDefault(Function(c) idCategorie.HasValue AndAlso c.categ_empl_ID = idCategorie.Value)
        OnPropertyChanged(New PropertyChangedEventArgs("CategorieSelectionne"))
        AssignerProprietes()
        Return True
    End Function

    Private Sub EnregistrerAvantages()
        If _avantages Is Nothing Then Return
        Dim modeleAvantage As New Categorie_Emploi_Avantage(MainContext.DossiersID)
        Dim existants = modeleAvantage.GetData(New Categorie_Emploi_AvantageCritere With {.Categ_empl_ID = CategorieSelectionne.categ_empl_ID})
        Dim table As New Categorie_Emploi_AvantageDataSet.Categorie_Emploi_AvantageDataTable

        For Each ligne In _avantages.Where(Function(a) a.IsGroupeAvantage = 0 AndAlso (a.RowState = DataRowState.Added OrElse a.RowState = DataRowState.Modified))
            Dim avantage = CType(table.NewRow(), Categorie_Emploi_AvantageDataSet.Categorie_Emploi_AvantageRow)
            avantage.categ_empl_ID = CategorieSelectionne.categ_empl_ID
            avantage.Sous_type_avntg_id = ligne.Sous_type_avntg_id
            avantage("Categorie_Emploi_AvantageTypeDonnee") = If(ligne.IsNull("TypeDonnee"), ligne("Type_avntg_type_donne"), ligne("TypeDonnee"))
            avantage("Categorie_Emploi_AvantageValeur") = ligne("Valeur")
            avantage("Categorie_Emploi_avantageDesc") = ligne("Descrip")
            avantage("Categorie_Emploi_AvantageJustification") = ligne("Justification")
            If existants.Any(Function(a) a.Sous_type_avntg_id = ligne.Sous_type_avntg_id) Then
                modeleAvantage.Update(avantage)
            Else
                modeleAvantage.Insert(avantage)
            End If
        Next

        Dim taux As Decimal = If(CategorieSelectionne.IsNull("categ_taux_horaire"), 0D, CategorieSelectionne.categ_taux_horaire)
        Dim detail = _avantages.Where(Function(a) a.RowState <> DataRowState.Deleted AndAlso a.IsGroupeAvantage = 0)
        If RemunFlexible Then
            CategorieSelectionne.categ_remun_flexible = detail.Where(Function(a) a.Type_avantage_id = TypeAvantage.TypeAvantageValeur.RemunerationFlexible).Sum(Function(a) MontantHoraire(a, taux))
        End If
        If AvantagePecun Then
            CategorieSelectionne.categ_avantage_pecun = detail.Where(Function(a) TypesAvantagesValeurPecuniaire.Contains(a.Type_avantage_id)).Sum(Function(a) MontantHoraire(a, taux))
        End If
    End Sub

    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' The step follows the evaluation (either method), as the pay-gap steps do.
    ''' </summary>
    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        Dim resultat As PropertyExceptionArgs = RMU_15_ValiderMethodeEvaluation(args)
        If resultat IsNot Nothing Then Return resultat
        Return RMU_00_ValiderAccesPage()
    End Function

#End Region

End Class
