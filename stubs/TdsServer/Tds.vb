' Stand-in for SQL Server: TDS 7.4 framing, the reading of requests and the writing of reply tokens.
Imports System.IO
Imports System.Text

''' <summary>Reads a request's bytes (little-endian).</summary>
Friend Class Tampon
    Public ReadOnly Donnees As Byte()
    Public Pos As Integer

    Public Sub New(ByVal donnees As Byte(), Optional ByVal pos As Integer = 0)
        Me.Donnees = donnees
        Me.Pos = pos
    End Sub

    Public ReadOnly Property Fin As Boolean
        Get
            Return Pos >= Donnees.Length
        End Get
    End Property

    Public Function Octet() As Byte
        Pos += 1
        Return Donnees(Pos - 1)
    End Function

    Public Function Octets(ByVal n As Integer) As Byte()
        Dim resultat(n - 1) As Byte
        Array.Copy(Donnees, Pos, resultat, 0, n)
        Pos += n
        Return resultat
    End Function

    Public Function UShort16() As Integer
        Pos += 2
        Return BitConverter.ToUInt16(Donnees, Pos - 2)
    End Function

    Public Function Int32() As Integer
        Pos += 4
        Return BitConverter.ToInt32(Donnees, Pos - 4)
    End Function

    Public Function UInt32() As UInteger
        Pos += 4
        Return BitConverter.ToUInt32(Donnees, Pos - 4)
    End Function

    Public Function Int64() As Long
        Pos += 8
        Return BitConverter.ToInt64(Donnees, Pos - 8)
    End Function

    Public Function Chaine(ByVal nbCaracteres As Integer) As String
        Pos += nbCaracteres * 2
        Return Encoding.Unicode.GetString(Donnees, Pos - nbCaracteres * 2, nbCaracteres * 2)
    End Function

    Public Function BVarChar() As String
        Return Chaine(Octet())
    End Function

    ''' <summary>Skips ALL_HEADERS (its first DWORD is its own total length).</summary>
    Public Sub SauterEntetes()
        Pos += BitConverter.ToInt32(Donnees, Pos)
    End Sub
End Class

