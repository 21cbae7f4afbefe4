''' <summary>
''' Demande des écarts salariaux par événement d'un sous-dossier.
''' </summary>
Public Class IntrantObtenirEcartSalaireEvenement

    Public Property IdSousDossier As Integer
    Public Property ExclureEvenementSansEcart As Boolean
    Public Property ExclureCategorieSansEcart As Boolean

End Class
