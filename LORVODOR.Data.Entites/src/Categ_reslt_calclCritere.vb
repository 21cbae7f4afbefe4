Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par Categ_reslt_calcl.Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class Categ_reslt_calclCritere
    Inherits CritereRechercheBase

    Public Property Categ_empl_ID As Integer?
    Public Property Methd_globl_b As Double?
    Public Property Methd_globl_m As Double?
    Public Property Methd_globl_taux_calcl As Double?
    Public Property Methd_indiv_paire As Double?
    Public Property Methd_indiv_regle_trois As Double?
    Public Property Methd_indiv_valr_point As Double?
    Public Property Sous_dossierID As Integer?

End Class
