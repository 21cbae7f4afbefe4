Imports System.Windows
Imports System.Globalization

Namespace Converter
''' <summary>
''' Maps the Boolean from the inherited multi-value conversion to a Visibility value for binding.
''' </summary>
Public Class BooleanToCollapsedVisibilityConverter
    Inherits DisjonctionBooleanConverter
    Public Overrides Function Convert(ByVal values() As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object
        ' A False result from the base converter collapses the element.
        Dim val = DirectCast(MyBase.Convert(values, targetType, parameter, culture), Boolean)
        ' Collapsed rather than Hidden, so the element also gives up its layout space.
        Return If(Not val, Visibility.Collapsed, Visibility.Visible)
    End Function

End Class
End Namespace
