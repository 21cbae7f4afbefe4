Imports LORVODOR.Utilitaires

''' <summary>
''' Catégorie d'emplois et ses titulaires, lue ligne par ligne (une ligne par titulaire) : le numéro
''' de catégorie sert de clé pour regrouper les lignes.
''' </summary>
Public Class CategorieEmploi

    <NomChamp("categ_num", True)>
    Public Property NumeroCategorieEmploi As Integer
    <NomChamp("categ_nom")>
    Public Property NomCategorieEmploi As String
    Public Property ListeTitulaires As List(Of String)

End Class
