''' <summary>
''' Catégorie d'emplois saisie dans la fenêtre d'ajout, rendue à la page des catégories.
''' EstAssociationCategorie vaut Nothing tant que l'ajout n'est pas à enregistrer.
''' </summary>
Public Class ResultatAjoutCategorie
    Public Property NumeroCategorie As Integer
    Public Property NomCategorie As String
    Public Property SalaireCategorie As Decimal
    Public Property JustificationCategorie As String
    Public Property EstAssociationCategorie As Boolean?
End Class
