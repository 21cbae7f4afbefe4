''' <summary>
''' Demande d'enregistrer un événement (ajout si ID vaut 0, sinon mise à jour).
''' </summary>
Public Class IntrantEnregistrerEvenement

    Public Property Evenement As Evenement
    Public Property IdSousDossierSource As Integer

End Class
