''' <summary>
''' Wraps a list of CategorieEmploi objects in a single output object.
''' </summary>
Public Class ExtrantObtenirCategorieEmploi
    Public Property ListeCategorieEmplois As List(Of CategorieEmploi)
End Class
