' Stand-in for SQL Server: one client connection, from PRELOGIN to the end, each with its own Npgsql connection.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading.Tasks
Imports Npgsql

Partial Friend Class Session
    Private Class Message
        Public Type As Byte
        Public Statut As Byte
        Public Donnees As Byte()
    End Class

    Private Class Parametre
        Public Colonne As ColonneTds
        Public Valeur As Object
        Public Sortie As Boolean
    End Class

    ''' <summary>A result set (Colonnes set) or the count of an INSERT/UPDATE/DELETE.</summary>
    Private Class Resultat
        Public Colonnes As List(Of ColonneTds)
        Public ReadOnly Lignes As New List(Of Object())
        Public Compte As Long
        Public Commande As Integer
    End Class

    ''' <summary>SQLSTATE -> SQL Server error number; any other error is 50000.</summary>
    Private Shared ReadOnly Numeros As New Dictionary(Of String, Integer) From {
        {"23505", 2627}, {"23503", 547}, {"23502", 515}, {"42P01", 208}, {"42883", 2812}, {"42703", 207}, {"3D000", 911},
        {"22012", 8134}, {"22003", 8115}, {"40001", 1205}, {"40P01", 1205}, {"42601", 102}, {"57014", 3617}}

    Private ReadOnly _client As TcpClient
    Private ReadOnly _flux As NetworkStream
    Private ReadOnly _r As New Reponse
    Private ReadOnly _dossierFichiers As String = Reglage("DataFolder", Path.Combine(Path.GetTempPath(), "lorvodor-fichiers"))
    Private _taillePaquet As Integer = 4096
    Private _bdLogin As String = "master"
    Private _bdCourante As String = "master"
    Private _cnx As NpgsqlConnection
    Private ReadOnly _autres As New Dictionary(Of String, NpgsqlConnection)
    Private _tx As NpgsqlTransaction
    Private _noTx As Long
    Private _procedure As String = ""
    Private _commande As NpgsqlCommand
    Private _attention, _perdu As Boolean

    Public Sub New(ByVal client As TcpClient)
        _client = client
        _client.NoDelay = True
        _flux = client.GetStream()
    End Sub

