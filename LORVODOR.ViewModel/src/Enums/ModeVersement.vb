Namespace Enums
''' <summary>
''' Définis si les données sont en pourcentage ou en dollar
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class ModeVersement

    Public Enum ModeVersementValeur
        ''' <summary>
        ''' Le mode n'est pas défini
        ''' </summary>
        ''' <remarks></remarks>
        NonDefini = 0

        ''' <summary>
        ''' Les données sont en dollar
        ''' </summary>
        ''' <remarks></remarks>
        Dollar = 1

        ''' <summary>
        ''' Les données sont en pourcentage
        ''' </summary>
        ''' <remarks></remarks>
        Pourcentage = 2
    End Enum

    ''' <summary>
    ''' NonDefini returns Nothing instead of a symbol.
    ''' </summary>
    Public Shared Function ModeVersementToChar(ByVal modeVersementValeur As ModeVersementValeur) As String

        Dim modeChar As String = Nothing
        Select Case modeVersementValeur
            Case ModeVersementValeur.Dollar
                modeChar = "$"
            Case ModeVersementValeur.Pourcentage
                modeChar = "%"
        End Select

        Return modeChar
    End Function

    ''' <summary>
    ''' Only exactly "$" or "%" are recognised. Nothing, an empty string, or a symbol with spaces
    ''' around it all give NonDefini, with no exception. Round trip: Dollar → "$" → Dollar.
    ''' </summary>
    Public Shared Function CharToModeVersement(ByVal charValeur As String) As ModeVersementValeur
        Dim mode As ModeVersementValeur = ModeVersementValeur.NonDefini
        Select Case charValeur
            Case "$"
                mode = ModeVersementValeur.Dollar
            Case "%"
                mode = ModeVersementValeur.Pourcentage
        End Select
        Return mode
    End Function

End Class
End Namespace
