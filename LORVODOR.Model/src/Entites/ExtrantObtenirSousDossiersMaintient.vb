''' <summary>
''' Les sous-dossiers d'un maintien : la fiche d'abord, puis ceux des événements par date.
''' </summary>
Public Class ExtrantObtenirSousDossiersMaintient

    Public Property ListeSousDossiersMaintient As List(Of SousDossierPartiel)
    ''' <summary>Vrai tant que le maintien compte au plus un événement.</summary>
    Public Property EstPremierEvenement As Boolean

End Class
