Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires

''' <summary>
''' Contract for managing a company's events. EnregistrerEvenement serves both creation and
''' update through one call and input type, and its result carries the identifier of the saved
''' event. SupprimerEvenement returns the identifier of the deleted event. Each operation has
''' its own input and output types.
''' </summary>
Public Interface IServiceGestionEvenement

#Region "Récupère la liste des evenements"

    ''' <summary>
    ''' Récupère la liste des evenements
    ''' </summary>
    ''' <param name="IntrantObtenirListeEvenement">En intrant</param>
    ''' <returns>La liste des evenements appartenant à une entreprise</returns>
    Function ObtenirListeEvenement(IntrantObtenirListeEvenement As IntrantObtenirListeEvenement) As ExtrantObtenirListeEvenement

#End Region

#Region "Enregistrer Evènement"

    ''' <summary>
    ''' Créer ou mettre à jour un evenement
    ''' </summary>
    ''' <param name="IntrantEnregistrerEvenement">l'evenement à créer ou à mettre à jour</param>
    ''' <returns>Identifiant de l'evenement créer ou maj</returns>
    Function EnregistrerEvenement(IntrantEnregistrerEvenement As IntrantEnregistrerEvenement) As ExtrantEnregistrerEvenement

#End Region

#Region "Supprimer Evènement"

    ''' <summary>
    ''' Supprimer un evenement
    ''' </summary>
    ''' <param name="IntrantSupprimerEvenement">l'evenement à supprimer</param>
    ''' <returns>Identifiant de l'evenement supprimé</returns>
    Function SupprimerEvenement(IntrantSupprimerEvenement As IntrantSupprimerEvenement) As ExtrantSupprimerEvenement

#End Region

End Interface
