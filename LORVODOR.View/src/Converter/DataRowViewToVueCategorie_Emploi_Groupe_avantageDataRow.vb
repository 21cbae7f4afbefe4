' Two-way binding converter between a typed vueCategorie_Emploi_Groupe_avantageRow and the
' DataRowView that wraps it. Convert walks the table's DefaultView to find the view of the given
' row. ConvertBack casts the Row of a DataRowView back to the typed row. Input of any other type
' gives Nothing in both directions.
Imports System.Windows.Data
Imports System.Globalization

Namespace Converter
''' <summary>
''' Converti un DataRow de type VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageRow en DataRowView
''' </summary>
''' <remarks></remarks>
Public Class DataRowViewToVueCategorie_Emploi_Groupe_avantageDataRow
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim retour As DataRowView = Nothing
        If TypeOf value Is LORVODOR.Data.Entites.VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageRow Then
            Dim row As LORVODOR.Data.Entites.VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageRow = CType(value, LORVODOR.Data.Entites.VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageRow)
            ' The DataRowView whose Row is this row is searched in DefaultView. A row that the
            ' default view does not show gives Nothing.
            For Each drv As DataRowView In row.Table.DefaultView
                ' Is compares object references, so a different row holding equal values is not a
                ' match.
                If drv.Row Is row Then
                    retour = drv
                    ' Exit For ends the walk at the first view that wraps the row.
                    Exit For
                End If
            Next
        End If
        Return retour
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Dim retour As LORVODOR.Data.Entites.VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageRow = Nothing
        If TypeOf value Is DataRowView Then
            ' CType throws InvalidCastException when the DataRowView wraps a row of another table
            ' type.
            retour = CType(CType(value, DataRowView).Row, LORVODOR.Data.Entites.VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageRow)
        End If
        Return retour
    End Function
End Class
End Namespace
