''' <summary>
''' Demande de suppression d'un événement et de son sous-dossier.
''' </summary>
Public Class IntrantSupprimerEvenement

    Public Property IdSousDossier As Integer
    Public Property SousDossierMaintienID As Integer?

End Class
