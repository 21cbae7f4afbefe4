' Two-way binding converter between a typed V_historiqueRow and a DataRowView. Convert selects a
' DefaultView entry for the row, and ConvertBack casts a DataRowView's Row back to
' V_historiqueRow. Input of an unexpected type gives Nothing.
Imports System.Windows.Data
Imports System.Globalization

Namespace Converter
''' <summary>
''' Converti un DataRow de type V_historiqueDataSet.V_historiqueRow en DataRowView
''' </summary>
''' <remarks></remarks>
Public Class DataRowViewToV_historiqueDataRow
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim retour As DataRowView = Nothing
        If TypeOf value Is LORVODOR.Data.Entites.V_historiqueDataSet.V_historiqueRow Then
            Dim row As LORVODOR.Data.Entites.V_historiqueDataSet.V_historiqueRow = CType(value, LORVODOR.Data.Entites.V_historiqueDataSet.V_historiqueRow)
            ' The index the row has in the table's Rows collection is used as the index into
            ' DefaultView.
            retour = row.Table.DefaultView.Item(row.Table.Rows.IndexOf(row))
        End If
        Return retour
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Dim retour As LORVODOR.Data.Entites.V_historiqueDataSet.V_historiqueRow = Nothing
        If TypeOf value Is DataRowView Then
            ' CType throws InvalidCastException if the row belongs to another typed table.
            retour = CType(CType(value, DataRowView).Row, LORVODOR.Data.Entites.V_historiqueDataSet.V_historiqueRow)
        End If
        Return retour
    End Function
End Class
End Namespace
