Imports System.Globalization
Imports System.Windows.Data

Namespace Converter
''' <summary>
''' Converti une valeur passée et un paramètre passé en paramètre
''' </summary>
Public Class EqualsConverter
    Implements IValueConverter

#Region "Méthodes Implémentées"

    ''' <summary>
    ''' Converti une valeur passée et un paramètre passé en paramètre
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function Convert(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert

        ' Nothing and DBNull give a null result, so a bound toggle shows neither checked nor
        ' unchecked.
        Dim aReturnValue As System.Nullable(Of Boolean) = Nothing

        'Valide
        If value IsNot Nothing AndAlso Not value.Equals(DBNull.Value) Then
            ' Object.Equals also compares types, so the parameter must have the bound value's type
            ' to match.
            aReturnValue = value.Equals(parameter)
        End If

        Return aReturnValue
    End Function

    ''' <summary>
    ''' Convertie en arrière
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function ConvertBack(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        'S'il est false, c'est donc qu'on ne veut pas ce critère
        Dim aValue As Object = parameter

        If Not DirectCast(value, Boolean) Then
            ' Unchecking writes Nothing to the source; checking writes the parameter itself.
            aValue = Nothing
        End If

        Return aValue
    End Function

#End Region

End Class
End Namespace
