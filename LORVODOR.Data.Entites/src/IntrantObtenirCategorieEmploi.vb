''' <summary>
''' Demande des catégories d'emplois d'un sous-dossier et de leurs titulaires.
''' </summary>
Public Class IntrantObtenirCategorieEmploi

    Public Property IdSousDossier As Integer

End Class
