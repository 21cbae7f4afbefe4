Imports System.Globalization
Imports System.Windows.Data

Namespace Converter
''' <summary>
''' Converti une valeur passée et un paramètre passé en paramètre
''' </summary>
Public Class EqualsVisibilityConverter
    Implements IValueConverter

#Region "Propriétés"

#Region "Publiques"

    ''' <summary>
    ''' Valeur à retourner quand la valeur est fausse
    ''' </summary>
    Public Property CaseFalse As System.Windows.Visibility

#End Region

#End Region

#Region "Méthodes Implémentées"

    ''' <summary>
    ''' Converti une valeur passée et un paramètre passé en paramètre
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function Convert(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' DBNull counts as not equal and gets CaseFalse. The value must not be Nothing.
        Dim aEquals As Boolean = False
        Dim aReturnValue As System.Windows.Visibility = System.Windows.Visibility.Visible

        'Valide
        If Not value.Equals(DBNull.Value) Then
            ' Equals compares types as well, so a boxed Integer 2 does not match the string "2".
            aEquals = value.Equals(parameter)
        End If

        If Not aEquals Then
            ' CaseFalse defaults to Visible, the first Visibility member, so the element stays
            ' shown unless CaseFalse is set.
            aReturnValue = CaseFalse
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
        Throw New NotImplementedException()
    End Function

#End Region

End Class
End Namespace
