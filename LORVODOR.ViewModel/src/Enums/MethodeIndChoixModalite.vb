Namespace Enums
''' <summary>
''' Méthode choisie lors d'un étalonnage pour évaluer un emploi
''' </summary>
Public NotInheritable Class MethodeIndChoixModalite

    Public Enum MethodeChoixModalite
        NonDefini = 0

        ''' <summary>
        ''' Valeur d'un point
        ''' </summary>
        ValeurDUnPoint = 1

        ''' <summary>
        ''' Règle de trois
        ''' </summary>
        RegleDeTrois = 2

        ''' <summary>
        ''' Paire
        ''' </summary>
        Paire = 3
    End Enum

    ''' <summary>
    ''' The method takes an Integer instead of the enum. NonDefini (0) and any unlisted number
    ''' return Nothing. The texts are fixed French strings.
    ''' </summary>
    Public Shared Function GetDescription(methode As Integer) As String
        Dim description As String = Nothing

        Select Case methode
            Case MethodeChoixModalite.Paire
                description = "Paire"
            Case MethodeChoixModalite.RegleDeTrois
                description = "Règle de trois"
            Case MethodeChoixModalite.ValeurDUnPoint
                description = "Valeur d'un point"
        End Select

        Return description
    End Function


End Class
End Namespace
