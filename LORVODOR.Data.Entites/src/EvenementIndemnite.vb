''' <summary>
''' Extends Evenement with a decimal calculation gap and a category number tagged with field name
''' categ_num.
''' </summary>
Public Class EvenementIndemnite : Inherits Evenement

    Public Property EcartCalcul As Decimal
    <LORVODOR.Utilitaires.NomChampAttribute("categ_num", False, False, "")>
    Public Property NumeroCategorieEmploi As Integer

End Class
