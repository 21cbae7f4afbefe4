Imports System.Windows.Data
Imports System.Globalization

Namespace Converter
''' <summary>
''' Converti un DataRow de type V_categ_CalculDesVersementsDataSet.V_categ_CalculDesVersementsRow en DataRowView
''' </summary>
''' <remarks></remarks>
Public Class DataRowViewToV_categ_CalculDesVersementsDataRow
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim retour As DataRowView = Nothing
        If TypeOf value Is LORVODOR.Data.Entites.V_categ_CalculDesVersementsDataSet.V_categ_CalculDesVersementsRow Then
            Dim row As LORVODOR.Data.Entites.V_categ_CalculDesVersementsDataSet.V_categ_CalculDesVersementsRow = CType(value, LORVODOR.Data.Entites.V_categ_CalculDesVersementsDataSet.V_categ_CalculDesVersementsRow)
            ' The index in Table.Rows is used as the index in DefaultView. The two agree only
            ' while the default view is unsorted, unfiltered and hides no deleted rows.
            retour = row.Table.DefaultView.Item(row.Table.Rows.IndexOf(row))
        End If
        Return retour
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Dim retour As LORVODOR.Data.Entites.V_categ_CalculDesVersementsDataSet.V_categ_CalculDesVersementsRow = Nothing
        ' A DataRowView whose row comes from a different table type makes this cast throw. Any
        ' other value returns Nothing.
        If TypeOf value Is DataRowView Then
            retour = CType(CType(value, DataRowView).Row, LORVODOR.Data.Entites.V_categ_CalculDesVersementsDataSet.V_categ_CalculDesVersementsRow)
        End If
        Return retour
    End Function
End Class
End Namespace
