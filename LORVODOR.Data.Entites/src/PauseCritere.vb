Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par Pause_Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class PauseCritere
    Inherits CritereRechercheBase

    Public Property Groupe_avantage_id As Integer?
    Public Property Pause_debut_quart As Integer?
    Public Property Pause_fin_quart As Integer?
    Public Property Pause_repas As Integer?

End Class
