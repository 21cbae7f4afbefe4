Imports LORVODOR.Utilitaires.ListExtensions
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.ViewModel.Enums.Constantes
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires

Partial Public Class OutilDeCalculViewModel
    Inherits ViewModelBase

    ''' <summary>
    ''' Onglets de la page OutilDeCalcul, nommés comme ses TabItem.
    ''' </summary>
    Public Enum Tabs
        TabGroupeVise
        TabHeuresNormales
        TabHeuresChomeesEtPayees
        TabRemunerationFlexible
        TabAssurances
        TabRetraite
        TabAvantagesHorsSalaire
        TabSommaire
    End Enum

    ''' <summary>
    ''' Identifiant de la ligne « Autres » ajoutée aux listes de sous-types; aucun sous-type réel ne le porte.
    ''' </summary>
    Private Const AutresID As Integer = -1
    ''' <summary>
    ''' Autre_conge_id de la ligne de V_Hre_chome_paye qui représente les autres congés.
    ''' </summary>
    Private Const IdAutresChomes As Integer = -1
    ''' <summary>
    ''' Nom de la ligne « nouveau groupe » placée en tête des groupes d'avantages (id 0).
    ''' </summary>
    Private Const NouveauGroupe As String = "+ Nouveau groupe"
    ''' <summary>
    ''' Description du type de période annuel (TypePeriod.TypePeriodValeur.Annees).
    ''' </summary>
    Private Const TYPE_PERIODE_ANNUEL_DESC As String = "Années"

    ''' <summary>
    ''' Types d'avantages du domaine de la retraite.
    ''' </summary>
    Private NotInheritable Class LORVODORGlobal
        Public Shared ReadOnly DomaineRetraite As Integer() = {TypeAvantage.TypeAvantageValeur.Retraite}
    End Class

#Region "Champs"
    Private _groupesAvantages As Groupe_avantageDataSet.Groupe_avantageDataTable
    Private _groupAvantageSelectionne As Groupe_avantageDataSet.Groupe_avantageRow
    Private _groupeAvantageId As Integer
    Private _nomGroupAvantage As String
    Private _numGroupAvantage As Integer?
    Private _categories As Categorie_EmploiDataSet.Categorie_EmploiDataTable
    Private _categoriesAssignes As Categorie_EmploiDataSet.Categorie_EmploiDataTable
    Private _categoriesDisponibles As Categorie_EmploiDataSet.Categorie_EmploiDataTable
    Private _categoriesAssignesOriginaux As Categorie_EmploiDataSet.Categorie_EmploiDataTable
    Private _sousTypeAvantageRFSelectionne As V_sous_type_avantageDataSet.V_sous_type_avantageRow
    Private _sousTypeAvantageRTSelectionne As V_sous_type_avantageDataSet.V_sous_type_avantageRow
    Private _avantageValPecuniaireRTSelectionne As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgRow
    Private _avantagesValPecuniairesAss As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgDataTable
    Private _avantagesValPecuniairesHS As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgDataTable
#End Region

    Protected Overloads Sub OnPropertyChanged(ByVal propertyName As String)
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

    ''' <summary>
    ''' Identifiants des sous-types du type d'avantage; avec autresSeulement, ceux que l'énumération nomme *Autre01 à *Autre05.
    ''' </summary>
    Private Function PrendreSousTypeAvantageID(ByVal typeAvantageId As TypeAvantage.TypeAvantageValeur, ByVal autresSeulement As Boolean) As List(Of Integer)
        Return (From sta In SousTypesAvantages
                Where sta.Type_avantage_id = typeAvantageId AndAlso
                      (Not autresSeulement OrElse ("" & [Enum].GetName(GetType(SousTypeAvantage.SousTypeAvantageValeur), sta.Sous_type_avntg_id)).Contains("Autre0"))
                Select sta.Sous_type_avntg_id).ToList()
    End Function
End Class
