' Converts between a nullable date and text in the fixed yyyy-MM-dd pattern with the invariant
' culture, so display and parsing do not depend on the user's regional settings.
Imports System.Globalization
Imports System.Windows.Data

Namespace Converter
Public Class StringToDateConverter
    Implements IValueConverter
    Private DateFormat As String = "yyyy-MM-dd"

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, _
        ByVal culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim aDate As Date? = CType(value, Date?)
        ' Comparing with Nothing compares with Date's default value, so both a null and the
        ' default date (year 1, January 1) display as an empty string.
        If aDate.HasValue AndAlso aDate.Value <> Nothing Then
            Return aDate.Value.ToString(DateFormat, CultureInfo.InvariantCulture)
        End If
        Return String.Empty
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, _
        ByVal culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Dim aConverted As Date
        Dim aStrValue As String = value.ToString()

        If String.IsNullOrEmpty(aStrValue) Then
            Return Nothing
        Else
            Return If(Date.TryParseExact(aStrValue, DateFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, aConverted), aConverted, Nothing)
        End If

    End Function
End Class
End Namespace
