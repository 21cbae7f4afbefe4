' Stand-in for SQL Server: a TDS server on 127.0.0.1 that hands every statement to PostgreSQL (README.md).
Imports System.Configuration
Imports System.Net
Imports System.Net.Sockets

Module Programme
    Private ReadOnly _reglages As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>A setting: command-line argument Nom=valeur first, then App.config appSettings, then the default.</summary>
    Friend Function Reglage(ByVal nom As String, ByVal defaut As String) As String
        Dim valeur As String = Nothing
        If _reglages.TryGetValue(nom, valeur) AndAlso valeur <> "" Then Return valeur
        valeur = ConfigurationManager.AppSettings(nom)
        Return If(String.IsNullOrEmpty(valeur), defaut, valeur)
    End Function

    Sub Main(ByVal args As String())
        For Each argument As String In args
            Dim i As Integer = argument.IndexOf("="c)
            If i > 0 Then _reglages(argument.Substring(0, i)) = argument.Substring(i + 1) Else _reglages("Port") = argument
        Next
        Dim ecouteur As New TcpListener(IPAddress.Loopback, CInt(Reglage("Port", "14330")))
        ecouteur.Start()
        Console.WriteLine("TdsServer: 127.0.0.1:{0} -> PostgreSQL {1}:{2}", Reglage("Port", "14330"), Reglage("PgHost", "127.0.0.1"), Reglage("PgPort", "55432"))
        Do
            Dim client As TcpClient = ecouteur.AcceptTcpClient()
            ' Each client gets its own background thread with no limit on their number, unlike SQL
            ' Server, which caps user connections at a configured maximum.
            Dim fil As New Threading.Thread(AddressOf New Session(client).Executer) With {.IsBackground = True}
            fil.Start()
        Loop
    End Sub
End Module
