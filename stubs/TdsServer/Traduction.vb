' Stand-in for SQL Server: the T-SQL forms the program (and the SMO stand-in) sends, turned into PostgreSQL SQL.
' Not a general translator: every other text passes through as PostgreSQL SQL (README.md, Text batches).
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' A batch whose string literals, comments and dollar-quoted bodies are masked (\x01n\x01), so that statements split on ';'
''' and the forms below are found outside them; [x] identifiers are already "x" in lower case.
''' </summary>
Friend Class LotSql
    Public ReadOnly Bruts As New List(Of String)
    Public ReadOnly Valeurs As New List(Of String)
    ''' <summary>A bracketed name in lower case -> as written.</summary>
    Public ReadOnly Originaux As New Dictionary(Of String, String)
    Public Masque As String

    Public Function Ajouter(ByVal brut As String, ByVal valeur As String) As String
        Bruts.Add(brut)
        Valeurs.Add(valeur)
        Return ChrW(1) & (Bruts.Count - 1).ToString() & ChrW(1)
    End Function

    Public Function Demasquer(ByVal texte As String) As String
        Return Regex.Replace(texte, "\x01(\d+)\x01", Function(m) Bruts(CInt(m.Groups(1).Value)))
    End Function

    Public Function Instructions() As List(Of String)
        Return Masque.Split(";"c).Where(Function(i) i.Trim().Length > 0).ToList()
    End Function
End Class

Friend Module Traduction
    Private Const O As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
    ''' <summary>A name, a literal, or a parameter: "x", \x01n\x01, @p or x.</summary>
    Friend Const ARG As String = "(""(?:[^""]|"""")*""|\x01\d+\x01|@\w+|[A-Za-z_][\w$#]*)"
    Private ReadOnly ReDollar As New Regex("\G\$(?:[A-Za-z_]\w*)?\$")
    ''' <summary>
    ''' Only a TOP given as a plain number right after the batch statement's first SELECT is
    ''' rewritten. A TOP taken from a variable, or a TOP inside a subquery, passes through
    ''' untranslated, though SQL Server accepts both.
    ''' </summary>
    Private ReadOnly ReTop As New Regex("^(\s*SELECT\s+)TOP\s*\(?\s*(\d+)\s*\)?\s+(.*?)\s*$", O)
    Private ReadOnly ReTroisParties As New Regex("(?<![\w""$.\x01])(""(?:[^""]|"""")+""|[A-Za-z_][\w$]*)\s*\.\s*(dbo|rpt|""dbo""|""rpt"")\s*\.", O)
    Private ReadOnly ReProprieteBd As New Regex("DATABASEPROPERTYEX\s*\(\s*([^,()]+?)\s*,\s*\x01(\d+)\x01\s*\)", O)
    ''' <summary>
    ''' DB_ID with no argument does not match, so it passes through untranslated, rather than giving
    ''' the current database's id as SQL Server does.
    ''' </summary>
    Private ReadOnly ReDbId As New Regex("\bDB_ID\s*\(\s*([^()]+?)\s*\)", O)
    ''' <summary>
    ''' sys.databases yields only name and database_id, and sys.server_principals yields only name.
    ''' sys.master_files yields one data-file row (type 0) per database. SQL Server's catalog views
    ''' have many more columns, and its master_files also lists log files.
    ''' </summary>
    Private ReadOnly ReSys As New Regex("\bsys\s*\.\s*(databases|master_files|server_principals)\b(\s+(?:AS\s+)?(?!(?:WHERE|ORDER|GROUP|UNION|LIMIT|JOIN|INNER|LEFT|RIGHT|CROSS|ON|HAVING)\b)[A-Za-z_]\w*)?", O)
    Private ReadOnly ReSet As New Regex("^\s*SET\s+(?:LANGUAGE\s+" & ARG & "|NOCOUNT|FMTONLY|NO_BROWSETABLE|ANSI_\w+|QUOTED_IDENTIFIER|ARITHABORT|CONCAT_NULL_YIELDS_NULL|NUMERIC_ROUNDABORT|XACT_ABORT|IMPLICIT_TRANSACTIONS|TEXTSIZE|DATEFORMAT|DATEFIRST|LOCK_TIMEOUT|DEADLOCK_PRIORITY|ROWCOUNT|CURSOR_CLOSE_ON_COMMIT|STATISTICS)\b", O)

    Private ReadOnly Noms As New Concurrent.ConcurrentDictionary(Of String, String)

    ''' <summary>
    ''' The PostgreSQL database of a SQL Server database, whose names ignore case: the existing database of that name
    ''' whatever its case, else the name as written (a database created from T-SQL keeps its case); master is postgres.
    ''' </summary>
    Public Function NomPg(ByVal nom As String) As String
        Dim cle As String = nom.ToLowerInvariant()
        If cle = "master" Then Return "postgres"
        Dim trouve As String = Nothing
        If Noms.TryGetValue(cle, trouve) Then Return trouve
        Dim chaine As New Npgsql.NpgsqlConnectionStringBuilder With {
            .Host = Reglage("PgHost", "127.0.0.1"), .Port = CInt(Reglage("PgPort", "55432")), .Username = Reglage("PgUser", "postgres"),
            .Database = "postgres", .Pooling = False, .Enlist = False}
        Using cnx As New Npgsql.NpgsqlConnection(chaine.ConnectionString)
            cnx.Open()
            Using cmd As New Npgsql.NpgsqlCommand("SELECT datname::text FROM pg_database WHERE lower(datname) = @nom ORDER BY datname LIMIT 1", cnx)
                cmd.Parameters.AddWithValue("nom", cle)
                trouve = TryCast(cmd.ExecuteScalar(), String)
            End Using
        End Using
        If trouve Is Nothing Then Return nom
        Noms(cle) = trouve
        Return trouve
    End Function

    ''' <summary>Forgets the names found, once a database is dropped.</summary>
    Public Sub OublierNoms()
        Noms.Clear()
    End Sub

    ''' <summary>The condition on pg_database.datname for the database an expression names, in SQL.</summary>
    Private Function NomPgSql(ByVal expression As String) As String
        Return String.Format("lower(datname) = (CASE lower({0}) WHEN 'master' THEN 'postgres' ELSE lower({0}) END)", expression)
    End Function

    Public Function Quoter(ByVal nom As String) As String
        Return """" & nom.Replace("""", """""") & """"
    End Function

    Public Function Litteral(ByVal texte As String) As String
        Return "'" & texte.Replace("'", "''") & "'"
    End Function

    Private Function EstIdent(ByVal c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "$"c
    End Function

    Public Function Masquer(ByVal sql As String) As LotSql
        Dim lot As New LotSql
        Dim sb As New StringBuilder
        Dim i As Integer = 0
        While i < sql.Length
            Dim c As Char = sql(i)
            Dim prec As Char = If(i > 0, sql(i - 1), " "c)
            Dim suivant As Char = If(i + 1 < sql.Length, sql(i + 1), ChrW(0))
            Dim j As Integer
            If c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso suivant = "'"c AndAlso Not EstIdent(prec)) Then
                Dim debut As Integer = If(c = "'"c, i, i + 1)
                Dim valeur As New StringBuilder
                j = debut + 1
                Do While j < sql.Length
                    If sql(j) = "'"c Then
                        If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then
                            valeur.Append("'"c)
                            j += 2
                            Continue Do
                        End If
                        Exit Do
                    End If
                    valeur.Append(sql(j))
                    j += 1
                Loop
                j = Math.Min(j + 1, sql.Length)
                sb.Append(lot.Ajouter(sql.Substring(debut, j - debut), valeur.ToString()))
                i = j
            ElseIf (c = "-"c AndAlso suivant = "-"c) OrElse (c = "/"c AndAlso suivant = "*"c) Then
                j = If(c = "-"c, sql.IndexOf(vbLf, i, StringComparison.Ordinal), sql.IndexOf("*/", i + 2, StringComparison.Ordinal))
                j = If(j < 0, sql.Length, If(c = "-"c, j, j + 2))
                sb.Append(lot.Ajouter(sql.Substring(i, j - i), Nothing))
                i = j
            ElseIf c = "$"c AndAlso Not EstIdent(prec) AndAlso ReDollar.IsMatch(sql, i) Then
                Dim balise As String = ReDollar.Match(sql, i).Value
                j = sql.IndexOf(balise, i + balise.Length, StringComparison.Ordinal)
                j = If(j < 0, sql.Length, j + balise.Length)
                sb.Append(lot.Ajouter(sql.Substring(i, j - i), Nothing))
                i = j
            ElseIf c = """"c Then
                j = i + 1
                Do While j < sql.Length
                    If sql(j) = """"c Then
                        If j + 1 < sql.Length AndAlso sql(j + 1) = """"c Then j += 1 Else Exit Do
                    End If
                    j += 1
                Loop
                j = Math.Min(j + 1, sql.Length)
                sb.Append(sql, i, j - i)
                i = j
            ElseIf c = "["c AndAlso Not (EstIdent(prec) OrElse prec = "]"c OrElse prec = ")"c) AndAlso (Char.IsLetter(suivant) OrElse suivant = "_"c) Then
                ' A T-SQL [name] (not a PostgreSQL subscript a[1] or ARRAY[...]): "name" in lower case.
                Dim nom As New StringBuilder
                j = i + 1
                Do While j < sql.Length
                    If sql(j) = "]"c Then
                        If j + 1 < sql.Length AndAlso sql(j + 1) = "]"c Then j += 1 Else Exit Do
                    End If
                    nom.Append(sql(j))
                    j += 1
                Loop
                Dim minuscule As String = nom.ToString().ToLowerInvariant()
                lot.Originaux(minuscule) = nom.ToString()
                ' A bracketed name is lowered, so it only finds PostgreSQL objects whose names are
                ' in lower case, whereas SQL Server compares names by the database's collation.
                sb.Append(Quoter(minuscule))
                i = j + 1
            Else
                sb.Append(c)
                i += 1
            End If
        End While
        lot.Masque = sb.ToString()
        Return lot
    End Function

    ''' <summary>The value of an ARG: a literal's text, a parameter's value, or a name as written.</summary>
    Public Function Valeur(ByVal jeton As String, ByVal lot As LotSql, ByVal parametres As IEnumerable(Of Npgsql.NpgsqlParameter)) As String
        If jeton.StartsWith(ChrW(1)) Then Return lot.Valeurs(CInt(jeton.Trim(ChrW(1))))
        If jeton.StartsWith("@") Then
            Dim p As Npgsql.NpgsqlParameter = If(parametres, {}).FirstOrDefault(Function(x) String.Compare(x.ParameterName.TrimStart("@"c), jeton.Substring(1), True) = 0)
            If p Is Nothing Then Throw New ArgumentException("Must declare the scalar variable """ & jeton & """.")
            Return Convert.ToString(p.Value)
        End If
        If jeton.StartsWith("""") Then
            Dim nom As String = jeton.Substring(1, jeton.Length - 2).Replace("""""", """")
            Dim original As String = Nothing
            Return If(lot.Originaux.TryGetValue(nom, original), original, nom)
        End If
        Return jeton
    End Function

    ''' <summary>
    ''' One masked statement in PostgreSQL SQL, or Nothing for a SET option that has no effect here.
    ''' base receives the database of a three-part name (db.dbo.x), which the statement is run in.
    ''' </summary>
    Public Function Traduire(ByVal instruction As String, ByVal lot As LotSql, ByVal dossierFichiers As String, ByRef base As String) As String
        Dim m As Match = ReSet.Match(instruction)
        If m.Success Then
            If Not m.Groups(1).Success Then Return Nothing
            Return "SET tds.language = " & Litteral(Valeur(m.Groups(1).Value, lot, Nothing).ToLowerInvariant())
        End If
        Dim baseTrouvee As String = Nothing
        instruction = ReTroisParties.Replace(instruction, Function(t)
                                                               baseTrouvee = Valeur(t.Groups(1).Value, lot, Nothing)
                                                               Return t.Groups(2).Value.ToLowerInvariant() & "."
                                                           End Function)
        base = baseTrouvee
        instruction = ReProprieteBd.Replace(instruction, Function(t)
                                                             ' Only the Collation property is translated, and any
                                                             ' other DATABASEPROPERTYEX call is left as written.
                                                             ' Collation becomes French_CI_AS for a French locale
                                                             ' and otherwise the PostgreSQL locale string itself,
                                                             ' not a SQL Server collation name.
                                                             If lot.Valeurs(CInt(t.Groups(2).Value)).ToLowerInvariant() <> "collation" Then Return t.Value
                                                             Return "(SELECT CASE WHEN coalesce(daticulocale, datcollate) ILIKE 'fr%' THEN 'French_CI_AS' ELSE coalesce(daticulocale, datcollate) END" &
                                                                    " FROM pg_database WHERE " & NomPgSql(t.Groups(1).Value) & ")"
                                                         End Function)
        instruction = ReDbId.Replace(instruction, Function(t) "(SELECT oid::int FROM pg_database WHERE " & NomPgSql(t.Groups(1).Value) & ")")
        instruction = ReSys.Replace(instruction, Function(t)
                                                     Dim table As String
                                                     Select Case t.Groups(1).Value.ToLowerInvariant()
                                                         Case "databases"
                                                             table = "SELECT CASE datname WHEN 'postgres' THEN 'master' ELSE datname::text END AS name, oid::int AS database_id FROM pg_database WHERE NOT datistemplate"
                                                         Case "master_files"
                                                             table = "SELECT oid::int AS database_id, 0 AS type, datname::text AS name, coalesce(substr(substring(shobj_description(oid, 'pg_database') FROM '^tds-file:.*'), 10), " &
                                                                     Litteral(dossierFichiers.TrimEnd("/"c) & "/") & " || datname || '.mdf') AS physical_name FROM pg_database"
                                                         Case Else
                                                             table = "SELECT rolname::text AS name FROM pg_roles"
                                                     End Select
                                                     Return "(" & table & ")" & If(t.Groups(2).Success, t.Groups(2).Value, " AS " & t.Groups(1).Value)
                                                 End Function)
        m = ReTop.Match(instruction)
        If m.Success Then instruction = m.Groups(1).Value & m.Groups(3).Value & " LIMIT " & m.Groups(2).Value
        Return lot.Demasquer(instruction)
    End Function

    ''' <summary>A procedure name split into its parts, brackets and quotes removed: [db].dbo.X gives db, dbo, X.</summary>
    Public Function Parties(ByVal nom As String) As List(Of String)
        Dim resultat As New List(Of String)
        Dim partie As New StringBuilder
        Dim i As Integer = 0
        While i < nom.Length
            Dim c As Char = nom(i)
            If c = "["c OrElse c = """"c Then
                Dim fin As Char = If(c = "["c, "]"c, """"c)
                i += 1
                While i < nom.Length
                    If nom(i) = fin Then
                        If i + 1 < nom.Length AndAlso nom(i + 1) = fin Then i += 1 Else Exit While
                    End If
                    partie.Append(nom(i))
                    i += 1
                End While
            ElseIf c = "."c Then
                resultat.Add(partie.ToString())
                partie.Clear()
            Else
                partie.Append(c)
            End If
            i += 1
        End While
        resultat.Add(partie.ToString())
        Return resultat
    End Function
End Module