#Region "Protocol"
    Public Sub Executer()
        Try
            Do
                Dim m As Message = LireMessage()
                If m Is Nothing Then Exit Do
                If (m.Statut And &H18) <> 0 Then Reinitialiser((m.Statut And &H10) <> 0)
                Select Case m.Type
                    Case &H12 : RepondrePrelogin()
                    Case &H10 : If Not Connecter(m.Donnees) Then Exit Do
                    Case &H1 : Lot(m.Donnees)
                    Case &H3 : Rpc(m.Donnees)
                    Case &HE : Transaction(m.Donnees)
                    Case &H6
                        _r.Done(Reponse.TOKEN_DONE, Reponse.DONE_ATTN)
                        Envoyer()
                    ' Any other packet type ends the session, bulk load data included, which SQL
                    ' Server accepts.
                    Case Else : Exit Do
                End Select
            Loop
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine(ex)
        Finally
            Try
                If _tx IsNot Nothing Then _tx.Rollback()
            Catch
            End Try
            If _cnx IsNot Nothing Then _cnx.Dispose()
            For Each c As NpgsqlConnection In _autres.Values
                c.Dispose()
            Next
            _client.Close()
        End Try
    End Sub

    Private Function LireExactement(ByVal n As Integer) As Byte()
        Dim octets(n - 1) As Byte
        Dim lus As Integer = 0
        While lus < n
            Dim k As Integer = _flux.Read(octets, lus, n - lus)
            If k <= 0 Then Return Nothing
            lus += k
        End While
        Return octets
    End Function

    ''' <summary>A request, its packets put together up to the one marked EOM; Nothing when the client is gone.</summary>
    Private Function LireMessage() As Message
        Dim corps As New MemoryStream
        Dim m As Message = Nothing
        Do
            Dim entete As Byte() = LireExactement(8)
            If entete Is Nothing Then Return Nothing
            If m Is Nothing Then m = New Message With {.Type = entete(0), .Statut = entete(1)}
            Dim donnees As Byte() = LireExactement(((CInt(entete(2)) << 8) Or entete(3)) - 8)
            If donnees Is Nothing Then Return Nothing
            corps.Write(donnees, 0, donnees.Length)
            If (entete(1) And 1) <> 0 Then Exit Do
        Loop
        m.Donnees = corps.ToArray()
        Return m
    End Function

    Private Sub Envoyer()
        _r.Envoyer(_flux, _taillePaquet)
    End Sub

    Private Sub RepondrePrelogin()
        ' VERSION 15.0.2000, ENCRYPTION = NOT_SUP (plain text), INSTOPT, THREADID (empty), MARS off.
        _r.Octets({0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, &HFF,
                   &HF, 0, &H7, &HD0, 0, 0, 2, 0, 0})
        Envoyer()
    End Sub

    ''' <summary>LOGIN7: opens the PostgreSQL database named by the login (README.md, Databases); user and password are not checked.</summary>
    Private Function Connecter(ByVal d As Byte()) As Boolean
        Dim taille As Integer = BitConverter.ToInt32(d, 8)
        Dim bd As String = Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, 68), BitConverter.ToUInt16(d, 70) * 2)
        If bd = "" Then bd = "master"
        Try
            _cnx = Ouvrir(bd)
        Catch ex As Exception
            _r.Message(4060, 11, String.Format("Cannot open database ""{0}"" requested by the login. The login failed. ({1})", bd, ex.Message))
            _r.Done(Reponse.TOKEN_DONE, Reponse.DONE_ERROR)
            Envoyer()
            Return False
        End Try
        _bdLogin = bd
        _bdCourante = bd
        _r.EnvChange(1, bd, "master")
        _r.EnvChangeOctets(7, Reponse.Collation, {})
        _r.LoginAck()
        If taille >= 512 AndAlso taille <= 32767 Then _taillePaquet = taille
        _r.EnvChange(4, _taillePaquet.ToString(), _taillePaquet.ToString())
        _r.Done(Reponse.TOKEN_DONE, 0)
        Envoyer()
        Return True
    End Function

    ''' <summary>RESETCONNECTION (a pooled connection reused): back to the login's database and settings; the transaction ends unless asked to stay.</summary>
    Private Sub Reinitialiser(ByVal garderTransaction As Boolean)
        Try
            If Not garderTransaction AndAlso _tx IsNot Nothing Then
                _tx.Rollback()
                _tx = Nothing
            End If
            If NomPg(_bdCourante) <> NomPg(_bdLogin) Then
                ChangerBase(_bdLogin)
            ElseIf EstRompue(_cnx) Then
                _cnx.Close()
                _cnx.Open()
            Else
                Using cmd As New NpgsqlCommand("RESET ALL", _cnx)
                    cmd.ExecuteNonQuery()
                End Using
            End If
        Catch ex As Exception
            ' A PostgreSQL session ended by another one (SINGLE_USER, OFFLINE) is opened again.
            Try
                If EstRompue(_cnx) Then
                    _cnx.Close()
                    _cnx.Open()
                End If
            Catch
            End Try
        End Try
    End Sub

    Private Sub Lot(ByVal d As Byte())
        Dim t As New Tampon(d)
        t.SauterEntetes()
        Dim sql As String = t.Chaine((d.Length - t.Pos) \ 2)
        _procedure = ""
        Traiter(Sub() ExecuterTexte(sql, Nothing, Reponse.TOKEN_DONE), Reponse.TOKEN_DONE)
    End Sub

    Private Sub Rpc(ByVal d As Byte())
        Dim t As New Tampon(d)
        t.SauterEntetes()
        Dim n As Integer = t.UShort16()
        Dim nom As String = If(n = &HFFFF, "#" & t.UShort16(), t.Chaine(n))
        t.UShort16()
        Dim parametres As New List(Of Parametre)
        While Not t.Fin AndAlso t.Donnees(t.Pos) <> &HFF AndAlso t.Donnees(t.Pos) <> &H80
            Dim nomParametre As String = t.BVarChar()
            Dim statut As Byte = t.Octet()
            Dim colonne As ColonneTds = ColonneTds.LireTypeInfo(t, nomParametre)
            parametres.Add(New Parametre With {.Colonne = colonne, .Valeur = colonne.LireValeur(t), .Sortie = (statut And 1) <> 0})
        End While
        _procedure = If(nom = "#10", "sp_executesql", nom)
        Traiter(Sub() ExecuterRpc(nom, parametres), Reponse.TOKEN_DONEPROC)
    End Sub

    ''' <summary>
    ''' Runs a request while watching the socket: an ATTENTION or a client gone cancels the running PostgreSQL query.
    ''' An error becomes an ERROR token; the reply ends with the final DONE token.
    ''' </summary>
    Private Sub Traiter(ByVal action As Action, ByVal jetonFinal As Byte)
        _attention = False
        _perdu = False
        Dim erreur As Boolean = False
        Dim tache As Task = Task.Run(action)
        Try
            Do Until tache.Wait(20)
                If Not (_attention OrElse _perdu) AndAlso _client.Client.Poll(0, SelectMode.SelectRead) Then
                    If _client.Client.Available = 0 Then
                        _perdu = True
                    Else
                        Dim m As Message = LireMessage()
                        If m Is Nothing Then _perdu = True Else _attention = (m.Type = 6)
                    End If
                    Annuler()
                End If
            Loop
        Catch ex As AggregateException
            erreur = True
            Signaler(ex.InnerException)
        Catch ex As Exception
            _perdu = True
            Annuler()
            Try
                tache.Wait()
            Catch
            End Try
        End Try
        If _perdu Then Throw New IOException("Client parti")
        If _attention Then _r.Vider()
        _r.Done(jetonFinal, If(_attention, Reponse.DONE_ATTN, If(erreur, Reponse.DONE_ERROR, 0)))
        Envoyer()
    End Sub

    Private Sub Annuler()
        Dim commande As NpgsqlCommand = _commande
        Try
            If commande IsNot Nothing Then commande.Cancel()
        Catch
        End Try
    End Sub

    Private Sub Signaler(ByVal ex As Exception)
        Dim pg As PostgresException = TryCast(ex, PostgresException)
        If pg IsNot Nothing Then
            Dim numero As Integer
            If Not Numeros.TryGetValue(pg.SqlState, numero) Then numero = 50000
            ' Severity is always 16 and the line number always 1, unlike SQL Server, which sends
            ' each error's own severity and its line within the batch.
            _r.Message(numero, 16, pg.MessageText, _procedure, 1)
        Else
            _r.Message(50000, 16, ex.Message, _procedure, 1)
        End If
    End Sub

    ''' <summary>Transaction manager requests: BEGIN, COMMIT, ROLLBACK, SAVE.</summary>
    Private Sub Transaction(ByVal d As Byte())
        Dim t As New Tampon(d)
        t.SauterEntetes()
        Dim type As Integer = t.UShort16()
        Dim erreur As Boolean = False
        Try
            Select Case type
                Case 5
                    ' The TDS level 0 means "no change" in SQL Server, which keeps the session's
                    ' current isolation level; here it starts a Read Committed transaction.
                    Dim niveaux As IsolationLevel() = {IsolationLevel.ReadCommitted, IsolationLevel.ReadUncommitted, IsolationLevel.ReadCommitted,
                                                       IsolationLevel.RepeatableRead, IsolationLevel.Serializable, IsolationLevel.Snapshot}
                    Dim niveau As Integer = t.Octet()
                    _tx = _cnx.BeginTransaction(niveaux(If(niveau < niveaux.Length, niveau, 0)))
                    _noTx += 1
                    _r.EnvChangeOctets(8, BitConverter.GetBytes(_noTx), {})
                Case 7
                    t.BVarChar()
                    ' Only the transaction name is read, so a commit that also asks to begin a new
                    ' transaction leaves none open here, unlike SQL Server, which starts one.
                    _tx.Commit()
                    _tx = Nothing
                    _r.EnvChangeOctets(9, {}, BitConverter.GetBytes(_noTx))
                Case 8
                    Dim nom As String = t.BVarChar()
                    If nom <> "" AndAlso _tx IsNot Nothing Then
                        _tx.Rollback(nom)
                    Else
                        If _tx IsNot Nothing Then _tx.Rollback()
                        _tx = Nothing
                        _r.EnvChangeOctets(10, {}, BitConverter.GetBytes(_noTx))
                    End If
                Case 9 : _tx.Save(t.BVarChar())
            End Select
        Catch ex As Exception
            erreur = True
            Signaler(ex)
        End Try
        _r.Done(Reponse.TOKEN_DONE, If(erreur, Reponse.DONE_ERROR, 0))
        Envoyer()
    End Sub
