' Formats a single-letter value for display. When the parameter reads as True the text is shown as
' is; otherwise "N" becomes a dash and every other value is left unchanged.
Imports System.Globalization
Imports System.Windows.Data

Namespace Converter
Public Class PredominanceSexuelleConverter
    Implements IValueConverter

#Region "Méthodes Implémentés"

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Dim aPredominanceSexuelle As String = value.ToString
        ' The parameter must be convertible by CBool, for example the string "True" or "False".
        Dim aAfficherValeurDefaut As Boolean = CBool(parameter)

        If aAfficherValeurDefaut Then
            Return aPredominanceSexuelle
        End If

        ' Only the exact, case-sensitive "N" is replaced.
        Select Case aPredominanceSexuelle
            Case "N"
                Return "-"
            Case Else
                Return aPredominanceSexuelle
        End Select

    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack

        Throw New NotImplementedException

    End Function

#End Region

End Class
End Namespace
