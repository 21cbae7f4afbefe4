' Edits the job categories of the current sub-folder and which jobs belong to each. Categories are
' loaded lazily from the Categorie_Emploi service. Jobs are copied once into a working table, and
' AssignerEmplois and RetirerEmplois change only that copy, where a null category id means
' available and the selected id means assigned. Setting IDCategorieEmploisSelectionne reloads the
' form fields from the matching row. MettreAjour then writes the fields back, inserts, associates
' or updates the category, and pushes every job row through the Emplois service before clearing
' all caches. The three "Meme" checkboxes cascade: scale overrides progression, which overrides a
' single rate.
Imports System.ComponentModel
Imports System.Windows
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.Model.Base
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext

Public Class CategorieEmploiViewModel
    Inherits ViewModelBase

#Region "Constructeur"

    ''' <summary>
    ''' Constructeur de la classe
    ''' </summary>
    Public Sub New(mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
    End Sub

#End Region

#Region "Classes de services utilisées"

#Region "Categorie_Emploi"

    ''' <summary>
    ''' Loads lazily, filtered by the current sub-folder, and stays cached until the backing field
    ''' is set to Nothing, which MettreAjour and SupprimerElement do after a save so the next read
    ''' queries the service again.
    ''' </summary>
    Public Property CategoriesEmplois As Categorie_EmploiDataSet.Categorie_EmploiDataTable
        Get
            If _categoriesEmplois Is Nothing Then
                _categoriesEmplois = (New Categorie_Emploi(MainContext.DossiersID)).GetData(New Categorie_EmploiCritere With {.Sous_dossierID = MainContext.SousDossierID})
            End If
            Return _categoriesEmplois
        End Get
        Set(ByVal value As Categorie_EmploiDataSet.Categorie_EmploiDataTable)
            _categoriesEmplois = value
            OnPropertyChanged(New PropertyChangedEventArgs("CategoriesEmplois"))
        End Set
    End Property
    Private _categoriesEmplois As Categorie_EmploiDataSet.Categorie_EmploiDataTable

#End Region

