''' <summary>
''' Dates à écrire sur un autre sous-dossier que le courant (celui de maintien).
''' </summary>
Public Class IntrantMiseAJourAutreDossier

    Public Property IdSousDossierAutre As Integer
    ''' <summary>Vrai pour vider la date effective; faux la laisse telle quelle.</summary>
    Public Property EstSousDossierDateEffectiveNull As Boolean
    ''' <summary>Vrai pour vider la date du premier versement de l'exercice; faux pour écrire SousDossierDatePremierVersementExcercice.</summary>
    Public Property EstSousDossierDatePremierVersementExcerciceNull As Boolean
    Public Property SousDossierDatePremierVersementExcercice As Date

End Class
