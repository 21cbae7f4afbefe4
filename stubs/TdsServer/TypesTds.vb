' Stand-in for SQL Server: the TDS types of result columns and parameters, their TYPE_INFO and values.
Imports System.Globalization
Imports System.Numerics
Imports System.Text
Imports NpgsqlTypes

''' <summary>
''' A result column, a parameter or a return value: its TDS type byte, maximum length (0xFFFF = MAX), precision and scale.
''' Every column is sent nullable, so always with the variable-length (N) types.
''' </summary>
Friend Class ColonneTds
    Public Nom As String = ""
    Public Type As Byte
    Public Longueur As Integer
    Public Precision As Byte
    Public Echelle As Byte

    Public Const INTN As Byte = &H26, BITN As Byte = &H68, DECIMALN As Byte = &H6A, NUMERICN As Byte = &H6C, FLTN As Byte = &H6D
    Public Const MONEYN As Byte = &H6E, DATETIMN As Byte = &H6F, DATEN As Byte = &H28, TIMEN As Byte = &H29, DATETIME2N As Byte = &H2A
    Public Const GUIDN As Byte = &H24, NVARCHAR As Byte = &HE7, NCHAR As Byte = &HEF, BIGVARCHAR As Byte = &HA7, BIGCHAR As Byte = &HAF
    Public Const BIGVARBINARY As Byte = &HA5, BIGBINARY As Byte = &HAD, XML As Byte = &HF1, MAX As Integer = &HFFFF

    Private Shared ReadOnly Base1900 As New DateTime(1900, 1, 1)
    Private Shared ReadOnly Cp1252 As Encoding = Encoding.GetEncoding(1252)

    Public Sub New(ByVal nom As String, ByVal type As Byte, Optional ByVal longueur As Integer = 0, Optional ByVal precision As Byte = 0, Optional ByVal echelle As Byte = 0)
        Me.Nom = nom
        Me.Type = type
        Me.Longueur = longueur
        Me.Precision = precision
        Me.Echelle = echelle
    End Sub

#Region "Column of a PostgreSQL result"
    ''' <summary>
    ''' The TDS type of a PostgreSQL column (README.md, Types): from the CLR type Npgsql gives and the PostgreSQL type name.
    ''' The scale of numeric and the choice datetime/datetime2 come from the column's values.
    ''' </summary>
    Public Shared Function DepuisPg(ByVal nom As String, ByVal typeClr As Type, ByVal typePg As String, ByVal lignes As List(Of Object()), ByVal i As Integer) As ColonneTds
        Select Case True
            Case typeClr Is GetType(Integer) : Return New ColonneTds(nom, INTN, 4)
            Case typeClr Is GetType(Long) : Return New ColonneTds(nom, INTN, 8)
            Case typeClr Is GetType(Short) : Return New ColonneTds(nom, INTN, 2)
            Case typeClr Is GetType(Byte) : Return New ColonneTds(nom, INTN, 1)
            Case typeClr Is GetType(Boolean) : Return New ColonneTds(nom, BITN, 1)
            Case typeClr Is GetType(Double) : Return New ColonneTds(nom, FLTN, 8)
            Case typeClr Is GetType(Single) : Return New ColonneTds(nom, FLTN, 4)
            Case typeClr Is GetType(Guid) : Return New ColonneTds(nom, GUIDN, 16)
            Case typeClr Is GetType(Byte()) : Return New ColonneTds(nom, BIGVARBINARY, MAX)
            Case typeClr Is GetType(Decimal) AndAlso typePg = "money" : Return New ColonneTds(nom, MONEYN, 8)
            Case typeClr Is GetType(Decimal)
                Dim echelle As Integer = 0, entiers As Integer = 1
                For Each ligne As Object() In lignes
                    If TypeOf ligne(i) Is Decimal Then
                        Dim d As Decimal = CDec(ligne(i))
                        echelle = Math.Max(echelle, (Decimal.GetBits(d)(3) >> 16) And &HFF)
                        entiers = Math.Max(entiers, Decimal.Truncate(Math.Abs(d)).ToString(CultureInfo.InvariantCulture).Length)
                    End If
                Next
                ' Precision is always 38, and the scale is the largest found in the rows, capped
                ' so the integer digits still fit, where SQL Server reports the column's declared
                ' precision and scale.
                Return New ColonneTds(nom, DECIMALN, 17, 38, CByte(Math.Min(echelle, 38 - entiers)))
            Case typeClr Is GetType(DateTime) AndAlso typePg = "date" : Return New ColonneTds(nom, DATEN, 3)
            Case typeClr Is GetType(DateTime)
                For Each ligne As Object() In lignes
                    If TypeOf ligne(i) Is DateTime AndAlso CDate(ligne(i)).Year < 1753 Then Return New ColonneTds(nom, DATETIME2N, 8, 0, 7)
                Next
                Return New ColonneTds(nom, DATETIMN, 8)
            Case typeClr Is GetType(String) AndAlso typePg = "xml" : Return New ColonneTds(nom, XML, MAX)
            Case Else : Return New ColonneTds(nom, NVARCHAR, MAX)
        End Select
    End Function
