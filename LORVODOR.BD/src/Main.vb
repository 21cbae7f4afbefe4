' Works on the fixed central catalog and finds the database name stored for a given dossier.
Imports System.Data.SqlClient

Public Class Main
    Inherits Base.BDBase

    Protected Overrides ReadOnly Property Catalog As String
        Get
            Return "ProgicielLORVODOR"
        End Get
    End Property

    Public Function GetDossierNomBd(dossierID As Integer) As String
        Dim nomBd As String = ""

        ' Using closes the connection even when the procedure call throws.
        Using cn As SqlConnection = Me.Connexion

            cn.Open()

            Using cmd As New SqlCommand("dbo.GetNomBD", cn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@dossiersID", SqlDbType.Int).Value = dossierID

                ' ExecuteScalar gives Nothing when no row is returned, which casts to Nothing; a
                ' non-string value, including DBNull, makes DirectCast throw InvalidCastException.
                nomBd = DirectCast(cmd.ExecuteScalar(), String)
            End Using
            cn.Close()
        End Using

        Return nomBd
    End Function
End Class
