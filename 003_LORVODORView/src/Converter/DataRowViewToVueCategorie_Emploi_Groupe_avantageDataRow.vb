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
            ' The index in Table.Rows is reused as the index in DefaultView. The result is the
            ' matching row only while the default view is unsorted, unfiltered and hides no
            ' deleted rows.
            retour = row.Table.DefaultView.Item(row.Table.Rows.IndexOf(row))
        End If
        Return retour
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Dim retour As LORVODOR.Data.Entites.VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageRow = Nothing
        ' A DataRowView over another table type makes this cast throw. Any value that is not a
        ' DataRowView gives Nothing.
        If TypeOf value Is DataRowView Then
            retour = CType(CType(value, DataRowView).Row, LORVODOR.Data.Entites.VueCategorie_Emploi_Groupe_avantageDataSet.vueCategorie_Emploi_Groupe_avantageRow)
        End If
        Return retour
    End Function
End Class
End Namespace
