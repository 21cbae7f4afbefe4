' Stand-in for GrapeCity ActiveReports (GrapeCity.ActiveReports.Data): the report fields, bound or calculated.
Imports System.Collections.ObjectModel

Namespace Data

    Public Enum FieldTypeEnum
        [String]
        [Boolean]
    End Enum

    ''' <summary>Un champ du rapport : colonne de la ligne courante ou valeur posée par le code.</summary>
    Public Class Field
        Public Property Name As String
        Public Property Value As Object
        Public Property FieldType As FieldTypeEnum
    End Class

    Public Class FieldCollection
        Inherits Collection(Of Field)

        ''' <summary>Le champ de ce nom, ou Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(nom As String) As Field
            Get
                Return Me.FirstOrDefault(Function(f) String.Equals(f.Name, nom, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        ''' <summary>Pose la valeur d'un champ, en l'ajoutant s'il n'existe pas.</summary>
        Friend Sub Poser(nom As String, valeur As Object)
            Dim champ As Field = Item(nom)
            If champ Is Nothing Then
                Add(New Field With {.Name = nom, .Value = valeur})
            Else
                champ.Value = valeur
            End If
        End Sub
    End Class

End Namespace
