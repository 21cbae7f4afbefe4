''' <summary>
''' Demande des sous-dossiers d'un maintien.
''' </summary>
Public Class IntrantObtenirSousDossiersMaintient

    Public Property IdSousDossierMaintien As Integer

End Class
