' Turns the result of ConjonctionBooleanConverter over several bound values into visibility: True
' gives Visible, while False or a result without a value gives Collapsed, which also removes the
' element from layout.
Imports System.Windows
Imports System.Globalization

Namespace Converter
Public Class BooleanConjToCollapsedVisibilityConverter
    Inherits ConjonctionBooleanConverter

    Public Overrides Function Convert(values As Object(), targetType As Type, parameter As Object, culture As CultureInfo) As Object
        Dim res = CType(MyBase.Convert(values, targetType, parameter, culture), System.Nullable(Of Boolean))
        If Not res.HasValue OrElse Not res.Value Then
            Return Visibility.Collapsed
        Else
            Return Visibility.Visible
        End If
    End Function

End Class
End Namespace
