''' <summary>
''' Demande des calculs d'indemnité d'un sous-dossier (ou d'un seul, par IdIndemnite).
''' </summary>
Public Class IntrantObtenirCalculIndemnite

    Public Property DatePremierVersement As Date
    Public Property IdSousDossier As Integer
    Public Property IdIndemnite As Integer?

End Class
