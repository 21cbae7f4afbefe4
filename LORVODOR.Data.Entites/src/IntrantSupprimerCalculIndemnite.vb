''' <summary>
''' Demande de suppression d'un calcul d'indemnité.
''' </summary>
Public Class IntrantSupprimerCalculIndemnite

    Public Property IdIndemnite As Integer

End Class
