''' <summary>
''' Demande d'enregistrer un calcul d'indemnité (ajout sans IndemniteID, sinon mise à jour).
''' </summary>
Public Class IntrantEnregistrerCalculIndemnite

    Public Property CalculIndemnite As CalculIndemnite

End Class
