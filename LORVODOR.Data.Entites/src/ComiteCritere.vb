Imports LORVODOR.Data.Entites.Base

''' <summary>
''' Classe Critere Comite
''' </summary>
''' <remarks>
''' permet de critéré toutes les colonnes de la classe Comite
''' </remarks>
Public Class ComiteCritere
    Inherits CritereRechercheBase
    ''' <summary>Permet de faire une recherche par le champ ID.</summary>
    Public Property ComiteID As Integer?
    ''' <summary>Permet de faire une recherche par le champ Sous_dossierID.</summary>
    Public Property Sous_dossierID As Integer?

    ''' <summary>Permet de faire une recherche par le champ ComiteNomMembre.</summary>
    Public Property ComiteNomMembre As String
    ''' <summary>
    ''' ComiteRepresentant is a String, so unset means Nothing; an empty string is a different
    ''' value from Nothing.
    ''' </summary>
    Public Property ComiteRepresentant As String
End Class
