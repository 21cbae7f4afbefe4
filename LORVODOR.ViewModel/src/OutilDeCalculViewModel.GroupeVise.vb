Imports GrapeCity.ActiveReports
Imports LORVODOR.Model
Imports LORVODOR.Model.Base
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires
Imports LORVODOR.Utilitaires.CalculTemporel
Imports System.Linq
Imports System.Text
Imports LORVODOR.Data
Imports LORVODOR.ViewModel.Base
Imports System.ComponentModel
Imports LORVODOR.ViewModel.OutilDeCalculViewModel
Imports System.Collections.ObjectModel
Imports LORVODOR.Data.Entites.V_codeDataSet

Partial Public Class OutilDeCalculViewModel
    Inherits ViewModelBase

#Region "Récupération / MAJ des données"

#Region "Récupération des informations"

    ''' <summary>
    ''' Propriété fortement typée servant à récupérer les groupes d'avantages
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property GroupesAvantages() As Groupe_avantageDataSet.Groupe_avantageDataTable
        Get
            ' The list is loaded once and kept until _groupesAvantages is set back to Nothing. The
            ' next read after that reloads it from the database.
            If _groupesAvantages Is Nothing Then
                'Récupérer une collection de groupe d'avantage avec les champs Groupe_avantage_id, nom_group_avantage, Dossier_id 
                Dim GrpAv As New Groupe_avantage(MainContext.DossiersID, MainContext.SousDossierID)
                _groupesAvantages = GrpAv.GetData(New Groupe_avantageCritere With {.SousDossierID = MainContext.SousDossierID})


                ' Ajouter +nouveau groupe au dataTable 
                Dim rowNewGrp = _groupesAvantages.NewGroupe_avantageRow
                ' A placeholder row is inserted at position 0 so it always comes first. Its id is
                ' 0 and its name is NouveauGroupe. Elsewhere, id 0 and that name are how the code
                ' recognizes "no real group".
                rowNewGrp.nom_group_avantage = NouveauGroupe
                rowNewGrp.Groupe_avantage_id = 0
                rowNewGrp.Sous_dossierID = MainContext.SousDossierID
                _groupesAvantages.Rows.InsertAt(rowNewGrp, 0)

            End If
            Return _groupesAvantages
        End Get
        Set(ByVal value As Groupe_avantageDataSet.Groupe_avantageDataTable)
            _groupesAvantages = value
            ' À partir d'ici la méthode GroupesAvantages() est invoquée

            OnPropertyChanged(New PropertyChangedEventArgs("GroupesAvantages"))
        End Set
    End Property

    ''' <summary>
    ''' Récupérer toutes les catégories 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private ReadOnly Property CategoriesOriginaux() As Categorie_EmploiDataSet.Categorie_EmploiDataTable
        Get
            ' This is never cached. Every read queries the database again.
            Dim CatBD As New LORVODOR.Model.Categorie_Emploi(MainContext.DossiersID)
            Return CatBD.GetData(New Categorie_EmploiCritere With {.Sous_dossierID = MainContext.SousDossierID})

        End Get
    End Property

    Private ReadOnly Property Categories() As Categorie_EmploiDataSet.Categorie_EmploiDataTable
        Get
            If _categories Is Nothing Then
                ' This works on a copy, so assigning and removing categories stays in memory until
                ' MettreAjourGroupeVise saves it. Setting _categories to Nothing discards the
                ' edits.
                _categories = CategoriesOriginaux.Copy()
            End If
            Return _categories
        End Get
    End Property

#End Region

