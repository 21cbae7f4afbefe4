''' <summary>
''' Wraps a list of EvenementCategorie objects as one output object.
''' </summary>
Public Class ExtrantObtenirEcartSalaireEvenement

    Public Property ListeEvenementCategorie As List(Of EvenementCategorie)

End Class
