' Maps the OR from DisjonctionBooleanConverter to a visibility through VisibleConverter, passing
' the same parameter. A Nothing result from an empty array becomes False under DirectCast.
Imports System.Globalization

Namespace Converter
Public Class DisjonctionBooleanToVisibilityConverter
    Inherits DisjonctionBooleanConverter

    Public Overrides Function Convert(values() As Object, targetType As System.Type, parameter As Object, culture As CultureInfo) As Object

        Dim disValue As Boolean = DirectCast(MyBase.Convert(values, targetType, parameter, culture), Boolean)

        Return New VisibleConverter().Convert(disValue, targetType, parameter, culture)
    End Function
End Class
End Namespace
