' Multi-binding converter that computes the logical AND of the bound values whose text parses as a
' Boolean, skipping Nothing and unparsable values. It returns Nothing when no value parses. Both
' methods are Overridable so that derived converters can reuse the result, and converting back
' throws.
Imports System.Windows.Data
Imports System.Globalization

Namespace Converter
Public Class ConjonctionBooleanConverter
    Implements IMultiValueConverter

    Public Overridable Function Convert(values() As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IMultiValueConverter.Convert

        Dim allTrue As Boolean? = Nothing
        Dim value As Object
        Dim bValue As Boolean

        For Each reference As Object In values

            value = reference

            If value IsNot Nothing AndAlso Boolean.TryParse(value.ToString, bValue) Then

                If allTrue.HasValue Then

                    ' New [Boolean]() is False, so one False fixes the result at False while True
                    ' leaves it unchanged. Example: {"True", Nothing, "False"} gives False.
                    allTrue = If(Not bValue, New [Boolean](), allTrue)

                Else
                    allTrue = bValue
                End If
            End If

        Next
        Return allTrue

    End Function

    Public Overridable Function ConvertBack(value As Object, targetTypes() As Type, parameter As Object, culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
