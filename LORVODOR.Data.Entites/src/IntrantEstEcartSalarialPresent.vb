''' <summary>
''' Demande si des écarts salariaux existent pour un sous-dossier.
''' </summary>
Public Class IntrantEstEcartSalarialPresent

    Public Property IdSousDossierMaintient As Integer
    Public Property CategorieEcartCalcul As EnumCategorieEcartCalcul

End Class
