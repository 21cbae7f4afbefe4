Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par Sous_type_avantage_Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class Sous_type_avantageCritere
    Inherits CritereRechercheBase

    Public Property Sous_type_avntg_desc As String
    Public Property Sous_type_avntg_id As Integer?
    Public Property Type_avantage_id As Integer?
    Public Property Type_avntg_type_donne As Integer?

End Class