#End Region

#Region "PostgreSQL"
    Private Function Ouvrir(ByVal bd As String) As NpgsqlConnection
        Dim chaine As New NpgsqlConnectionStringBuilder With {
            .Host = Reglage("PgHost", "127.0.0.1"), .Port = CInt(Reglage("PgPort", "55432")), .Username = Reglage("PgUser", "postgres"),
            .Database = NomPg(bd), .Pooling = False, .Enlist = False, .SearchPath = "dbo,public", .CommandTimeout = 0}
        Dim cnx As New NpgsqlConnection(chaine.ConnectionString)
        cnx.Open()
        Return cnx
    End Function

    Private Shared Function EstRompue(ByVal cnx As NpgsqlConnection) As Boolean
        Return cnx.State <> ConnectionState.Open OrElse (cnx.FullState And ConnectionState.Broken) <> 0
    End Function

    ''' <summary>The connection of the current database, or of the database a three-part name names.</summary>
    Private Function Connexion(ByVal base As String) As NpgsqlConnection
        If base Is Nothing OrElse NomPg(base) = NomPg(_bdCourante) Then Return _cnx
        Dim cnx As NpgsqlConnection = Nothing
        If Not _autres.TryGetValue(NomPg(base), cnx) Then
            cnx = Ouvrir(base)
            _autres(NomPg(base)) = cnx
        End If
        Return cnx
    End Function

    ''' <summary>USE: the session goes on in another database (ENVCHANGE 1).</summary>
    Private Sub ChangerBase(ByVal nom As String)
        Dim nouvelle As NpgsqlConnection = Ouvrir(nom)
        ' An open transaction is rolled back when the database changes, unlike SQL Server, where a
        ' transaction goes on across USE.
        If _tx IsNot Nothing Then _tx.Rollback()
        _tx = Nothing
        _cnx.Dispose()
        _cnx = nouvelle
        _r.EnvChange(1, nom, _bdCourante)
        _bdCourante = nom
    End Sub

    ''' <summary>
    ''' Runs one statement and reads all it returns. Inside a client transaction the statement has its own savepoint, so that
    ''' an error leaves the transaction usable as on SQL Server. A connection that PostgreSQL ended (database set offline or
    ''' single-user by another session) is opened again once.
    ''' </summary>
    Private Function Lire(ByVal cnx As NpgsqlConnection, ByVal sql As String, ByVal parametres As IEnumerable(Of NpgsqlParameter)) As List(Of Resultat)
        Dim enTransaction As Boolean = _tx IsNot Nothing AndAlso cnx Is _cnx
        Dim resultats As New List(Of Resultat)
        For essai As Integer = 1 To 2
            resultats.Clear()
            Using cmd As New NpgsqlCommand(sql, cnx)
                cmd.CommandTimeout = 0
                If parametres IsNot Nothing Then
                    For Each p As NpgsqlParameter In parametres
                        cmd.Parameters.Add(p.Clone())
                    Next
                End If
                Try
                    If enTransaction Then _tx.Save("tds_instruction")
                    _commande = cmd
                    Using rd As NpgsqlDataReader = cmd.ExecuteReader()
                        Do
                            If rd.FieldCount > 0 AndAlso Not (rd.FieldCount = 1 AndAlso rd.GetDataTypeName(0) = "void") Then
                                Dim res As New Resultat
                                While rd.Read()
                                    Dim valeurs(rd.FieldCount - 1) As Object
                                    rd.GetValues(valeurs)
                                    res.Lignes.Add(valeurs)
                                End While
                                res.Colonnes = New List(Of ColonneTds)
                                For i As Integer = 0 To rd.FieldCount - 1
                                    Dim nom As String = rd.GetName(i)
                                    res.Colonnes.Add(ColonneTds.DepuisPg(If(nom = "?column?", "", nom), rd.GetFieldType(i), rd.GetDataTypeName(i), res.Lignes, i))
                                Next
                                resultats.Add(res)
                            End If
                        Loop While rd.NextResult()
                    End Using
                    For Each instruction As NpgsqlStatement In cmd.Statements
                        Dim code As Integer = Array.IndexOf({StatementType.Insert, StatementType.Delete, StatementType.Update}, instruction.StatementType)
                        If code >= 0 Then resultats.Add(New Resultat With {.Compte = instruction.Rows, .Commande = &HC3 + code})
                    Next
                    If enTransaction Then _tx.Release("tds_instruction")
                    Return resultats
                Catch ex As Exception When essai = 1 AndAlso Not enTransaction AndAlso Not _attention AndAlso EstRompue(cnx)
                    cnx.Close()
                    cnx.Open()
                Catch ex As PostgresException When enTransaction AndAlso Not EstRompue(cnx)
                    _tx.Rollback("tds_instruction")
                    Throw
                Finally
                    _commande = Nothing
                End Try
            End Using
        Next
        Return resultats
    End Function

    Private Sub Ecrire(ByVal resultats As IEnumerable(Of Resultat), ByVal jeton As Byte)
        For Each res As Resultat In resultats
            If res.Colonnes IsNot Nothing Then
                _r.Colonnes(res.Colonnes)
                For Each ligne As Object() In res.Lignes
                    _r.Ligne(res.Colonnes, ligne)
                Next
                _r.Done(jeton, Reponse.DONE_MORE Or Reponse.DONE_COUNT, &HC1, res.Lignes.Count)
            Else
                _r.Done(jeton, Reponse.DONE_MORE Or Reponse.DONE_COUNT, res.Commande, res.Compte)
            End If
        Next
    End Sub

    ''' <summary>A text batch (or sp_executesql's text): statement by statement, translated (Traduction) or handled here (Administrer).</summary>
    Private Sub ExecuterTexte(ByVal sql As String, ByVal parametres As List(Of NpgsqlParameter), ByVal jeton As Byte)
        Dim lot As LotSql = Masquer(sql)
        For Each instruction As String In lot.Instructions()
            If Administrer(instruction, lot, parametres) Then Continue For
            Dim base As String = Nothing
            Dim pg As String = Traduire(instruction, lot, _dossierFichiers, base)
            If pg IsNot Nothing Then Ecrire(Lire(Connexion(base), pg, parametres), jeton)
        Next
    End Sub

    ''' <summary>
    ''' A stored procedure: SELECT * FROM schema.name(p_param => value, ...) in the database of a three-part name or the current one
    ''' (README.md, Stored procedures). sp_executesql runs its text with its parameters.
    ''' </summary>
    Private Sub ExecuterRpc(ByVal nom As String, ByVal parametres As List(Of Parametre))
        If nom = "#10" OrElse nom.ToLowerInvariant().EndsWith("sp_executesql") Then
            Dim nommes As List(Of NpgsqlParameter) = parametres.Skip(1).Where(Function(p) p.Colonne.Nom <> "").
                Select(Function(p) New NpgsqlParameter(p.Colonne.Nom.TrimStart("@"c), p.Colonne.TypeNpgsql) With {.Value = p.Valeur}).ToList()
            ExecuterTexte(CStr(parametres(0).Valeur), nommes, Reponse.TOKEN_DONEINPROC)
            ' Output parameters of sp_executesql are not sent back here, while SQL Server returns
            ' their values to the client.
            _r.ReturnStatus(0)
            Return
        End If
        ' Only system procedure id 10 (sp_executesql) is handled, unlike SQL Server, which also
        ' runs ids such as sp_prepare, sp_execute and sp_prepexec.
        If nom.StartsWith("#") Then Throw New NotSupportedException("Procédure système n° " & nom.Substring(1) & " non prise en charge")
        Dim noms As List(Of String) = Parties(nom)
        Dim sql As New StringBuilder("SELECT * FROM ")
        If noms.Count >= 2 AndAlso noms(noms.Count - 2) <> "" Then sql.Append(Quoter(noms(noms.Count - 2).ToLowerInvariant())).Append(".")
        sql.Append(Quoter(noms.Last().ToLowerInvariant())).Append("(")
        Dim arguments As New List(Of NpgsqlParameter)
        For i As Integer = 0 To parametres.Count - 1
            Dim p As Parametre = parametres(i)
            If p.Sortie Then Continue For
            If arguments.Count > 0 Then sql.Append(", ")
            sql.Append(Quoter("p_" & p.Colonne.Nom.TrimStart("@"c).ToLowerInvariant())).Append(" => @p").Append(i)
            arguments.Add(New NpgsqlParameter("p" & i, p.Colonne.TypeNpgsql) With {.Value = p.Valeur})
        Next
        sql.Append(")")
        Dim resultats As List(Of Resultat) = Lire(Connexion(If(noms.Count >= 3, noms(noms.Count - 3), Nothing)), sql.ToString(), arguments)
        ' Only return_value and p_* columns: the function gives the RETURN value and the output parameters, not a result set.
        Dim res As Resultat = resultats.FirstOrDefault(Function(x) x.Colonnes IsNot Nothing)
        Dim sortie As Boolean = res IsNot Nothing AndAlso res.Colonnes.All(Function(c) c.Nom = "return_value" OrElse c.Nom.StartsWith("p_"))
        Dim ligne As Object() = If(sortie, res.Lignes.FirstOrDefault(), Nothing)
        Dim retour As Integer = 0
        If sortie Then
            Dim i As Integer = res.Colonnes.FindIndex(Function(c) c.Nom = "return_value")
            If i >= 0 AndAlso ligne IsNot Nothing AndAlso Not TypeOf ligne(i) Is DBNull Then retour = Convert.ToInt32(ligne(i))
        Else
            Ecrire(resultats, Reponse.TOKEN_DONEINPROC)
        End If
        _r.ReturnStatus(retour)
        For i As Integer = 0 To parametres.Count - 1
            Dim p As Parametre = parametres(i)
            If Not p.Sortie Then Continue For
            Dim valeur As Object = p.Valeur
            Dim j As Integer = If(ligne Is Nothing, -1, res.Colonnes.FindIndex(Function(c) c.Nom = "p_" & p.Colonne.Nom.TrimStart("@"c).ToLowerInvariant()))
            If j >= 0 Then valeur = ligne(j)
            _r.ReturnValue(i, p.Colonne, valeur)
        Next
    End Sub
#End Region
End Class
