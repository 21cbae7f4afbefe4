Imports LORVODOR.Data.Entites.Base

''' <summary> Classe Critere de jours de conge
''' </summary>
''' <remarks>
''' permet de critéré toutes les colonnes de la classe conge
''' </remarks>
Public Class CongeCritere
    Inherits CritereRechercheBase

    ''' <summary>Permet de faire une recherche par le champ Groupe_avantage_id.</summary>
    Public Property Groupe_avantage_id As Integer?
    ''' <summary>
    ''' Fifteen independent Boolean? flags with two-digit suffixes 01 to 15; each can be
    ''' Nothing, True or False on its own, and a further flag would follow as Ferie_vac16.
    ''' </summary>
    Public Property Ferie_vac01 As Boolean?
    Public Property Ferie_vac02 As Boolean?
    Public Property Ferie_vac03 As Boolean?
    Public Property Ferie_vac04 As Boolean?
    Public Property Ferie_vac05 As Boolean?
    Public Property Ferie_vac06 As Boolean?
    Public Property Ferie_vac07 As Boolean?
    Public Property Ferie_vac08 As Boolean?
    Public Property Ferie_vac09 As Boolean?
    Public Property Ferie_vac10 As Boolean?
    Public Property Ferie_vac11 As Boolean?
    Public Property Ferie_vac12 As Boolean?
    Public Property Ferie_vac13 As Boolean?
    Public Property Ferie_vac14 As Boolean?
    Public Property Ferie_vac15 As Boolean?

End Class
