' Restores an edited row view to the values of the row in an original table whose key column has
' the same string form.
Imports System
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Public Class DataRowView
   
    Public Shared Sub RemettreValeurOriginale(ByRef drvARestaurer As System.Data.DataRowView, dtOriginal As DataTable, ColonneCle As String)
        Dim strValeurCle As String = Convert.ToString(drvARestaurer(ColonneCle))
        Dim drv = (From d As DataRow In dtOriginal
                  Where (Convert.ToString(d(ColonneCle)) = strValeurCle)
                  Select d).FirstOrDefault 'La base de données doit être à jour lors de la validation.
        ' With no matching row the view stays unchanged; otherwise every column of the original
        ' table is copied, DBNull included.
        If drv Is Nothing Then Exit Sub
        For Each dc As DataColumn In dtOriginal.Columns
            If drv(dc.ColumnName) IsNot DBNull.Value Then
                drvARestaurer(dc.ColumnName) = drv(dc.ColumnName)
            Else
                drvARestaurer(dc.ColumnName) = DBNull.Value
            End If
        Next
    End Sub

End Class
