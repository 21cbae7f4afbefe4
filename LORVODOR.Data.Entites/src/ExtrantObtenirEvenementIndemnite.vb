' Bundles a Titulaire, a list of EvenementIndemnite entries and an EnumModeCalculAjustement value.
Imports LORVODOR.Utilitaires

Public Class ExtrantObtenirEvenementIndemnite
    Public Property ModeCalculAjustement As EnumModeCalculAjustement
    Public Property Titulaire As Titulaire
    Public Property ListeEvenementsIndemnite As List(Of EvenementIndemnite)
End Class
