Namespace Enums
''' <summary>
''' Énumérateur de réalisation du maintien
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class RealisationMaintient

    ''' <summary>
    ''' Members are declared in reverse order, but their numbers are explicit, so reordering them
    ''' changes nothing.
    ''' </summary>
    Public Enum RealisationMaintienLACEtat
        ''' <summary>
        ''' Comité conjoint
        ''' </summary>
        ''' <remarks></remarks>
        comiteConjoint = 3

        ''' <summary>
        ''' Comité formel
        ''' </summary>
        ''' <remarks></remarks>
        comiteFormel = 2

        ''' <summary>
        ''' Employeur seul
        ''' </summary>
        ''' <remarks></remarks>
        employeurSeul = 1

        ''' <summary>
        ''' Aucune valeur sélectionnée
        ''' </summary>
        ''' <remarks></remarks>
        nonDefini = 0
    End Enum

    ''' <summary>
    ''' Transforme Integer vers RealisationMaintienLACEtat
    ''' </summary>
    ''' <param name="value">Valeur numérique à convertir</param>
    ''' <returns>État de réalisation du maintien</returns>
    ''' <remarks></remarks>
    Public Shared Function ToRealisationMaintient(ByVal value As Integer) As RealisationMaintienLACEtat
        ' 0 is rejected even though nonDefini = 0 exists, so an unset stored value throws here.
        Select Case value
            Case 1
                Return RealisationMaintienLACEtat.employeurSeul
            Case 2
                Return RealisationMaintienLACEtat.comiteFormel
            Case 3
                Return RealisationMaintienLACEtat.comiteConjoint
            Case Else
                Throw New ArgumentException
        End Select
    End Function

    ''' <summary>
    ''' Tranforme RealisationMaintienLACEtat à Integer
    ''' </summary>
    ''' <param name="value">Valeur de l'énumérateur</param>
    ''' <returns>Numerique représentant une valeur de l'énumérateur</returns>
    ''' <remarks></remarks>
    Public Shared Function ToInteger(ByVal value As RealisationMaintienLACEtat) As Integer
        ' nonDefini also throws in this direction. The literals repeat the enum numbers and must
        ' change with them.
        Select Case value
            Case RealisationMaintienLACEtat.comiteConjoint
                Return 3
            Case RealisationMaintienLACEtat.comiteFormel
                Return 2
            Case RealisationMaintienLACEtat.employeurSeul
                Return 1
            Case Else
                Throw New ArgumentException
        End Select
    End Function

End Class
End Namespace
