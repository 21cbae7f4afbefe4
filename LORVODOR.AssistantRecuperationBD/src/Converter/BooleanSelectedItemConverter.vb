' WPF value converter that turns any bound value into whether it is non-null.
Imports System.Windows.Data
Imports System.Globalization

Namespace Converter
Public Class BooleanSelectedItemConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.Convert
        Return value IsNot Nothing
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' Applies the same non-null test, so the source receives a Boolean and never the original
        ' object.
        Return value IsNot Nothing
    End Function
End Class
End Namespace
