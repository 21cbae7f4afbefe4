' Converts a two-valued sex enum to and from the letters F and M. NonDefini stands for anything
' else in either direction.
Namespace Enums
''' <summary>
''' Enumérateur permettant d'identifier le masculin et feminin
''' </summary>
Public NotInheritable Class Sexe

    Public Enum SexeValeur
        NonDefini = 0
        Masculin = 1
        Feminin = 2
    End Enum

    Public Shared Function SexeToString(sexeValue As Sexe.SexeValeur) As String
        Select Case sexeValue
            Case SexeValeur.Feminin
                Return "F"
            Case SexeValeur.Masculin
                Return "M"
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Matching ignores case through ToUpper, so "m" gives Masculin. "N" is not recognized here and
    ''' gives NonDefini.
    ''' </summary>
    Public Shared Function StringToSexe(sexeValue As String) As Sexe.SexeValeur
        Select Case sexeValue.ToUpper
            Case "F"
                Return SexeValeur.Feminin
            Case "M"
                Return SexeValeur.Masculin
            Case Else
                Return SexeValeur.NonDefini
        End Select
    End Function
End Class
End Namespace
