' Inverts a boolean for one-way bindings; ConvertBack throws NotSupportedException, so bindings
' using it must not write back.
Imports System.Globalization
Imports System.Windows.Data

Namespace Converter
Public Class ReverseBooleanConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert

        ' A null value gives False, the same result as a True value.
        If IsNothing(value) Then
            Return False
        End If

        ' CBool also accepts strings such as "True" and numbers, where any nonzero number counts
        ' as True.
        Dim val As Boolean = CBool(value)

        Return Not val

    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotSupportedException()
    End Function

End Class
End Namespace
