''' <summary>
''' Pairs a list of CalculIndemnite records with one ZoneDateVersement value.
''' </summary>
Public Class ExtrantObtenirCalculIndemnite

    Public Property ListeCalculIndemnite As List(Of CalculIndemnite)
    Public Property ZoneDateVersement As ZoneDateVersement

End Class
