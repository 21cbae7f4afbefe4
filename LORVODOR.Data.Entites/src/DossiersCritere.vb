Imports LORVODOR.Data.Entites.Base

''' <summary>
''' Classe Critere Dossier
''' </summary>
''' <remarks>
''' permet de critéré toutes les colonnes de la classe Dossier
''' </remarks>
Public Class DossiersCritere
    Inherits CritereRechercheBase

    ''' <summary>Permet de faire une recherche par le champ ID.</summary>
    Public Property DossiersID As Integer?
    ''' <summary>
    ''' These String fields default to Nothing; an empty string is a different value and is not
    ''' the same as leaving the field unset.
    ''' </summary>
    Public Property Doss_nom_entreprise As String
    Public Property Doss_nom_groupe As String

    ''' <summary>Permet de faire une recherche par l'élement Doss_path_dossier.</summary>
    Public Property Doss_path_dossier As String
    Public Property Doss_Nom_BD As String
    Public Property Doss_user_nt As String

    ''' <summary>Permet de faire une recherche par les dossiers exemples.</summary>
    Public Property Doss_estDossierExemple As Boolean?

End Class
