Imports System.Windows.Data

Namespace Converter
Public Class PersonnaliserValeurNullConverter
    Implements IValueConverter

    ''' <summary>
    ''' Caractère valeur null
    ''' </summary>
    Public Property CharNull As String

    ''' <summary>
    ''' Liste des valeurs null
    ''' </summary>
    Public Property ValeursNull As Object()

    ''' <summary>
    ''' Converti
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function Convert(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Dim aResultValue As Object = value

        If value Is DBNull.Value Then
            ' Lets ValeursNull list DBNull as the plain string "DBNull". Only the lookup key
            ' changes; an unmatched DBNull is still returned as is.
            value = "DBNull" 'Pour que le contains fonctionne
        End If

        ' Matching uses Equals, so entries must have the bound value's type, e.g. Integer 0 rather
        ' than "0". ValeursNull must be set.
        If ValeursNull.Contains(value) Then
            aResultValue = CharNull
        End If

        Return aResultValue

    End Function

    ''' <summary>
    ''' Convertie en arrière
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function ConvertBack(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function

End Class
End Namespace
