Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par V_historique_Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class V_historiqueCritere
    Inherits CritereRechercheBase

    ''' <summary>
    ''' DateCourant and Ordre have no counterpart in Sous_dossierCritere.
    ''' </summary>
    Public Property DateCourant As Date?
    Public Property DossierID As Integer?
    ''' <summary>
    ''' Ordre is a String here, unlike the Integer Ordre of Rapport, so any text, even an empty one,
    ''' is not Nothing.
    ''' </summary>
    Public Property Ordre As String
    ''' <summary>
    ''' From here the criteria match Sous_dossierCritere name for name and type for type, except
    ''' that sdoss_comite_equite_salariale is absent; the two classes share no base for these, so a
    ''' change to one list does not reach the other.
    ''' </summary>
    Public Property Sdoss_date_affich As Date?
    Public Property Sdoss_date_avis_affich As Date?
    Public Property Sdoss_date_delai_real As Date?
    Public Property Sdoss_date_donnee As Date?
    Public Property Sdoss_date_effective As Date?
    Public Property Sdoss_date_nouv_affich As Date?
    Public Property Sdoss_date_premier_versement As Date?
    Public Property Sdoss_description_affich_10_49 As String
    Public Property Sdoss_description_affich_maintien As String
    Public Property Sdoss_description_affich_prog As String
    Public Property Sdoss_description_affich_prog_autre As String
    Public Property Sdoss_emis_avis_affich As Boolean?
    Public Property Sdoss_maintien_affich_liste As String
    Public Property Sdoss_maintien_realise_par As Integer?
    Public Property Sdoss_methode_estimation As Integer?
    Public Property Sdoss_mode_evaluation As Integer?
    Public Property Sdoss_mode_versement As String
    Public Property Sdoss_modif_nouv_affich As Boolean?
    ''' <summary>
    ''' Same accented é as in Sous_dossierCritere.
    ''' </summary>
    Public Property Sdoss_modif_étapes As Boolean?
    Public Property Sdoss_moyens_avis_affich As String
    Public Property Sdoss_nbr_membre_comite As Integer?
    Public Property Sdoss_nom_assoc_accredite As String
    Public Property Sdoss_precis_modif_nouv_affich As String
    Public Property Sdoss_precision_modif_etape As String
    Public Property Sdoss_presence_assoc As Boolean?
    Public Property Sdoss_repond_affich As String
    Public Property Sdoss_taille_entreprise As Integer?
    Public Property Sdoss_type As String
    Public Property Sous_dossierID As Integer?

End Class
