Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par V_estimationDesEcartsSommaire_Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class V_estimationDesEcartsSommaireCritere
    Inherits CritereRechercheBase

    ''' <summary>
    ''' As in the other criteria classes, 0 in an Integer? is a criterion to match, and only Nothing
    ''' leaves the field out.
    ''' </summary>
    Public Property Categ_choix_mod_ind As Integer?
    Public Property Categ_empl_ID As Integer?
    Public Property Categ_nom As String
    Public Property Categ_num As Integer?
    Public Property Categ_taux_horaire As Decimal?
    Public Property Categ_valeur_pontg As Integer?
    Public Property Doss_nom_entreprise As String
    Public Property Doss_nom_groupe As String
    Public Property DossiersID As Integer?
    ''' <summary>
    ''' These criteria are Double?, while Categ_taux_horaire and Renum_glob are Decimal?, so a value
    ''' such as 0.1 is held exactly in the latter but only approximately here.
    ''' </summary>
    Public Property Ecart_methd_globl As Double?
    Public Property Ecart_methd_inv_RegTrois As Double?
    Public Property Ecart_methd_inv_paire As Double?
    Public Property Ecart_methd_inv_valPoint As Double?
    Public Property Expr1 As Integer?
    Public Property M_ind_point As Double?
    Public Property Methd_globl_taux_calcl As Double?
    Public Property Paire As Double?
    Public Property Regle_trois As Double?
    Public Property Renum_glob As Decimal?
    Public Property Sdoss_date_delai_real As Date?
    Public Property Sdoss_date_effective As Date?
    ''' <summary>
    ''' Each number has a separate _desc text beside it, here and for _taille_entreprise and _type;
    ''' setting one of a pair leaves the other at Nothing.
    ''' </summary>
    Public Property Sdoss_methode_estimation As Integer?
    Public Property Sdoss_methode_estimation_desc As String
    Public Property Sdoss_taille_entreprise As Integer?
    Public Property Sdoss_taille_entreprise_desc As String
    Public Property Sdoss_type As String
    Public Property Sdoss_type_desc As String
    Public Property Sous_dossierID As Integer?

End Class
