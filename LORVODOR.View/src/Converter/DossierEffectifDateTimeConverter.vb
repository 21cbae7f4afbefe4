' Date converter that shows the text "En édition" in place of any date whose formatted text equals
' that of DateTime.MaxValue in the same format. Parsing back is left unchanged to
' DateTimeConverter.
Imports System.Globalization
Imports System.Windows
Imports LORVODOR.ViewModel.Enums

Namespace Converter
Public Class DossierEffectifDateTimeConverter
    Inherits DateTimeConverter
    Public Overrides Function Convert(value As Object, targetType As System.Type, parameter As Object, culture As CultureInfo) As Object
        Dim isDate As Object = MyBase.Convert(value, targetType, parameter, culture)
        Dim dateMax As Object = MyBase.Convert(DateTime.MaxValue, targetType, parameter, culture)
        ' Because formatted text is compared, a date-only format makes any time on 9999-12-31
        ' match as well.
        If isDate.ToString() = dateMax.ToString() Then
            isDate = "En édition"
        End If

        Return isDate
    End Function

    Public Overrides Function ConvertBack(value As Object, targetType As System.Type, parameter As Object, culture As CultureInfo) As Object
        Return MyBase.ConvertBack(value, targetType, parameter, culture)
    End Function
End Class
End Namespace
