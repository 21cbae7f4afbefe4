Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par Autre_conge_Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class Autre_congeCritere
    Inherits CritereRechercheBase

    Public Property Autre_conge_desc As String
    Public Property Autre_conge_id As Integer?
    Public Property Autre_conge_nbr_jrs As Decimal?
    Public Property Groupe_avantage_id As Integer?
    Public Property Sous_type_avntg_id As Integer?

End Class
