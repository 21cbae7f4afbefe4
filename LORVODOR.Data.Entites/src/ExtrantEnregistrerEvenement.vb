''' <summary>
''' Holds one list of Evenement objects, which stays Nothing until assigned.
''' </summary>
Public Class ExtrantEnregistrerEvenement
    Public Property ListeEvenements As List(Of Evenement)
End Class