#Region "Maintenance"

    ''' <summary>
    ''' Mettre à jour le groupe visé et ses catégories assignées
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MettreAjourGroupeVise()
        Dim pk As Groupe_avantageDataSet.Groupe_avantageRow = GroupAvantageSelectionne
        ' When nothing is selected, or the placeholder is selected, the save uses a new detached
        ' row instead of the placeholder.
        If pk Is Nothing OrElse pk.Groupe_avantage_id = 0 Then
            pk = (New Groupe_avantageDataSet.Groupe_avantageDataTable).NewGroupe_avantageRow()
        End If
        pk.nom_group_avantage = NomGroupAvantage

        Dim GrpAvBD As New Groupe_avantage(MainContext.DossiersID, MainContext.SousDossierID)
        ' Non-negative ids go through Update. Negative ids go through Insert, which also drops the
        ' cached group list.
        If pk.Groupe_avantage_id >= 0 Then
            GrpAvBD.Update(pk)
        Else
            GrpAvBD.Insert(pk)
            _groupesAvantages = Nothing
        End If

        ' Assigner les catégories au groupe
        For Each cat As Categorie_EmploiDataSet.Categorie_EmploiRow In CategoriesAssignes
            ' Every category still assigned gets this group's id, and its flexible pay and
            ' pecuniary benefit fields are cleared.
            cat.groupe_avantage_id = pk.Groupe_avantage_id
            cat.Setcateg_remun_flexibleNull()
            cat.Setcateg_avantage_pecunNull()
            Dim CatBD As New LORVODOR.Model.Categorie_Emploi(MainContext.DossiersID)
            CatBD.Update(cat)
        Next

        ' Retirer du groupe les catégories qui ne sont plus assignées
        If _categoriesAssignesOriginaux IsNot Nothing Then
            ' The snapshot taken in AssignerProprietesGroupeVise is compared by
            ' Categorie_emploi_id with the current assignment. Categories missing from the current
            ' list are detached.
            For Each catOriginal As Categorie_EmploiDataSet.Categorie_EmploiRow In _categoriesAssignesOriginaux
                ' The loop row is copied to a local variable because the lambda below captures it.
                Dim catRetiree = catOriginal
                Dim estRetiree As Boolean = CategoriesAssignes.Where(Function(cat) cat.categ_empl_ID = catRetiree.categ_empl_ID).Count = 0
                If estRetiree Then
                    catRetiree.Setgroupe_avantage_idNull()
                    catRetiree.Setcateg_remun_flexibleNull()
                    catRetiree.Setcateg_avantage_pecunNull()
                    Dim CatBD As New LORVODOR.Model.Categorie_Emploi(MainContext.DossiersID)
                    CatBD.Update(catOriginal)
                End If
            Next
        End If

        GrpAvBD.Update(pk)

        ' All caches are cleared before the notification so bindings reload from the database.
        ' Reassigning the selection then runs AssignerProprietes. FirstOrDefault gives Nothing if
        ' the saved id is not in the reloaded list.
        _categories = Nothing
        _categoriesAssignes = Nothing
        _categoriesDisponibles = Nothing
        _groupesAvantages = Nothing
        OnPropertyChanged(New PropertyChangedEventArgs("GroupesAvantages"))
        GroupAvantageSelectionne = GroupesAvantages.Where(Function(grp) grp.Groupe_avantage_id = pk.Groupe_avantage_id).FirstOrDefault
    End Sub

    ''' <summary>
    ''' Supprimer le groupe visé ainsi que toutes ses données
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SupprimerGroupeVise()
        ' A group must be selected; a Nothing selection throws when its id is read.
        Dim grpAvantage As Groupe_avantageDataSet.Groupe_avantageRow = GroupAvantageSelectionne

        ' Libérer les catégories assignées au groupe
        For Each cat As Categorie_EmploiDataSet.Categorie_EmploiRow In CategoriesAssignes
            cat.Setgroupe_avantage_idNull()
            cat.Setcateg_remun_flexibleNull()
            cat.Setcateg_avantage_pecunNull()
            Dim CatBD As New LORVODOR.Model.Categorie_Emploi(MainContext.DossiersID)
            CatBD.Update(cat)
        Next

        SupprimerRemunerationFlexible(grpAvantage)
        SupprimerHeuresChomeesEtPayees(grpAvantage)
        SupprimerHeuresNormales(grpAvantage)
        SupprimerAssurances(grpAvantage)
        SupprimerRetraite(grpAvantage)
        SupprimerAutresAvantagesHorsSalaire(grpAvantage)

        Dim GrpSsTypeBD As New LORVODOR.Model.Grp_avntg_ss_t_avntg(MainContext.DossiersID)
        Dim grpSsTypes As Grp_avntg_ss_t_avntgDataSet.grp_avntg_ss_t_avntgDataTable = GrpSsTypeBD.GetData(New Grp_avntg_ss_t_avntgCritere With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id})
        For Each grpSsType As Grp_avntg_ss_t_avntgDataSet.grp_avntg_ss_t_avntgRow In grpSsTypes
            ' Each link row is deleted by its composite key, group id plus sub-type id.
            GrpSsTypeBD.Delete(New Grp_avntg_ss_t_avntg_Base.Grp_avntg_ss_t_avntgKey With {.Groupe_avantage_id = grpSsType.Groupe_avantage_id, .Sous_type_avntg_id = grpSsType.Sous_type_avntg_id})
        Next

        Dim GrpAvBD As New Groupe_avantage(MainContext.DossiersID, MainContext.SousDossierID)
        GrpAvBD.Delete(grpAvantage.Groupe_avantage_id)

        ' The caches are dropped, and the selection is set to Nothing, which still runs
        ' AssignerProprietes, before the list is notified.
        _groupesAvantages = Nothing
        _categories = Nothing
        GroupAvantageSelectionne = Nothing
        OnPropertyChanged(New PropertyChangedEventArgs("GroupesAvantages"))
    End Sub

