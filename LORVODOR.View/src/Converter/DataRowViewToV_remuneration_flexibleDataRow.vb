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
            ' The entry of DefaultView whose Row is this row is returned, whatever the view's
            ' sort or filter. A row absent from the view gives Nothing.
            For Each vue As DataRowView In row.Table.DefaultView
                If vue.Row Is row Then
                    retour = vue
                    Exit For
                End If
            Next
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
