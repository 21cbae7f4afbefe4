' Exposes EvenementCategorie data both as a typed list and as a DataTable.
Imports System.Data

Public Class ExtrantObtenirEcartSalaireEvenementPourRapport
    Public Property ListeEvenementCategorie As List(Of EvenementCategorie)
    Public Property TableEvenementCategorie As DataTable
End Class