''' <summary>A reply being built: its tokens, sent as packets of type 4 once complete.</summary>
Friend Class Reponse
    Private ReadOnly _flux As New MemoryStream
    Private ReadOnly _ecrivain As New BinaryWriter(_flux, Encoding.Unicode)
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Const DONE_MORE As Integer = &H1, DONE_ERROR As Integer = &H2, DONE_COUNT As Integer = &H10, DONE_ATTN As Integer = &H20
    Public Const TOKEN_DONE As Byte = &HFD, TOKEN_DONEPROC As Byte = &HFE, TOKEN_DONEINPROC As Byte = &HFF

    Public Sub Vider()
        _flux.SetLength(0)
    End Sub

    Public Sub Octet(ByVal v As Byte)
        _ecrivain.Write(v)
    End Sub

    Public Sub Octets(ByVal v As Byte())
        _ecrivain.Write(v)
    End Sub

    Public Sub UShort16(ByVal v As Integer)
        _ecrivain.Write(CUShort(v))
    End Sub

    Public Sub Int32(ByVal v As Integer)
        _ecrivain.Write(v)
    End Sub

    Public Sub UInt32(ByVal v As UInteger)
        _ecrivain.Write(v)
    End Sub

    Public Sub Int64(ByVal v As Long)
        _ecrivain.Write(v)
    End Sub

    Public Sub Texte(ByVal v As String)
        _ecrivain.Write(Encoding.Unicode.GetBytes(v))
    End Sub

    Public Sub BVarChar(ByVal v As String)
        Octet(CByte(v.Length))
        Texte(v)
    End Sub

    Public Sub USVarChar(ByVal v As String)
        UShort16(v.Length)
        Texte(v)
    End Sub

    ''' <summary>A token whose USHORT length covers what ecrire writes.</summary>
    Private Sub AvecLongueur(ByVal jeton As Byte, ByVal ecrire As Action)
        Octet(jeton)
        Dim debut As Long = _flux.Position
        UShort16(0)
        ecrire()
        Dim finJeton As Long = _flux.Position
        _flux.Position = debut
        UShort16(CInt(finJeton - debut - 2))
        _flux.Position = finJeton
    End Sub

    Public Sub EnvChange(ByVal type As Byte, ByVal nouveau As String, ByVal ancien As String)
        AvecLongueur(&HE3, Sub()
                               Octet(type)
                               BVarChar(nouveau)
                               BVarChar(ancien)
                           End Sub)
    End Sub

    Public Sub EnvChangeOctets(ByVal type As Byte, ByVal nouveau As Byte(), ByVal ancien As Byte())
        AvecLongueur(&HE3, Sub()
                               Octet(type)
                               Octet(CByte(nouveau.Length))
                               Octets(nouveau)
                               Octet(CByte(ancien.Length))
                               Octets(ancien)
                           End Sub)
    End Sub

    Public Sub LoginAck()
        AvecLongueur(&HAD, Sub()
                               Octet(1)
                               ' The TDS version, the program name and the program version are
                               ' fixed bytes here, where SQL Server reports the version actually
                               ' running.
                               Octets({&H74, 0, 0, &H4})
                               BVarChar("Microsoft SQL Server")
                               Octets({&HF, 0, &H7, &HD0})
                           End Sub)
    End Sub

    ''' <summary>ERROR (classe > 10) or INFO token.</summary>
    Public Sub Message(ByVal numero As Integer, ByVal classe As Byte, ByVal texte As String, Optional ByVal procedure As String = "", Optional ByVal ligne As Integer = 0)
        If texte.Length > 32000 Then texte = texte.Substring(0, 32000)
        AvecLongueur(If(classe > 10, CByte(&HAA), CByte(&HAB)), Sub()
                                                                    Int32(numero)
                                                                    ' The state is always 1 and the server name below is
                                                                    ' always TdsServer, where SQL Server sends a state
                                                                    ' that varies with the error and its own server
                                                                    ' name.
                                                                    Octet(1)
                                                                    Octet(classe)
                                                                    USVarChar(texte)
                                                                    BVarChar("TdsServer")
                                                                    BVarChar(If(procedure.Length > 128, procedure.Substring(0, 128), procedure))
                                                                    Int32(ligne)
                                                                End Sub)
    End Sub

    Public Sub Done(ByVal jeton As Byte, ByVal statut As Integer, Optional ByVal commande As Integer = 0, Optional ByVal lignes As Long = 0)
        Octet(jeton)
        UShort16(statut)
        UShort16(commande)
        Int64(lignes)
    End Sub

    Public Sub ReturnStatus(ByVal valeur As Integer)
        Octet(&H79)
        Int32(valeur)
    End Sub

    Public Sub Colonnes(ByVal colonnes As IList(Of ColonneTds))
        Octet(&H81)
        UShort16(colonnes.Count)
        For Each c As ColonneTds In colonnes
            ' UserType is always 0 and nullable is the only flag set, where SQL Server sends each
            ' column's real user type and flags, such as identity or updatable.
            Int32(0)
            UShort16(&H1)
            c.EcrireTypeInfo(Me)
            BVarChar(c.Nom)
        Next
    End Sub

    Public Sub Ligne(ByVal colonnes As IList(Of ColonneTds), ByVal valeurs As Object())
        Octet(&HD1)
        For i As Integer = 0 To colonnes.Count - 1
            colonnes(i).EcrireValeur(Me, valeurs(i))
        Next
    End Sub

    Public Sub ReturnValue(ByVal ordinal As Integer, ByVal colonne As ColonneTds, ByVal valeur As Object)
        Octet(&HAC)
        UShort16(ordinal)
        BVarChar(colonne.Nom)
        Octet(1)
        Int32(0)
        UShort16(&H1)
        colonne.EcrireTypeInfo(Me)
        colonne.EcrireValeur(Me, valeur)
    End Sub

    ''' <summary>Sends the reply as packets of at most taillePaquet bytes, the last one marked EOM.</summary>
    Public Sub Envoyer(ByVal flux As Stream, ByVal taillePaquet As Integer)
        _ecrivain.Flush()
        Dim donnees As Byte() = _flux.ToArray()
        Dim parPaquet As Integer = taillePaquet - 8
        Dim position As Integer = 0
        Dim numero As Integer = 1
        Do
            Dim n As Integer = Math.Min(parPaquet, donnees.Length - position)
            Dim dernier As Boolean = position + n >= donnees.Length
            Dim paquet(n + 7) As Byte
            paquet(0) = 4
            paquet(1) = If(dernier, CByte(1), CByte(0))
            paquet(2) = CByte((n + 8) >> 8)
            paquet(3) = CByte((n + 8) And &HFF)
            ' Bytes 4 and 5 (the SPID) and byte 7 stay zero in every packet, where SQL Server puts
            ' the session's process id in bytes 4 and 5.
            paquet(6) = CByte(numero And &HFF)
            Array.Copy(donnees, position, paquet, 8, n)
            flux.Write(paquet, 0, paquet.Length)
            position += n
            numero += 1
            If dernier Then Exit Do
        Loop
        flux.Flush()
        Vider()
    End Sub
End Class