#Region "Emplois"

    ''' <summary>
    ''' Working copy that every assignment change edits; it is made once from EmploisOriginaux and
    ''' discarded by AmorcerProprietes, EtapeIDChanged, MettreAjour and SupprimerElement, which
    ''' throws away any moves that were not saved.
    ''' </summary>
    Private ReadOnly Property Emplois As EmploisDataSet.EmploisDataTable
        Get
            If _emplois Is Nothing Then
                _emplois = EmploisOriginaux.Copy
            End If
            Return _emplois
        End Get
    End Property
    Private _emplois As EmploisDataSet.EmploisDataTable

    ''' <summary>
    ''' Not cached: each read calls GetData again, so only the first read of Emplois after a reset
    ''' hits the service.
    ''' </summary>
    Private ReadOnly Property EmploisOriginaux As EmploisDataSet.EmploisDataTable
        Get
            Return (New Emplois(MainContext.DossiersID)).GetData(New EmploisCritere With {.Sous_dossierID = MainContext.SousDossierID})
        End Get
    End Property

    ''' <summary>
    ''' Rebuilt on every read from the working copy, taking rows whose category id is null;
    ''' ImportRow copies them, so edits to the returned rows do not reach Emplois, and the field
    ''' keeps only the last table built.
    ''' </summary>
    Public ReadOnly Property EmploisDisponibles As EmploisDataSet.EmploisDataTable
        Get
            Dim nouveauEmploisDisponible As New EmploisDataSet.EmploisDataTable
            ' Cette requete permet de copier toutes les colonnes nécessaires.
            Dim emploisDisponibleSource = (From e In Emplois Where e.Iscateg_empl_IDNull() Select e).ToArray
            For Each uneLigne As EmploisDataSet.EmploisRow In emploisDisponibleSource
                nouveauEmploisDisponible.ImportRow(uneLigne)
            Next
            _emploisDisponibles = nouveauEmploisDisponible
            Return _emploisDisponibles
        End Get
    End Property
    Private _emploisDisponibles As EmploisDataSet.EmploisDataTable

    Public ReadOnly Property EmploisAssignes As EmploisDataSet.EmploisDataTable
        Get
            Dim nouveauEmploisAssignes As New EmploisDataSet.EmploisDataTable
            ' Uses the current selection, so for a new category (selection 0) a job added by
            ' AssignerEmplois gets category id 0 and is listed here until the save gives it the
            ' real id.
            Dim emploisSource = (From e In Emplois Where Not e.Iscateg_empl_IDNull() AndAlso e.categ_empl_ID = Me.IDCategorieEmploisSelectionne Select e).ToArray
            For Each uneLigne As EmploisDataSet.EmploisRow In emploisSource
                nouveauEmploisAssignes.ImportRow(uneLigne)
            Next
            _emploisAssignes = nouveauEmploisAssignes
            Return _emploisAssignes
        End Get
    End Property
    Private _emploisAssignes As EmploisDataSet.EmploisDataTable

    ''' <summary>
    ''' True only with at least two assigned jobs: one job gives False, two give True; Validation
    ''' and the Count &gt; 1 test in MettreAjour apply the same threshold to the optional
    ''' checkboxes.
    ''' </summary>
    Public ReadOnly Property IsEmploisAssigne() As Boolean
        Get
            If EmploisAssignes Is Nothing OrElse EmploisAssignes.Rows.Count <= 1 Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

#End Region

#End Region

#Region "Propriétés du ViewModel"

#Region "Base de ViewModel-Propriétés"

    Public Property NomCategorie() As String
        Get
            Return _nomCategorie
        End Get
        Set(ByVal value As String)
            ' VB string equality treats Nothing and "" as equal, so changing between them raises
            ' no notification and leaves AjouterActive unchanged.
            If _nomCategorie = value Then Return
            _nomCategorie = value
            OnPropertyChanged(New PropertyChangedEventArgs("NomCategorie"))
            ' The add state depends on whether a name is typed, so it is recomputed after each
            ' real change.
            MajAjouterActive()
        End Set
    End Property
    Private _nomCategorie As String

    Public Property NumeroCategorie() As Integer
        Get
            Return _numeroCategorie
        End Get
        Set(ByVal value As Integer)
            If _numeroCategorie = value Then Return
            _numeroCategorie = value
            OnPropertyChanged(New PropertyChangedEventArgs("NumeroCategorie"))
        End Set
    End Property
    Private _numeroCategorie As Integer

    Public Property SalaireMaximum() As Decimal
        Get
            Return _salaireMaximum
        End Get
        Set(ByVal value As Decimal)
            If _salaireMaximum = value Then Return
            _salaireMaximum = value
            OnPropertyChanged(New PropertyChangedEventArgs("SalaireMaximum"))
        End Set
    End Property
    Private _salaireMaximum As Decimal

    Public Property Justification() As String
        Get
            Return _justification
        End Get
        Set(ByVal value As String)
            If _justification = value Then Return
            _justification = value
            OnPropertyChanged(New PropertyChangedEventArgs("Justification"))
        End Set
    End Property
    Private _justification As String

    ''' <summary>
    ''' Permet de savoir si C'est une association ou non.
    ''' </summary>
    Public Property EstAssociation As Boolean
        Get
            Return _EstAssociation
        End Get
        Set(ByVal value As Boolean)
            ' Raises no notification; MettreAjour reads it only when saving a new row, to choose
            ' AssocierCategorie over Insert.
            _EstAssociation = value
        End Set
    End Property
    Private _EstAssociation As Boolean

    Public Property MemeRespFoncQual() As Boolean?
        Get
            Return _memeRespFoncQual
        End Get
        Set(ByVal value As Boolean?)
            ' A Nothing field always lets the value through. Once a value is set, assigning
            ' Nothing makes the comparison Nothing, which If treats as False, so the setter cannot
            ' clear it; AmorcerProprietes clears the field directly.
            If Not _memeRespFoncQual.HasValue OrElse _memeRespFoncQual <> value Then
                _memeRespFoncQual = value
                OnPropertyChanged(New PropertyChangedEventArgs("MemeRespFoncQual"))
                ' After the notification, the base validation runs for this property name.
                ValiderProprieteAvecException("MemeRespFoncQual")
            End If
        End Set
    End Property
    Private _memeRespFoncQual As Boolean?

    Public Property IsEnabledMemeLogiqueProgression As Boolean
        Get
            Return _isEnabledMemeLogiqueProgression
        End Get
        Set(ByVal value As Boolean)
            If Me._isEnabledMemeLogiqueProgression = value Then Return
            Me._isEnabledMemeLogiqueProgression = value
            OnPropertyChanged(New PropertyChangedEventArgs("IsEnabledMemeLogiqueProgression"))
        End Set
    End Property
    ''' <summary>
    ''' Starts True so both dependent checkboxes are usable until the scale checkbox disables them.
    ''' </summary>
    Private _isEnabledMemeLogiqueProgression As Boolean = True

    Public Property IsEnabledMemeTauxSalaire As Boolean
        Get
            Return _isEnabledMemeTauxSalaire
        End Get
        Set(ByVal value As Boolean)
            If Me._isEnabledMemeTauxSalaire = value Then Return
            Me._isEnabledMemeTauxSalaire = value
            OnPropertyChanged(New PropertyChangedEventArgs("IsEnabledMemeTauxSalaire"))
        End Set
    End Property
    Private _isEnabledMemeTauxSalaire As Boolean = True

    Public Property MemeTauxSalaire() As Boolean?
        Get
            Return _memeTauxSalaire
        End Get
        Set(ByVal value As Boolean?)
            If Not _memeTauxSalaire.HasValue OrElse _memeTauxSalaire <> value Then
                _memeTauxSalaire = value
                OnPropertyChanged(New PropertyChangedEventArgs("MemeTauxSalaire"))
                ValiderProprieteAvecException("MemeTauxSalaire")
            End If
        End Set
    End Property
    Private _memeTauxSalaire As Boolean?

    Public Property MemeEchelleSalariale() As Boolean?
        Get
            Return _memeEchelleSalariale
        End Get
        Set(ByVal value As Boolean?)
            ' Uses the same null rule as MemeRespFoncQual, but raises no validation call.
            If Not _memeEchelleSalariale.HasValue OrElse _memeEchelleSalariale <> value Then
                _memeEchelleSalariale = value

                'Si l'échelle salariale est cochée alors la logique de progression et le taux de salaire doivent être décochés
                If _memeEchelleSalariale Then
                    _memeLogiqueProgression = False
                    _memeTauxSalaire = False
                    IsEnabledMemeLogiqueProgression = False
                    IsEnabledMemeTauxSalaire = False
                Else
                    IsEnabledMemeLogiqueProgression = True
                    IsEnabledMemeTauxSalaire = True
                End If
                OnPropertyChanged(New PropertyChangedEventArgs("MemeEchelleSalariale"))
                OnPropertyChanged(New PropertyChangedEventArgs("MemeLogiqueProgression"))
                OnPropertyChanged(New PropertyChangedEventArgs("MemeTauxSalaire"))
            End If
        End Set
    End Property
    Private _memeEchelleSalariale As Boolean?

    Public Property MemeLogiqueProgression() As Boolean?
        Get
            Return _memeLogiqueProgression
        End Get
        Set(ByVal value As Boolean?)
            If Not _memeLogiqueProgression.HasValue OrElse _memeLogiqueProgression <> value Then
                _memeLogiqueProgression = value

                'Si la logique de progression est cochée alors le taux de salaire doivent être décochés
                If _memeLogiqueProgression Then
                    _memeTauxSalaire = False
                    IsEnabledMemeTauxSalaire = False
                Else
                    ' True And x is just x, so the rate checkbox is re-enabled only while
                    ' progression itself is enabled; with the scale checked, unchecking
                    ' progression leaves the rate disabled.
                    IsEnabledMemeTauxSalaire = True And IsEnabledMemeLogiqueProgression()
                End If
                OnPropertyChanged(New PropertyChangedEventArgs("MemeLogiqueProgression"))
                OnPropertyChanged(New PropertyChangedEventArgs("MemeTauxSalaire"))
            End If
        End Set
    End Property
    Private _memeLogiqueProgression As Boolean?

    Public Property MemeAvantagesValPecunieres() As Boolean?
        Get
            Return _memeAvantagesValPecunieres
        End Get
        Set(ByVal value As Boolean?)
            If Not _memeAvantagesValPecunieres.HasValue OrElse _memeAvantagesValPecunieres <> value Then
                _memeAvantagesValPecunieres = value
                OnPropertyChanged(New PropertyChangedEventArgs("MemeAvantagesValPecunieres"))
                ValiderProprieteAvecException("MemeAvantagesValPecunieres")
            End If
        End Set
    End Property
    Private _memeAvantagesValPecunieres As Boolean?

    Public Property AjouterActive As Boolean
        Get
            Return _ajouterActive
        End Get
        Set(ByVal value As Boolean)
            _ajouterActive = value
            OnPropertyChanged(New PropertyChangedEventArgs("AjouterActive"))
        End Set
    End Property
    Private _ajouterActive As Boolean

    ''' <summary>
    ''' Reduces to: enabled only when no category is selected and the name is empty. Selection 0
    ''' with "Commis" typed gives False, selection 0 with no name gives True, and any selection such
    ''' as 7 gives False.
    ''' </summary>
    Private Sub MajAjouterActive()
        If (_iDCategorieEmploisSelectionne = 0) And Not String.IsNullOrEmpty(Me.NomCategorie()) Then
            AjouterActive = False
        ElseIf (_iDCategorieEmploisSelectionne = 0) Then
            AjouterActive = True
        Else
            AjouterActive = False
        End If
    End Sub

    Public Property IDCategorieEmploisSelectionne() As Integer
        Get
            Return _iDCategorieEmploisSelectionne
        End Get
        Set(ByVal value As Integer)
            ' Has no equality check, so assigning the same id still reloads the form; MettreAjour
            ' and SupprimerElement set 0 to force a refresh after a save or delete.
            _iDCategorieEmploisSelectionne = value
            MajAjouterActive()
            'Pour mettre à jour les informations lors du changement de valeur.
            AssignerProprietes()
        End Set
    End Property
    Private _iDCategorieEmploisSelectionne As Integer

    Private ReadOnly Property CategorieEmploisSelectionne As Categorie_EmploiDataSet.Categorie_EmploiRow
        Get
            If Not CategoriesEmplois Is Nothing Then
                ' FirstOrDefault yields Nothing when nothing is selected (0) or the id is absent;
                ' MettreAjour takes Nothing to mean a new row. Each read runs the query again.
                Return (From Categorie_Emploi In CategoriesEmplois Where Categorie_Emploi.categ_empl_ID = Me.IDCategorieEmploisSelectionne Select Categorie_Emploi).FirstOrDefault
            End If
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property EstExercice As Boolean
        Get
            Return MainContext.EtatApplication = EnumEtatApplication.Exercice
        End Get
    End Property

    Public ReadOnly Property InfoCategDispo As Boolean
        Get
            ' False only outside the Exercice state when no category is selected (id 0 or less).
            If MainContext.EtatApplication <> EnumEtatApplication.Exercice AndAlso Me.IDCategorieEmploisSelectionne <= 0 Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Permet d'assigner aux propriétés du ViewModel les valeurs retournées
    ''' par le modèle.
    ''' </summary>
    Protected Overrides Sub AssignerProprietesSpecifique()
        ' Nothing is loaded without a selection, and only the notifications below run. Name,
        ' number and salary go straight into their fields, so AjouterActive is not recomputed
        ' here.
        If IDCategorieEmploisSelectionne > 0 Then
            _nomCategorie = CategorieEmploisSelectionne.categ_nom
            _numeroCategorie = CategorieEmploisSelectionne.categ_num
            _salaireMaximum = CategorieEmploisSelectionne.categ_taux_horaire
            ' Null columns leave the current field value unchanged. The checkbox values go through
            ' their setters so the cascade runs, and scale is set before progression and
            ' progression before rate, so a stored later value can replace a False forced by an
            ' earlier one.
            If Not CategorieEmploisSelectionne.Iscateg_resp_sembNull Then
                MemeRespFoncQual = CategorieEmploisSelectionne.categ_resp_semb
            End If
            If Not CategorieEmploisSelectionne.Iscateg_meme_echelleNull Then
                MemeEchelleSalariale = CategorieEmploisSelectionne.categ_meme_echelle
            End If
            If Not CategorieEmploisSelectionne.Iscateg_progressionNull Then
                MemeLogiqueProgression = CategorieEmploisSelectionne.categ_progression
            End If
            If Not CategorieEmploisSelectionne.Iscateg_taux_uniqueNull Then
                MemeTauxSalaire = CategorieEmploisSelectionne.categ_taux_unique
            End If
            If Not CategorieEmploisSelectionne.Iscateg_flex_av_sembNull Then
                MemeAvantagesValPecunieres = CategorieEmploisSelectionne.categ_flex_av_semb
            End If
            If Not CategorieEmploisSelectionne.Iscateg_justificationNull Then
                _justification = CategorieEmploisSelectionne.categ_justification
            End If
        End If
        ' An event with a null property name tells WPF bindings that every property changed; the
        ' job lists and the selection are also named explicitly.
        OnPropertyChanged(New PropertyChangedEventArgs(Nothing))
        OnPropertyChanged(New PropertyChangedEventArgs("EmploisAssignes"))
        OnPropertyChanged(New PropertyChangedEventArgs("EmploisDisponibles"))
        OnPropertyChanged(New PropertyChangedEventArgs("IDCategorieEmploisSelectionne"))
    End Sub

