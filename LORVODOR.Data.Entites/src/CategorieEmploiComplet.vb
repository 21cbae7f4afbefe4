Imports LORVODOR.Utilitaires

''' <summary>
''' Catégorie d'emplois du maintien précédent, avec son taux horaire et sa justification.
''' </summary>
Public Class CategorieEmploiComplet

    <NomChamp("categ_num")>
    Public Property NumeroCategorieEmploi As Integer
    <NomChamp("categ_nom")>
    Public Property NomCategorieEmploi As String
    <NomChamp("categ_taux_horaire")>
    Public Property TauxHoraire As Decimal
    <NomChamp("categ_justification")>
    Public Property Justification As String

End Class
