' Formats a date for display and parses typed text back into a date. Convert formats a DateTime
' with the format string given as the binding parameter, and returns UnsetValue for Nothing or
' DBNull so that the binding uses its fallback. ConvertBack accepts only text that parses to a
' date later than Constantes.DATE_MINIMUM; otherwise it returns UnsetValue and the source keeps
' its value. Both methods are Overridable.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data
Imports LORVODOR.ViewModel.Enums

Namespace Converter
Public Class DateTimeConverter
    Implements IValueConverter


    Public Overridable Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        If value IsNot Nothing AndAlso value IsNot DBNull.Value Then
            ' A boxed DateTime unboxes here, but a value of another type makes DirectCast throw
            ' InvalidCastException.
            Dim datenullable As DateTime? = DirectCast(value, DateTime?)
            If datenullable.HasValue Then
                Dim strFormat As String = DirectCast(parameter, String)


                ' A Nothing parameter falls back to the general date format.
                Return datenullable.Value.ToString(strFormat)
            Else
                Return "AAAA-MM-JJ"
            End If
        End If
        Return DependencyProperty.UnsetValue
    End Function

    Public Overridable Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack

        Try
            Dim saisie As String = DirectCast(value, String)
            If Not String.IsNullOrEmpty(saisie) Then

                Dim IsDate As New DateTime()
                Dim IsbValue As Boolean

                ' TryParse reads the text with the current thread culture, not with the culture
                ' argument.
                IsbValue = DateTime.TryParse(saisie, IsDate)

                ' The comparison is strict, so a date equal to DATE_MINIMUM is rejected as well.
                If IsbValue AndAlso DateTime.Compare(IsDate, Constantes.DATE_MINIMUM) > 0 Then
                    Return IsDate
                End If
            End If

            Return DependencyProperty.UnsetValue
        Catch ex As Exception
            Return DependencyProperty.UnsetValue
        End Try
    End Function
End Class
End Namespace
