Imports System.Windows.Data
Imports System.Globalization

Namespace Converter
''' <summary>
''' Converti un DataRow de type V_Hre_chome_payeDataSet.V_Hre_chome_payeRow en DataRowView
''' </summary>
''' <remarks></remarks>
Public Class DataRowViewToV_Hre_chome_payeDataRow
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim retour As DataRowView = Nothing
        If TypeOf value Is LORVODOR.Data.Entites.V_Hre_chome_payeDataSet.V_Hre_chome_payeRow Then
            Dim row As LORVODOR.Data.Entites.V_Hre_chome_payeDataSet.V_Hre_chome_payeRow = CType(value, LORVODOR.Data.Entites.V_Hre_chome_payeDataSet.V_Hre_chome_payeRow)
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
        Dim retour As LORVODOR.Data.Entites.V_Hre_chome_payeDataSet.V_Hre_chome_payeRow = Nothing
        ' A DataRowView over another table type makes this cast throw. Other values give Nothing.
        If TypeOf value Is DataRowView Then
            retour = CType(CType(value, DataRowView).Row, LORVODOR.Data.Entites.V_Hre_chome_payeDataSet.V_Hre_chome_payeRow)
        End If
        Return retour
    End Function
End Class
End Namespace
