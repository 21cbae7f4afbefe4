''' <summary>
''' Demande des catégories d'emplois du maintien absentes du sous-dossier.
''' </summary>
Public Class IntrantObtenirCategorieEmploiManquante

    Public Property IdSousDossier As Integer

End Class