#End Region

#Region "Base de ViewModel-Méthodes"

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "categorie_emploi"
        End Get
    End Property

    ''' <summary>
    ''' Clears the backing fields directly, so no notification, cascade or validation runs. The
    ''' enabled flags go back to True, and dropping _emplois makes the next read take a fresh copy
    ''' of the jobs.
    ''' </summary>
    Protected Overrides Sub AmorcerProprietes()
        _nomCategorie = Nothing
        _numeroCategorie = Nothing
        _salaireMaximum = Nothing
        _justification = Nothing
        _memeRespFoncQual = Nothing
        _memeEchelleSalariale = Nothing
        _memeTauxSalaire = Nothing
        _memeLogiqueProgression = Nothing
        _memeAvantagesValPecunieres = Nothing
        _isEnabledMemeLogiqueProgression = True
        _isEnabledMemeTauxSalaire = True
        _emplois = Nothing
        MajAjouterActive()
    End Sub

    Protected Overrides Function MettreAjour() As Boolean

        ' Declarer et affecter les données temporaire avec les données existantes si elles le sont.
        Dim estEnregistrementNomUniqueRequis = False
        Dim ancienNomCategorieEmploi = String.Empty
        ' Nothing here means a new category; otherwise the selected row object is edited directly.
        Dim ligneCategorieASauvegarder = CategorieEmploisSelectionne

        ' Si aucune catégorie d'emploi n'est sélectionné, créer une nouvelle ligne.
        If ligneCategorieASauvegarder Is Nothing Then
            ' A row from a new, detached table is only filled here; Insert or AssocierCategorie
            ' persists it below.
            ligneCategorieASauvegarder = (New Categorie_EmploiDataSet.Categorie_EmploiDataTable).NewCategorie_EmploiRow
        Else
            'Si une catégorie d'emploi est sélectionné, vérifier que son nom n'a pas changé.
            ' S'il a changé, demander à l'utilisateur s'il doit propager partout le changement.
            estEnregistrementNomUniqueRequis = Not (String.Compare(ligneCategorieASauvegarder.categ_nom, Me.NomCategorie) = 0)
            ancienNomCategorieEmploi = ligneCategorieASauvegarder.categ_nom
        End If

        'Assigner au modèle les données à sauvegarder provenant du ViewModel.
        ligneCategorieASauvegarder.categ_num = NumeroCategorie
        ligneCategorieASauvegarder.categ_nom = NomCategorie
        ligneCategorieASauvegarder.categ_taux_horaire = SalaireMaximum
        ' S'il y a plusieurs emplois assignés à la catégorie, assigner les champs optionnels
        If Me.EmploisAssignes.Count > 1 Then
            ' A null checkbox becomes a null column instead of a default boolean.
            If MemeRespFoncQual IsNot Nothing Then ligneCategorieASauvegarder.categ_resp_semb = MemeRespFoncQual Else ligneCategorieASauvegarder.Setcateg_resp_sembNull()
            If MemeEchelleSalariale IsNot Nothing Then ligneCategorieASauvegarder.categ_meme_echelle = MemeEchelleSalariale Else ligneCategorieASauvegarder.Setcateg_meme_echelleNull()
            If MemeLogiqueProgression IsNot Nothing Then ligneCategorieASauvegarder.categ_progression = MemeLogiqueProgression Else ligneCategorieASauvegarder.Setcateg_progressionNull()
            If MemeTauxSalaire IsNot Nothing Then ligneCategorieASauvegarder.categ_taux_unique = MemeTauxSalaire Else ligneCategorieASauvegarder.Setcateg_taux_uniqueNull()
            If MemeAvantagesValPecunieres IsNot Nothing Then ligneCategorieASauvegarder.categ_flex_av_semb = MemeAvantagesValPecunieres Else ligneCategorieASauvegarder.Setcateg_flex_av_sembNull()
        Else
            ligneCategorieASauvegarder.Setcateg_resp_sembNull()
            ligneCategorieASauvegarder.Setcateg_meme_echelleNull()
            ligneCategorieASauvegarder.Setcateg_progressionNull()
            ligneCategorieASauvegarder.Setcateg_taux_uniqueNull()
            ligneCategorieASauvegarder.Setcateg_flex_av_sembNull()
        End If

        ligneCategorieASauvegarder.categ_justification = Justification
        ligneCategorieASauvegarder.Sous_dossierID = MainContext.SousDossierID

        ' The branch is chosen by the row id alone: zero or more goes to Update, a negative value
        ' to association or insert.
        Dim categorieEmploi As New Categorie_Emploi(MainContext.DossiersID)
        ' Vérification si l'objet ligneCategorieASauvegarder a un identifiant ou s'il a été créé à partir de 
        ' la méthode en haut:
        ' Si une catégorie d'emploi est sélectionné, mettre à jour son enregistrement seulement.
        If ligneCategorieASauvegarder.categ_empl_ID >= 0 Then
            ' The rename prompt appears only if the name changed, the application is in the
            ' MaintiendLiens state, and the current maintenance sub-folder is not the first event.
            If estEnregistrementNomUniqueRequis AndAlso MainContext.EtatApplication = EnumEtatApplication.MaintiendLiens Then
                'Vérifier si le noeud en cours est le noeud initiale cela évite de poser la question à l'utilisateur lors du chargement des premiers écrans de maintien qui ne sont pas 
                'cofiguré pour le maintien des liens
                If Not (New Sous_dossier(MainContext.DossiersID)).ObtenirSousDossiersMaintient(New IntrantObtenirSousDossiersMaintient With {.IdSousDossierMaintien = MainContext.SousDossierMaintienCourantID}).EstPremierEvenement Then

                    ' Answering No restores the old name on the row only; the view model field
                    ' keeps the new name until the reset at the end.
                    If AfficherMessageView(GetDomaineValeurMessage("OUV-000015"), MessageBoxButton.YesNo) = MessageBoxResult.No Then
                        ligneCategorieASauvegarder.categ_nom = ancienNomCategorieEmploi
                    Else 'Disparition du formulaire Maintient de Liens avec Oui/OK
                        Dim Intrant = New IntrantMiseAjourTousNomCategorie
                        Intrant.IdSousDossierMaintien = MainContext.SousDossierMaintienCourantID

                        Intrant.NomCategorieEmploi = NomCategorie
                        Intrant.NumeroCategorie = NumeroCategorie

                        ' Runs before the row Update, passing the new name and number for the
                        ' current maintenance sub-folder.
                        categorieEmploi.MiseAjourTousNomCategorie(Intrant)
                    End If
                End If
            End If
            categorieEmploi.Update(ligneCategorieASauvegarder)
        Else
            If Me.EstAssociation = True Then
                Dim IntrantAssocier As New IntrantAssocierCategorie()
                IntrantAssocier.DonneCategorieEmploi = ligneCategorieASauvegarder
                IntrantAssocier.IdSousDossierMaintien = MainContext.SousDossierMaintienCourantID
                ' The association result replaces the local row, so the jobs loop below reads its
                ' categ_empl_ID from the returned row; on the Insert path it reads the id from the
                ' same row object passed to Insert.
                ligneCategorieASauvegarder = categorieEmploi.AssocierCategorie(IntrantAssocier)
            Else
                categorieEmploi.Insert(ligneCategorieASauvegarder)
            End If
            ' Clears the cache so the new category appears when the list is read again.
            _categoriesEmplois = Nothing
        End If

        'Assigner aux emplois la categorie d'emploi.
        For Each ligneEmploisAssigne In EmploisAssignes
            ligneEmploisAssigne.categ_empl_ID = ligneCategorieASauvegarder.categ_empl_ID
            Dim serviceEmplois As New Emplois(MainContext.DossiersID)
            serviceEmplois.Update(ligneEmploisAssigne)
        Next

        ' Available jobs are also saved, so a job that RetirerEmplois detached has its null
        ' category written.
        For Each ligneEmploisDisponible In EmploisDisponibles
            Dim serviceEmplois As New Emplois(MainContext.DossiersID)
            serviceEmplois.Update(ligneEmploisDisponible)
        Next

        'Réinitialiser les données.
        _emplois = Nothing
        _emploisAssignes = Nothing
        _emploisDisponibles = Nothing
        _categoriesEmplois = Nothing
        ' Goes through the setter, so AjouterActive is recomputed and the form reloads empty once
        ' the caches above are cleared.
        IDCategorieEmploisSelectionne = 0

        OnPropertyChanged(New PropertyChangedEventArgs("CategoriesEmplois"))
        OnPropertyChanged(New PropertyChangedEventArgs("CategorieEmploisSelectionne"))

        Return True

    End Function

    ''' <summary>
    ''' Jobs are detached first and dependent Evaluation_Justification rows deleted next, so the
    ''' category is deleted last, after both have been written.
    ''' </summary>
    Protected Overrides Function SupprimerElement() As Boolean
        Dim categorieASupprimer = CategorieEmploisSelectionne

        ' Enlever l'ID de l'emploi avant de suprimer la catégorie d'emploi.
        For Each ligneEmploisAssigne In EmploisAssignes
            ligneEmploisAssigne.Setcateg_empl_IDNull()
            Dim serviceEmplois As New Emplois(MainContext.DossiersID)
            serviceEmplois.Update(ligneEmploisAssigne)
        Next

        ' Supprimer les données de la table Evaluation_Justification qui sont en relation avec la catégorie à supprimer 
        Dim monEvaluation_Justification = New Evaluation_Justification(MainContext.DossiersID)
        ' Empty criteria load the rows unfiltered, and matching on the category id happens in
        ' memory.
        Dim lesdonnees = monEvaluation_Justification.GetData(New Evaluation_JustificationCritere)
        Dim var = From c In lesdonnees Where c.categ_emplo_ID = categorieASupprimer.categ_empl_ID Select c
        For Each ligneEvalJus In var
            ' Each delete is keyed on the category id and the criterion id read from the row.
            Dim Key = New Evaluation_Justification.Evaluation_JustificationKey
            Key.Categ_emplo_ID = ligneEvalJus.categ_emplo_ID
            Key.Criter_just_ID = ligneEvalJus.criter_just_ID
            monEvaluation_Justification.Delete(Key)
        Next

        Dim categorieEmploi As New Categorie_Emploi(MainContext.DossiersID)
        categorieEmploi.Delete(categorieASupprimer.categ_empl_ID)
        _categoriesEmplois = Nothing
        _emplois = Nothing
        ' Goes through the setter, so the form refreshes with no selection after the caches above
        ' are cleared.
        IDCategorieEmploisSelectionne = 0
        Return True
    End Function

    ''' <summary>
    ''' Names of the properties handed to the base for per-property handling; every name except
    ''' NumeroCategorie and Justification has a case in Validation.
    ''' </summary>
    Protected Overrides ReadOnly Property ProprietesListe As List(Of String)
        Get
            Dim maListe = New List(Of String)
            maListe.Add("NomCategorie")
            maListe.Add("NumeroCategorie")
            maListe.Add("SalaireMaximum")
            maListe.Add("Justification")

            maListe.Add("MemeRespFoncQual")
            maListe.Add("MemeEchelleSalariale")
            maListe.Add("MemeTauxSalaire")
            maListe.Add("MemeLogiqueProgression")
            maListe.Add("MemeAvantagesValPecunieres")
            Return maListe
        End Get
    End Property

    Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            ' Nothing means valid; any property without a case passes.
            Dim message As String = Nothing
            Select Case columnName
                Case "NomCategorie"
                    ' Règle 1.0
                    If String.IsNullOrEmpty(Me.NomCategorie) Then
                        message = GetDomaineValeurMessage("OUV-000007")
                    End If

                Case "SalaireMaximum"
                    ' Règle 1.1
                    If Me.SalaireMaximum <= 0 Then
                        message = GetDomaineValeurMessage("OUV-000008")
                    End If

                Case "MemeRespFoncQual"
                    ' Règle 1.2
                    If (IsEmploisAssigne AndAlso MemeRespFoncQual Is Nothing) Then
                        message = GetDomaineValeurMessage("OUV-000013")
                    ElseIf (IsEmploisAssigne AndAlso Not MemeRespFoncQual) Then
                        message = GetDomaineValeurMessage("OUV-001000")
                    End If

                Case "MemeEchelleSalariale"
                    ' Règle 1.3
                    If (IsEmploisAssigne AndAlso MemeEchelleSalariale Is Nothing) Then
                        message = GetDomaineValeurMessage("OUV-000013")
                    End If

                Case "MemeLogiqueProgression"
                    ' Règle 1.4
                    If (IsEmploisAssigne AndAlso MemeLogiqueProgression Is Nothing) Then
                        message = GetDomaineValeurMessage("OUV-000013")
                    End If

                Case "MemeTauxSalaire"
                    ' Règle 1.5

                    If (IsEmploisAssigne AndAlso MemeTauxSalaire Is Nothing) Then
                        message = GetDomaineValeurMessage("OUV-000013")
                    ElseIf (IsEmploisAssigne AndAlso MemeTauxSalaire.HasValue AndAlso Not MemeTauxSalaire AndAlso IsEnabledMemeTauxSalaire) Then
                        message = GetDomaineValeurMessage("OUV-001100")
                    End If

                Case "MemeAvantagesValPecunieres"
                    ' Règle 1.6
                    If (IsEmploisAssigne AndAlso MemeAvantagesValPecunieres Is Nothing) Then
                        message = GetDomaineValeurMessage("OUV-000013")
                    ElseIf (IsEmploisAssigne AndAlso MemeAvantagesValPecunieres.HasValue AndAlso Not MemeAvantagesValPecunieres) Then
                        message = GetDomaineValeurMessage("OUV-001200")
                    End If

            End Select
            Return message
        End Get
    End Property

    ''' <summary>
    ''' Changes only the working copy; nothing is saved until MettreAjour. With no selection the job
    ''' gets id 0, which still places it under a new category in EmploisAssignes.
    ''' </summary>
    Public Sub AssignerEmplois(emploisID As Integer)
        GetEmplois(emploisID).categ_empl_ID = IDCategorieEmploisSelectionne
        OnPropertyChanged(New PropertyChangedEventArgs("EmploisAssignes"))
        OnPropertyChanged(New PropertyChangedEventArgs("EmploisDisponibles"))
        OnPropertyChanged(New PropertyChangedEventArgs("IsEmploisAssigne"))
    End Sub

    Public Sub RetirerEmplois(emploisID As Integer)
        ' A null category id moves the job back into EmploisDisponibles on the next read.
        GetEmplois(emploisID).Setcateg_empl_IDNull()
        OnPropertyChanged(New PropertyChangedEventArgs("EmploisAssignes"))
        OnPropertyChanged(New PropertyChangedEventArgs("EmploisDisponibles"))
        OnPropertyChanged(New PropertyChangedEventArgs("IsEmploisAssigne"))
    End Sub

    Private Function GetEmplois(emploisID As Integer) As EmploisDataSet.EmploisRow
        ' First throws InvalidOperationException when the id is not in the working copy.
        Return (From e In Emplois Where e.empl_id = emploisID Select e).First
    End Function

    Protected Overrides Sub EtapeIDChanged()
        ' Drops the working copy so the next read reloads the jobs; unsaved assignments are lost.
        _emplois = Nothing
    End Sub

    Public Sub EtatChangeFalse()
        SetEstEtatChange(False)
    End Sub

    Public Overrides ReadOnly Property EstEtapeSuivanteDisponible As Boolean
        Get
            Dim aucunEmploiDisponible As Boolean = False
            Dim existeCategories As Boolean = True
            If (Me.EmploisDisponibles Is Nothing OrElse Me.EmploisDisponibles.Count = 0) Then
                aucunEmploiDisponible = True
            End If
            If (Me.CategoriesEmplois Is Nothing OrElse Me.CategoriesEmplois.Count <= 0) Then
                existeCategories = False
            End If

            ' Forward navigation also needs every job in the working copy to be in some category
            ' and at least one category to exist; three categories with one unassigned job gives
            ' False.
            Return MyBase.EstEtapeSuivanteDisponible AndAlso aucunEmploiDisponible AndAlso existeCategories
        End Get
    End Property
    Public Overrides ReadOnly Property EstEtapePrecedenteDisponible As Boolean
        Get
            Return MyBase.EstEtapePrecedenteDisponible
        End Get
    End Property

    Protected Overrides Sub InitierClasse()
        ' Sets the field directly, bypassing the setter, so no reload or AjouterActive update
        ' happens.
        _iDCategorieEmploisSelectionne = 0
    End Sub

    Public Overrides ReadOnly Property NavigationPeutAnnulerSaisieEtapeSuivante As Boolean
        Get
            Dim canNavigate As Boolean = MyBase.NavigationPeutAnnulerSaisieEtapeSuivante
            ' Me calls the most derived implementation of the message while MyBase reads the base
            ' one, so forward navigation is refused whenever the two messages differ.
            If Not Me.MessageNavigationEtapeSuivante = MyBase.MessageNavigationEtapeSuivante Then
                canNavigate = False
            End If
            Return canNavigate
        End Get
    End Property

    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        ' The dossier check runs first and its error is returned at once; the page-access check
        ' runs only when it passes.
        Dim erreur = RMU_01_ValiderDossierEntreprise()
        If erreur IsNot Nothing Then
            Return erreur
        End If
        Return RMU_00_ValiderAccesPage()
    End Function
#End Region

#End Region

End Class
