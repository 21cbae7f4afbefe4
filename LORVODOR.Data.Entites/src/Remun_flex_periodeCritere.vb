Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par Remun_flex_periode_Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class Remun_flex_periodeCritere
    Inherits CritereRechercheBase

    Public Property Remun_flex_id As Integer?
    Public Property Remun_flex_periode_int As Integer?
    Public Property Remun_mnt_period As Decimal?
    Public Property Remun_num_period As Integer?

End Class
