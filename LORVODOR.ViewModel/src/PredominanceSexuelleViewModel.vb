' Supports a page where each job category of the current sub-file is given a sex predominance
' rating and a final decision. Categories are loaded lazily through the Categorie_Emploi model and
' cached. A derived copy adds a computed "SoixantePerc" column for display. One selected row is
' copied into bindable properties by AssignerProprietesSpecifique. MettreAjour writes those
' properties back into the typed row, saves it, rebuilds the derived view and reselects the same
' category. EtapeIDChanged clears both caches and the selection, so the next read reloads
' everything.
Imports System.ComponentModel
Imports LORVODOR.Model
Imports LORVODOR.Data
Imports System.Linq
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.Utilitaires.StringUtilitaires
Imports LORVODOR.Data.Entites

Public Class PredominanceSexuelleViewModel
    Inherits ViewModelBase

#Region "Données pour la page"
    ''' <summary>
    ''' Cache for the categories of the current sub-file; it stays filled until EtapeIDChanged sets
    ''' it back to Nothing.
    ''' </summary>
    Private _categoriesEmplois As Categorie_EmploiDataSet.Categorie_EmploiDataTable
    Public ReadOnly Property CategoriesEmplois As Categorie_EmploiDataSet.Categorie_EmploiDataTable
        Get
            If _categoriesEmplois Is Nothing Then
                ' The model is built with the file IDs, and the criterion narrows the rows to the
                ' current SousDossierID.
                Dim modeleCategorieEmploi As New Categorie_Emploi(MainContext.DossiersID)
                Dim Critere As New Categorie_EmploiCritere()
                Critere.Sous_dossierID = MainContext.SousDossierID
                _categoriesEmplois = modeleCategorieEmploi.GetData(Critere)
            End If
            Return _categoriesEmplois
        End Get
    End Property
#End Region

#Region "Méthodes privées"
    ''' <summary>
    ''' Cache for the derived view; MettreAjour and EtapeIDChanged reset it to Nothing so the next
    ''' read rebuilds it from CategoriesEmplois.
    ''' </summary>
    Private _categoriesEmploisCalculee As DataView
    Public ReadOnly Property CategoriesEmploisCalculee As DataView
        Get
            If _categoriesEmploisCalculee Is Nothing Then
                'Effectuer des traitements sur le dataTable
                Dim dt As New DataTable

                ' CopyToDataTable throws on a source with no rows, hence the guard; with no
                ' categories, dt stays a bare table whose only column is SoixantePerc.
                If CategoriesEmplois.Rows.Count > 0 Then
                    ' Working on a copy keeps the extra SoixantePerc column out of the typed table
                    ' that MettreAjour saves.
                    dt = CategoriesEmplois.CopyToDataTable
                End If

                dt.Columns.Add(New DataColumn("SoixantePerc", System.Type.GetType("System.String")))

                Dim nbrFemme As Integer?
                Dim nbrHomme As Integer?
                ' Both counts are reset on each row so that a DBNull in one row cannot inherit the
                ' count read from the previous row.
                For Each row As DataRow In dt.Rows
                    nbrFemme = Nothing
                    nbrHomme = Nothing

                    If row.Item("categ_nbr_femme") IsNot DBNull.Value Then
                        nbrFemme = Convert.ToInt32(row.Item("categ_nbr_femme"))
                    End If

                    If row.Item("categ_nbr_homme") IsNot DBNull.Value Then
                        nbrHomme = Convert.ToInt32(row.Item("categ_nbr_homme"))
                    End If

                    ' Stores the text form of the rating, for example 7 women and 3 men give
                    ' Feminin, while a missing count gives NonDefini.
                    row.Item("SoixantePerc") = PredominanceSexuelle.PredominanceSexuelleToString(Determiner60Pourcent(nbrFemme, nbrHomme))
                Next

                _categoriesEmploisCalculee = dt.AsDataView
            End If
            Return _categoriesEmploisCalculee
        End Get
    End Property

    ''' <summary>
    ''' Returns NonDefini unless both counts are known, and otherwise compares each share of the
    ''' total to 60 %. Women are tested first. For example, 6 women and 4 men give 0.6, so the
    ''' result is Feminin; 3 and 7 give Masculin; 5 and 5 give Neutre. When both counts are 0, the
    ''' division yields NaN, both comparisons are false, and the result is Neutre.
    ''' </summary>
    Private Function Determiner60Pourcent(nbFemmes As Integer?, nbHomme As Integer?) As PredominanceSexuelle.PredominanceSexuelleValeur
        Dim retour = PredominanceSexuelle.PredominanceSexuelleValeur.NonDefini
        If nbFemmes.HasValue AndAlso nbHomme.HasValue Then
            Dim nbFemme = nbFemmes.Value
            Dim nbHommes = nbHomme.Value
            Dim nbTotal = nbFemme + nbHommes
            If nbFemme / nbTotal >= 0.6 Then
                retour = PredominanceSexuelle.PredominanceSexuelleValeur.Feminin
            ElseIf nbHommes / nbTotal >= 0.6 Then
                retour = PredominanceSexuelle.PredominanceSexuelleValeur.Masculin

            Else
                retour = PredominanceSexuelle.PredominanceSexuelleValeur.Neutre
            End If
        End If
        Return retour
    End Function

    ''' <summary>
    ''' Maps the selected DataRowView back to its typed row by categ_empl_ID, so that MettreAjour
    ''' can edit the row that will be saved. With no selection the lookup uses ID 0.
    ''' </summary>
    Private ReadOnly Property CategorieEmploisSelectionne As Categorie_EmploiDataSet.Categorie_EmploiRow
        Get
            If CategoriesEmplois IsNot Nothing Then
                Dim categEmploiID As Integer = 0
                If CategorieEmploisSelectionneDataRowView IsNot Nothing Then
                    categEmploiID = Convert.ToInt32(CategorieEmploisSelectionneDataRowView("categ_empl_ID"))
                End If
                ' Each read of this property runs the query again, so AssignerProprietesSpecifique
                ' performs one lookup per reference.
                Dim row As Categorie_EmploiDataSet.Categorie_EmploiRow = (From categorie In CategoriesEmplois
                                    Where categorie.categ_empl_ID = categEmploiID
                                    Select categorie).FirstOrDefault()
                Return row
            End If
            Return Nothing
        End Get
    End Property
