Imports LORVODOR.Data.Entites

''' <summary>
''' Contract for reading an event's salary gap records. The list query and both RRSR report
''' checks take the same input type, so any change to IntrantObtenirEcartSalaireEvenement
''' affects all three. The plain and percentage report checks also share one return type, so
''' only the method called tells them apart. EstEcartSalarialPresent returns only a Boolean and
''' no records.
''' </summary>
Public Interface IServiceEcartSalaire

#Region "Recupere le  EcartSalaire"

    ''' <summary>
    ''' Recupere le liste des EcartSalaire selon un Id evenement, le type de rapport
    ''' </summary>
    ''' <param name="pIntrant">evenementId, typeRapportId</param>
    ''' <returns>Liste des EcartSalaire</returns>
    Function ObtenirEcartSalaireEvenement(pIntrant As IntrantObtenirEcartSalaireEvenement) As ExtrantObtenirEcartSalaireEvenement

#End Region

#Region "Recupert Ecart salairal pour le controle rapport RRSR"

    ' Rapport RRSR verifier si Ecart salairamente sont presents
    ''' <summary>
    ''' Recupert Ecart salairal pour le controle rapport RRSR 
    ''' </summary>
    Function ObtenirEcartSalaireEvenementPourRapport(pIntrant As IntrantObtenirEcartSalaireEvenement) As ExtrantObtenirEcartSalaireEvenementPourRapport

#End Region

#Region "Recupert Ecart salairal pour le controle rapport RRSR pourcentage"

    ' Rapport RRSR verifier si Ecart salairamente sont presents
    ''' <summary>
    ''' Recupert Ecart salairal pour le controle rapport RRSR 
    ''' </summary>
    Function ObtenirEcartSalaireEvenementPourRapportPourcentage(pIntrant As IntrantObtenirEcartSalaireEvenement) As ExtrantObtenirEcartSalaireEvenementPourRapport

#End Region

#Region "Est ecart salarial Present"

    ''' <summary>
    ''' Verifie si des ecart salariaux existe pour l'evenement courant
    ''' </summary>
    Function EstEcartSalarialPresent(pIntrant As IntrantEstEcartSalarialPresent) As Boolean

#End Region

End Interface
