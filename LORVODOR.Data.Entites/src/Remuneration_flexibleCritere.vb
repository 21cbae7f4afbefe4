Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par Remuneration_flexible_Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class Remuneration_flexibleCritere
    Inherits CritereRechercheBase

    Public Property Groupe_avantage_id As Integer?
    Public Property Remun_desc As String
    Public Property Remun_flex_id As Integer?
    Public Property Remun_nbr_period As Integer?
    Public Property Remun_typeDonnees As Integer?
    Public Property Renum_type_period As String
    Public Property Sous_type_avntg_id As Integer?

End Class
