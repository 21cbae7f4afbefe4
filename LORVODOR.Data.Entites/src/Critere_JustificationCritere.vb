' Holds optional search values for justification criteria; every property is nullable or a String,
' so each can stay unset.
Imports LORVODOR.Data.Entites.Base

Public Class Critere_JustificationCritere
    Inherits CritereRechercheBase
    Public Property Criter_just_ID As Integer?
    Public Property Criter_titre_facteur As String
    Public Property Criter_titre_sous_facteur As String
    Public Property Criter_sous_facteur_niveau As Integer?

End Class
