' Converts a sex-predominance enum to and from the one-letter codes F, M and N. For these three
' values the two functions undo each other. NonDefini becomes Nothing going out, and any
' unrecognized text becomes NonDefini coming in.
Namespace Enums
''' <summary>
''' Énumérateur permettant d'identifier le sexe d'une personne
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class PredominanceSexuelle

    Public Enum PredominanceSexuelleValeur
        ''' <summary>
        ''' Non Défini
        ''' </summary>
        ''' <remarks></remarks>
        NonDefini

        ''' <summary>
        ''' M
        ''' </summary>
        ''' <remarks></remarks>
        Masculin

        ''' <summary>
        ''' F
        ''' </summary>
        ''' <remarks></remarks>
        Feminin

        ''' <summary>
        ''' N
        ''' </summary>
        ''' <remarks></remarks>
        Neutre
    End Enum

    ''' <summary>
    ''' NonDefini, and any integer cast into the enum outside its members, falls to Case Else and
    ''' returns Nothing rather than an empty string.
    ''' </summary>
    Public Shared Function PredominanceSexuelleToString(ByVal predominanceValue As PredominanceSexuelleValeur) As String
        Select Case predominanceValue
            Case PredominanceSexuelleValeur.Feminin
                Return "F"
            Case PredominanceSexuelleValeur.Masculin
                Return "M"
            Case PredominanceSexuelleValeur.Neutre
                Return "N"
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' The input is uppercased first, so "n" gives Neutre. A Nothing argument makes ToUpper throw
    ''' NullReferenceException instead of returning NonDefini.
    ''' </summary>
    Public Shared Function StringToPredominanceSexuelle(sexeValue As String) As PredominanceSexuelle.PredominanceSexuelleValeur
        Select Case sexeValue.ToUpper
            Case "F"
                Return PredominanceSexuelleValeur.Feminin
            Case "M"
                Return PredominanceSexuelleValeur.Masculin
            Case "N"
                Return PredominanceSexuelleValeur.Neutre
            Case Else
                Return PredominanceSexuelleValeur.NonDefini
        End Select
    End Function
End Class
End Namespace
