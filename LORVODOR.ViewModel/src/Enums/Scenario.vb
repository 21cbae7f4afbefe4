Namespace Enums
''' <summary>
''' Liste des scénarios
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class Scenario
    ''' <summary>
    ''' Énumération des scénarios
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum ScenarioValeur
        ''' <summary>
        ''' Non défini
        ''' </summary>
        ''' <remarks></remarks>
        NonDefini = 0

        ''' <summary>
        ''' Scénario d'acceuil
        ''' </summary>
        ''' <remarks></remarks>
        acceuil = 1

        ''' <summary>
        ''' Scénario communs (entreprise et sous dossier)
        ''' </summary>
        ''' <remarks></remarks>
        commun = 2

        ''' <summary>
        ''' Scénario de création d'une entreprise de 10 à 49 employés
        ''' </summary>
        ''' <remarks></remarks>
        entreprise_De10A49 = 3

        ''' <summary>
        ''' Scénario de création d'une entreprise de 50 à 99 employés
        ''' </summary>
        ''' <remarks></remarks>
        entreprise_De50A99 = 4

        ''' <summary>
        ''' Scénario du maintient
        ''' </summary>
        ''' <remarks></remarks>
        maintient = 5

        ''' <summary>
        ''' Evaluation initial
        ''' </summary>
        ''' <remarks></remarks>
        evaluationInitiale = 6

        ''' <summary>
        ''' Methode d'evaluation par la LORVODOR
        ''' </summary>
        ''' <remarks></remarks>
        methodeEvaluationLORVODOR = 7

        ''' <summary>
        ''' Methode d'evaluation par une grille autre
        ''' </summary>
        ''' <remarks></remarks>
        methodeEvaluationAutre = 8

        ''' <summary>
        ''' Dossier sans le sous dossier CPEF
        ''' </summary>
        ''' <remarks></remarks>
        DossierSansCEPF = 9

        ''' <summary>
        ''' Journalisation des tableaux
        ''' </summary>
        ''' <remarks></remarks>
        journalisation = 10

        ''' <summary>
        ''' Sortie en perspective plus uniquement rapports
        ''' </summary>
        ''' <remarks></remarks>
        rapportSeulement = 11

        ''' <summary>
        ''' Acceuil avec aucun dossier
        ''' </summary>
        ''' <remarks></remarks>
        acceuilSansDossier = 12

        ''' <summary>
        ''' Onglets pour l'Ecart
        ''' </summary>
        ''' <remarks></remarks>
        ecartAcessible = 13

        ''' <summary>
        ''' Onglets modalités de versement EI
        ''' </summary>
        ''' <remarks></remarks>
        modaliteVersementExerciceInitial = 14

        ''' <summary>
        ''' Onglets modalités de versement Maintien
        ''' </summary>
        ''' <remarks></remarks>
        modaliteVersementMaintien = 15

        ''' <summary>
        ''' Evènement
        ''' </summary>
        ''' <remarks></remarks>
        evenement = 16

        ''' <summary>
        ''' Évènement, dans le cas d'un premier maintient uniquement
        ''' </summary>
        ''' <remarks></remarks>
        evenementPremierMaintient = 17

        ''' <summary>
        ''' Évènement, dans le cas d'un maintient après un premier maintient uniquement
        ''' </summary>
        ''' <remarks></remarks>
        evenementApresPremierMaintient = 18

        ''' <summary>
        ''' Calcul de la Somme forfaitaire sommaire
        ''' </summary>
        ''' <remarks></remarks>
        outilDeCalculSommeForfaitaireSommaire = 19

        ''' <summary>
        ''' Calcul de la Somme forfaitaire détaillé
        ''' </summary>
        ''' <remarks></remarks>
        outilDeCalculSommeForfaitaireDetaille = 20

        ''' <summary>
        ''' Onglets pour l'Écart - Etalement
        ''' </summary>
        ''' <remarks></remarks>
        ecartEtalement = 21

        ''' <summary>
        ''' Onglets pour l'Entreprise - Type, sous type, ajustements requis (non) section 8.2
        ''' </summary>
        ''' <remarks></remarks>
        ajustementsRequis = 23

        ''' <summary>
        ''' Scénario de création d'une entreprise de 10 à 49 employés - maintient
        ''' </summary>
        ''' <remarks></remarks>
        entreprise_De10A49Maintient = 24

        ''' <summary>
        ''' Evolution des ecarts salariaux
        ''' </summary>
        ''' <remarks></remarks>
        evolutionEcartsSalariaux = 25

        ''' <summary>
        ''' Evolution des ecarts salariaux trier par le matricule, section 12.1
        ''' </summary>
        ''' <remarks></remarks>
        evolutionEcartsSalariauxNouvelAffichage = 26

    End Enum

End Class

End Namespace
