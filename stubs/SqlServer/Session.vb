' Stand-in for Microsoft SQL Server: one client connection. It answers PRELOGIN and LOGIN7, runs
' SQL batches, RPCs (sp_executesql and stored procedures by name) and transaction-manager
' requests on its own MariaDB session, and sends the results back as TDS tokens.
Imports System.Globalization
Imports System.Net.Sockets
Imports MySqlConnector

Friend Class RpcParameter
    Public Name As String
    Public Status As Byte
    Public Type As TdsType
    Public Value As Object

    Public ReadOnly Property IsOutput As Boolean
        Get
            Return (Status And 1) <> 0
        End Get
    End Property
End Class

''' <summary>A SQL Server error to send back as an ERROR token.</summary>
Friend Class TdsError
    Inherits Exception
    Public ReadOnly Number As Integer
    Public ReadOnly [Class] As Byte

    Public Sub New(number As Integer, message As String, Optional errorClass As Byte = 16)
        MyBase.New(message)
        Me.Number = number
        Me.Class = errorClass
    End Sub
End Class

Friend Class Session
    ' Token types (MS-TDS 2.2.7).
    Private Const TokenColMetadata As Integer = &H81
    Private Const TokenTabName As Integer = &HA4
    Private Const TokenColInfo As Integer = &HA5
    Private Const TokenError As Integer = &HAA
    Private Const TokenLoginAck As Integer = &HAD
    Private Const TokenReturnValue As Integer = &HAC
    Private Const TokenReturnStatus As Integer = &H79
    Private Const TokenRow As Integer = &HD1
    Private Const TokenEnvChange As Integer = &HE3
    Private Const TokenDone As Integer = &HFD
    Private Const TokenDoneProc As Integer = &HFE
    Private Const TokenDoneInProc As Integer = &HFF
    ' DONE status bits and the command codes that tell a SELECT's rows from rows affected.
    Private Const DoneMore As Integer = &H1
    Private Const DoneError As Integer = &H2
    Private Const DoneCount As Integer = &H10
    Private Const DoneAttention As Integer = &H20
    Private Const CmdSelect As Integer = &HC1

    Public Const SqlMode As String = "MSSQL,NO_BACKSLASH_ESCAPES,STRICT_TRANS_TABLES"

    Private ReadOnly _client As TcpClient
    Private ReadOnly _channel As TdsChannel
    Private ReadOnly _settings As Settings
    Private _db As MySqlConnection
    Private _database As String = ""
    Private _user As String = ""
    Private _password As String = ""
    Private _fmtOnly As Boolean
    Private _browse As Boolean
    Private _noCount As Boolean
    Private _transaction As Long
    Private Shared _transactions As Long
    ' Offset of the status of the last DONE written in this response, or -1.
    Private _lastDone As Integer = -1
    Private _procName As String = ""

    Public Sub New(client As TcpClient, settings As Settings)
        _client = client
        _settings = settings
        _channel = New TdsChannel(client.GetStream())
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte, status As Byte
                Dim message As Byte() = _channel.ReadMessage(type, status)
                If message Is Nothing Then Exit Do
                Dim w As New TdsWriter()
                _lastDone = -1
                _procName = ""
                If type = PreLogin Then
                    _channel.WriteMessage(TabularResult, PreLoginReply())
                    Continue Do
                End If
                If type = Login7 Then
                    Dim ok As Boolean = Login(message, w)
                    _channel.WriteMessage(TabularResult, w.ToArray())
                    If Not ok Then Exit Do
                    Continue Do
                End If
                Try
                    If (status And (StatusResetConnection Or StatusResetConnectionSkipTran)) <> 0 Then
                        Reset((status And StatusResetConnection) <> 0, w)
                    End If
                    Handle(type, message, w)
                Catch ex As Exception When Not TypeOf ex Is IOException
                    ' A request this stand-in cannot take: the client gets an error, the session goes on.
                    Console.Error.WriteLine("request failed: " & ex.ToString())
                    w = New TdsWriter()
                    WriteError(w, New TdsError(50000, ex.Message))
                    Done(w, TokenDone, DoneError, 0, 0)
                End Try
                _channel.WriteMessage(TabularResult, w.ToArray())
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As Exception
            Console.Error.WriteLine("session ended: " & ex.ToString())
        Finally
            If _db IsNot Nothing Then _db.Dispose()
            _client.Close()
        End Try
    End Sub

    Private Sub Handle(type As Byte, message As Byte(), w As TdsWriter)
        Select Case type
            Case SqlBatch
                Dim r As New TdsReader(message)
                r.SkipAllHeaders()
                Dim sql As String = Encoding.Unicode.GetString(message, r.Position, message.Length - r.Position)
                Dim failed As Boolean = Not RunText(sql, Nothing, w, TokenDone)
                Finish(w, TokenDone, failed)
            Case Rpc
                RunRpc(message, w)
            Case TransactionManager
                Dim failed As Boolean = Not RunTransaction(message, w)
                Finish(w, TokenDone, failed)
            Case Attention
                Done(w, TokenDone, DoneAttention, 0, 0)
            Case Else
                WriteError(w, New TdsError(4002, "The incoming tabular data stream (TDS) protocol stream is incorrect."))
                Finish(w, TokenDone, True)
        End Select
    End Sub

    ' ---- login ----

    ''' <summary>VERSION 14.0.4000, ENCRYPTION = NOT_SUP (the client then stays in plain text).</summary>
    Private Function PreLoginReply() As Byte()
        Dim options As New List(Of KeyValuePair(Of Byte, Byte()))
        options.Add(New KeyValuePair(Of Byte, Byte())(0, New Byte() {14, 0, &HF, &HA0, 0, 0}))
        options.Add(New KeyValuePair(Of Byte, Byte())(1, New Byte() {2}))
        options.Add(New KeyValuePair(Of Byte, Byte())(2, New Byte() {0}))
        options.Add(New KeyValuePair(Of Byte, Byte())(3, New Byte() {}))
        options.Add(New KeyValuePair(Of Byte, Byte())(4, New Byte() {0}))
        Dim head As New MemoryStream()
        Dim data As New MemoryStream()
        Dim offset As Integer = options.Count * 5 + 1
        For Each o In options
            head.WriteByte(o.Key)
            head.WriteByte(CByte((offset + data.Length) >> 8))
            head.WriteByte(CByte((offset + data.Length) And &HFF))
            head.WriteByte(CByte(o.Value.Length >> 8))
            head.WriteByte(CByte(o.Value.Length And &HFF))
            data.Write(o.Value, 0, o.Value.Length)
        Next
        head.WriteByte(&HFF)
        data.WriteTo(head)
        Return head.ToArray()
    End Function

    ''' <summary>LOGIN7: the user, password and database go on to MariaDB.</summary>
    Private Function Login(m As Byte(), w As TdsWriter) As Boolean
        Dim requestedPacketSize As Integer = BitConverter.ToInt32(m, 8)
        _user = LoginField(m, 40, False)
        _password = LoginField(m, 44, True)
        _database = LoginField(m, 68, False)
        Try
            OpenDatabase()
        Catch ex As MySqlException
            Console.Error.WriteLine("login of " & _user & " refused: " & ex.Message)
            If ex.Number = 1049 OrElse ex.Number = 1044 Then
                WriteError(w, New TdsError(4060, "Cannot open database """ & _database & """ requested by the login. The login failed.", 11))
            Else
                WriteError(w, New TdsError(18456, "Login failed for user '" & _user & "'.", 14))
            End If
            Done(w, TokenDone, DoneError, 0, 0)
            Return False
        End Try
        EnvChange(w, 1, _database, "master")
        Dim collation As New TdsWriter()
        collation.U8(7)
        collation.U8(5)
        collation.Bytes(TdsType.DefaultCollation)
        collation.U8(0)
        w.LengthPrefixed(TokenEnvChange, collation)
        ' The language is always reported as Español, whatever the login asks for. SQL Server
        ' reports the language the session actually uses.
        EnvChange(w, 2, "Español", "")
        Dim ack As New TdsWriter()
        ack.U8(1)
        ack.Bytes(New Byte() {&H74, 0, 0, 4})
        ack.BVarChar("SQL Server stand-in on MariaDB")
        ack.Bytes(New Byte() {14, 0, &HF, &HA0})
        w.LengthPrefixed(TokenLoginAck, ack)
        Dim packetSize As Integer = Math.Max(512, Math.Min(32767, If(requestedPacketSize > 0, requestedPacketSize, 4096)))
        EnvChange(w, 4, packetSize.ToString(CultureInfo.InvariantCulture), "4096")
        Done(w, TokenDone, 0, 0, 0)
        _channel.PacketSize = packetSize
        Return True
    End Function

    ''' <summary>An (offset, length) field of LOGIN7; the password is unscrambled (MS-TDS 2.2.6.4).</summary>
    Private Shared Function LoginField(m As Byte(), at As Integer, password As Boolean) As String
        Dim offset As Integer = BitConverter.ToUInt16(m, at)
        Dim length As Integer = BitConverter.ToUInt16(m, at + 2) * 2
        Dim b(length - 1) As Byte
        Buffer.BlockCopy(m, offset, b, 0, length)
        If password Then
            For i As Integer = 0 To b.Length - 1
                Dim x As Integer = b(i) Xor &HA5
                b(i) = CByte(((x << 4) Or (x >> 4)) And &HFF)
            Next
        End If
        Return Encoding.Unicode.GetString(b)
    End Function

    Private Sub OpenDatabase()
        Dim cs As New MySqlConnectionStringBuilder(_settings.MariaDb) With {
            .UserID = _user,
            .Password = _password,
            .Database = _database,
            .NoBackslashEscapes = True,
            .AllowUserVariables = True,
            .ConvertZeroDateTime = True,
            .DefaultCommandTimeout = 0,
            .SslMode = MySqlSslMode.None,
            .CharacterSet = "utf8mb4"}
        _db = New MySqlConnection(cs.ConnectionString)
        _db.Open()
        Using cmd As New MySqlCommand("SET SESSION sql_mode = '" & SqlMode & "'", _db)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' The reset flag of a pooled connection's first request: the session starts anew (its
    ''' transaction is rolled back unless the client asked to keep it).
    ''' </summary>
    Private Sub Reset(dropTransaction As Boolean, w As TdsWriter)
        _fmtOnly = False
        _browse = False
        _noCount = False
        If dropTransaction Then
            _transaction = 0
            _db.Dispose()
            OpenDatabase()
        End If
        Dim ack As New TdsWriter()
        ack.U8(18)
        ack.U8(0)
        ack.U8(0)
        w.LengthPrefixed(TokenEnvChange, ack)
    End Sub

    ' ---- batches ----

    ''' <summary>
    ''' Runs each statement of sql; returns False after writing the ERROR of the one that failed.
    ''' doneToken is DONE for a batch and DONEINPROC inside an RPC.
    ''' </summary>
    Private Function RunText(sql As String, parameters As Dictionary(Of String, Object), w As TdsWriter, doneToken As Integer) As Boolean
        If _settings.Verbose Then Console.WriteLine("sql: " & sql)
        Try
            ' A failing statement ends the batch here, and the statements after it don't run. SQL
            ' Server, unless XACT_ABORT is on, goes on with the rest of a batch after most
            ' run-time errors, such as a duplicate key or a NOT NULL violation.
            For Each tokens In Translator.Split(sql)
                RunStatement(tokens, parameters, w, doneToken)
            Next
            Return True
        Catch ex As MySqlException
            WriteError(w, FromMariaDb(ex))
        Catch ex As TdsError
            WriteError(w, ex)
        End Try
        Return False
    End Function

    Private ReadOnly IgnoredOptions As String() = {"ANSI_NULLS", "ANSI_PADDING", "ANSI_WARNINGS", "ANSI_NULL_DFLT_ON", "ANSI_DEFAULTS",
        "ARITHABORT", "CONCAT_NULL_YIELDS_NULL", "QUOTED_IDENTIFIER", "NUMERIC_ROUNDABORT", "TEXTSIZE", "LANGUAGE", "DATEFORMAT",
        "DATEFIRST", "LOCK_TIMEOUT", "IMPLICIT_TRANSACTIONS", "CURSOR_CLOSE_ON_COMMIT", "XACT_ABORT", "DEADLOCK_PRIORITY"}

    Private Sub RunStatement(tokens As List(Of SqlToken), parameters As Dictionary(Of String, Object), w As TdsWriter, doneToken As Integer)
        Dim words As List(Of SqlToken) = tokens.FindAll(Function(t) t.Kind <> TokenKind.Space)
        Dim verb As String = words(0).Value.ToUpperInvariant()
        If verb = "SET" AndAlso words.Count >= 2 Then
            Dim name As String = words(1).Value.ToUpperInvariant()
            Dim isOn As Boolean = words.Count >= 3 AndAlso words(2).Is_("ON")
            Select Case name
                Case "FMTONLY" : _fmtOnly = isOn : Return
                Case "NO_BROWSETABLE" : _browse = isOn : Return
                Case "NOCOUNT" : _noCount = isOn : Return
            End Select
            ' The options in IgnoredOptions are accepted and change nothing, unlike SQL Server,
            ' which applies each of them to the session. XACT_ABORT, DATEFORMAT or LOCK_TIMEOUT,
            ' for example, leave MariaDB's behaviour as it was.
            If Array.IndexOf(IgnoredOptions, name) >= 0 Then Return
        End If
        If verb = "BACKUP" OrElse verb = "RESTORE" Then
            BackupOrRestore(words, verb = "RESTORE")
            Done(w, doneToken, DoneMore, 0, 0)
            Return
        End If
        Dim isQuery As Boolean = verb = "SELECT" OrElse verb = "(" OrElse verb = "WITH"
        If _fmtOnly AndAlso Not isQuery Then Return
        Dim st As Statement = Translator.Translate(tokens, parameters, AddressOf TableName)
        If _settings.Verbose Then Console.WriteLine("  -> " & st.Sql)
        Using cmd As New MySqlCommand(st.Sql, _db)
            For Each v In st.Values
                cmd.Parameters.Add(New MySqlParameter() With {.Value = v})
            Next
            Using rdr As MySqlDataReader = cmd.ExecuteReader()
                Dim sets As Integer = 0
                Do
                    If rdr.FieldCount > 0 Then
                        SendResultSet(rdr, w, doneToken)
                        sets += 1
                    End If
                Loop While rdr.NextResult()
                If sets = 0 Then
                    Dim counts As Boolean = Not _noCount AndAlso (verb = "INSERT" OrElse verb = "UPDATE" OrElse verb = "DELETE" OrElse verb = "REPLACE")
                    Dim cmdCode As Integer = If(verb = "INSERT", &HC3, If(verb = "DELETE", &HC4, If(verb = "UPDATE", &HC5, 0)))
                    Done(w, doneToken, DoneMore Or If(counts, DoneCount, 0), cmdCode, Math.Max(0, rdr.RecordsAffected))
                End If
            End Using
        End Using
    End Sub

    ' Each database's tables and views, their spelling by their name in any case (read again when a
    ' name is missing, as after a reload).
    Private Shared ReadOnly _tables As New Concurrent.ConcurrentDictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)

    Private Function TableName(name As String) As String
        Dim names As Dictionary(Of String, String) = Nothing
        Dim actual As String = Nothing
        If _tables.TryGetValue(_database, names) AndAlso names.TryGetValue(name, actual) Then Return actual
        names = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Using cmd As New MySqlCommand("SELECT TABLE_NAME FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE()", _db)
            Using rdr As MySqlDataReader = cmd.ExecuteReader()
                While rdr.Read()
                    names(rdr.GetString(0)) = rdr.GetString(0)
                End While
            End Using
        End Using
        _tables(_database) = names
        names.TryGetValue(name, actual)
        Return actual
    End Function

    ''' <summary>Ends a response: the last DONE loses its MORE bit, or a final DONE is written.</summary>
    Private Sub Finish(w As TdsWriter, doneToken As Integer, failed As Boolean)
        If failed Then
            Done(w, doneToken, DoneError, 0, 0)
        ElseIf _lastDone >= 0 AndAlso doneToken = TokenDone Then
            w.ClearBit(_lastDone, DoneMore)
        Else
            Done(w, doneToken, 0, 0, 0)
        End If
    End Sub

    ' ---- results ----

    Private Class Column
        Public Name As String
        Public Type As TdsType
        Public Flags As Integer
        Public Table As String
        Public BaseName As String
        Public IsKey As Boolean
    End Class

    ''' <summary>COLMETADATA (with TABNAME/COLINFO in browse mode), the rows and a counted DONE.</summary>
    Private Sub SendResultSet(rdr As MySqlDataReader, w As TdsWriter, doneToken As Integer)
        Dim schema As DataTable = rdr.GetSchemaTable()
        Dim rows As New List(Of Object())
        While rdr.Read()
            Dim values(rdr.FieldCount - 1) As Object
            rdr.GetValues(values)
            rows.Add(values)
        End While
        Dim columns As New List(Of Column)
        For i As Integer = 0 To rdr.FieldCount - 1
            columns.Add(Describe(schema.Rows(i), rdr.GetDataTypeName(i), rows, i))
        Next

        w.U8(TokenColMetadata)
        w.U16(columns.Count)
        For Each c In columns
            w.I32(0)
            w.U16(c.Flags Or If(_browse AndAlso c.IsKey, &H4000, 0))
            c.Type.WriteInfo(w)
            w.BVarChar(c.Name)
        Next
        If _browse Then WriteBrowseInfo(w, columns)
        If Not _fmtOnly Then
            For Each values In rows
                w.U8(TokenRow)
                For i As Integer = 0 To columns.Count - 1
                    columns(i).Type.WriteValue(w, Outgoing(values(i)))
                Next
            Next
        End If
        Done(w, doneToken, DoneMore Or If(_noCount, 0, DoneCount), CmdSelect, If(_fmtOnly, 0, rows.Count))
    End Sub

    ''' <summary>A MariaDB value as SQL Server can hold it (a zero or pre-1753 date is NULL).</summary>
    Private Shared Function Outgoing(value As Object) As Object
        If TypeOf value Is Date AndAlso DirectCast(value, Date).Year < 1753 Then Return DBNull.Value
        Return value
    End Function

    ''' <summary>The TDS type and flags of a MariaDB result column (see the README's type table).</summary>
    Private Function Describe(info As DataRow, typeName As String, rows As List(Of Object()), index As Integer) As Column
        Dim c As New Column With {.Name = CStr(info("ColumnName"))}
        Dim dataType As Type = CType(info("DataType"), Type)
        Dim size As Integer = If(IsDBNull(info("ColumnSize")), 0, CInt(info("ColumnSize")))
        c.Table = If(IsDBNull(info("BaseTableName")), "", CStr(info("BaseTableName")))
        c.BaseName = If(IsDBNull(info("BaseColumnName")), "", CStr(info("BaseColumnName")))
        c.IsKey = Flag(info, "IsKey")
        Dim identity As Boolean = Flag(info, "IsAutoIncrement")
        Dim computed As Boolean = c.Table = ""
        Dim fitsInt As Func(Of Boolean) = Function() rows.TrueForAll(Function(r) IsDBNull(r(index)) OrElse
                                               (Convert.ToDecimal(r(index)) >= Integer.MinValue AndAlso Convert.ToDecimal(r(index)) <= Integer.MaxValue))
        Select Case True
            Case dataType Is GetType(Boolean) OrElse (typeName.StartsWith("BIT", StringComparison.OrdinalIgnoreCase) AndAlso size <= 1)
                c.Type = New TdsType(TdsType.BitN, 1)
            Case dataType Is GetType(Byte)
                c.Type = New TdsType(TdsType.IntN, 1)
            Case dataType Is GetType(SByte), dataType Is GetType(Short)
                c.Type = New TdsType(TdsType.IntN, 2)
            Case dataType Is GetType(UShort), dataType Is GetType(Integer)
                c.Type = New TdsType(TdsType.IntN, 4)
            Case dataType Is GetType(UInteger), dataType Is GetType(Long), dataType Is GetType(ULong)
                ' COUNT(*), SUM and IDENT_CURRENT give int in T-SQL: a computed column stays int when its values fit.
                c.Type = New TdsType(TdsType.IntN, If(computed AndAlso fitsInt(), 4, 8))
            Case dataType Is GetType(Decimal)
                Dim precision As Integer = If(IsDBNull(info("NumericPrecision")), 38, CInt(info("NumericPrecision")))
                Dim scale As Integer = If(IsDBNull(info("NumericScale")), 0, CInt(info("NumericScale")))
                precision = Math.Max(1, Math.Min(38, If(precision = 0, 38, precision)))
                c.Type = New TdsType(TdsType.DecimalN, 17, CByte(precision), CByte(Math.Min(scale, precision)))
            Case dataType Is GetType(Single)
                c.Type = New TdsType(TdsType.FltN, 4)
            Case dataType Is GetType(Double)
                c.Type = New TdsType(TdsType.FltN, 8)
            Case dataType Is GetType(Date)
                c.Type = New TdsType(TdsType.DateTimN, 8)
            Case dataType Is GetType(TimeSpan)
                c.Type = New TdsType(TdsType.TimeN, 0, 0, 7)
            Case dataType Is GetType(Guid)
                c.Type = New TdsType(TdsType.Guid, 16)
            Case dataType Is GetType(Byte())
                c.Type = New TdsType(TdsType.BigVarBinary, If(size >= 1 AndAlso size <= 8000, size, TdsType.Plp))
            Case Else
                c.Type = New TdsType(TdsType.NVarChar, If(size >= 1 AndAlso size <= 4000, size * 2, TdsType.Plp))
        End Select
        Dim nullable As Boolean = Flag(info, "AllowDBNull")
        If Not nullable Then c.Type = c.Type.NotNullable()
        ' fNullable; usUpdateable = 2 for a table's own columns (SqlClient reads only the high bit
        ' of the two, so 1 would mark them read-only); fIdentity.
        c.Flags = If(nullable, 1, 0) Or If(computed OrElse identity, 0, &H8) Or If(identity, &H10, 0)
        Return c
    End Function

    Private Shared Function Flag(info As DataRow, name As String) As Boolean
        Return info.Table.Columns.Contains(name) AndAlso Not IsDBNull(info(name)) AndAlso CBool(info(name))
    End Function

    ''' <summary>
    ''' TABNAME and COLINFO (browse mode, asked for by SqlCommandBuilder): each column's table,
    ''' base name and whether it is a key or an expression.
    ''' </summary>
    Private Sub WriteBrowseInfo(w As TdsWriter, columns As List(Of Column))
        Dim tables As New List(Of String)
        For Each c In columns
            If c.Table <> "" AndAlso Not tables.Contains(c.Table) Then tables.Add(c.Table)
        Next
        Dim names As New TdsWriter()
        For Each t In tables
            names.U8(1)
            names.USVarChar(t)
        Next
        w.LengthPrefixed(TokenTabName, names)
        Dim info As New TdsWriter()
        For i As Integer = 0 To columns.Count - 1
            Dim c As Column = columns(i)
            Dim different As Boolean = c.BaseName <> "" AndAlso Not c.BaseName.Equals(c.Name, StringComparison.Ordinal)
            info.U8(i + 1)
            info.U8(If(c.Table = "", 0, tables.IndexOf(c.Table) + 1))
            info.U8(If(c.Table = "", &H4, 0) Or If(c.IsKey, &H8, 0) Or If(different, &H20, 0))
            If different Then info.BVarChar(c.BaseName)
        Next
        w.LengthPrefixed(TokenColInfo, info)
    End Sub

    Private Sub Done(w As TdsWriter, token As Integer, status As Integer, command As Integer, count As Long)
        w.U8(token)
        _lastDone = CInt(w.Length)
        w.U16(status)
        w.U16(command)
        w.I64(count)
    End Sub

    Private Sub EnvChange(w As TdsWriter, type As Integer, newValue As String, oldValue As String)
        Dim b As New TdsWriter()
        b.U8(type)
        b.BVarChar(newValue)
        b.BVarChar(oldValue)
        w.LengthPrefixed(TokenEnvChange, b)
    End Sub

    Private Sub EnvChangeBinary(w As TdsWriter, type As Integer, newValue As Byte(), oldValue As Byte())
        Dim b As New TdsWriter()
        b.U8(type)
        b.U8(newValue.Length)
        b.Bytes(newValue)
        b.U8(oldValue.Length)
        b.Bytes(oldValue)
        w.LengthPrefixed(TokenEnvChange, b)
    End Sub

    Private Sub WriteError(w As TdsWriter, e As TdsError)
        If _settings.Verbose Then Console.WriteLine("  error " & e.Number & ": " & e.Message)
        Dim b As New TdsWriter()
        b.I32(e.Number)
        b.U8(1)
        b.U8(e.Class)
        b.USVarChar(e.Message)
        b.BVarChar(_settings.ServerName)
        b.BVarChar(_procName)
        ' The line number is always 1, and so is the state written above. SQL Server reports the
        ' line of the batch or procedure where the error was raised.
        b.I32(1)
        w.LengthPrefixed(TokenError, b)
    End Sub

    ''' <summary>The SQL Server error number of a MariaDB error, keeping MariaDB's message.</summary>
    Private Shared Function FromMariaDb(ex As MySqlException) As TdsError
        Dim number As Integer
        Select Case ex.Number
            Case 1146 : number = 208        ' invalid object name
            Case 1054 : number = 207        ' invalid column name
            Case 1064 : number = 102        ' incorrect syntax
            Case 1062 : number = 2627       ' duplicate key
            Case 1048, 1364 : number = 515  ' NULL into a NOT NULL column
            Case 1406 : number = 8152       ' string or binary data would be truncated
            Case 1264, 1690 : number = 8115 ' arithmetic overflow
            Case 1292, 1366, 1265, 1367 : number = 241 ' conversion failed
            Case 1451, 1452 : number = 547  ' foreign key conflict
            Case 1305 : number = 2812       ' no such stored procedure
            Case 1365 : number = 8134       ' divide by zero
            Case 1213 : number = 1205       ' deadlock
            Case 1205 : number = 1222       ' lock request time out
            Case 1044, 1142, 1143, 1370 : number = 229 ' permission denied
            Case Else : number = 50000
        End Select
        Return New TdsError(number, ex.Message)
    End Function

    ' ---- RPC ----

    ''' <summary>RPC requests: sp_executesql (ProcID 10) or a stored procedure by name.</summary>
    Private Sub RunRpc(m As Byte(), w As TdsWriter)
        Dim r As New TdsReader(m)
        r.SkipAllHeaders()
        Do
            Dim nameLength As Integer = r.U16()
            Dim name As String = ""
            Dim procId As Integer = 0
            If nameLength = &HFFFF Then procId = r.U16() Else name = r.Chars(nameLength)
            r.U16()
            Dim parameters As New List(Of RpcParameter)
            While Not r.AtEnd
                Dim b As Byte = r.Data(r.Position)
                If b = &HFF OrElse b = &HFE Then
                    r.Position += 1
                    Exit While
                End If
                Dim p As New RpcParameter()
                p.Name = r.BVarChar()
                p.Status = r.U8()
                p.Type = TdsType.ReadInfo(r)
                p.Value = p.Type.ReadValue(r)
                parameters.Add(p)
            End While
            If procId = 10 OrElse Translator.BareName(name).Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                _procName = "sp_executesql"
                ExecuteSql(parameters, w)
            ElseIf procId <> 0 Then
                _procName = ""
                ' Only ProcID 10 (sp_executesql) is served. SQL Server also takes the other
                ' ProcIDs, such as sp_prepare (11), sp_execute (12) and the cursor procedures,
                ' which end in error 2812 here.
                WriteError(w, New TdsError(2812, "Could not find stored procedure with id " & procId & "."))
                Done(w, TokenDoneProc, DoneError, 0, 0)
            Else
                _procName = Translator.BareName(name)
                CallProcedure(_procName, parameters, w)
            End If
        Loop While Not r.AtEnd
    End Sub

    ''' <summary>sp_executesql @stmt, @params, values...: the statement runs with the values bound.</summary>
    Private Sub ExecuteSql(parameters As List(Of RpcParameter), w As TdsWriter)
        Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For i As Integer = 2 To parameters.Count - 1
            values(parameters(i).Name) = parameters(i).Value
        Next
        Dim sql As String = If(parameters.Count > 0, Convert.ToString(parameters(0).Value), "")
        If Not RunText(sql, values, w, TokenDoneInProc) Then
            Done(w, TokenDoneProc, DoneError, 0, 0)
            Return
        End If
        ReturnStatus(w, 0)
        For i As Integer = 2 To parameters.Count - 1
            If parameters(i).IsOutput Then ReturnValue(w, i, parameters(i), parameters(i).Value)
        Next
        Done(w, TokenDoneProc, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' A stored procedure by name: a MariaDB procedure with the same parameter names (without @),
    ''' OUT/INOUT for the OUTPUT ones. The named RPC parameters are put in the procedure's order;
    ''' output values come back as RETURNVALUE tokens; no row count is reported.
    ''' </summary>
    Private Sub CallProcedure(name As String, parameters As List(Of RpcParameter), w As TdsWriter)
        If _settings.Verbose Then Console.WriteLine("rpc: " & name)
        Try
            Dim declared As New List(Of String())
            Using cmd As New MySqlCommand("SELECT PARAMETER_NAME, PARAMETER_MODE, ORDINAL_POSITION FROM information_schema.PARAMETERS " &
                                          "WHERE SPECIFIC_SCHEMA = DATABASE() AND SPECIFIC_NAME = ? AND ROUTINE_TYPE = 'PROCEDURE' ORDER BY ORDINAL_POSITION", _db)
                cmd.Parameters.Add(New MySqlParameter() With {.Value = name})
                Using rdr = cmd.ExecuteReader()
                    While rdr.Read()
                        declared.Add(New String() {Convert.ToString(rdr(0)), Convert.ToString(rdr(1))})
                    End While
                End Using
            End Using
            If declared.Count = 0 Then
                Using cmd As New MySqlCommand("SELECT COUNT(*) FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = DATABASE() AND ROUTINE_NAME = ? AND ROUTINE_TYPE = 'PROCEDURE'", _db)
                    cmd.Parameters.Add(New MySqlParameter() With {.Value = name})
                    If Convert.ToInt64(cmd.ExecuteScalar()) = 0 Then Throw New TdsError(2812, "Could not find stored procedure '" & name & "'.")
                End Using
            End If
            ' Each RPC parameter's place among the procedure's parameters.
            Dim slot(declared.Count - 1) As RpcParameter
            For Each p In parameters
                Dim bare As String = p.Name.TrimStart("@"c)
                Dim at As Integer = declared.FindIndex(Function(d) d(0).Equals(bare, StringComparison.OrdinalIgnoreCase))
                If at < 0 Then Throw New TdsError(8145, p.Name & " is not a parameter for procedure " & name & ".")
                slot(at) = p
            Next
            Dim args As New List(Of String)
            Dim inputs As New List(Of Object)
            Dim presets As New List(Of String)
            Dim presetValues As New List(Of Object)
            Dim outputs As New List(Of String)
            For i As Integer = 0 To declared.Count - 1
                Dim mode As String = declared(i)(1).ToUpperInvariant()
                Dim value As Object = If(slot(i) Is Nothing, DBNull.Value, slot(i).Value)
                If mode = "IN" Then
                    args.Add("?")
                    inputs.Add(value)
                Else
                    Dim variable As String = "@__rpc" & i
                    args.Add(variable)
                    presets.Add(variable & " = ?")
                    presetValues.Add(If(mode = "INOUT", value, DBNull.Value))
                    outputs.Add(variable)
                End If
            Next
            If presets.Count > 0 Then Execute("SET " & String.Join(", ", presets), presetValues)
            Using cmd As New MySqlCommand("CALL `" & name.Replace("`", "``") & "`(" & String.Join(", ", args) & ")", _db)
                For Each v In inputs
                    cmd.Parameters.Add(New MySqlParameter() With {.Value = v})
                Next
                Using rdr = cmd.ExecuteReader()
                    Do
                        If rdr.FieldCount > 0 Then SendResultSet(rdr, w, TokenDoneInProc)
                    Loop While rdr.NextResult()
                End Using
            End Using
            Dim results As New Dictionary(Of String, Object)
            If outputs.Count > 0 Then
                Using cmd As New MySqlCommand("SELECT " & String.Join(", ", outputs), _db)
                    Using rdr = cmd.ExecuteReader()
                        rdr.Read()
                        For i As Integer = 0 To outputs.Count - 1
                            results(outputs(i)) = rdr.GetValue(i)
                        Next
                    End Using
                End Using
            End If
            ' The return status is always 0, unlike SQL Server, which sends the value given by the
            ' procedure's RETURN statement.
            ReturnStatus(w, 0)
            For i As Integer = 0 To parameters.Count - 1
                Dim p As RpcParameter = parameters(i)
                If Not p.IsOutput Then Continue For
                Dim at As Integer = Array.IndexOf(slot, p)
                Dim variable As String = "@__rpc" & at
                ReturnValue(w, i, p, If(results.ContainsKey(variable), results(variable), p.Value))
            Next
            Done(w, TokenDoneProc, 0, 0, 0)
        Catch ex As MySqlException
            WriteError(w, FromMariaDb(ex))
            Done(w, TokenDoneProc, DoneError, 0, 0)
        Catch ex As TdsError
            WriteError(w, ex)
            Done(w, TokenDoneProc, DoneError, 0, 0)
        End Try
    End Sub

    Private Sub Execute(sql As String, values As List(Of Object))
        Using cmd As New MySqlCommand(sql, _db)
            For Each v In values
                cmd.Parameters.Add(New MySqlParameter() With {.Value = v})
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub ReturnStatus(w As TdsWriter, value As Integer)
        w.U8(TokenReturnStatus)
        w.I32(value)
    End Sub

    ''' <summary>An output parameter's value, in the type the client declared for it.</summary>
    Private Sub ReturnValue(w As TdsWriter, ordinal As Integer, p As RpcParameter, value As Object)
        Dim t As TdsType = p.Type
        ' date and datetime2 output parameters go back as datetime, unlike SQL Server, which
        ' returns an output parameter in the type the client declared for it. A date before 1753
        ' then becomes NULL through Outgoing.
        If t.Code = TdsType.DateN OrElse t.Code = TdsType.DateTime2N Then t = New TdsType(TdsType.DateTimN, 8)
        If TypeOf value Is String AndAlso (t.Code = TdsType.NVarChar OrElse t.Code = TdsType.NChar) AndAlso t.Length <> TdsType.Plp Then
            Dim s As String = DirectCast(value, String)
            If s.Length > t.Length \ 2 Then value = s.Substring(0, t.Length \ 2)
        End If
        If TypeOf value Is Byte() AndAlso (t.Code = TdsType.NVarChar OrElse t.Code = TdsType.NChar) Then
            value = Encoding.UTF8.GetString(DirectCast(value, Byte()))
        End If
        w.U8(TokenReturnValue)
        w.U16(ordinal)
        w.BVarChar(p.Name)
        w.U8(1)
        w.I32(0)
        w.U16(1)
        t.WriteInfo(w)
        t.WriteValue(w, Outgoing(value))
    End Sub

    ' ---- transactions ----

    ''' <summary>Transaction-manager requests: begin (5), commit (7), rollback (8), save (9).</summary>
    Private Function RunTransaction(m As Byte(), w As TdsWriter) As Boolean
        Dim r As New TdsReader(m)
        r.SkipAllHeaders()
        Dim request As Integer = r.U16()
        Try
            Select Case request
                Case 5
                    BeginTransaction(r.U8(), w)
                Case 7, 8
                    r.BVarChar()
                    Dim again As Boolean = Not r.AtEnd AndAlso r.U8() <> 0
                    Execute(If(request = 7, "COMMIT", "ROLLBACK"), New List(Of Object))
                    EnvChangeBinary(w, If(request = 7, 9, 10), New Byte() {}, BitConverter.GetBytes(_transaction))
                    _transaction = 0
                    If again Then BeginTransaction(If(r.AtEnd, CByte(0), r.U8()), w)
                Case 9
                    Execute("SAVEPOINT `" & r.BVarChar().Replace("`", "``") & "`", New List(Of Object))
                Case Else
                    ' Transaction-manager requests other than begin, commit, rollback and save end
                    ' in error 8509 here. These include getting the DTC address (0) and
                    ' propagating a distributed transaction (1), which SQL Server serves.
                    Throw New TdsError(8509, "Distributed transactions are not supported by this server.")
            End Select
            Return True
        Catch ex As MySqlException
            WriteError(w, FromMariaDb(ex))
        Catch ex As TdsError
            WriteError(w, ex)
        End Try
        Return False
    End Function

    Private Sub BeginTransaction(isolation As Byte, w As TdsWriter)
        Dim level As String = Nothing
        Select Case isolation
            Case 1 : level = "READ UNCOMMITTED"
            Case 2 : level = "READ COMMITTED"
            ' Snapshot isolation (5) runs as MariaDB's REPEATABLE READ, unlike SQL Server's
            ' row-versioned SNAPSHOT level. A level outside 1 to 5, such as 0, leaves the
            ' session's level unchanged.
            Case 3, 5 : level = "REPEATABLE READ"
            Case 4 : level = "SERIALIZABLE"
        End Select
        If level IsNot Nothing Then Execute("SET TRANSACTION ISOLATION LEVEL " & level, New List(Of Object))
        Execute("START TRANSACTION", New List(Of Object))
        _transaction = Threading.Interlocked.Increment(_transactions)
        EnvChangeBinary(w, 8, BitConverter.GetBytes(_transaction), New Byte() {})
    End Sub

    ' ---- BACKUP / RESTORE ----

    ''' <summary>
    ''' BACKUP DATABASE d TO DISK = 'file' writes a real dump of the MariaDB database to file
    ''' (mariadb-dump); RESTORE DATABASE d FROM DISK = 'file' loads such a dump back.
    ''' </summary>
    Private Sub BackupOrRestore(words As List(Of SqlToken), restore As Boolean)
        Dim file As String = Nothing
        For i As Integer = 0 To words.Count - 3
            If words(i).Is_("DISK") AndAlso words(i + 1).Is_("=") AndAlso words(i + 2).Kind = TokenKind.Text Then file = Translator.LiteralText(words(i + 2))
        Next
        If words.Count < 3 OrElse Not words(1).Is_("DATABASE") OrElse file Is Nothing Then
            Throw New TdsError(102, "Incorrect syntax near '" & words(0).Value & "'.")
        End If
        Dim name As String = Translator.BareName(words(2).Value)
        Dim path As String = LocalPath(file)
        Dim server As New MySqlConnectionStringBuilder(_settings.MariaDb)
        Dim start As New ProcessStartInfo(If(restore, _settings.ClientCommand, _settings.DumpCommand)) With {
            .UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardInput = restore}
        Dim arguments As String = "--host=" & server.Server & " --port=" & server.Port & " --user=" & Quoted(_user)
        If restore Then
            start.Arguments = arguments & " " & Quoted(name)
        Else
            ' The file is a text dump for the mariadb client, not SQL Server's backup format. A
            ' file written here can't be restored by SQL Server, and a SQL Server .bak can't be
            ' restored here.
            start.Arguments = arguments & " --single-transaction --routines --triggers --result-file=" & Quoted(path) & " " & Quoted(name)
        End If
        start.EnvironmentVariables("MYSQL_PWD") = _password
        If restore AndAlso Not IO.File.Exists(path) Then Throw New TdsError(3201, "Cannot open backup device '" & file & "'. Operating system error 2(The system cannot find the file specified.).")
        Using p As Process = Process.Start(start)
            If restore Then
                Using input As New StreamReader(path)
                    p.StandardInput.Write(input.ReadToEnd())
                End Using
                p.StandardInput.Close()
            End If
            Dim errors As String = p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then
                Throw New TdsError(If(restore, 3013, 3201), If(restore, "RESTORE", "BACKUP") & " DATABASE is terminating abnormally. " & errors.Trim())
            End If
        End Using
    End Sub

    ''' <summary>A Windows path (C:\dir\file.bak) as a path of this machine (/dir/file.bak).</summary>
    Private Shared Function LocalPath(file As String) As String
        If file.Length >= 2 AndAlso file(1) = ":"c AndAlso Char.IsLetter(file(0)) Then file = file.Substring(2)
        Return file.Replace("\"c, "/"c)
    End Function

    Private Shared Function Quoted(s As String) As String
        Return """" & s.Replace("\", "\\").Replace("""", "\""") & """"
    End Function
End Class
