' Negates a Boolean in both directions, so it can sit on a two-way binding, such as enabling a
' control while a flag is False.
Imports System.Windows
Imports System.Windows.Data
Imports System.Globalization

Namespace Converter
Public Class BooleanInverterConverter
    Implements IValueConverter

#Region "IValueConverter Members"

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim bNull As Boolean? = Nothing

        If TypeOf value Is Boolean Then
            bNull = CType(value, Boolean)
        End If

        ' Anything that is not a Boolean, including Nothing or the string "True", yields Nothing,
        ' so the target receives null rather than an inverted value.
        Return If(Not bNull.HasValue, Nothing, New Boolean?(Not bNull.Value))

    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Dim bNull As Boolean? = Nothing

        If TypeOf value Is Boolean Then
            bNull = CType(value, Boolean)
        End If

        Return If(Not bNull.HasValue, Nothing, New Boolean?(Not bNull.Value))
    End Function

#End Region

End Class
End Namespace
