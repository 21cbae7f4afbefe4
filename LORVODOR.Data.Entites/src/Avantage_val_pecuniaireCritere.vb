Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par Avantage_val_pecuniaire.Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class Avantage_val_pecuniaireCritere
    Inherits CritereRechercheBase

    Public Property Avp_desc As String
    Public Property Avp_id As Integer?
    Public Property Avp_typeDonnees As Integer?
    Public Property Avp_valeur As Decimal?
    Public Property Groupe_avantage_id As Integer?
    Public Property Sous_type_avntg_id As Integer?

End Class
