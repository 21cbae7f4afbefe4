' Carries a ResultatCalculerIndemnite object together with an EnumResultatCalcul status value.
Imports LORVODOR.Utilitaires

Public Class ExtrantCalculerIndemnite
    Public Property ResultatCalculerIndemnite As ResultatCalculerIndemnite
    Public Property ResultatCalcul As EnumResultatCalcul
End Class
