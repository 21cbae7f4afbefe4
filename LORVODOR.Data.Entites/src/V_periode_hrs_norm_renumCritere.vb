Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par V_periode_hrs_norm_renum_Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class V_periode_hrs_norm_renumCritere
    Inherits CritereRechercheBase

    Public Property Groupe_avantage_id As Integer?
    Public Property Hrs_norm_desc As String
    Public Property Hrs_norm_id As Integer?
    Public Property Nombr_hrs_an As Decimal?
    Public Property Nombr_hrs_jour As Decimal?
    Public Property Nombr_jrs_semaine As Decimal?
    Public Property Nombr_sem_an As Decimal?

End Class
