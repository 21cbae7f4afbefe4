Imports LORVODOR.Data.Entites.Base

''' <summary>
''' Classe Critere colonnes de la table Emplois
''' </summary>
''' <remarks>
''' permet de critéré toutes les colonnes de la table Emplois
''' </remarks>
Public Class EmploisCritere
    Inherits CritereRechercheBase
    ''' <summary>Permet de faire une recherche par le champ Empl_id.</summary>
    Public Property Empl_id As Integer?
    ''' <summary>Permet de faire une recherche par le champ Sous_dossierID.</summary>
    Public Property Sous_dossierID As Integer?

    ''' <summary>Permet de faire une recherche par le champ Categ_empl_ID.</summary>
    Public Property Categ_empl_ID As Integer?
    ''' <summary>
    ''' Empl_titre and Empl_titulaire are separate strings; either can be set without the other.
    ''' </summary>
    Public Property Empl_titre As String
    Public Property Empl_titulaire As String
    ''' <summary>
    ''' Empl_sexe is a String, not a Boolean or code number, so any text can be set here.
    ''' </summary>
    Public Property Empl_sexe As String

    ''' <summary>Permet de faire une recherche par le champ Taux horaire.</summary>
    Public Property Empl_taux_horaire As Single?
    Public Property Empl_justification As String

    ''' <summary>Permet de faire une recherche par le champ numero de l'emploi.</summary>
    Public Property Empl_Num As Integer?
End Class
