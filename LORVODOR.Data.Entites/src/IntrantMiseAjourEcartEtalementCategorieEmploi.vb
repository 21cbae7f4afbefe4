''' <summary>
''' Demande d'enregistrer l'écart étalé saisi pour une catégorie d'emplois.
''' </summary>
Public Class IntrantMiseAjourEcartEtalementCategorieEmploi

    Public Property IdSousDossier As Integer
    Public Property NumeroCategorie As Integer
    Public Property EcartEtalement As Decimal?
    Public Property NombreVersement As Integer?

End Class
