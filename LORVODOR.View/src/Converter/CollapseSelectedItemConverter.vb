' Multi-binding converter that keeps an element Visible when at least one bound value is a True
' Boolean and collapses it otherwise. Values that are not Booleans are skipped, so an empty array,
' or one holding no True Boolean, yields Collapsed. Converting back throws.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data

Namespace Converter
Public Class CollapseSelectedItemConverter
    Implements IMultiValueConverter

    Public Function Convert(values() As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IMultiValueConverter.Convert

        Dim collapse As Boolean = False
        Dim bValue As Boolean

        Dim visibility As Visibility = Visibility.Visible

        For i As Integer = 0 To values.Length - 1

            If TypeOf values(i) Is [Boolean] Then
                bValue = CBool(values(i))
                collapse = collapse Or bValue
            End If
        Next

        ' Despite its name, collapse holds the OR of the Booleans: True keeps Visible, False gives
        ' Collapsed. Example: {False, "x", True} gives Visible.
        If Not collapse Then
            visibility = Visibility.Collapsed
        End If

        Return visibility
    End Function

    Public Function ConvertBack(value As Object, targetTypes() As Type, parameter As Object, culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
