Namespace Enums
''' <summary>
''' Type de données des types d'avantages
''' </summary>
Public NotInheritable Class TypeDonneeAvantage

    ''' <summary>
    ''' Values run 1 to 3 with no 0 member. PourcentageEtTaux is its own value, not a combination of
    ''' flags.
    ''' </summary>
    Public Enum TypeDonneeAvantageValeur
        ''' <summary>
        ''' Les données sont en pourcentage
        ''' </summary>
        ''' <remarks></remarks>
        Pourcentage = 1

        ''' <summary>
        ''' Les données sont en taux
        ''' </summary>
        ''' <remarks></remarks>
        Taux = 2

        ''' <summary>
        ''' Les données sont en pourcentage et en taux
        ''' </summary>
        ''' <remarks></remarks>
        PourcentageEtTaux = 3
    End Enum
End Class
End Namespace
