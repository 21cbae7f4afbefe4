''' <summary>
''' Demande des événements d'un maintien ou d'un sous-dossier.
''' </summary>
Public Class IntrantObtenirListeEvenement

    Public Property SousDossierID As Integer?
    Public Property SousDossierMaintienID As Integer?

End Class