#End Region

#End Region

#Region "Groupe visé"
#Region "données"

    ''' <summary>
    ''' Amorcer les propriétés du groupe visé
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub AmorcerProprietesGroupeVise()
        _nomGroupAvantage = Nothing
        _numGroupAvantage = Nothing
        ' Id 0 matches the placeholder row, so CategoriesAssignes now shows categories with group
        ' id 0.
        _groupeAvantageId = 0
        _categories = Nothing
    End Sub

    ''' <summary>
    ''' Assigner les propriétés du groupe visé à partir du groupe d'avantage sélectionné
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub AssignerProprietesGroupeVise()
        If GroupAvantageSelectionne IsNot Nothing Then
            ' The placeholder name is never copied into NomGroupAvantage, so a new group starts
            ' with an empty name. When the selection is Nothing, the previous values are kept.
            If Not GroupAvantageSelectionne.nom_group_avantage.Equals(NouveauGroupe) Then
                _nomGroupAvantage = GroupAvantageSelectionne.nom_group_avantage
            End If
            If Not GroupAvantageSelectionne.Isnum_group_avantageNull() Then
                _numGroupAvantage = GroupAvantageSelectionne.num_group_avantage
            End If
            _groupeAvantageId = GroupAvantageSelectionne.Groupe_avantage_id
        End If

        OnPropertyChanged(New PropertyChangedEventArgs("NomGroupAvantage"))
        OnPropertyChanged(New PropertyChangedEventArgs("NumGroupAvantage"))
        OnPropertyChanged(New PropertyChangedEventArgs("GroupeAvantageId"))
        OnPropertyChanged(New PropertyChangedEventArgs("CategoriesAssignes"))
        OnPropertyChanged(New PropertyChangedEventArgs("CategoriesDisponibles"))
        OnPropertyChanged(New PropertyChangedEventArgs("IsGroupAvantageSelectionne"))

        ' This snapshot must be taken after _groupeAvantageId is set, since CategoriesAssignes
        ' filters on it. MettreAjourGroupeVise uses it to find removed categories.
        _categoriesAssignesOriginaux = CategoriesAssignes.Copy()
    End Sub

    ''' <summary>
    ''' Identifiant du groupe d'avantage
    ''' </summary>
    Public Property GroupeAvantageId() As Integer
        Get
            Return _groupeAvantageId
        End Get
        Set(ByVal value As Integer)
            _groupeAvantageId = value
            OnPropertyChanged(New PropertyChangedEventArgs("GroupeAvantageId"))
        End Set
    End Property

    ''' <summary>
    ''' Nom du groupe d'avantage
    ''' </summary>
    Public Property NomGroupAvantage() As String
        Get
            Return _nomGroupAvantage
        End Get
        Set(ByVal value As String)
            _nomGroupAvantage = value
            OnPropertyChanged(New PropertyChangedEventArgs("NomGroupAvantage"))
        End Set
    End Property

    ''' <summary>
    ''' Numéro du groupe d'avantage
    ''' </summary>
    Public Property NumGroupAvantage() As Integer?
        Get
            Return _numGroupAvantage
        End Get
        Set(ByVal value As Integer?)
            _numGroupAvantage = value
            OnPropertyChanged(New PropertyChangedEventArgs("NumGroupAvantage"))
        End Set
    End Property

    ''' <summary>
    ''' Propriété fortement typée servant à récupérer les catégories du groupe d'avantage disponible
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property CategoriesDisponibles() As Categorie_EmploiDataSet.Categorie_EmploiDataTable
        Get
            ' This is rebuilt on every read. ImportRow copies the rows, so edits made to the
            ' returned table do not reach Categories.
            Dim tableCategoriesDisponibles As New Categorie_EmploiDataSet.Categorie_EmploiDataTable

            'Récupérer une collection de catégorie avec les champs  groupe_avantage_id = null
            Dim categorieDisponiblesRows = Categories.Where(Function(cat) cat.IsGroupe_avantage_idNull).ToArray
            For Each cat In categorieDisponiblesRows
                tableCategoriesDisponibles.ImportRow(cat)
            Next
            _categoriesDisponibles = tableCategoriesDisponibles

            Return _categoriesDisponibles
        End Get
    End Property
    ''' <summary>
    ''' Propriété fortement typée servant à récupérer les catégories du groupe d'avantage assigné
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property CategoriesAssignes() As Categorie_EmploiDataSet.Categorie_EmploiDataTable
        Get
            Dim tableCategoriesAssignees As New Categorie_EmploiDataSet.Categorie_EmploiDataTable
            'Récupérer une collection de categir avec les champs  groupe_avantage_id = pk.Groupe_avantage_id
            ' A category outside every group holds no group id (CategoriesDisponibles, RetirerCategorie).
            Dim categorieAssignesRows = Categories.Where(Function(cat) Not cat.Isgroupe_avantage_idNull AndAlso cat.groupe_avantage_id = GroupeAvantageId).ToArray
            For Each cat In categorieAssignesRows
                tableCategoriesAssignees.ImportRow(cat)
            Next
            _categoriesAssignes = tableCategoriesAssignees

            Return _categoriesAssignes
        End Get
    End Property
    ''' <summary>
    ''' asssigner une catégorie disponible
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AssignerCategorie(ByVal categorieID As Integer)

        ' Only the row in Categories changes. The two derived lists show the change only when they
        ' are read again after the notifications below.
        GetCategorie(categorieID).groupe_avantage_id = GroupeAvantageId
        ' AssignerCategorie() est invoqué à partir de la vue via un binding Command="{Binding AssignerCategorieCommand}"
        ' donc pas besoin de lever la notification "EstEtatChange" car ça est déjà fait par le modèle de présentation 
        ' via l'appel de la méthode SetEstEtatChange(True) durant l'exécution


        OnPropertyChanged(New PropertyChangedEventArgs("CategoriesAssignes"))
        OnPropertyChanged(New PropertyChangedEventArgs("CategoriesDisponibles"))
        OnPropertyChanged(New PropertyChangedEventArgs("IsCategorieAssigne"))

    End Sub
    ''' <summary>
    ''' retirer une catégorie du groupe affecté
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RetirerCategorie(ByVal categorieID As Integer)
        GetCategorie(categorieID).Setgroupe_avantage_idNull()
        ' RetirerCategorie() est invoqué à partir de la vue via un binding Command="{Binding RetirerCategorieCommand}"
        ' donc pas besoin de lever la notification "EstEtatChange" car ça est déjà fait par le modèle de présentation 
        ' via l'appel de la méthode SetEstEtatChange(True) durant l'exécution

        OnPropertyChanged(New PropertyChangedEventArgs("CategoriesAssignes"))
        OnPropertyChanged(New PropertyChangedEventArgs("CategoriesDisponibles"))
        OnPropertyChanged(New PropertyChangedEventArgs("IsCategorieAssigne"))
    End Sub
    ''' <summary>
    ''' Retourner FirstOrDefault categorie de la catégorie accepter le remplacement
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetCategorie(ByVal categorieID As Integer) As Categorie_EmploiDataSet.Categorie_EmploiRow
        ' First throws an InvalidOperationException when no category has this id.
        Return Categories.Where(Function(cat) cat.categ_empl_ID = categorieID).First
    End Function

    ''' <summary>
    ''' Propriété fortement typée servant à indiquer qu'il y a plus d'une catégorie assignée au groupe de l'employé
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IsCategorieAssigne() As Boolean
        Get
            ' This is True only with two or more assigned categories. A single assigned category
            ' returns False.
            If CategoriesAssignes Is Nothing OrElse CategoriesAssignes.Rows.Count <= 1 Then
                Return False
            End If
            Return True
        End Get
    End Property


#End Region

#Region "Méthodes"
    ''' <summary>
    ''' Propriété qui spécifie le group de l'employé et qui détermine l'accès à 
    ''' toutes les sections de commande (radio button) de la grille d'avantages social aux 
    ''' paramètres assigner à ce groupe.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Utilisée sur les pages : frmDonneeConfiguration_231_1, frmDonneeConfiguration_2311, frmDonneeConfiguration_232 et frmDonneeConfiguration_233
    '''          * Si la valeur est Nothing, le control n'a pas de group encore, et doit en créer un nouveau.
    '''          * Si la valeur est différent de Nothing sa propriété 'Autres_avantage_chome_payer_id' détermine le UC à afficher dans 
    '''  la section HeureChomeesEtPayeesCommande. 
    '''  </remarks>
    Public Property GroupAvantageSelectionne() As Groupe_avantageDataSet.Groupe_avantageRow
        Get
            Return _groupAvantageSelectionne
        End Get
        Set(ByVal value As Groupe_avantageDataSet.Groupe_avantageRow)
            ' Every assignment, Nothing included, notifies and then calls AssignerProprietes, even
            ' when the same row is set again.
            _groupAvantageSelectionne = value
            OnPropertyChanged(New PropertyChangedEventArgs("GroupAvantageSelectionne"))
            '****************** ATTENTION *****************'
            'AssignerProprietes est invoquée après avoir validé l'action de l'utilisateur sur frmCloture234 lorsqu'il quitte la page, fonction frmDonneeConfiguration_.StepEnCours.validerGroupAvantage()
            AssignerProprietes()
        End Set
    End Property


    ''' <summary>
    ''' Propriété servant à vérifier qu'un group d'avantage est déjà assigner
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IsGroupAvantageSelectionne() As Boolean
        Get
            ' GroupAvantageSelectionne > 0 à Nothing signifie qu'un groupe de l'employé n'a pas été assigné
            If GroupAvantageSelectionne Is Nothing OrElse GroupAvantageSelectionne.nom_group_avantage.Equals(NouveauGroupe) Then
                ' Selecting the placeholder row counts as having no group.
                Return False
            End If
            Return True
        End Get
    End Property
#End Region
#End Region

#Region "Traitement des vacances, maladie"
#Region "données."
    ''' <summary>
    ''' Amorcer les données de la Congée payer de l'employé
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub AmorcerProprietesCP()
        ' Each part of the paid leave data is reset in turn, and none of these resets raises a
        ' notification.
        AmorcerProprietesVacances()
        AmorcerProprietesConge()

        'le traitement des maladie de l'employé sera géré dans frmELI_14
        AmorcerProprietesMaladie()
        AmorcerProprietesPause()
        AmorcerProprietesAutreConge()
    End Sub
    ''' <summary>
    ''' Amorcer le niveau de vacances auquel l’employé aurait droit s’il était nouvel employé dans les propriétes
    ''' Remarque*: Le nombre d’années de service donnant droit à cette vacance annuelle est déterminé 
    '''  par Loi_assur_collective.ca_vact_ciaprès.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub AmorcerProprietesVacances()
        _vacancesAnnuelles = Nothing
        _vacancesServices = Nothing
        _vacNbrAnRepresentatif = Nothing
    End Sub

#End Region
#End Region

#Region "Validation"
    ''' <summary>
    ''' Validation propiétés du groupe viser
    ''' </summary>
    ''' <param name="columnName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Function ValidationGroupeVise(ByVal columnName As String) As String
        Dim result As String = Nothing
        Dim valeurMessages As New StringBuilder
        Select Case columnName
            Case "NomGroupAvantage"
                ' An empty name gives only OCC-000001. The other checks run only when a name is
                ' present.
                If String.IsNullOrEmpty(NomGroupAvantage) Then
                    valeurMessages.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000001"), Environment.NewLine)
                Else
                    ' The comparison is case-insensitive through ToLower. For example, "Cadres"
                    ' and "cadres" count as the same name.
                    Dim groupesMemeNom = GroupesAvantages.Where(Function(grp) grp.nom_group_avantage.ToLower = NomGroupAvantage.ToLower AndAlso grp.Groupe_avantage_id <> GroupeAvantageId)
                    If groupesMemeNom.Count > 0 Then
                        ' Only groups of this sous-dossier count. The group being edited (for a new
                        ' group, the placeholder, id 0) is left out above, so its own name passes.
                        Dim nombreDansSousDossier = groupesMemeNom.Where(Function(n) n.Sous_dossierID = MainContext.SousDossierID).Count
                        If nombreDansSousDossier > 0 Then
                            valeurMessages.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000002"), Environment.NewLine)
                        End If

                    End If

                    ' Si nouveau Groupe append message on ne peux pas avoir un group de ce nom 
                    If NomGroupAvantage = NouveauGroupe Then
                        valeurMessages.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000003"), Environment.NewLine)
                    End If


                    ' A group with no categories gets OCC-000004 when it is new (id 0) and
                    ' OCC-000005 otherwise.
                    If CategoriesAssignes.Count = 0 Then
                        If GroupeAvantageId = 0 Then
                            valeurMessages.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000004"), Environment.NewLine)
                        Else
                            valeurMessages.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000005"), Environment.NewLine)
                        End If
                    End If

                End If


        End Select
        ' Only the first "- " prefix is removed. With no message, the result is Nothing.
        If valeurMessages.Length > 0 Then
            ' Supprimer le supplément : "- " au début
            result = valeurMessages.ToString.Substring(2)
        End If

        Return result
    End Function
#End Region


End Class
