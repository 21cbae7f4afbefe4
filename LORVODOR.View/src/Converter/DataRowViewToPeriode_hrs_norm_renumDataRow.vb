' Two-way binding converter between a typed periode_hrs_norm_renumRow and a DataRowView of its
' table's default view. Convert turns a typed row into a DataRowView, and ConvertBack turns a
' DataRowView back into its underlying Row cast to the typed row. In both directions, an input of
' any other type gives Nothing.
Imports System.Windows.Data
Imports System.Globalization

Namespace Converter
''' <summary>
''' Converti un DataRow de type Periode_hrs_norm_renumDataSet.periode_hrs_norm_renumRow en DataRowView
''' </summary>
''' <remarks></remarks>
Public Class DataRowViewToPeriode_hrs_norm_renumDataRow
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim retour As DataRowView = Nothing
        If TypeOf value Is LORVODOR.Data.Entites.Periode_hrs_norm_renumDataSet.periode_hrs_norm_renumRow Then
            Dim row As LORVODOR.Data.Entites.Periode_hrs_norm_renumDataSet.periode_hrs_norm_renumRow = CType(value, LORVODOR.Data.Entites.Periode_hrs_norm_renumDataSet.periode_hrs_norm_renumRow)
            ' The view entry is chosen by the index that the row has in the table's Rows
            ' collection, used as a position in DefaultView.
            retour = row.Table.DefaultView.Item(row.Table.Rows.IndexOf(row))
        End If
        Return retour
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Dim retour As LORVODOR.Data.Entites.Periode_hrs_norm_renumDataSet.periode_hrs_norm_renumRow = Nothing
        If TypeOf value Is DataRowView Then
            ' CType throws InvalidCastException when the view wraps a row of another table type.
            retour = CType(CType(value, DataRowView).Row, LORVODOR.Data.Entites.Periode_hrs_norm_renumDataSet.periode_hrs_norm_renumRow)
        End If
        Return retour
    End Function
End Class
End Namespace
