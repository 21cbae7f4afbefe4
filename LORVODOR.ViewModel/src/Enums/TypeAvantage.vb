' Lists the six benefit types, numbered 1 to 6. SousTypeAvantage.ToTypeAvantage maps sub-type
' number ranges onto them.
Namespace Enums
''' <summary>
''' Liste des types d'avantages
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class TypeAvantage

    Public Enum TypeAvantageValeur
        HeuresNormalesRemunerees = 1

        HeuresChomeesEtPayees = 2

        RemunerationFlexible = 3

        Assurances = 4

        Retraite = 5

        AutresAvantagesHorsSalaire = 6
    End Enum
End Class
End Namespace
