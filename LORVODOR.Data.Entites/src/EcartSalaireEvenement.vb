''' <summary>
''' Écart salarial d'une catégorie d'emplois à la date d'un événement.
''' </summary>
Public Class EcartSalaireEvenement

    Public Property DateEvenement As Date

End Class
