''' <summary>
''' Demande des événements d'un maintien, avec l'écart de la catégorie du titulaire.
''' </summary>
Public Class IntrantObtenirEvenementIndemnite

    Public Property ModeVersement As String
    Public Property SousDossierMaintienID As Integer
    Public Property Titulaire As Titulaire

End Class
