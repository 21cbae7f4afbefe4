Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par V_Hre_chome_paye_Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class V_Hre_chome_payeCritere
    Inherits CritereRechercheBase

    Public Property Groupe_avantage_id As Integer?
    Public Property Grp_avntg_ss_t_avntg_Desc As String
    Public Property Nb_hres As Decimal?
    Public Property Sous_type_avntg_id As Integer?
    Public Property Valeur As String

End Class
