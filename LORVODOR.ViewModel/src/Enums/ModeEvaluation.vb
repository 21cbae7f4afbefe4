Imports LORVODOR.Data.Entites
Namespace Enums
''' <summary>
''' Mode d'évaluation de l'emploi
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class ModeEvaluation

    ''' <summary>
    ''' Each member takes its number from EnumModeEval, so values stored through the entities
    ''' compare equal to these members.
    ''' </summary>
    Public Enum ModeEval
        ''' <summary>
        ''' Le mode n'est pas défini
        ''' </summary>
        ''' <remarks></remarks>
        NonDefini = EnumModeEval.nonDefini

        ''' <summary>
        ''' La méthode appliquée par la LORVODOR
        ''' </summary>
        ''' <remarks></remarks>
        MethodeLORVODOR = EnumModeEval.methodeLORVODOR

        ''' <summary>
        ''' La méthode appliquée par le demandeur
        ''' </summary>
        ''' <remarks></remarks>
        MethodeAutre = EnumModeEval.methodeAutre
    End Enum

    ''' <summary>
    ''' Transforme Enelever int vers ModeEval
    ''' </summary>
    ''' <param name="modeValue">Mode d'évaluation en int</param>
    ''' <returns>Le mode d'évaluation de l'emploi</returns>
    ''' <remarks></remarks>
    Public Shared Function ToModeEvaluation(ByVal modeValue As Integer) As ModeEval
        ' An integer that is not one of the three EnumModeEval values throws instead of mapping to
        ' NonDefini.
        Select Case modeValue
            Case EnumModeEval.nonDefini
                Return ModeEval.NonDefini
            Case EnumModeEval.methodeLORVODOR
                Return ModeEval.MethodeLORVODOR
            Case EnumModeEval.methodeAutre
                Return ModeEval.MethodeAutre
            Case Else
                Throw New ArgumentException
        End Select
    End Function

    ''' <summary>
    ''' Transforme Enum ModeEval vers Int
    ''' </summary>
    ''' <param name="modeValue">Mode d'évaluation en int</param>
    ''' <returns>Le mode d'évaluation de l'emploi</returns>
    ''' <remarks></remarks>
    Public Shared Function ToInt(ByVal modeValue As ModeEval) As Integer
        ' Unlike the other converters, NonDefini converts here. Only a number cast into the enum
        ' outside the three members throws.
        Dim mode As Integer
        Select Case modeValue
            Case ModeEval.NonDefini
                mode = EnumModeEval.nonDefini
            Case ModeEval.MethodeLORVODOR
                mode = EnumModeEval.methodeLORVODOR
            Case ModeEval.MethodeAutre
                mode = EnumModeEval.methodeAutre
            Case Else
                Throw New ArgumentException
        End Select
        Return mode
    End Function
End Class
End Namespace
