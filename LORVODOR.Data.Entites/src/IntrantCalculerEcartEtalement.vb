''' <summary>
''' Demande de calcul des écarts étalés d'un sous-dossier (toutes les catégories sans numéro).
''' </summary>
Public Class IntrantCalculerEcartEtalement

    Public Property IdSousDossier As Integer
    Public Property NumeroCategorieEmploi As Integer?

End Class
