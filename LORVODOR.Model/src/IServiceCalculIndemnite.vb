Imports LORVODOR.Data.Entites

''' <summary>
''' Contract for the indemnity calculations of a maintenance sub-file: checking, reading, saving,
''' deleting and computing them. Each operation has its own input and output types.
''' </summary>
Public Interface IServiceCalculIndemnite

#Region "Valider les calculs d'indemnité"

    ''' <summary>
    ''' Compte les calculs inactifs, incomplets ou invalides et, sur demande, les supprime ou les met à jour
    ''' </summary>
    Function ValiderCalculIndemnite(pIntrant As IntrantValiderCalculIndemnite) As ExtrantValiderCalculIndemnite

#End Region

#Region "Supprimer un calcul d'indemnité"

    Sub SupprimerCalculIndemnite(pIntrant As IntrantSupprimerCalculIndemnite)

#End Region

#Region "Obtenir les catégories d'emplois et les calculs"

    ''' <summary>
    ''' Les catégories d'emplois du sous-dossier avec leurs titulaires
    ''' </summary>
    Function ObtenirCategorieEmploi(pIntrant As IntrantObtenirCategorieEmploi) As ExtrantObtenirCategorieEmploi

    ''' <summary>
    ''' Les calculs d'indemnité du sous-dossier, ou celui dont l'identifiant est donné
    ''' </summary>
    Function ObtenirCalculIndemnite(pIntrant As IntrantObtenirCalculIndemnite) As ExtrantObtenirCalculIndemnite

#End Region

#Region "Enregistrer un calcul d'indemnité"

    ''' <summary>
    ''' Créer ou mettre à jour un calcul d'indemnité
    ''' </summary>
    Sub EnregistrerCalculIndemnite(pIntrant As IntrantEnregistrerCalculIndemnite)

#End Region

#Region "Événements et calcul"

    ''' <summary>
    ''' Les événements du maintien avec l'écart de chaque catégorie
    ''' </summary>
    Function ObtenirEvenementIndemnite(pIntrant As IntrantObtenirEvenementIndemnite) As ExtrantObtenirEvenementIndemnite

    ''' <summary>
    ''' Calcule l'indemnité d'un titulaire et, sur demande, l'enregistre
    ''' </summary>
    Function CalculerIndemnite(pIntrant As IntrantCalculerIndemnite) As ExtrantCalculerIndemnite

#End Region

End Interface
