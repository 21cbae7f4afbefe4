Imports LORVODOR.Data.Entites.Base

''' <summary>
''' Classe Critere par d'autres champs de la classe catégorie d'emploi
''' </summary>
''' <remarks>
''' permet de critéré toutes les colonnes utile a une utilisation Critere de la classe catégorie emploi
''' </remarks>
Public Class Catgr_calcl_comprCritere
    Inherits CritereRechercheBase

    Public Property Sous_dossierID As Integer?
    Public Property Categ_choix_mod_ind As Integer?
    ''' <summary>
    ''' Catgr_id_CEPF and Catgr_id_CEPM are separate Integer? values; either can be left Nothing
    ''' without the other.
    ''' </summary>
    Public Property Catgr_id_CEPF As Integer?
    Public Property Catgr_id_CEPM As Integer?


End Class
