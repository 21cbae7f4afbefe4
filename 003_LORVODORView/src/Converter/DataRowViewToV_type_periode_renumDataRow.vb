Imports System.Windows.Data
Imports System.Globalization

Namespace Converter
''' <summary>
''' Converti un DataRow de type V_type_periode_renumDataSet.V_type_periode_renumRow en DataRowView
''' </summary>
''' <remarks></remarks>
Public Class DataRowViewToV_type_periode_renumDataRow
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim retour As DataRowView = Nothing
        If TypeOf value Is LORVODOR.Data.Entites.V_type_periode_renumDataSet.V_type_periode_renumRow Then
            Dim row As LORVODOR.Data.Entites.V_type_periode_renumDataSet.V_type_periode_renumRow = CType(value, LORVODOR.Data.Entites.V_type_periode_renumDataSet.V_type_periode_renumRow)
            ' The row's position in Table.Rows is used as its DefaultView position. That holds
            ' only while the default view has no sort or filter and hides no deleted rows.
            retour = row.Table.DefaultView.Item(row.Table.Rows.IndexOf(row))
        End If
        Return retour
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Dim retour As LORVODOR.Data.Entites.V_type_periode_renumDataSet.V_type_periode_renumRow = Nothing
        ' A view whose row comes from a different table type makes the cast throw. Other values
        ' give Nothing.
        If TypeOf value Is DataRowView Then
            retour = CType(CType(value, DataRowView).Row, LORVODOR.Data.Entites.V_type_periode_renumDataSet.V_type_periode_renumRow)
        End If
        Return retour
    End Function
End Class
End Namespace
