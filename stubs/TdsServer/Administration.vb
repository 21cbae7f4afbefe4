' Stand-in for SQL Server: the server-level statements of the SMO stand-in (stubs/Smo) and SqlConnection.ChangeDatabase,
' done with PostgreSQL's own means (README.md, Server statements). A database's "file" is a pg_dump archive.
Imports System.Diagnostics
Imports System.IO
Imports System.Text.RegularExpressions
Imports Npgsql

Partial Friend Class Session
    ''' <summary>
    ''' SET MULTI_USER and SET RESTRICTED_USER match but change nothing, unlike SQL Server, which
    ''' changes who may connect. SET SINGLE_USER only ends the sessions open now and does not keep
    ''' new ones out.
    ''' </summary>
    Private Const O As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
    Private Shared ReadOnly ReUse As New Regex("^\s*USE\s+" & ARG & "\s*$", O)
    ''' <summary>
    ''' Only the first FILENAME is read, and it must be a pg_dump archive. SQL Server attaches every
    ''' listed data and log file, while here any log file is ignored.
    ''' </summary>
    Private Shared ReadOnly ReAttacher As New Regex("^\s*CREATE\s+DATABASE\s+" & ARG & "\s+ON\s+.*?FILENAME\s*=\s*" & ARG & ".*\bFOR\s+ATTACH(?:_REBUILD_LOG)?\s*$", O)
    Private Shared ReadOnly ReEtat As New Regex("^\s*ALTER\s+DATABASE\s+" & ARG & "\s+SET\s+(OFFLINE|ONLINE|SINGLE_USER|MULTI_USER|RESTRICTED_USER)\b", O)
    Private Shared ReadOnly ReDetacher As New Regex("^\s*(?:EXEC(?:UTE)?\s+)?(?:master\s*\.\s*dbo\s*\.\s*|dbo\s*\.\s*)?sp_detach_db\s+(?:@dbname\s*=\s*)?" & ARG, O)
    Private Shared ReadOnly ReSauvegarder As New Regex("^\s*BACKUP\s+DATABASE\s+" & ARG & "\s+TO\s+DISK\s*=\s*" & ARG, O)
    Private Shared ReadOnly ReListeFichiers As New Regex("^\s*RESTORE\s+FILELISTONLY\s+FROM\s+DISK\s*=\s*" & ARG, O)
    Private Shared ReadOnly ReRestaurer As New Regex("^\s*RESTORE\s+DATABASE\s+" & ARG & "\s+FROM\s+DISK\s*=\s*" & ARG & "(?:\s+WITH\s+(.*))?$", O)
    Private Shared ReadOnly ReDeplacer As New Regex("\bMOVE\s+" & ARG & "\s+TO\s+" & ARG, O)
    Private Shared ReadOnly ReSupprimer As New Regex("^\s*DROP\s+DATABASE\s+" & ARG & "\s*$", O)
    Private Shared ReadOnly ReSansEffet As New Regex("^\s*(?:(?:CREATE|ALTER|DROP)\s+LOGIN|ALTER\s+SERVER\s+ROLE|(?:EXEC(?:UTE)?\s+)?sp_addsrvrolemember)\b", O)

    ''' <summary>Handles the statement when it is one of the server-level forms; False otherwise.</summary>
    Private Function Administrer(ByVal instruction As String, ByVal lot As LotSql, ByVal parametres As List(Of NpgsqlParameter)) As Boolean
        Dim v As Func(Of Group, String) = Function(g) Valeur(g.Value, lot, parametres)
        Dim m As Match = ReUse.Match(instruction)
        If m.Success Then
            ChangerBase(v(m.Groups(1)))
            Return True
        End If
        m = ReAttacher.Match(instruction)
        If m.Success Then
            Dim pg As String = NomPg(v(m.Groups(1)))
            If Existe(pg) Then Throw New InvalidOperationException(String.Format("Database '{0}' already exists. Choose a different database name.", v(m.Groups(1))))
            CreerDepuis(pg, v(m.Groups(2)), v(m.Groups(2)))
            Return True
        End If
        m = ReEtat.Match(instruction)
        If m.Success Then
            Dim pg As String = NomPg(v(m.Groups(1)))
            Select Case m.Groups(2).Value.ToUpperInvariant()
                Case "SINGLE_USER" : Terminer(pg)
                Case "OFFLINE"
                    Terminer(pg)
                    Commande("ALTER DATABASE " & Quoter(pg) & " ALLOW_CONNECTIONS false")
                Case "ONLINE" : Commande("ALTER DATABASE " & Quoter(pg) & " ALLOW_CONNECTIONS true")
            End Select
            Return True
        End If
        m = ReSupprimer.Match(instruction)
        If m.Success Then
            Dim pg As String = NomPg(v(m.Groups(1)))
            Terminer(pg)
            ' The database is dropped even while other sessions use it, unlike SQL Server, which
            ' refuses to drop a database that is in use.
            Commande("DROP DATABASE " & Quoter(pg) & " WITH (FORCE)")
            OublierNoms()
            Return True
        End If
        m = ReDetacher.Match(instruction)
        If m.Success Then
            Dim pg As String = NomPg(v(m.Groups(1)))
            Dim fichier As String = FichierDe(pg)
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(fichier)))
            Outil("pg_dump", "-Fc", "-f", fichier, pg)
            Terminer(pg)
            Commande("DROP DATABASE " & Quoter(pg) & " WITH (FORCE)")
            OublierNoms()
            Return True
        End If
        m = ReSauvegarder.Match(instruction)
        If m.Success Then
            Dim fichier As String = v(m.Groups(2))
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(fichier)))
            Outil("pg_dump", "-Fc", "-f", fichier, NomPg(v(m.Groups(1))))
            _r.Message(3211, 0, "100 percent processed.")
            _r.Message(3014, 0, String.Format("BACKUP DATABASE successfully processed for database '{0}'.", v(m.Groups(1))))
            Return True
        End If
        m = ReListeFichiers.Match(instruction)
        If m.Success Then
            ' The archive's own database name gives the logical names; its file, as FichierDe says.
            Dim nom As String = Regex.Match(Outil("pg_restore", "-l", v(m.Groups(1))), "^;\s*dbname:\s*(\S+)", RegexOptions.Multiline Or RegexOptions.IgnoreCase).Groups(1).Value
            Dim fichier As String = FichierDe(nom)
            Dim res As New Resultat With {.Colonnes = New List(Of ColonneTds)}
            For Each colonne As String In {"LogicalName", "PhysicalName", "Type", "FileGroupName"}
                res.Colonnes.Add(New ColonneTds(colonne, ColonneTds.NVARCHAR, ColonneTds.MAX))
            Next
            ' Only four columns and two rows are given, unlike SQL Server, whose FILELISTONLY
            ' result also has size, file id and many other columns.
            res.Lignes.Add({nom, fichier, "D", "PRIMARY"})
            res.Lignes.Add({nom & "_log", Path.ChangeExtension(fichier, ".ldf"), "L", DBNull.Value})
            Ecrire({res}, Reponse.TOKEN_DONEINPROC)
            Return True
        End If
        m = ReRestaurer.Match(instruction)
        If m.Success Then
            Dim pg As String = NomPg(v(m.Groups(1)))
            Dim options As String = If(m.Groups(3).Success, m.Groups(3).Value, "")
            If Existe(pg) Then
                If Not Regex.IsMatch(options, "\bREPLACE\b", O) Then Throw New InvalidOperationException(String.Format("The database '{0}' already exists; RESTORE needs WITH REPLACE.", v(m.Groups(1))))
                Terminer(pg)
                Commande("DROP DATABASE " & Quoter(pg) & " WITH (FORCE)")
            OublierNoms()
            End If
            Dim deplacement As Match = ReDeplacer.Match(options)
            ' Only the first MOVE clause is used, and WITH options other than REPLACE and MOVE are
            ' ignored. SQL Server honours every MOVE and the other restore options.
            CreerDepuis(pg, v(m.Groups(2)), If(deplacement.Success, v(deplacement.Groups(2)), Nothing))
            _r.Message(3211, 0, "100 percent processed.")
            _r.Message(3014, 0, String.Format("RESTORE DATABASE successfully processed for database '{0}'.", v(m.Groups(1))))
            Return True
        End If
        ' LOGIN, server role and sp_addsrvrolemember statements report success but have no effect,
        ' unlike SQL Server, which creates, changes or drops the login or role membership.
        Return ReSansEffet.IsMatch(instruction)
    End Function

    ''' <summary>Runs a statement on the session's connection and gives its first value.</summary>
    Private Function Commande(ByVal sql As String, ByVal ParamArray valeurs() As Object) As Object
        Using cmd As New NpgsqlCommand(sql, _cnx)
            cmd.CommandTimeout = 0
            For i As Integer = 0 To valeurs.Length - 1
                cmd.Parameters.AddWithValue("a" & i, valeurs(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Function Existe(ByVal pg As String) As Boolean
        Return Commande("SELECT count(*) FROM pg_database WHERE datname = @a0", pg).ToString() <> "0"
    End Function

    ''' <summary>A database's file: the one it was attached or restored to (kept as its comment 'tds-file:path'), else DataFolder/name.mdf.</summary>
    Private Function FichierDe(ByVal pg As String) As String
        Return CStr(Commande("SELECT coalesce((SELECT substr(shobj_description(oid, 'pg_database'), 10) FROM pg_database WHERE datname = @a0 AND shobj_description(oid, 'pg_database') LIKE 'tds-file:%'), @a1)",
                          pg, Path.Combine(_dossierFichiers, pg & ".mdf")))
    End Function

    ''' <summary>Ends every other PostgreSQL session on the database and waits until they are gone.</summary>
    Private Sub Terminer(ByVal pg As String)
        Dim reste As String = "SELECT count(*) FROM pg_stat_activity WHERE datname = @a0 AND pid <> pg_backend_pid()"
        Commande("SELECT count(pg_terminate_backend(pid)) FROM pg_stat_activity WHERE datname = @a0 AND pid <> pg_backend_pid()", pg)
        For i As Integer = 1 To 50
            If Commande(reste, pg).ToString() = "0" Then Exit For
            Threading.Thread.Sleep(100)
        Next
    End Sub

    ''' <summary>A new database filled from a pg_dump archive; fichierBd (may be Nothing) is remembered as its file.</summary>
    Private Sub CreerDepuis(ByVal pg As String, ByVal archive As String, ByVal fichierBd As String)
        Commande("CREATE DATABASE " & Quoter(pg) & " TEMPLATE template0")
        Try
            Outil("pg_restore", "--no-owner", "--exit-on-error", "-d", pg, archive)
        Catch
            Commande("DROP DATABASE " & Quoter(pg) & " WITH (FORCE)")
            OublierNoms()
            Throw
        End Try
        If fichierBd IsNot Nothing Then Commande("COMMENT ON DATABASE " & Quoter(pg) & " IS " & Litteral("tds-file:" & fichierBd))
    End Sub

    ''' <summary>Runs pg_dump or pg_restore against the PostgreSQL server; its standard output, or an error with its messages.</summary>
    Private Function Outil(ByVal programme As String, ByVal ParamArray arguments() As String) As String
        Dim tous As New List(Of String) From {"-h", Reglage("PgHost", "127.0.0.1"), "-p", Reglage("PgPort", "55432"), "-U", Reglage("PgUser", "postgres")}
        tous.AddRange(arguments)
        Dim info As New ProcessStartInfo(Path.Combine(Reglage("PgBin", "/usr/lib/postgresql/15/bin"), programme),
                                         String.Join(" ", tous.Select(Function(a) """" & a.Replace("""", "\""") & """"))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using processus As Process = Process.Start(info)
            Dim erreurs As Threading.Tasks.Task(Of String) = processus.StandardError.ReadToEndAsync()
            Dim sortie As String = processus.StandardOutput.ReadToEnd()
            processus.WaitForExit()
            If processus.ExitCode <> 0 Then Throw New InvalidOperationException(erreurs.Result.Trim())
            Return sortie
        End Using
    End Function
End Class
