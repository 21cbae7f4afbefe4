' Multi-binding converter that displays the number bound second, but only when the first binding
' produced a value. The "-" marker in the second value always yields "-". When the first value is
' UnsetValue, the result is the CharNull text. Otherwise the second value is shown with two
' decimals, or as "-" when it is zero or less.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data

Namespace Converter
Public Class EcartSalarialNullConverter
    Implements IMultiValueConverter

    Private _charNull As String

    Public Function Convert(values() As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IMultiValueConverter.Convert
        Dim returned As Object = Nothing
        Dim paire As Double = 0

        Dim returnedNull As Object = CharNull

        ' A Nothing in values(0) or values(1) throws NullReferenceException on Equals.
        If Not values(0).Equals(DependencyProperty.UnsetValue) Then
            returned = values(0)
        End If

        If Not values(1).Equals(DependencyProperty.UnsetValue) Then
            If values(1).ToString <> "-" Then
                ' DirectCast requires a boxed Double, so any other value apart from "-" throws.
                paire = DirectCast(values(1), Double)
            Else
                returned = Nothing
                returnedNull = values(1)
            End If
        End If

        If returned IsNot Nothing Then
            ' values(0) only gates the output and is never displayed itself. Example: {5.0, 1.234}
            ' gives "1.23", {UnsetValue, 1.234} gives CharNull, and {5.0, UnsetValue} gives "-"
            ' because paire stays 0.
            returnedNull = paire
        End If

        If TypeOf (returnedNull) Is Double Then
            Dim paireDouble As Double = DirectCast(returnedNull, Double)
            If paireDouble > 0 Then
                Return paireDouble.ToString("0.00")
            Else
                Return "-"
            End If

        End If

        Return returnedNull
    End Function

    Public Function ConvertBack(value As Object, targetTypes() As Type, parameter As Object, culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function

    Public Property CharNull() As String
        Get
            Return _charNull
        End Get
        Set(value As String)
            _charNull = value
        End Set
    End Property
End Class
End Namespace
