Imports LORVODOR.Data.Entites.Base

''' <summary>
''' Classe Critere sur l'historique des rapports d'affichage generees
''' </summary>
''' <remarks>
''' permet de critéré toutes les colonnes de la classe historique_affichage
''' </remarks>
Public Class Historique_AffichageCritere
    Inherits CritereRechercheBase

    ''' <summary>Permet de faire une recherche par le champ Histo_ID.</summary>
    Public Property Histo_ID As Integer?
    ''' <summary>Permet de faire une recherche par le champ Sous_dossier_ID.</summary>
    Public Property Sous_dossier_ID As Integer?

    ''' <summary>Permet de faire une recherche par le champ Histo_date_prod_rap_affich.</summary>
    Public Property Histo_date_prod_rap_affich As Date?
    ''' <summary>Permet de faire une recherche par le champ Histo_nom_pdf_rap_affich.</summary>
    Public Property Histo_nom_pdf_rap_affich As String
    ''' <summary>
    ''' RapportID is a String, not an Integer? like Histo_ID, so its default is Nothing and text
    ''' of any form can be set.
    ''' </summary>
    Public Property RapportID As String
End Class
