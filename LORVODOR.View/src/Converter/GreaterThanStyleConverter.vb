Imports System.Globalization
Imports System.Windows.Data
Imports System.Windows.Media

Namespace Converter
''' <summary>
''' Convertisseur qui détermine si un valeur est supérieur à une autre et retourne le style à appliquer
''' </summary>
Public Class GreaterThanStyleConverter
    Implements IValueConverter


#Region "Propriétés"

    ''' <summary>
    ''' Applied only when the value is strictly greater than the parameter.
    ''' </summary>
    Public Property Brush As SolidColorBrush

    Public Property BrushDefault As SolidColorBrush

#End Region

#Region "Méthodes implémentés"

    ''' <summary>
    ''' Converti
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert

        ' Kept when either side is Nothing or the value is equal or lower. For example, 5 against
        ' parameter 5 keeps the default.
        Dim aBrush As Object = Me.BrushDefault

        If value IsNot Nothing AndAlso parameter IsNot Nothing Then
            ' Both sides go through CDec, so the parameter may be a XAML string like "10". DBNull
            ' passes the Nothing check but is not a number.
            If CDec(value) > CDec(parameter) Then
                aBrush = Me.Brush
            End If
        End If

        Return aBrush
    End Function

    ''' <summary>
    ''' Convertie en arrière pour la sauvegarde
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function

#End Region

End Class
End Namespace
