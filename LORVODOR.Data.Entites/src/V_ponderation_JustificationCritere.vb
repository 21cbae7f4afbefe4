Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par V_ponderation_Justification_Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class V_ponderation_JustificationCritere
    Inherits CritereRechercheBase

    Public Property Criter_just_ID As Integer?
    Public Property Criter_sous_facteur_niveau As Integer?
    Public Property Criter_titre_facteur As String
    Public Property Criter_titre_sous_facteur As String
    Public Property Ponderation_just_texte As String
    Public Property Ponderation_valeur As Integer?
    Public Property Sous_dossier_ID As Integer?
    Public Property criter_borne_rec_facteur As String
    Public Property criter_borne_rec_sous_facteur As String

End Class
