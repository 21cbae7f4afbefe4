' Two-way binding converter between a typed V_avantage_val_pecuniaireRow and a DataRowView.
' Convert returns an entry of the table's default view for a typed row, and ConvertBack returns
' the underlying Row of a DataRowView, cast to the typed row. In both directions, input of another
' type yields Nothing.
Imports System.Windows.Data
Imports System.Globalization

Namespace Converter
''' <summary>
''' Converti un DataRow de type V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow en DataRowView
''' </summary>
''' <remarks></remarks>
Public Class DataRowViewToV_avantage_val_pecuniaireDataRow
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim retour As DataRowView = Nothing
        If TypeOf value Is LORVODOR.Data.Entites.V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow Then
            Dim row As LORVODOR.Data.Entites.V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow = CType(value, LORVODOR.Data.Entites.V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow)
            ' The entry is taken at the same index that the row holds in the table's Rows
            ' collection.
            retour = row.Table.DefaultView.Item(row.Table.Rows.IndexOf(row))
        End If
        Return retour
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Dim retour As LORVODOR.Data.Entites.V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow = Nothing
        If TypeOf value Is DataRowView Then
            ' CType throws InvalidCastException if the wrapped row belongs to a different typed
            ' table.
            retour = CType(CType(value, DataRowView).Row, LORVODOR.Data.Entites.V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow)
        End If
        Return retour
    End Function
End Class
End Namespace
