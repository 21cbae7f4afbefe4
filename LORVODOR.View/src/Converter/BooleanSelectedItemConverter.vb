' Reports whether something is selected: any value other than Nothing converts to True, and
' Nothing to False. ConvertBack applies the same test, so a boxed True or False coming back, never
' Nothing, yields True.
Imports System.Windows.Data

Namespace Converter
Public Class BooleanSelectedItemConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Return value IsNot Nothing
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Return value IsNot Nothing
    End Function
End Class
End Namespace
