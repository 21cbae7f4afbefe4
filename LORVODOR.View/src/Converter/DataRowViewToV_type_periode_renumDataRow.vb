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
            ' The DataRowView wrapping the row is looked up in the table's DefaultView, so sort,
            ' filter and deleted rows do not shift the match. A row absent from the view gives Nothing.
            For Each drv As DataRowView In row.Table.DefaultView
                If drv.Row Is row Then
                    retour = drv
                    Exit For
                End If
            Next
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
