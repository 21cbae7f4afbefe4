' Reads and resets job-category benefit values for the benefit group in GroupAvantageSelectionne,
' filtered by a list of sub-type ids built the same way in both methods. If a sub-type row is
' given, the list holds its id, or PrendreSousTypeAvantageID(..., True) when that id equals
' AutresID; with no row, the list is PrendreSousTypeAvantageID(..., False). The methods query data
' by MainContext.DossiersID. InitializeProprietes resets each tab's properties and then clears the
' changed-state flag, and IsAvantageAutreSelectionne combines two selection flags with the
' displayed tab.
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.ViewModel.Enums

Partial Public Class OutilDeCalculViewModel
  Inherits Base.ViewModelBase

#Region "Méthodes"

  ''' <summary>
  ''' Détermine s'il existe un avantage ayant un montant monétaire pour la combinaison groupe d'avantage-sous-type d'avantage pour la catégorie d'emploi
  ''' </summary>
  ''' <param name="typeAvantageId">Id du type d'avantage tel que décrit dans Enums.TypeAvantage</param>
  ''' <param name="sousTypeAvantageDR">Datarow du sous-type d'avantage</param>
  ''' <returns>Vrai si existant</returns>
  Public Function IsExistantAvantageACategorie(ByVal typeAvantageId As TypeAvantage.TypeAvantageValeur, Optional ByVal sousTypeAvantageDR As V_sous_type_avantageDataSet.V_sous_type_avantageRow = Nothing) As Boolean

    Dim vueCategorieEmploiAvantageSousTypeAvantageModel As New VueCategorie_Emploi_Avantage_Sous_type_avantage(MainContext.DossiersID)
    Dim vueCategorieEmploiAvantageSousTypeAvantageDT As VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet.vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable
    Dim blnExistant As Boolean = False

    ' A single given sub-type restricts the check to that sub-type; without one, every id returned
    ' for the benefit type is checked.
    Dim listeIDsSousType As New List(Of Integer)
    If Not sousTypeAvantageDR Is Nothing Then
      listeIDsSousType.Add(sousTypeAvantageDR.Sous_type_avntg_id)
      ' The list is replaced, not extended, so the id added just above survives only if
      ' PrendreSousTypeAvantageID returns it too.
      If sousTypeAvantageDR.Sous_type_avntg_id = AutresID Then
        listeIDsSousType = PrendreSousTypeAvantageID(typeAvantageId, True)
      End If
    Else
      listeIDsSousType = PrendreSousTypeAvantageID(typeAvantageId, False)
    End If

    Dim CategorieEmploiModel As Categorie_Emploi = New Categorie_Emploi(MainContext.DossiersID)


    'Récupérer toutes les catégories d'emploi
    Dim CategorieEmploiDT As Categorie_EmploiDataSet.Categorie_EmploiDataTable = CategorieEmploiModel.GetData(New Data.Entites.Categorie_EmploiCritere With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id})
    Dim CategorieEmploiDR As Categorie_EmploiDataSet.Categorie_EmploiRow
    For Each CategorieEmploiDR In CategorieEmploiDT
      ' The view is queried again for each category with IsGroupeAvantage = 0, so a group with N
      ' categories can cost up to N queries.
      vueCategorieEmploiAvantageSousTypeAvantageDT = vueCategorieEmploiAvantageSousTypeAvantageModel.GetData(New vueCategorie_Emploi_Avantage_Sous_type_avantageCritere With {.Categ_empl_ID = CategorieEmploiDR.categ_empl_ID, .IsGroupeAvantage = 0})


      ' A row counts only if its sub-type is in the list and its value is neither null nor an
      ' empty string. For example, a row with value "0" counts, but a row with value "" does not.
      blnExistant = vueCategorieEmploiAvantageSousTypeAvantageDT.Where(Function(c) listeIDsSousType.Contains(c.Sous_type_avntg_id) AndAlso
                                                                                   c.IsCategorie_Emploi_AvantageValeurNull = False AndAlso
                                                                                   c.Categorie_Emploi_AvantageValeur <> "").Count > 0

      ' The first category with a matching row is enough, so the remaining categories are not
      ' queried.
      If blnExistant = True Then Exit For
    Next

    ' This is False when the group has no categories or no row passes the filter.
    Return blnExistant

  End Function

  ''' <summary>
  ''' Réinitialise les valeurs des avantages de toutes les catégories d'emploi du groupe d'avantage
  ''' </summary>
  ''' <param name="typeAvantageId">Id du type d'avantage tel que décrit dans Enums.TypeAvantage</param>
  ''' <param name="sousTypeAvantageDR">Datarow du sous-type d'avantage</param>
  Protected Sub InitializerCategorieEmploiAvantage(ByVal typeAvantageId As TypeAvantage.TypeAvantageValeur, Optional ByVal sousTypeAvantageDR As V_sous_type_avantageDataSet.V_sous_type_avantageRow = Nothing)

    'Récupérer toutes les catégories d'emploi
    Dim categorieEmploiModel As New Categorie_Emploi(MainContext.DossiersID)
    Dim categorieEmploiDT As Categorie_EmploiDataSet.Categorie_EmploiDataTable = categorieEmploiModel.GetData(New Data.Entites.Categorie_EmploiCritere With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id})

    For Each categorieEmploiDR As Categorie_EmploiDataSet.Categorie_EmploiRow In categorieEmploiDT
      ' The list is rebuilt for each category from the same inputs, so it is identical on every
      ' pass.
      Dim listeIDsSousType As New List(Of Integer)
      If Not sousTypeAvantageDR Is Nothing Then
        listeIDsSousType.Add(sousTypeAvantageDR.Sous_type_avntg_id)
        If sousTypeAvantageDR.Sous_type_avntg_id = AutresID Then
          listeIDsSousType = PrendreSousTypeAvantageID(typeAvantageId, True)
        End If
      Else
        listeIDsSousType = PrendreSousTypeAvantageID(typeAvantageId, False)
      End If


      'Récupérer les informations relatives à la catégorie d'emploi courante
      Dim categorieEmploiAvantageModel As New Categorie_Emploi_Avantage(MainContext.DossiersID)

      Dim categorieEmploiAvantageDT As Categorie_Emploi_AvantageDataSet.Categorie_Emploi_AvantageDataTable = categorieEmploiAvantageModel.GetData(New Categorie_Emploi_AvantageCritere With {.Categ_empl_ID = categorieEmploiDR.categ_empl_ID})
      For Each categorieEmploiAvantageDR As Categorie_Emploi_AvantageDataSet.Categorie_Emploi_AvantageRow In categorieEmploiAvantageDT.Where(Function(c) listeIDsSousType.Contains(c.Sous_type_avntg_id))
        ' Value, description, data type and justification are set to null, which leaves the row
        ' looking empty to the check in IsExistantAvantageACategorie.
        categorieEmploiAvantageDR.SetCategorie_Emploi_AvantageValeurNull()
        categorieEmploiAvantageDR.SetCategorie_Emploi_avantageDescNull()
        categorieEmploiAvantageDR.SetCategorie_Emploi_AvantageTypeDonneeNull()
        categorieEmploiAvantageDR.SetCategorie_Emploi_AvantageJustificationNull()

        ' Each row is saved separately, so a failure partway through leaves earlier rows already
        ' cleared.
        categorieEmploiAvantageModel.Update(categorieEmploiAvantageDR)
      Next

    Next

  End Sub

  ''' <summary>
  ''' Initialise les propriétés ouvertes
  ''' </summary>
  ''' <param name="tabCourant">Tab courant</param>
  Public Sub InitializeProprietes(ByVal tabCourant As Tabs)

    ' Most tabs prime their properties with Amorcer before Assigner and then clear the tab's
    ' selected sub-type. The normal-hours and off-salary tabs only clear fields, and other tab
    ' values change nothing here.
    Select Case tabCourant
      Case Tabs.TabGroupeVise
        AmorcerProprietesGroupeVise()
        AssignerProprietesGroupeVise()
      Case Tabs.TabHeuresNormales
        HresChomeesPayees = Nothing
        PeriodeHrsNormRenumSelectionne = Nothing
      Case Tabs.TabHeuresChomeesEtPayees
        AmorcerProprietesCP()
        AssignerProprietesCP()
        SousTypeAvantageCPSelectionne = Nothing
      Case Tabs.TabRemunerationFlexible
        AmorcerProprietesRF()
        AssignerProprietesRF()
        SousTypeAvantageRFSelectionne = Nothing
      Case Tabs.TabAssurances
        AmorcerProprietesAss()
        AssignerProprietesAss()
        SousTypeAvantageAssSelectionne = Nothing
      Case Tabs.TabRetraite
        AmorcerProprietesRT()
        AssignerProprietesRT()
        SousTypeAvantageRTSelectionne = Nothing
      Case Tabs.TabAvantagesHorsSalaire
        AvantageValPecuniaireHSSelectionne = Nothing
    End Select

    ' This runs for every tab value, so the resets above do not leave the view model marked as
    ' changed.
    SetEstEtatChange(False)

  End Sub

#End Region

#Region "Propriétés"


  Public ReadOnly Property IsAvantageAutreSelectionne() As Boolean
    Get
      ' This is True when either "autre" flag is set or the off-salary tab is displayed, whatever
      ' is selected there.
      If IsAvantageAssAutreSelectionnee = True OrElse Me.TabAffiche = Tabs.TabAvantagesHorsSalaire OrElse IsAvantageRTAutreSelectionnee = True Then
        Return True
      End If
      Return False
    End Get
  End Property

#End Region 'Propriétés

End Class
