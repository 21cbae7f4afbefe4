Imports LORVODOR.Data.Entites.Base

''' <summary>
''' Classe Critere journalisation des evenements
''' </summary>
''' <remarks>
''' permet de critéré toutes les colonnes de la classe journalisation
''' </remarks>
Public Class JournalisationCritere
    Inherits CritereRechercheBase


    ''' <summary>Permet de faire une recherche par le champ Journ_ID.</summary>
    Public Property Journ_ID As Integer?
    ''' <summary>Permet de faire une recherche par le champ Sous_dossier_ID.</summary>
    Public Property Sous_dossier_ID As Integer?

    ''' <summary>Permet de faire une recherche par le champ Journ_date_evenement.</summary>
    Public Property Journ_date_evenement As Date?
    ''' <summary>Permet de faire une recherche par le champ Journ_descrip_evenement.</summary>
    Public Property Journ_descrip_evenement As String
    ''' <summary>
    ''' Both old and new values are typed String whatever the changed field held, so a number
    ''' goes in as text: 12 becomes "12".
    ''' </summary>
    Public Property Journ_anc_valeur As String
    Public Property Journ_nouv_valeur As String
    Public Property Journ_commentaire As String

End Class
