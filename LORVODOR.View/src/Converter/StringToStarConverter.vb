Imports System.Globalization
Imports System.Windows.Data

Namespace Converter

Public Class StringToStarConverter
    Implements IValueConverter

#Region "Propriétés"

#End Region

#Region "Méthodes Implémenrés"

    ''' <summary>
    ''' Convertie
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function Convert(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' CStr turns Nothing into Nothing, which gives an empty result below.
        Dim aValue As String = CStr(value)

        If String.IsNullOrEmpty(aValue) Then
            Return String.Empty
        Else
            ' Any content, even whitespace only, shows one asterisk; the text itself is never
            ' displayed.
            Return "*"
        End If

    End Function

    ''' <summary>
    ''' Convertie en arrière
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Parameter</param>
    ''' <param name="culture">Culture</param>
    Public Function ConvertBack(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function

#End Region

End Class
End Namespace
