''' <summary>
''' Demande de calcul de l'indemnité d'un titulaire.
''' </summary>
Public Class IntrantCalculerIndemnite

    Public Property DatePremierVersement As Date
    Public Property IdIndemnite As Integer?
    Public Property IdSousDossier As Integer
    Public Property MettreAJour As Boolean
    Public Property ModeVersement As String

End Class
