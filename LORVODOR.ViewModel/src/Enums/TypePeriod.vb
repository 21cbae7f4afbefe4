' Lists period lengths from weekly to yearly and gives a French display label for each numeric
' code.
Namespace Enums
''' <summary>
''' Liste des différents types de période, ex: mois, année.
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class TypePeriod

    Public Enum TypePeriodValeur
        Nulle = 0
        Semaines = 1
        DeuxSemaines = 2
        Mois = 3
        Trimestres = 4
        Annees = 5
    End Enum

    ''' <summary>
    ''' Takes the raw integer rather than the enum. Nulle (0) and any value outside 1 to 5 return
    ''' Nothing.
    ''' </summary>
    Public Shared Function TypePeriodToString(type As Integer) As String
        Dim str As String = Nothing
        Select Case type
            Case 1
                str = "Semaines"
            Case 2
                str = "Deux Semaines"
            Case 3
                str = "Mois"
            Case 4
                str = "Trimestres"
            Case 5
                str = "Années"
        End Select
        Return str
    End Function

End Class
End Namespace
