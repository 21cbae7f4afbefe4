''' <summary>
''' Demande de validation des calculs d'indemnité d'un sous-dossier.
''' </summary>
Public Class IntrantValiderCalculIndemnite

    Public Property DatePremierVersement As Date
    Public Property ModeVersement As String
    Public Property IdSousDossier As Integer
    Public Property SupprimeInactive As Boolean
    Public Property MettreAJourInvalide As Boolean

End Class
