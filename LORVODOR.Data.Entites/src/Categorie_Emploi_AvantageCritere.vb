Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par Categorie_Emploi_Avantage.Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class Categorie_Emploi_AvantageCritere
    Inherits CritereRechercheBase

    Public Property Categ_empl_ID As Integer?
    Public Property Categorie_Emploi_AvantageJustification As String
    Public Property Categorie_Emploi_AvantageTypeDonnee As Integer?
    Public Property Categorie_Emploi_AvantageValeur As Decimal?
    Public Property Categorie_Emploi_avantageDesc As String
    Public Property Sous_type_avntg_id As Integer?

End Class
