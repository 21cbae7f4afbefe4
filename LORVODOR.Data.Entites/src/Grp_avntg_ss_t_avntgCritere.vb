' Holds optional search values that pair a benefit group with a benefit subtype, along with a
' data-type code, a value, a description and a justification.
Imports LORVODOR.Data.Entites.Base

''' <summary>
''' Classe Critere sur un groupe d'avantage souhaité
''' </summary>
Public Class Grp_avntg_ss_t_avntgCritere
    Inherits CritereRechercheBase

    Public Property Groupe_avantage_id As Integer?
    Public Property Sous_type_avntg_id As Integer?
    Public Property Grp_avntg_ss_t_avntg_TypeDonnee As Integer?
    Public Property Grp_avntg_ss_t_avntg_Valeur As Single?
    Public Property Grp_avntg_ss_t_avntg_Desc As String
    Public Property Grp_avntg_ss_t_avntg_Justification As String
    ''' <summary>
    ''' A second nullable Single, kept separate from Grp_avntg_ss_t_avntg_Valeur.
    ''' </summary>
    Public Property Grp_avntg_ss_t_avntg_Valeur_afich As Single?

End Class