#End Region

#Region "Writing"
    Private ReadOnly Property EstChaine As Boolean
        Get
            Return Type = NVARCHAR OrElse Type = NCHAR OrElse Type = BIGVARCHAR OrElse Type = BIGCHAR
        End Get
    End Property

    Private Shared Function LongueurDecimal(ByVal precision As Integer) As Integer
        Return If(precision <= 9, 5, If(precision <= 19, 9, If(precision <= 28, 13, 17)))
    End Function

    Private Shared Function LongueurTemps(ByVal echelle As Integer) As Integer
        Return If(echelle <= 2, 3, If(echelle <= 4, 4, 5))
    End Function

    Public Sub EcrireTypeInfo(ByVal r As Reponse)
        r.Octet(Type)
        Select Case Type
            Case INTN, BITN, FLTN, MONEYN, DATETIMN, GUIDN : r.Octet(CByte(Longueur))
            Case DECIMALN, NUMERICN
                r.Octet(CByte(LongueurDecimal(Precision)))
                r.Octet(Precision)
                r.Octet(Echelle)
            Case TIMEN, DATETIME2N : r.Octet(Echelle)
            Case DATEN
            Case XML : r.Octet(0)
            Case BIGVARBINARY, BIGBINARY : r.UShort16(Longueur)
            Case Else
                r.UShort16(Longueur)
                r.Octets(Reponse.Collation)
        End Select
    End Sub

    Public Sub EcrireValeur(ByVal r As Reponse, ByVal valeur As Object)
        Dim nul As Boolean = valeur Is Nothing OrElse TypeOf valeur Is DBNull
        If Longueur = MAX OrElse Type = XML Then
            EcrirePlp(r, If(nul, Nothing, Octets(valeur)))
            Return
        End If
        If EstChaine OrElse Type = BIGVARBINARY OrElse Type = BIGBINARY Then
            If nul Then
                r.UShort16(&HFFFF)
            Else
                Dim octets As Byte() = Me.Octets(valeur)
                r.UShort16(octets.Length)
                r.Octets(octets)
            End If
            Return
        End If
        If nul Then
            r.Octet(0)
            Return
        End If
        Select Case Type
            Case INTN
                r.Octet(CByte(Longueur))
                Dim v As Long = Convert.ToInt64(valeur)
                r.Octets(BitConverter.GetBytes(v).Take(Longueur).ToArray())
            Case BITN
                r.Octet(1)
                r.Octet(If(Convert.ToBoolean(valeur), CByte(1), CByte(0)))
            Case FLTN
                r.Octet(CByte(Longueur))
                If Longueur = 4 Then r.Octets(BitConverter.GetBytes(Convert.ToSingle(valeur))) Else r.Octets(BitConverter.GetBytes(Convert.ToDouble(valeur)))
            Case MONEYN
                Dim m As Long = CLng(Math.Round(Convert.ToDecimal(valeur) * 10000D))
                r.Octet(CByte(Longueur))
                If Longueur = 4 Then
                    r.Int32(CInt(m))
                Else
                    r.Int32(CInt(m >> 32))
                    r.UInt32(CUInt(m And &HFFFFFFFFL))
                End If
            Case DECIMALN, NUMERICN : EcrireDecimal(r, Convert.ToDecimal(valeur))
            Case DATETIMN
                Dim d As DateTime = Convert.ToDateTime(valeur)
                Dim jours As Integer = (d.Date - Base1900).Days
                Dim tics As Long = CLng(Math.Round(d.TimeOfDay.Ticks * 300.0R / TimeSpan.TicksPerSecond))
                If tics >= 300L * 86400 Then
                    jours += 1
                    tics = 0
                End If
                r.Octet(8)
                r.Int32(jours)
                r.UInt32(CUInt(tics))
            Case DATEN
                r.Octet(3)
                EcrireJours(r, Convert.ToDateTime(valeur))
            Case TIMEN, DATETIME2N
                Dim temps As TimeSpan, d As DateTime = Nothing
                If TypeOf valeur Is TimeSpan Then temps = CType(valeur, TimeSpan) Else d = Convert.ToDateTime(valeur) : temps = d.TimeOfDay
                Dim n As Integer = LongueurTemps(Echelle)
                r.Octet(CByte(If(Type = TIMEN, n, n + 3)))
                r.Octets(BitConverter.GetBytes(temps.Ticks \ CLng(Math.Pow(10, 7 - Echelle))).Take(n).ToArray())
                If Type = DATETIME2N Then EcrireJours(r, d)
            Case GUIDN
                r.Octet(16)
                r.Octets(If(TypeOf valeur Is Guid, CType(valeur, Guid), New Guid(valeur.ToString())).ToByteArray())
            Case Else
                Throw New NotSupportedException("Type TDS " & Type)
        End Select
    End Sub

    Private Shared Sub EcrireJours(ByVal r As Reponse, ByVal d As DateTime)
        r.Octets(BitConverter.GetBytes((d.Date - DateTime.MinValue).Days).Take(3).ToArray())
    End Sub

    Private Sub EcrireDecimal(ByVal r As Reponse, ByVal d As Decimal)
        Dim bits As Integer() = Decimal.GetBits(d)
        Dim mantisse As BigInteger = (New BigInteger(CUInt(bits(2) And &HFFFFFFFFL)) << 64) + (New BigInteger(CUInt(bits(1) And &HFFFFFFFFL)) << 32) + New BigInteger(CUInt(bits(0) And &HFFFFFFFFL))
        Dim echelle As Integer = (bits(3) >> 16) And &HFF
        If echelle < Me.Echelle Then
            mantisse *= BigInteger.Pow(10, Me.Echelle - echelle)
        ElseIf echelle > Me.Echelle Then
            Dim diviseur As BigInteger = BigInteger.Pow(10, echelle - Me.Echelle)
            mantisse = (mantisse + diviseur / 2) / diviseur
        End If
        Dim n As Integer = LongueurDecimal(Precision)
        Dim magnitude(n - 2) As Byte
        Dim octets As Byte() = mantisse.ToByteArray()
        Array.Copy(octets, magnitude, Math.Min(octets.Length, n - 1))
        r.Octet(CByte(n))
        r.Octet(If(bits(3) < 0 AndAlso Not mantisse.IsZero, CByte(0), CByte(1)))
        r.Octets(magnitude)
    End Sub

    ''' <summary>The bytes of a string, binary or xml value.</summary>
    Private Function Octets(ByVal valeur As Object) As Byte()
        If TypeOf valeur Is Byte() Then Return CType(valeur, Byte())
        Dim texte As String = If(TypeOf valeur Is IFormattable, CType(valeur, IFormattable).ToString(Nothing, CultureInfo.InvariantCulture), valeur.ToString())
        Return If(Type = BIGVARCHAR OrElse Type = BIGCHAR, Cp1252.GetBytes(texte), Encoding.Unicode.GetBytes(texte))
    End Function

    Private Shared Sub EcrirePlp(ByVal r As Reponse, ByVal octets As Byte())
        If octets Is Nothing Then
            r.Int64(-1)
            Return
        End If
        r.Int64(octets.Length)
        If octets.Length > 0 Then
            r.Int32(octets.Length)
            r.Octets(octets)
        End If
        r.Int32(0)
    End Sub
#End Region

#Region "Reading a parameter"
    ''' <summary>Reads a parameter's TYPE_INFO.</summary>
    Public Shared Function LireTypeInfo(ByVal t As Tampon, ByVal nom As String) As ColonneTds
        Dim c As New ColonneTds(nom, t.Octet())
        Select Case c.Type
            Case INTN, BITN, FLTN, MONEYN, DATETIMN, GUIDN : c.Longueur = t.Octet()
            Case DECIMALN, NUMERICN
                t.Octet()
                c.Precision = t.Octet()
                c.Echelle = t.Octet()
            Case TIMEN, DATETIME2N : c.Echelle = t.Octet()
            Case DATEN
            Case &H30 : c.Type = INTN : c.Longueur = 1
            Case &H34 : c.Type = INTN : c.Longueur = 2
            Case &H38 : c.Type = INTN : c.Longueur = 4
            Case &H7F : c.Type = INTN : c.Longueur = 8
            Case &H32 : c.Type = BITN : c.Longueur = 1
            Case &H3E : c.Type = FLTN : c.Longueur = 8
            Case &H3B : c.Type = FLTN : c.Longueur = 4
            Case &H3C : c.Type = MONEYN : c.Longueur = 8
            Case &H3D : c.Type = DATETIMN : c.Longueur = 8
            Case XML
                If t.Octet() <> 0 Then
                    ' A typed XML parameter's schema collection names are read and dropped, so the
                    ' value is never checked against that collection, unlike SQL Server.
                    t.BVarChar()
                    t.BVarChar()
                    t.Chaine(t.UShort16())
                End If
                c.Longueur = MAX
            Case BIGVARBINARY, BIGBINARY : c.Longueur = t.UShort16()
            Case NVARCHAR, NCHAR, BIGVARCHAR, BIGCHAR
                c.Longueur = t.UShort16()
                ' The parameter's collation is skipped and never used: a varchar value is always
                ' decoded as code page 1252, whereas SQL Server uses the code page of the
                ' collation sent.
                t.Octets(5)
            ' Any other type throws, among them sql_variant, text, ntext, image, datetimeoffset,
            ' user-defined and table-valued parameters, which SQL Server accepts in an RPC.
            Case Else
                Throw New NotSupportedException(String.Format("Type de paramètre TDS 0x{0:X2} non pris en charge", c.Type))
        End Select
        Return c
    End Function

    ''' <summary>Reads a parameter's value (DBNull for NULL).</summary>
    Public Function LireValeur(ByVal t As Tampon) As Object
        Dim octets As Byte()
        If Longueur = MAX OrElse Type = XML Then
            octets = LirePlp(t)
        ElseIf EstChaine OrElse Type = BIGVARBINARY OrElse Type = BIGBINARY Then
            Dim n As Integer = t.UShort16()
            octets = If(n = &HFFFF, Nothing, t.Octets(n))
        Else
            Dim n As Integer = t.Octet()
            If n = 0 Then Return DBNull.Value
            Dim tv As New Tampon(t.Octets(n))
            Select Case Type
                Case INTN
                    Select Case n
                        Case 1 : Return CShort(tv.Octet())
                        Case 2 : Return CShort(BitConverter.ToInt16(tv.Donnees, 0))
                        Case 4 : Return tv.Int32()
                        Case Else : Return tv.Int64()
                    End Select
                Case BITN : Return tv.Octet() <> 0
                Case FLTN : Return If(n = 4, CDbl(BitConverter.ToSingle(tv.Donnees, 0)), BitConverter.ToDouble(tv.Donnees, 0))
                Case MONEYN
                    If n = 4 Then Return tv.Int32() / 10000D
                    Dim haut As Long = tv.Int32()
                    Return ((haut << 32) Or tv.UInt32()) / 10000D
                Case DECIMALN, NUMERICN
                    Dim signe As Byte = tv.Octet()
                    Dim chiffres As String = New BigInteger(tv.Octets(n - 1).Concat({CByte(0)}).ToArray()).ToString().PadLeft(Echelle + 1, "0"c)
                    If Echelle > 0 Then chiffres = chiffres.Insert(chiffres.Length - Echelle, ".")
                    Return Decimal.Parse(If(signe = 0, "-", "") & chiffres, CultureInfo.InvariantCulture)
                Case DATETIMN
                    If n = 4 Then Return Base1900.AddDays(tv.UShort16()).AddMinutes(tv.UShort16())
                    Dim jours As Integer = tv.Int32()
                    Return Base1900.AddDays(jours).AddTicks(CLng(Math.Round(tv.UInt32() * TimeSpan.TicksPerSecond / 300.0R)))
                Case DATEN : Return LireJours(tv.Donnees, 0)
                Case TIMEN, DATETIME2N
                    Dim nt As Integer = LongueurTemps(Echelle)
                    Dim temps(7) As Byte
                    Array.Copy(tv.Donnees, temps, nt)
                    Dim tics As Long = BitConverter.ToInt64(temps, 0) * CLng(Math.Pow(10, 7 - Echelle))
                    If Type = TIMEN Then Return New TimeSpan(tics)
                    Return LireJours(tv.Donnees, nt).AddTicks(tics)
                Case GUIDN : Return New Guid(tv.Donnees)
            End Select
            Throw New NotSupportedException("Type TDS " & Type)
        End If
        If octets Is Nothing Then Return DBNull.Value
        If Type = BIGVARBINARY OrElse Type = BIGBINARY Then Return octets
        If Type = BIGVARCHAR OrElse Type = BIGCHAR Then Return Cp1252.GetString(octets)
        Dim texte As String = Encoding.Unicode.GetString(octets)
        Return If(Type = XML, texte.TrimStart(ChrW(&HFEFF)), texte)
    End Function

    Private Shared Function LireJours(ByVal octets As Byte(), ByVal position As Integer) As DateTime
        Return DateTime.MinValue.AddDays(octets(position) Or (CInt(octets(position + 1)) << 8) Or (CInt(octets(position + 2)) << 16))
    End Function

    Private Shared Function LirePlp(ByVal t As Tampon) As Byte()
        If t.Int64() = -1 Then Return Nothing
        Dim flux As New IO.MemoryStream
        Do
            Dim n As Integer = t.Int32()
            If n = 0 Then Exit Do
            flux.Write(t.Octets(n), 0, n)
        Loop
        Return flux.ToArray()
    End Function

    ''' <summary>The PostgreSQL type a parameter of this TDS type is given as (README.md, Parameters).</summary>
    Public ReadOnly Property TypeNpgsql As NpgsqlDbType
        Get
            Select Case Type
                Case INTN : Return If(Longueur = 8, NpgsqlDbType.Bigint, If(Longueur = 4, NpgsqlDbType.Integer, NpgsqlDbType.Smallint))
                Case BITN : Return NpgsqlDbType.Boolean
                Case FLTN : Return If(Longueur = 4, NpgsqlDbType.Real, NpgsqlDbType.Double)
                Case DECIMALN, NUMERICN, MONEYN : Return NpgsqlDbType.Numeric
                Case DATETIMN, DATETIME2N : Return NpgsqlDbType.Timestamp
                Case DATEN : Return NpgsqlDbType.Date
                Case TIMEN : Return NpgsqlDbType.Time
                Case GUIDN : Return NpgsqlDbType.Uuid
                Case BIGVARBINARY, BIGBINARY : Return NpgsqlDbType.Bytea
                Case XML : Return NpgsqlDbType.Xml
                Case Else : Return NpgsqlDbType.Text
            End Select
        End Get
    End Property
#End Region
End Class
