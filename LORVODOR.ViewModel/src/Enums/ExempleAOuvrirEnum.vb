Namespace Enums
    ''' <summary>
    ''' Enumération des exemples d'outils de calcul à ouvrir
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum ExempleAOuvrirEnum

        ''' <summary>
        ''' Outil de calcul Exercice
        ''' </summary>
        ''' <remarks></remarks>
        ExerciceInitial
        ''' <summary>
        ''' Outil de calcul Maintien
        ''' </summary>
        ''' <remarks></remarks>
        EvaluationMaintien

    End Enum

End Namespace
