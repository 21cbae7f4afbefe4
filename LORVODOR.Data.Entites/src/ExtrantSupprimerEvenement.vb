''' <summary>
''' Holds a list of Evenement objects, which stays Nothing until a caller assigns it.
''' </summary>
Public Class ExtrantSupprimerEvenement
    Public Property ListeEvenements As List(Of Evenement)
End Class
