' Multi-binding converter that computes the logical OR of the bound values. Nothing, or text that
' does not parse as a Boolean, counts as False. The result is Nothing only when the values array
' is empty, and converting back throws.
Imports System.Windows.Data
Imports System.Globalization

Namespace Converter
Public Class DisjonctionBooleanConverter
    Implements IMultiValueConverter

    Public Overridable Function Convert(values() As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
        Dim anyTrue As Boolean? = Nothing
        Dim value As Object
        Dim bValue As Boolean

        For Each referenc As Object In values
            value = referenc
            bValue = False
            Dim tryparse = Boolean.TryParse(If(value Is Nothing, String.Empty, value.ToString()), bValue)

            If anyTrue.HasValue Then

                ' Once any True is seen, the result stays True. Example: {False, "abc", True} goes
                ' False, False, True.
                anyTrue = If(Not bValue, anyTrue, True)


            Else
                anyTrue = bValue
            End If

        Next
        Return anyTrue

    End Function

    Public Overridable Function ConvertBack(value As Object, targetTypes() As Type, parameter As Object, culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
