Namespace Enums
''' <summary>
''' Représente le nombre d'employés chez un employeur
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class TailleEntreprise

    ''' <summary>
    ''' NonDefini is -1, not 0. An uninitialised field (0) is therefore not NonDefini and not a
    ''' size.
    ''' </summary>
    Public Enum TailleEntrepriseEnum
        ''' <summary>
        ''' Entreprise non défini
        ''' </summary>
        ''' <remarks></remarks>
        NonDefini = -1

        ''' <summary>
        ''' Entre 10 et 49 employés
        ''' </summary>
        ''' <remarks></remarks>
        De10A49 = 1

        ''' <summary>
        ''' Entre 50 et 99 employés
        ''' </summary>
        ''' <remarks></remarks>
        De50A99 = 2

        ''' <summary>
        ''' Plus de 100 employés
        ''' </summary>
        ''' <remarks></remarks>
        CentEtPlus = 3
    End Enum

    Public Shared Function ToTailleEntreprise(ByVal value As Integer) As TailleEntrepriseEnum
        ' CType does no range check. An unknown integer such as 0 or 4 passes through unnamed.
        Return CType(value, TailleEntrepriseEnum)
    End Function

    Public Shared Function ToInt(ByVal value As TailleEntrepriseEnum) As Integer
        Return CType(value, Integer)
    End Function


End Class
End Namespace
