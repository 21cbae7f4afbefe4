Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par Type_avantage_Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class Type_avantageCritere
    Inherits CritereRechercheBase

    Public Property Type_avantage_desc As String
    Public Property Type_avantage_id As Integer?

End Class
