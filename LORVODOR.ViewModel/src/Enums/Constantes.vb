Namespace Enums
''' <summary>
''' Liste de constante à utiliser dans l'ensemble de l'application
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class Constantes

    ''' <summary>
    ''' Date minimal à utiliser lors de la création de nouveau tableau.
    ''' Voir la propriété ModificationAutorisee dans LimiteViewModel
    ''' </summary>
    Public Shared ReadOnly DATE_MINIMUM As DateTime = New DateTime(9999, 12, 31)

End Class
End Namespace
