' For one result row, chooses either a deviation (parameter "Ecart") or a rate (parameter "Taux")
' according to the method the row carries. Paire wins when it is set. Otherwise
' categ_choix_mod_ind selects the M_ind_point fields (1) or the Regle_trois fields (2), and a
' missing rate for the chosen method yields CharNull. Any Double result of zero or less is shown
' as "-", the same marker that EcartSalarialNullConverter checks for.
Imports System.Data
Imports System.Globalization
Imports System.Windows.Data

Namespace Converter
Public Class EcartSalarialConverter
    Implements IValueConverter

    ''' <summary>
    ''' Text returned when the selected method has no rate; it is Nothing until CharNull is set.
    ''' </summary>
    Private _charNull As String

    Public Function Convert(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Dim returned As Object = Nothing
        If value IsNot Nothing Then
            ' The value must be a DataRowView over a V_categ_ResltRow, because anything else makes
            ' DirectCast throw.
            Dim row As Data.Entites.V_categ_ResltDataSet.V_categ_ResltRow = DirectCast(DirectCast(value, DataRowView).Row, Data.Entites.V_categ_ResltDataSet.V_categ_ResltRow)

            If Not row.IsPaireNull Then
                ' Only the exact strings "Ecart" and "Taux" produce a value, and any other
                ' parameter leaves Nothing. A Nothing parameter throws on ToString.
                If parameter.ToString = "Ecart" Then
                    returned = row.Ecart_methd_inv_paire
                ElseIf parameter.ToString = "Taux" Then
                    returned = row.Paire
                End If
            ElseIf Not row.Iscateg_choix_mod_indNull Then
                ' Any mode other than 1 or 2, like a null mode with a null Paire, leaves returned
                ' as Nothing.
                Select Case row.categ_choix_mod_ind
                    Case 1
                        If Not row.IsM_ind_pointNull Then

                            If parameter.ToString = "Ecart" Then
                                returned = row.Ecart_methd_inv_valPoint
                            ElseIf parameter.ToString = "Taux" Then
                                returned = row.M_ind_point
                            End If
                        Else
                            returned = CharNull
                        End If
                    Case 2
                        If Not row.IsRegle_troisNull Then

                            If parameter.ToString = "Ecart" Then
                                returned = row.Ecart_methd_inv_RegTrois
                            ElseIf parameter.ToString = "Taux" Then
                                returned = row.Regle_trois
                            End If
                        Else
                            returned = CharNull
                        End If
                End Select
            End If

        End If

        ' Example: Ecart_methd_inv_paire = -1.5 gives "-", while 2.3 stays a Double. CharNull and
        ' Nothing pass through unchanged.
        If TypeOf (returned) Is Double AndAlso CType(returned, Double) <= 0 Then
            returned = "-"
        End If

        Return returned
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function

    Public Property CharNull() As String
        Get
            Return _charNull
        End Get
        Set(value As String)
            _charNull = value
        End Set
    End Property

End Class
End Namespace
