Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data
Imports System.Windows.Media.Imaging

' Convertisseurs que les XAML nomment sous LORVODOR.Utilitaires.Convertisseurs.
Namespace Global.LORVODOR.Utilitaires.Convertisseurs

    ''' <summary>
    ''' Booléen vers Visibility : True donne Visible, False donne Collapsed ; Not inverse. Une valeur non
    ''' booléenne laisse l'élément visible.
    ''' </summary>
    Public Class VisibilityConverter
        Implements IValueConverter

        Public Property [Not] As Boolean

        Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
            If TypeOf value Is Boolean Then
                Return If(CBool(value) Xor Me.Not, Visibility.Visible, Visibility.Collapsed)
            End If
            Return Visibility.Visible
        End Function

        Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
            Return (DirectCast(value, Visibility) = Visibility.Visible) Xor Me.Not
        End Function
    End Class

    ''' <summary>
    ''' Montant d'une période de rémunération flexible en texte à deux décimales ; le paramètre "Total"
    ''' le préfixe de « Total : ».
    ''' </summary>
    Public Class PeriodeRemunFlexibleConverter
        Implements IValueConverter

        Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
            If value Is Nothing OrElse IsDBNull(value) Then Return String.Empty
            Dim texte As String = String.Format(culture, "{0:N2}", value)
            Return If(TryCast(parameter, String) = "Total", "Total : " & texte, texte)
        End Function

        Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
            Return Binding.DoNothing
        End Function
    End Class

    ''' <summary>
    ''' Exception vers l'icône d'erreur du système (aucune image sans exception).
    ''' </summary>
    Public Class ImageConverter
        Implements IValueConverter

        Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
            If value Is Nothing Then Return Nothing
            Return System.Windows.Interop.Imaging.CreateBitmapSourceFromHIcon(System.Drawing.SystemIcons.Error.Handle, Int32Rect.Empty, BitmapSizeOptions.FromEmptyOptions())
        End Function

        Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
            Return Binding.DoNothing
        End Function
    End Class

End Namespace
