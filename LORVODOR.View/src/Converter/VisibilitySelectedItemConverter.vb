Imports System.Windows
Imports System.Windows.Data

Namespace Converter
''' <summary>
''' Convertisser les items sélectionnés pour afficher le contenu.
''' </summary>
Public Class VisibilitySelectedItemConverter
    Implements IMultiValueConverter

#Region "Méthodes Implémentés"

    ''' <summary>
    ''' Convertie
    ''' </summary>
    ''' <param name="values">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function Convert(values() As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IMultiValueConverter.Convert
        Dim aIsOneSelected As Boolean = False
        Dim aVisibility As Visibility = Visibility.Visible

        ' Each value is converted to Boolean, so every bound value must be a Boolean; an unset
        ' binding fails here.
        For Each Value As Boolean In values
            aIsOneSelected = aIsOneSelected Or Value
        Next

        ' Shown if at least one value is True. With no values, or all False, the element is Hidden
        ' and keeps its layout space.
        If Not aIsOneSelected Then
            aVisibility = Visibility.Hidden
        End If

        Return aVisibility
    End Function

    ''' <summary>
    ''' Convertie en arrière
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetTypes">Types cibles</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function ConvertBack(value As Object, targetTypes() As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object() Implements System.Windows.Data.IMultiValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function

#End Region

End Class
End Namespace
