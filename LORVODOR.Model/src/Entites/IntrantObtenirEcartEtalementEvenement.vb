''' <summary>
''' Demande des écarts d'étalement d'un événement d'un maintien.
''' </summary>
Public Class IntrantObtenirEcartEtalementEvenement

    Public Property IdSousDossierEvenement As Integer
    Public Property IdSousDossierMaintient As Integer

End Class
