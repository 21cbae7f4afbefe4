Imports LORVODOR.Data.Entites.Base

''' <summary>
''' Classe Critere de catégorie d'emploi
''' </summary>
''' <remarks>
''' permet de critéré toutes les colonnes de la table catégorie d'emploi SAUF Categ_point 
''' </remarks>
Public Class Categorie_EmploiCritere
    Inherits CritereRechercheBase
    ''' <summary>Permet de faire une recherche par le champ ID.</summary>
    Public Property Categ_empl_ID As Integer?

    ''' <summary>Permet de faire une recherche par le champ Sous_dossierID.</summary>
    Public Property Sous_dossierID As Integer?
    ''' <summary>
    ''' Each nullable property below can stay Nothing, which differs from 0 or False, so zero
    ''' remains a settable criterion.
    ''' </summary>
    Public Property Categ_num As Integer?
    Public Property Categ_nom As String
    ''' <summary>
    ''' Single keeps about seven significant digits: 12.345678 is held as roughly 12.34568.
    ''' </summary>
    Public Property Categ_taux_horaire As Single?
    Public Property Categ_ecart_calc_dollar As Single?
    Public Property Categ_ecart_calc_pourcen As Single?
    Public Property Categ_nbr_versement As Integer?
    Public Property Categ_choix_mod_ind As Integer?
    ''' <summary>
    ''' Boolean? has three states, Nothing, True and False, so False is a set value, not an
    ''' absence.
    ''' </summary>
    Public Property Categ_resp_semb As Boolean?
    Public Property Categ_taux_unique As Boolean?
    Public Property Categ_meme_echelle As Boolean?

    Public Property Categ_progression As Boolean?
    Public Property Categ_flex_av_semb As Boolean?
    Public Property Categ_justification As String
    Public Property Categ_nbr_femme As Integer?
    Public Property Categ_nbr_homme As Integer?
    Public Property Categ_stereotype As String
    Public Property Categ_historique As String
    Public Property Categ_pourcen_effectif As String
    Public Property Categ_decis_predomin As String
    Public Property Categ_just_decis_predomin As String
    Public Property Categ_valeur_pontg As Integer?
    Public Property Groupe_avantage_id As Integer?
    Public Property Categ_remun_flexible As Single?
    Public Property Categ_avantage_pecun As Single?
    Public Property Categ_ecart_autorise As Single?
    Public Property Categ_just_ecart_autorise As String

    ''' <summary>
    ''' VB names ignore case; a property differing from another only in case would not compile.
    ''' </summary>
    Public Property categ_ecart_calc_exercice As Single?

    Public Property categ_nbr_versement_exercice As Integer?

    Public Property categ_ecart_saisi_exercice As Single?

End Class
