''' <summary>
''' Événement d'un maintien : chaque événement a son propre sous-dossier (SousDossierID), copie du
''' sous-dossier de maintien (SousDossierMaintienID). Les colonnes lues portent le nom des propriétés.
''' </summary>
Public Class Evenement

    Public Property ID As Integer
    Public Property NumeroEvenement As Integer
    Public Property TitreEvenement As String
    Public Property Description As String
    Public Property DateEvenement As Date
    Public Property DateFinEvenement As Date?
    ''' <summary>"Ouvert" ou "Fermé".</summary>
    Public Property StatutEvenement As String
    Public Property SousDossierID As Integer
    Public Property SousDossierMaintienID As Integer
    ''' <summary>Type du sous-dossier de maintien (sdoss_type).</summary>
    Public Property TypeMaintientEvenement As String
    ''' <summary>Mode d'évaluation choisi pour l'événement (ModeEvaluation en entier).</summary>
    Public Property ModeCalculSelectionne As Integer

End Class
