Imports System.Windows

Namespace Behavior
Public Class DataGridBehavior
    ' Using a DependencyProperty as the backing store for Id.  This enables animation, styling, binding, etc...
    Public Shared ReadOnly IdProperty As DependencyProperty =
        DependencyProperty.RegisterAttached("PropertyId", GetType(String), GetType(DataGridBehavior),
            New UIPropertyMetadata(""))

    ''' <summary>
    ''' Returns Nothing for a null element, as opposed to the default "" for an element with no
    ''' value set.
    ''' </summary>
    Public Shared Function GetPropertyId(ByVal obj As DependencyObject) As String
        If obj IsNot Nothing Then
            Return DirectCast(obj.GetValue(IdProperty), String)
        End If
        Return Nothing
    End Function

    Public Shared Sub SetPropertyId(ByVal obj As DependencyObject, ByVal value As String)
        obj.SetValue(IdProperty, value)
    End Sub

End Class
End Namespace