#End Region

#Region "Données de la page sous forme de propriétés pour faciliter l'écriture du binding à la View"

    Private _nomCategorie As String
    Public Property NomCategorie() As String
        Get
            Return _nomCategorie
        End Get
        Set(value As String)
            ' The VB string comparison treats Nothing and "" as equal, so switching between them
            ' raises no event.
            If _nomCategorie <> value Then
                _nomCategorie = value
                OnPropertyChanged(New PropertyChangedEventArgs("NomCategorie"))
            End If
        End Set
    End Property

    Private _nombreDHommes As Integer?
    Public Property NombreDHommes() As Integer?
        Get
            Return _nombreDHommes
        End Get
        Set(value As Integer?)
            ' A comparison involving a null Integer? yields Nothing, which fails the If test. The
            ' explicit HasValue checks therefore make any change to or from null raise the events,
            ' including null to null.
            If Not _nombreDHommes.HasValue OrElse Not value.HasValue OrElse _nombreDHommes <> value Then
                _nombreDHommes = value
                OnPropertyChanged(New PropertyChangedEventArgs("NombreDHommes"))
                ' SoixantePerc is derived from both counts, so bindings to it must refresh
                ' whenever a count changes.
                OnPropertyChanged(New PropertyChangedEventArgs("SoixantePerc"))
            End If
        End Set
    End Property

    Private _nombreDFemmes As Integer?
    Public Property NombreDFemmes() As Integer?
        Get
            Return _nombreDFemmes
        End Get
        Set(value As Integer?)
            If Not _nombreDFemmes.HasValue OrElse Not value.HasValue OrElse _nombreDFemmes <> value Then
                _nombreDFemmes = value
                OnPropertyChanged(New PropertyChangedEventArgs("NombreDFemmes"))
                OnPropertyChanged(New PropertyChangedEventArgs("SoixantePerc"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Recomputed on every read from the current counts; nothing is cached.
    ''' </summary>
    Public ReadOnly Property SoixantePerc() As PredominanceSexuelle.PredominanceSexuelleValeur
        Get
            Return Determiner60Pourcent(Me.NombreDFemmes, Me.NombreDHommes)
        End Get
    End Property

    Private _stereotype As PredominanceSexuelle.PredominanceSexuelleValeur
    Public Property Stereotype() As PredominanceSexuelle.PredominanceSexuelleValeur
        Get
            Return _stereotype
        End Get
        Set(value As PredominanceSexuelle.PredominanceSexuelleValeur)
            If _stereotype <> value Then
                _stereotype = value
                OnPropertyChanged(New PropertyChangedEventArgs("Stereotype"))
            End If
        End Set
    End Property

    Private _historique As PredominanceSexuelle.PredominanceSexuelleValeur
    Public Property Historique() As PredominanceSexuelle.PredominanceSexuelleValeur
        Get
            Return _historique
        End Get
        Set(value As PredominanceSexuelle.PredominanceSexuelleValeur)
            If _historique <> value Then
                _historique = value
                OnPropertyChanged(New PropertyChangedEventArgs("Historique"))
            End If
        End Set
    End Property

    Private _pourcentageEffectif As PredominanceSexuelle.PredominanceSexuelleValeur
    Public Property PourcentageEffectif() As PredominanceSexuelle.PredominanceSexuelleValeur
        Get
            Return _pourcentageEffectif
        End Get
        Set(value As PredominanceSexuelle.PredominanceSexuelleValeur)
            If _pourcentageEffectif <> value Then
                _pourcentageEffectif = value
                OnPropertyChanged(New PropertyChangedEventArgs("PourcentageEffectif"))
            End If
        End Set
    End Property

    Private _decision As PredominanceSexuelle.PredominanceSexuelleValeur
    Public Property Decision() As PredominanceSexuelle.PredominanceSexuelleValeur
        Get
            Return _decision
        End Get
        Set(value As PredominanceSexuelle.PredominanceSexuelleValeur)
            If _decision <> value Then
                _decision = value
                OnPropertyChanged(New PropertyChangedEventArgs("Decision"))
            End If
        End Set
    End Property

    Private _justification As String
    Public Property Justification() As String
        Get
            Return _justification
        End Get
        Set(value As String)
            If _justification <> value Then
                _justification = value
                OnPropertyChanged(New PropertyChangedEventArgs("Justification"))
            End If
        End Set
    End Property

    Private _categorieEmploisSelectionneDataRowView As DataRowView
    Public Property CategorieEmploisSelectionneDataRowView As DataRowView
        Get
            ' When nothing is selected yet, this getter picks a row itself. It raises
            ' PropertyChanged and calls AssignerProprietes from inside the getter, so the first
            ' read by the view also fills the detail properties.
            If _categorieEmploisSelectionneDataRowView Is Nothing AndAlso CategoriesEmploisCalculee IsNot Nothing AndAlso CategoriesEmploisCalculee.Count > 0 Then
                'Retourner la première catégorie qui n'a pas eu de décision
                'Si toutes les catégories ont eu une décision, retourner la première sans tenir compte de ce critère
                Dim firstItem As DataRowView = Nothing
                ' A category counts as undecided when its decision column is DBNull or an empty
                ' string.
                firstItem = (From c As DataRowView In CategoriesEmploisCalculee
                             Where c("categ_decis_predomin") Is DBNull.Value OrElse String.IsNullOrEmpty(Convert.ToString(c("categ_decis_predomin")))
                             Select c).FirstOrDefault


                ' Every category already has a decision, so the first row of the view is used
                ' instead.
                If firstItem Is Nothing AndAlso CategoriesEmploisCalculee IsNot Nothing AndAlso CategoriesEmploisCalculee.Table.Rows.Count > 0 Then
                    firstItem = CategoriesEmploisCalculee(0)
                End If

                _categorieEmploisSelectionneDataRowView = firstItem
                OnPropertyChanged(New PropertyChangedEventArgs("CategorieEmploisSelectionneDataRowView"))
                AssignerProprietes()
            End If
            Return _categorieEmploisSelectionneDataRowView
        End Get
        Set(value As DataRowView)
            ' This is a reference comparison: assigning the same DataRowView instance again does
            ' not reload the properties, but a new view instance for the same category does.
            If _categorieEmploisSelectionneDataRowView IsNot value Then
                _categorieEmploisSelectionneDataRowView = value
                OnPropertyChanged(New PropertyChangedEventArgs("CategorieEmploisSelectionneDataRowView"))
                AssignerProprietes()
            End If
        End Set
    End Property

    Private _tousCategoriesOntDecision As String
    Public Property TousCategoriesOntDecision As String
        Get
            Return _tousCategoriesOntDecision
        End Get
        Set(value As String)
            If _tousCategoriesOntDecision <> value Then
                _tousCategoriesOntDecision = value
                OnPropertyChanged(New PropertyChangedEventArgs("TousCategoriesOntDecision"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' The next step is offered only when the base class allows it and no category has a missing
    ''' decision. A decision counts as missing when it is null, DBNull, or the text of NonDefini.
    ''' This check reads the typed table, not the derived view.
    ''' </summary>
    Public Overrides ReadOnly Property EstEtapeSuivanteDisponible As Boolean
        Get
            Dim firstItem As Categorie_EmploiDataSet.Categorie_EmploiRow = (From c As Categorie_EmploiDataSet.Categorie_EmploiRow In CategoriesEmplois
                 Where c.Iscateg_decis_predominNull OrElse
                     c.categ_decis_predomin Is DBNull.Value OrElse
                     c.categ_decis_predomin = Enums.PredominanceSexuelle.PredominanceSexuelleToString(Enums.PredominanceSexuelle.PredominanceSexuelleValeur.NonDefini)
                 Select c).FirstOrDefault()
            If Not MyBase.EstEtapeSuivanteDisponible OrElse firstItem IsNot Nothing Then
                Return False
            End If
            Return True
        End Get
    End Property
#End Region


    Public Sub New(mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
        ' Puts the backing fields in their default state before any category is selected.
        AmorcerProprietes()
    End Sub

    ''' <summary>
    ''' Assigns the backing fields directly so that no per-property event or SoixantePerc refresh
    ''' fires while the copy is half done. A null column leaves its field as it was before this
    ''' call.
    ''' </summary>
    Protected Overrides Sub AssignerProprietesSpecifique()
        If CategorieEmploisSelectionneDataRowView IsNot Nothing Then
            _nomCategorie = CategorieEmploisSelectionne.categ_nom
            If Not CategorieEmploisSelectionne.Iscateg_nbr_hommeNull Then _nombreDHommes = CategorieEmploisSelectionne.categ_nbr_homme
            If Not CategorieEmploisSelectionne.Iscateg_nbr_femmeNull Then _nombreDFemmes = CategorieEmploisSelectionne.categ_nbr_femme
            If Not CategorieEmploisSelectionne.Iscateg_stereotypeNull Then _stereotype = PredominanceSexuelle.StringToPredominanceSexuelle(CategorieEmploisSelectionne.categ_stereotype)
            If Not CategorieEmploisSelectionne.Iscateg_historiqueNull Then _historique = PredominanceSexuelle.StringToPredominanceSexuelle(CategorieEmploisSelectionne.categ_historique)
            If Not CategorieEmploisSelectionne.Iscateg_pourcen_effectifNull Then _pourcentageEffectif = PredominanceSexuelle.StringToPredominanceSexuelle(CategorieEmploisSelectionne.categ_pourcen_effectif)
            If Not CategorieEmploisSelectionne.Iscateg_decis_predominNull Then _decision = PredominanceSexuelle.StringToPredominanceSexuelle(CategorieEmploisSelectionne.categ_decis_predomin)
            If Not CategorieEmploisSelectionne.Iscateg_just_decis_predominNull Then _justification = CategorieEmploisSelectionne.categ_just_decis_predomin
        End If

        ' An empty property name in PropertyChangedEventArgs tells WPF bindings that every
        ' property changed, so one event refreshes the whole form.
        OnPropertyChanged(New PropertyChangedEventArgs(Nothing))
    End Sub

    Protected Overrides ReadOnly Property Domaine() As String
        Get
            Return "PredominanceSexuelle"
        End Get
    End Property

    Protected Overrides Sub AmorcerProprietes()
        _nomCategorie = Nothing
        _nombreDHommes = Nothing
        _nombreDFemmes = Nothing
        _stereotype = PredominanceSexuelle.PredominanceSexuelleValeur.NonDefini
        _historique = PredominanceSexuelle.PredominanceSexuelleValeur.NonDefini
        _pourcentageEffectif = PredominanceSexuelle.PredominanceSexuelleValeur.NonDefini
        _decision = PredominanceSexuelle.PredominanceSexuelleValeur.NonDefini
        _justification = Nothing
    End Sub

    ''' <summary>
    ''' Requires a selected category, since the row from CategorieEmploisSelectionne is edited
    ''' directly. The row is updated in place in the cached typed table, and only the derived view
    ''' is rebuilt.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean
        Dim row As Categorie_EmploiDataSet.Categorie_EmploiRow = CategorieEmploisSelectionne
        If Me.NombreDHommes IsNot Nothing Then
            row.categ_nbr_homme = Me.NombreDHommes.Value
        Else
            row.Setcateg_nbr_hommeNull()
        End If

        If Me.NombreDFemmes IsNot Nothing Then
            row.categ_nbr_femme = Me.NombreDFemmes.Value
        Else
            row.Setcateg_nbr_femmeNull()
        End If

        ' Two zero counts are stored as null. For example, 0 and 0 are saved as empty columns, so
        ' after reload SoixantePerc shows NonDefini rather than the Neutre that 0/0 would give.
        If Me.NombreDFemmes IsNot Nothing AndAlso Me.NombreDFemmes.Value = 0 AndAlso
        Me.NombreDHommes IsNot Nothing AndAlso Me.NombreDHommes.Value = 0 Then
            row.Setcateg_nbr_hommeNull()
            row.Setcateg_nbr_femmeNull()
        End If

        ' Each enum value is stored as its text form; StringToPredominanceSexuelle converts it
        ' back when the row is read.
        row.categ_stereotype = Enums.PredominanceSexuelle.PredominanceSexuelleToString(Me.Stereotype)
        row.categ_historique = Enums.PredominanceSexuelle.PredominanceSexuelleToString(Me.Historique)
        row.categ_pourcen_effectif = Enums.PredominanceSexuelle.PredominanceSexuelleToString(Me.PourcentageEffectif)
        row.categ_decis_predomin = Enums.PredominanceSexuelle.PredominanceSexuelleToString(Me.Decision)
        row.categ_just_decis_predomin = Me.Justification
        row.Sous_dossierID = MainContext.SousDossierID
        Dim modeleCategorieEmploi As New Categorie_Emploi(MainContext.DossiersID)
        ' The model saves the row.
        modeleCategorieEmploi.Update(row)
        ' Dropping the cache forces the SoixantePerc column and the decision filter to be
        ' recomputed from the saved values.
        _categoriesEmploisCalculee = Nothing
        OnPropertyChanged(New PropertyChangedEventArgs("CategoriesEmploisCalculee"))

        ' The rebuilt view holds new DataRowView instances, so this assignment passes the
        ' reference check in the setter and reloads the properties. If the ID is not found, the
        ' selection becomes Nothing and the getter picks a row on its next read.
        CategorieEmploisSelectionneDataRowView = (From c As DataRowView In CategoriesEmploisCalculee
           Where Convert.ToInt32(c("categ_empl_ID")) = row.categ_empl_ID
           Select c).FirstOrDefault

        Return True
    End Function

    ''' <summary>
    ''' Categories are deleted on the CategorieEmplois page; this page deletes nothing.
    ''' </summary>
    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

    Protected Overrides ReadOnly Property ProprietesListe() As List(Of String)
        Get
            ' The list is rebuilt on every read and names the bindable properties of this page,
            ' including the read-only SoixantePerc.
            Dim elementsListe As New List(Of String)
            elementsListe.Add("NomCategorie")
            elementsListe.Add("NombreDHommes")
            elementsListe.Add("NombreDFemmes")
            elementsListe.Add("SoixantePerc")
            elementsListe.Add("Stereotype")
            elementsListe.Add("Historique")
            elementsListe.Add("PourcentageEffectif")
            elementsListe.Add("Decision")
            elementsListe.Add("Justification")
            Return elementsListe
        End Get
    End Property

    Default Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            ' Returns Nothing for every column name, so this page reports no field-level messages.
            Return Nothing
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()
        ' The caches are cleared before the selection is reset, so the getter's automatic pick on
        ' the next read uses freshly loaded categories.
        _categoriesEmplois = Nothing
        _categoriesEmploisCalculee = Nothing
        OnPropertyChanged(New PropertyChangedEventArgs("CategoriesEmploisCalculee"))
        ' Going through the setter raises the change event and calls AssignerProprietes with no
        ' selection, so no row values are copied.
        CategorieEmploisSelectionneDataRowView = Nothing

    End Sub

    Protected Overrides Sub InitierClasse()

    End Sub

    Public Overrides Sub RemiseAZero()
        ' The base reset runs first. Then the selected row is copied back into the fields, and the
        ' changed flag is cleared last.
        MyBase.RemiseAZero()
        AssignerProprietesSpecifique()
        SetEstEtatChange(False)
    End Sub

    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        ' The checks run in order, and the first non-Nothing result is returned.
        ' RMU_00_ValiderAccesPage is reached only when RMU_02_ValiderEmploisEtCategorie passes.
        Dim exArg As PropertyExceptionArgs = RMU_02_ValiderEmploisEtCategorie()
        If exArg IsNot Nothing Then
            Return exArg
        End If

        Return RMU_00_ValiderAccesPage()

    End Function
End Class
