' Adds the converter parameter to the bound value, both parsed with Double.Parse under the current
' culture. A negative parameter subtracts: value 10 with parameter "-4" gives 6. A Nothing or
' non-numeric value or parameter throws, and ConvertBack is not supported.
Imports System.Windows.Data
Imports System.Globalization

Namespace Converter
Public Class AdditionnerSoustraireConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim first As Double = Double.Parse(value.ToString())
        Dim second As Double = Double.Parse(parameter.ToString())

        Return first + second
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
