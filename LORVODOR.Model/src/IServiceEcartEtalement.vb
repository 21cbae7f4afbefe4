''' <summary>
''' Contract for reading the spreading gaps ("écarts d'étalement") of an event of a maintenance.
''' </summary>
Public Interface IServiceEcartEtalement

#Region "Recupere les EcartEtalement"

    ''' <summary>
    ''' Récupère les écarts d'étalement de l'événement, avec les dates de versement
    ''' </summary>
    Function ObtenirEcartEtalementEvenement(pIntrant As IntrantObtenirEcartEtalementEvenement) As ExtrantObtenirEcartEtalementEvenement

#End Region

End Interface
