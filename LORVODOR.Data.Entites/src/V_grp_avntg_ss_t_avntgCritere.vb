Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par V_grp_avntg_ss_t_avntg_Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class V_grp_avntg_ss_t_avntgCritere
    Inherits CritereRechercheBase

    Public Property Descrip As String
    Public Property Groupe_avantage_id As Integer?
    Public Property Grp_avntg_ss_t_avntg_Desc As String
    Public Property Grp_avntg_ss_t_avntg_TypeDonnee As Integer?
    Public Property Grp_avntg_ss_t_avntg_Valeur As Decimal?
    Public Property Sous_type_avntg_desc As String
    Public Property Sous_type_avntg_id As Integer?

End Class
