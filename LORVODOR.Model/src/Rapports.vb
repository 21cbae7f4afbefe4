' Runs a report stored procedure from the rpt schema on the connection of the given BDBase and
' returns its first result table.
Imports LORVODOR.BD.Base


Public Class Rapports

    Private _dB As BDBase
    Public ReadOnly Property DB() As BDBase
        Get
            Return _dB
        End Get
    End Property

    Public Sub New(ByVal db As BDBase)
        _dB = db
    End Sub

    Public Function GetData(ByVal nomProcedure As String, ByVal parametres() As System.Data.SqlClient.SqlParameter) As System.Data.DataTable

        Dim ds As DataSet = New DataSet()
        Using cn As SqlClient.SqlConnection = Me.DB.Connexion

            cn.Open()

            ' Sets the session language to French on the same connection before the report runs,
            ' so date names and date parsing inside the procedure follow French rules.
            Using cmd As New SqlClient.SqlCommand("SET language french", cn)

                cmd.ExecuteNonQuery()

            End Using

            Using da As New SqlClient.SqlDataAdapter(String.Format("rpt.{0}", nomProcedure), cn)

                da.SelectCommand.CommandType = CommandType.StoredProcedure

                If parametres IsNot Nothing Then
                    da.SelectCommand.Parameters.AddRange(parametres)
                End If

                da.Fill(ds)
            End Using


            cn.Close()

        End Using

        ' The procedure must return at least one result set; any later sets are filled but
        ' dropped.
        Return ds.Tables(0)

    End Function

End Class
