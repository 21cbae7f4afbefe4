' Maps a Boolean to Visibility: True shows the element and anything else hides it, with the
' parameter "Collapsed" choosing Collapsed instead of Hidden. ConvertBack runs the same mapping
' rather than the inverse, so it also returns a Visibility.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data

Namespace Converter
Public Class VisibleConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert

        'Valeur par défaut
        Dim aVisibility As Visibility = Visibility.Hidden

        If Not parameter Is Nothing AndAlso TryCast(parameter, String) = "Collapsed" Then
            aVisibility = Visibility.Collapsed
        End If

        ' This check runs after the parameter check, so a True value overrides Collapsed; a
        ' non-Boolean value, even the string "True", is treated as false.
        If TypeOf value Is Boolean AndAlso CBool(value) Then
            aVisibility = Visibility.Visible
        End If

        Return aVisibility

    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack

        'Valeur par défaut
        Dim aVisibility As Visibility = Visibility.Hidden

        If Not parameter Is Nothing AndAlso TryCast(parameter, String) = "Collapsed" Then
            aVisibility = Visibility.Collapsed
        End If

        If TypeOf value Is Boolean AndAlso CBool(value) Then
            aVisibility = Visibility.Visible
        End If

        Return aVisibility

    End Function

End Class
End Namespace
