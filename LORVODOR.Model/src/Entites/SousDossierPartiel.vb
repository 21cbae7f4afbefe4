''' <summary>
''' Un sous-dossier d'un maintien, réduit à ce que les écrans des événements consultent.
''' </summary>
Public Class SousDossierPartiel

    Public Property IDSousDossier As Integer
    Public Property TypeSousDossier As EnumTypeSousDossier
    ''' <summary>Date.MinValue lorsque le délai de réalisation n'est pas précisé.</summary>
    Public Property DateDelaiRealisation As Date
    ''' <summary>La date de l'événement; Nothing pour la fiche.</summary>
    Public Property DateEvenement As Date?

End Class
