' Maps a Boolean to Visibility in reverse: False shows the element, True hides it, and ConvertBack
' turns a Visibility back into the matching Boolean.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data

Namespace Converter
Public Class ReverseVisibleConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert

        'Valeur par défaut
        Dim aVisibility As Visibility = Visibility.Hidden

        ' True with the parameter "Collapsed" collapses the element; True with any other
        ' parameter, or a non-Boolean value, keeps the default Hidden.
        If Not parameter Is Nothing AndAlso TypeOf value Is Boolean AndAlso CBool(value) AndAlso TryCast(parameter, String) = "Collapsed" Then
            aVisibility = Visibility.Collapsed
        End If

        If TypeOf value Is Boolean AndAlso Not CBool(value) Then
            aVisibility = Visibility.Visible
        End If

        Return aVisibility

    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        If TypeOf value Is Visibility Then
            ' Only Visible maps back to False; Hidden and Collapsed both give True, and any other
            ' type leaves the source untouched through Binding.DoNothing.
            Return CType(value, Visibility) <> Visibility.Visible
        End If

        Return Binding.DoNothing
    End Function

End Class
End Namespace
