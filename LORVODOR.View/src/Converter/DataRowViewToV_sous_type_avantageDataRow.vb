' Two-way binding converter between a typed V_sous_type_avantageRow and the DataRowView wrapping
' it. Convert looks the row up in DefaultView, and ConvertBack casts the Row of a DataRowView back
' to the typed row. In both directions, any other input type yields Nothing.
Imports System.Windows.Data
Imports System.Globalization

Namespace Converter
''' <summary>
''' Converti un DataRow de type V_sous_type_avantageDataSet.V_sous_type_avantageRow en DataRowView
''' </summary>
''' <remarks></remarks>
Public Class DataRowViewToV_sous_type_avantageDataRow
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim retour As DataRowView = Nothing
        If TypeOf value Is LORVODOR.Data.Entites.V_sous_type_avantageDataSet.V_sous_type_avantageRow Then
            Dim row As LORVODOR.Data.Entites.V_sous_type_avantageDataSet.V_sous_type_avantageRow = CType(value, LORVODOR.Data.Entites.V_sous_type_avantageDataSet.V_sous_type_avantageRow)
            ' The DefaultView is searched for the view whose Row is this row, whatever its sort,
            ' filter or row state.
            For Each drv As DataRowView In row.Table.DefaultView
                ' Matching is by reference, so only the same row object is found. A row that the
                ' default view does not contain leaves retour at Nothing.
                If drv.Row Is row Then
                    retour = drv
                    ' The loop ends as soon as the row's view is found.
                    Exit For
                End If
            Next
        End If
        Return retour
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Dim retour As LORVODOR.Data.Entites.V_sous_type_avantageDataSet.V_sous_type_avantageRow = Nothing
        If TypeOf value Is DataRowView Then
            ' CType throws InvalidCastException when the wrapped row is of another typed table.
            retour = CType(CType(value, DataRowView).Row, LORVODOR.Data.Entites.V_sous_type_avantageDataSet.V_sous_type_avantageRow)
        End If
        Return retour
    End Function
End Class
End Namespace
