''' <summary>
''' Demande de renommer une catégorie d'emplois dans tous les sous-dossiers du maintien.
''' </summary>
Public Class IntrantMiseAjourTousNomCategorie

    Public Property IdSousDossierMaintien As Integer
    Public Property NomCategorieEmploi As String
    Public Property NumeroCategorie As Integer

End Class
