' Maps a nullable boolean to a plain Boolean with the same logic in both directions, so
' ConvertBack mirrors Convert; a parameter of "True" decides which input value yields True.
Imports System.Globalization
Imports System.Windows.Data

Namespace Converter
Public Class NullableBooleanConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert

        Dim aConvertedValue As Boolean
        Dim aInverseValue As Boolean = False

        'Détermine si on inverse pour valider
        If value Is Nothing Then
            ' A null value always gives False, whatever the parameter.
            aConvertedValue = False
        Else
            aConvertedValue = DirectCast(value, Boolean)
            If DirectCast(parameter, String) = "True" Then
                aInverseValue = True
            End If

            ' The result is True when the value equals aInverseValue. Without the parameter
            ' "True", True becomes False and False becomes True; with it, the value passes through
            ' unchanged.
            aConvertedValue = (aConvertedValue = aInverseValue)
        End If

        Return aConvertedValue

    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack

        Dim aConvertedValue As Boolean
        Dim aInverseValue As Boolean = False

        'Détermine si on inverse pour valider
        If value Is Nothing Then
            aConvertedValue = False
        Else
            aConvertedValue = DirectCast(value, Boolean)
            If DirectCast(parameter, String) = "True" Then
                aInverseValue = True
            End If

            aConvertedValue = (aConvertedValue = aInverseValue)
        End If

        Return aConvertedValue

    End Function


End Class
End Namespace
