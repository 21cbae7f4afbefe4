' Generic chart point holding an X value, a Y value and an optional text tag; the type parameters
' let subclasses fix the types of both axes.
Namespace Graphique
Public Class BaseDataPoint(Of XAxisDataType, YAxisDataType)

#Region "Propriétés"

    Public Property Y_value As YAxisDataType

    Public Property X_value As XAxisDataType

    Public Property Tag As String


#End Region

    Public Sub New()
        'constructeur par défaut
    End Sub

    Public Sub New(ByVal x_value As XAxisDataType, ByVal y_value As YAxisDataType)
        Me.X_value = x_value
        Me.Y_value = y_value
    End Sub

    Public Sub New(ByVal x_value As XAxisDataType, ByVal y_value As YAxisDataType, ByVal tag As String)
        ' Chains to the two-value constructor, then sets Tag.
        Me.New(x_value, y_value)
        'tag
        Me.Tag = tag
    End Sub
End Class
End Namespace
