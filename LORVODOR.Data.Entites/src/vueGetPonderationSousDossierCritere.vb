' Holds plain nullable integer and string properties with no logic of its own, and gains whatever
' members CritereRechercheBase supplies.
Imports LORVODOR.Data.Entites.Base

Public Class vueGetPonderationSousDossierCritere
    Inherits  CritereRechercheBase

    Public Property Sous_DossierID As Integer?
    Public Property CritereJustificationID As Integer?
    Public Property Criter_titre_facteur As String
    Public Property Criter_titre_sous_facteur As String
    Public Property Ponderation_valeur As Integer?
    ''' <summary>
    ''' Ponderation_1 through Ponderation_7 are separate nullable properties, so each can stay
    ''' Nothing independently of the others and of Ponderation_valeur.
    ''' </summary>
    Public Property Ponderation_1 As Integer?
    Public Property Ponderation_2 As Integer?
    Public Property Ponderation_3 As Integer?
    Public Property Ponderation_4 As Integer?
    Public Property Ponderation_5 As Integer?
    Public Property Ponderation_6 As Integer?
    Public Property Ponderation_7 As Integer?
    Public Property Maximum As Integer?

End Class
