' WPF value converter that negates a Boolean in both directions. Any non-Boolean input becomes a
' null Nullable(Of Boolean), and negating it stays null, so the binding receives Nothing.
Imports System.Windows.Data
Imports System.Globalization

Namespace Converter
Public Class BooleanInverterConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.Convert

        Dim boolValue As Nullable(Of Boolean)

        boolValue = Nothing

        If (TypeOf value Is Boolean) Then
            boolValue = CType(value, Boolean)
        End If

        ' Lifted Not: True gives False, False gives True, and Nothing stays Nothing.
        Return Not boolValue
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.ConvertBack

        Dim boolValue As Nullable(Of Boolean)

        boolValue = Nothing

        If (TypeOf value Is Boolean) Then
            boolValue = CType(value, Boolean)
        End If

        ' Same logic as Convert, so a two-way binding inverts the value in both directions.
        Return Not boolValue
    End Function
End Class
End Namespace
