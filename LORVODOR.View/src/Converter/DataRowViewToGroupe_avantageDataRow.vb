Imports System.Windows.Data
Imports System.Globalization

Namespace Converter
''' <summary>
''' Converti un DataRow de type Groupe_avantageDataSet.Groupe_avantage en DataRowView
''' </summary>
''' <remarks></remarks>
Public Class DataRowViewToGroupe_avantageDataRow
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim retour As DataRowView = Nothing
        If TypeOf value Is LORVODOR.Data.Entites.Groupe_avantageDataSet.Groupe_avantageRow Then
            Dim row As LORVODOR.Data.Entites.Groupe_avantageDataSet.Groupe_avantageRow = CType(value, LORVODOR.Data.Entites.Groupe_avantageDataSet.Groupe_avantageRow)
            ' The DataRowView of DefaultView that wraps this row is returned. If the default
            ' view hides the row, the result is Nothing.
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
        Dim retour As LORVODOR.Data.Entites.Groupe_avantageDataSet.Groupe_avantageRow = Nothing
        ' A DataRowView over another table type makes the cast throw. Other values give Nothing.
        If TypeOf value Is DataRowView Then
            retour = CType(CType(value, DataRowView).Row, LORVODOR.Data.Entites.Groupe_avantageDataSet.Groupe_avantageRow)
        End If
        Return retour
    End Function
End Class
End Namespace
