''' <summary>
''' Wraps a list of CategorieEmploiComplet objects in one output object.
''' </summary>
Public Class ExtrantObtenirCategorieEmploiManquante
    Public Property ListeCategorieEmploi As List(Of CategorieEmploiComplet)
End Class
