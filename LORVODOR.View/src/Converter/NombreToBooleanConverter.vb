Imports System.Globalization
Imports System.Windows.Data

Namespace Converter
''' <summary>
''' Convertie un nombre en valeur boolean 
''' </summary>
Public Class NombreToBooleanConverter
    Implements IValueConverter

#Region "Méthodes Implémentées"

    ''' <summary>
    ''' Convertie une valeur
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type de la cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    ''' <returns>
    ''' Value Boolean
    ''' </returns>
    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert

        'Valeur par défaut
        Dim aNombre As Integer = 0
        Dim aNombreComparaison As Integer = 0

        ' A failed parse sets the number to 0, so text or decimal strings like "2.5" compare as 0.
        Integer.TryParse(value.ToString(), aNombre)
        Integer.TryParse(parameter.ToString(), aNombreComparaison)

        ' Inclusive: value 3 with parameter "3" gives True, and value 2 gives False. Neither
        ' argument may be Nothing.
        Return aNombre >= aNombreComparaison

    End Function

    ''' <summary>
    ''' Convertie en arrière
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type de la cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    ''' <returns>Objet retournant la valeur Nombre</returns>
    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function

#End Region
End Class
End Namespace
