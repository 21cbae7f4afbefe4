Namespace Enums
''' <summary>
''' Liste des modalités de versement par sous types d'avantages
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class SousTypeAvantage

    ''' <summary>
    ''' The values run contiguously from 1 to 39 and there is no 0 member, so an uninitialised field
    ''' holds a value with no name.
    ''' </summary>
    Public Enum SousTypeAvantageValeur
        PeriodeDescriptionsASaisir = 1
        Vacances = 2
        Conges = 3
        Maladie = 4
        Pauses = 5
        CPAutre01 = 6
        CPAutre02 = 7
        CPAutre03 = 8
        CPAutre04 = 9
        CPAutre05 = 10

        Commissions = 11
        Pourboires = 12
        ALaPiece = 13
        Bonis = 14
        RFAutre01 = 15
        RFAutre02 = 16
        RFAutre03 = 17
        RFAutre04 = 18
        RFAutre05 = 19

        AssuranceVie = 20
        AssuranceMedicaments = 21
        AssuranceSalaire = 22
        AssAutre01 = 23
        AssAutre02 = 24
        AssAutre03 = 25
        AssAutre04 = 26
        AssAutre05 = 27

        RegimeDeRetraite = 28
        REERCollectif = 29
        RTAutre01 = 30
        RTAutre02 = 31
        RTAutre03 = 32
        RTAutre04 = 33
        RTAutre05 = 34

        HSAutre01 = 35
        HSAutre02 = 36
        HSAutre03 = 37
        HSAutre04 = 38
        HSAutre05 = 39

        ''' <summary>
        ''' Absents du domaine de valeurs (sous_type_avantage 1 à 39) : la liste des heures chômées et payées
        ''' qui les écarte n'en retire rien.
        ''' </summary>
        ChargesSociales = 40
        BanqueHeures = 41
    End Enum

    Public Shared Function ToSousTypeAvantage(ByVal value As Integer) As SousTypeAvantageValeur
        ' CType does no range check. For example, 0 or 40 comes back as an unnamed value instead
        ' of throwing.
        Return CType(value, SousTypeAvantageValeur)
    End Function

    ''' <summary>
    ''' Type d'avantage d'un sous-type, selon les plages du domaine de valeurs : 1 Heures normales, 2 à 10 Heures
    ''' chômées et payées, 11 à 19 Rémunération flexible, 20 à 27 Assurances, 28 à 34 Retraite, 35 à 39 Autres.
    ''' </summary>
    Public Shared Function ToTypeAvantage(ByVal sousTypeAvantage As Integer) As TypeAvantage.TypeAvantageValeur
        Select Case sousTypeAvantage
            Case 1
                Return TypeAvantage.TypeAvantageValeur.HeuresNormalesRemunerees
            Case 2 To 10
                Return TypeAvantage.TypeAvantageValeur.HeuresChomeesEtPayees
            Case 11 To 19
                Return TypeAvantage.TypeAvantageValeur.RemunerationFlexible
            Case 20 To 27
                Return TypeAvantage.TypeAvantageValeur.Assurances
            Case 28 To 34
                Return TypeAvantage.TypeAvantageValeur.Retraite
            Case Else
                Return TypeAvantage.TypeAvantageValeur.AutresAvantagesHorsSalaire
        End Select
    End Function


End Class
End Namespace
