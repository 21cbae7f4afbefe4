''' <summary>
''' Holds a holder name, a category name and a numeric category identifier.
''' </summary>
Public Class Titulaire

    Public Property NomTitulaire As String
    Public Property NomCategorieEmploi As String
    Public Property NumeroCategorieEmploi As Integer

End Class
