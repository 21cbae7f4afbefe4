Namespace Enums
''' <summary>
''' Liste des résultats possible lors d'une tentative d'exécution d'une opération
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class ResultatOperation

    ''' <summary>
    ''' Numbering is implicit from NonDefini = 0 up to ErreurConversionCategorieSansNom = 7 …
    ''' ErreurConversionVersionFichier = 9. The explicit values 10, 15, 12, 19 and 18 restart the count,
    ''' so each following member is one more than the value before it. For example,
    ''' ErreurConversionDossierPDF = 16 and ErreurImportVersionIncompatible = 17.
    ''' </summary>
    Public Enum ResultatEnum

        ''' <summary>
        ''' Non clare
        ''' </summary>
        NonDefini = 0

        ''' <summary>
        ''' En cas de réussite
        ''' </summary>
        ''' <remarks></remarks>
        Success

        ''' <summary>
        ''' En cas d'échec suite à l'existance d'un dossier avec le même nom
        ''' </summary>
        ''' <remarks></remarks>
        DossierExistant

        ''' <summary>
        ''' En cas d'erreur de lecture dans les métadonnées (PROD-308)
        ''' </summary>
        ErreurMetaDonnees

        ''' <summary>
        ''' Réussite avec affichage du résultat ou de categorie
        ''' </summary>
        ''' <remarks></remarks>
        AffichageResultatOuCategorie

        ''' <summary>
        ''' Réussite avec rafraichissement des données affichées
        ''' </summary>
        ''' <remarks></remarks>
        SuccesAvecRafraichissement

        ''' <summary>
        ''' En cas de réussite avec navigation
        ''' </summary>
        ''' <remarks></remarks>
        SuccesAvecNavigationDossier

        ''' <summary>
        ''' Erreur lors de la conversion, cas de catégorie obsolète sans nom
        ''' </summary>
        ''' <remarks></remarks>
        ErreurConversionCategorieSansNom

        ''' <summary>
        ''' Erreur lors de la conversion, cas de catégorie obsolète sans taux
        ''' </summary>
        ''' <remarks></remarks>
        ErreurConversionCategorieSansTaux

        ''' <summary>
        ''' Erreur lors de la conversion du fichier, mauvaise version
        ''' </summary>
        ''' <remarks></remarks>
        ErreurConversionVersionFichier

        ''' <summary>
        ''' Erreur lors de la conversion du fichier, le dossier existe déjà
        ''' </summary>
        ErreurConversionDossierExistant = 10

        ''' <summary>
        ''' Erreur lors de la conversion du fichier, le fichier existe déjà
        ''' </summary>
        ''' <remarks></remarks>
        ErreurConversionFichierExistant

        ''' <summary>
        ''' Erreur lors de la conversion du fichier, impossible de lire l'entête de l'outil de calcul
        ''' </summary>
        ''' <remarks></remarks>
        ErreurConversionOutilDeCalcul = 15

        ''' <summary>
        ''' Erreur lors de la conversion du fichier, le nom du dossier temporaire pour la conversion en PDF , existe déjà.
        ''' </summary>
        ''' <remarks></remarks>
        ErreurConversionDossierPDF 'PROD-592

        ''' <summary>
        ''' Erreur lors de l'import de données d'une version différente
        ''' </summary>
        ''' <remarks></remarks>
        ErreurImportVersionIncompatible 'PROD-1079

        ''' <summary>
        ''' En cas de réussite avec navigaton
        ''' A utilisé dans le cas ou il y a navigation mais aucun dossier LORVODOR chargé en mémoire.
        ''' C'est le cas lors d'une importation lorsque le champs source existe, donc impossible de déterminé les informations contenu dans le sous dossier.
        ''' </summary>
        ''' <remarks></remarks>
        SuccesAvecNavigationOuverture = 12

        ''' <summary>
        ''' This member follows the explicit 12 above, so it is 13 and SuccesAvecImpresionDocument
        ''' is 14.
        ''' </summary>
        SuccesAvecOuvertureDocument

        ''' <summary>
        ''' Réussite d'impression de document
        ''' </summary>
        ''' <remarks></remarks>
        SuccesAvecImpresionDocument

        ''' <summary>
        ''' This member takes the explicit value 19, distinct from ErreurConversionOutilDeCalcul.
        ''' Comparing by value or by Select Case tells the two apart.
        ''' </summary>
        ErreurAucuneCategoriePredomM = 19

        ''' <summary>
        ''' Dossier maintien effectué aucune catégorie de prédominance M
        ''' </summary>
        ErreurAucuneCategoriePredomM_Maintient = 18
    End Enum

End Class
End Namespace
