' WPF value converter that maps an enum property to a Boolean by comparing it with the enum member
' named in ConverterParameter. Going back, True yields that member. False yields UnsetValue, which
' WPF treats as no value, so the source is left unchanged.
Imports System.Windows.Data
Imports System.Globalization
Imports System.Windows

Namespace Converter
Public Class EnumToBooleanConverter
    Implements IValueConverter

#Region " IValueConverter Membres "

    Public Overridable Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim result As Object = System.Windows.DependencyProperty.UnsetValue
        Dim enumString As String = DirectCast(parameter, String)

        ' The value must not be Nothing, since its type is read here; the parameter is parsed as a
        ' member name of that same enum type.
        If Not String.IsNullOrEmpty(enumString) AndAlso [Enum].IsDefined(value.GetType(), value) Then
            result = [Enum].Parse(value.GetType(), enumString)
        End If

        ' If the parameter is empty or the value is undefined, result stays UnsetValue and the
        ' comparison gives False. Example: InstanceProgiciel with parameter "InstanceProgiciel"
        ' gives True, and with "ExportAuFormatLORVODOR" gives False.
        Return result.Equals(value)
    End Function

    Public Overridable Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Dim result As Object = System.Windows.DependencyProperty.UnsetValue
        Dim enumString As String = DirectCast(parameter, String)

        ' The value must be a Boolean. Only True produces an enum member, parsed with the
        ' binding's target type.
        If Not String.IsNullOrEmpty(enumString) AndAlso DirectCast(value, Boolean) Then
            result = [Enum].Parse(targetType, enumString)
        End If

        Return result
    End Function

#End Region
End Class
End Namespace
