Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par Ponderation_Justification_Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class Ponderation_JustificationCritere
    Inherits CritereRechercheBase

    Public Property Criter_just_ID As Integer?
    Public Property Ponderation_just_texte As String
    Public Property Ponderation_valeur As Integer?
    Public Property Sous_dossier_ID As Integer?

End Class
