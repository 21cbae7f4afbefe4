Imports LORVODOR.Data.Entites.Base

''' <summary>
''' Classe Critere Evaluation de facteurs
''' </summary>
''' <remarks>
''' permet de critéré toutes les colonnes de la classe evaluation de facteurs
''' </remarks>
Public Class Evaluation_JustificationCritere
    Inherits CritereRechercheBase

    ''' <summary>
    ''' Spelled Categ_emplo_ID here, not Categ_empl_ID as in EmploisCritere; the names do not
    ''' match.
    ''' </summary>
    Public Property Categ_emplo_ID As Integer?
    Public Property Criter_just_ID As Integer?
    Public Property Evaluation_just_texte As String
    Public Property Evaluation_just_valeur As Integer?
End Class
