''' <summary>
''' Écarts salariaux d'une catégorie d'emplois, un par événement, triés par date d'événement.
''' </summary>
Public Class EvenementCategorie

    Public Property ListeEcartSalaireEvenement As List(Of EcartSalaireEvenement)

End Class
