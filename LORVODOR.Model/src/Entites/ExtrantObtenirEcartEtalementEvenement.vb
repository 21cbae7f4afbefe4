Imports LORVODOR.Data.Entites

''' <summary>
''' Les écarts d'étalement d'un événement, une ligne par catégorie d'emplois.
''' </summary>
Public Class ExtrantObtenirEcartEtalementEvenement

    Public Property ListeEcartEtalement As List(Of EcartEtalement)
    ''' <summary>Vrai lorsque la première ligne porte une date de premier versement.</summary>
    Public Property EstDatePremierVersementPresent As Boolean
    ''' <summary>Vrai lorsque le maintien a sa propre date de premier versement de l'exercice.</summary>
    Public Property EstExercicePresent As Boolean
    ''' <summary>Vrai lorsque l'événement est le premier du maintien.</summary>
    Public Property EstPremierEvenement As Boolean
    ''' <summary>Les cinq échéances; Nothing sans date de premier versement.</summary>
    Public Property ZoneDateVersement As ZoneDateVersement

End Class
