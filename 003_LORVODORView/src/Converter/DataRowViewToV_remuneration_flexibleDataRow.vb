Imports System.Windows.Data
Imports System.Globalization

Namespace Converter
''' <summary>
''' Converti un DataRow de type V_remuneration_flexibleDataSet.V_remuneration_flexibleRow en DataRowView
''' </summary>
''' <remarks></remarks>
Public Class DataRowViewToV_remuneration_flexibleDataRow
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim retour As DataRowView = Nothing
        If TypeOf value Is LORVODOR.Data.Entites.V_remuneration_flexibleDataSet.V_remuneration_flexibleRow Then
            Dim row As LORVODOR.Data.Entites.V_remuneration_flexibleDataSet.V_remuneration_flexibleRow = CType(value, LORVODOR.Data.Entites.V_remuneration_flexibleDataSet.V_remuneration_flexibleRow)
            ' The row's position in Table.Rows is reused in DefaultView. That matches only while
            ' the default view keeps the table's order, with no sort, no filter and no hidden
            ' deleted rows.
            retour = row.Table.DefaultView.Item(row.Table.Rows.IndexOf(row))
        End If
        Return retour
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Dim retour As LORVODOR.Data.Entites.V_remuneration_flexibleDataSet.V_remuneration_flexibleRow = Nothing
        ' A view over a different row type makes this cast throw. Other values give Nothing.
        If TypeOf value Is DataRowView Then
            retour = CType(CType(value, DataRowView).Row, LORVODOR.Data.Entites.V_remuneration_flexibleDataSet.V_remuneration_flexibleRow)
        End If
        Return retour
    End Function
End Class
End Namespace
