Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par V_avantage_val_pecuniaire_Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class V_avantage_val_pecuniaireCritere
    Inherits CritereRechercheBase

    Public Property Avp_desc As String
    Public Property Avp_id As Integer?
    Public Property Avp_typeDonnees As Integer?
    Public Property Avp_valeur As Decimal?
    Public Property Groupe_avantage_id As Integer?
    Public Property IsAutreAvantage As Integer?
    Public Property Sous_type_avntg_desc As String
    Public Property Sous_type_avntg_id As Integer?
    Public Property Type_avantage_id As Integer?
    Public Property Type_avntg_type_donne As Integer?

End Class
