''' <summary>
''' Demande d'associer une catégorie d'emplois au maintien.
''' </summary>
Public Class IntrantAssocierCategorie

    Public Property DonneCategorieEmploi As Categorie_EmploiDataSet.Categorie_EmploiRow
    Public Property IdSousDossierMaintien As Integer

End Class
