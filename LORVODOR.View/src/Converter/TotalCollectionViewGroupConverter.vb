' Sums an integer column over the rows of a grouped view, for group headers; the parameter names
' the column and each item is read as a DataRowView.
Imports System.Globalization
Imports System.Windows.Data
Imports System.Linq

Namespace Converter
Public Class TotalCollectionViewGroupConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim aCollectionViewGroup As CollectionViewGroup = TryCast(value, CollectionViewGroup)
        Dim aColumnToSum As String = TryCast(parameter, String)
        ' Rows holding DBNull in the column are skipped before Field(Of Integer) reads them; for
        ' example 3, DBNull and 4 total 7.
        Dim aTotal As Integer = aCollectionViewGroup.Items.Where(Function(drw) Not TryCast(drw, DataRowView)(aColumnToSum).Equals(DBNull.Value)) _
                                             .Sum(Function(drw) TryCast(drw, DataRowView).Row.Field(Of Integer)(aColumnToSum))

        ' A zero total, including an empty group, returns Nothing so the header shows blank.
        If aTotal = 0 Then
            Return Nothing
        Else
            Return aTotal
        End If

    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function

End Class
End Namespace
