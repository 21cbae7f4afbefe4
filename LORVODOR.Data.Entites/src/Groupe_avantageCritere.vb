Imports LORVODOR.Data.Entites.Base

''' <summary>
''' classe Critere par groupe d'avantage
''' </summary>
Public Class Groupe_avantageCritere
    Inherits CritereRechercheBase

    ''' <summary>Permet de faire une recherche par l'ID du Groupe d'avantage.</summary>
    Public Property Groupe_avantage_id As Integer?
    Public Property Num_group_avantage As Integer?
    Public Property Nom_group_avantage As String
    ''' <summary>
    ''' Spelled SousDossierID without underscore, unlike Sous_dossierID in the other criteria
    ''' classes.
    ''' </summary>
    Public Property SousDossierID As Integer?
End Class
