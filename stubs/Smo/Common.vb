' Stand-in for SQL Server Management Objects (Microsoft.SqlServer.Management.Common): the connection
' wrapper and event arguments that LORVODOR.Utilitaires BD.vb uses, on top of the System.Data.SqlClient connection it is given.
Imports System.Data.SqlClient

Namespace Common

    Public Class ServerConnection
        Private ReadOnly _connexion As SqlConnection

        Public Sub New(ByVal connexion As SqlConnection)
            _connexion = connexion
        End Sub

        Public ReadOnly Property SqlConnectionObject As SqlConnection
            Get
                Return _connexion
            End Get
        End Property

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return _connexion.State = ConnectionState.Open
            End Get
        End Property

        Public Sub Connect()
            If Not IsOpen Then _connexion.Open()
        End Sub

        Public Sub Disconnect()
            _connexion.Close()
        End Sub

        ''' <summary>Runs a statement in the given database (Nothing: the current one).</summary>
        Friend Function Executer(ByVal base As String, ByVal sql As String, ByVal ParamArray parametres() As SqlParameter) As DataTable
            ' Unlike any public ServerConnection member, this opens the connection if needed and
            ' runs with no command timeout. It also switches to the given database only for this
            ' call, then switches back if the connection is still open.
            Connect()
            Dim precedente As String = _connexion.Database
            If base IsNot Nothing AndAlso String.Compare(base, precedente, True) <> 0 Then _connexion.ChangeDatabase(base)
            Try
                Using cmd As New SqlCommand(sql, _connexion)
                    cmd.CommandTimeout = 0
                    cmd.Parameters.AddRange(parametres)
                    Dim table As New DataTable
                    Using lecteur As SqlDataReader = cmd.ExecuteReader()
                        table.Load(lecteur)
                    End Using
                    cmd.Parameters.Clear()
                    Return table
                End Using
            Finally
                If base IsNot Nothing AndAlso String.Compare(base, precedente, True) <> 0 AndAlso IsOpen Then _connexion.ChangeDatabase(precedente)
            End Try
        End Function
    End Class

    Public Class ServerMessageEventArgs
        Inherits EventArgs

        Public Sub New(ByVal erreur As SqlError)
            _Error = erreur
        End Sub

        Public ReadOnly Property [Error] As SqlError
    End Class

    Public Delegate Sub ServerMessageEventHandler(ByVal sender As Object, ByVal e As ServerMessageEventArgs)

End Namespace
