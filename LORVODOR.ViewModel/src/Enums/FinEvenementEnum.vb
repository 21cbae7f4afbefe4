' Mirrors the data layer's EnumFinEvenement in a view-model enum and converts between that enum
' and integers. Both conversions accept only NouvelEvenement and TerminerProcessus and throw
' ArgumentException for anything else, nonDefini included.
Imports LORVODOR.Data.Entites

Namespace Enums

Public Class FinEvenementEnum

    ''' <summary>
    ''' Each member takes its number from EnumFinEvenement, so a plain cast gives the same integer
    ''' as the conversions below.
    ''' </summary>
    Public Enum FinEvenement
        nonDefini = EnumFinEvenement.nonDefini
        NouvelEvenement = EnumFinEvenement.NouvelEvenement
        TerminerProcessus = EnumFinEvenement.TerminerProcessus
    End Enum
    Public Shared Function ToInteger(ByVal value As FinEvenement) As Integer
        Select Case value
            Case FinEvenement.NouvelEvenement
                Return EnumFinEvenement.NouvelEvenement
            Case FinEvenement.TerminerProcessus
                Return EnumFinEvenement.TerminerProcessus
            Case Else
                Throw New ArgumentException
        End Select
    End Function

    Public Shared Function ToRealisationMaintient(ByVal value As Integer) As FinEvenement
        Select Case value
            Case EnumFinEvenement.NouvelEvenement
                Return FinEvenement.NouvelEvenement
            Case EnumFinEvenement.TerminerProcessus
                Return FinEvenement.TerminerProcessus
            Case Else
                Throw New ArgumentException
        End Select
    End Function
End Class

End Namespace
