' Stand-in for Microsoft SQL Server: TDS data types (TYPE_INFO and values, MS-TDS 2.2.5) both
' ways: the parameters the client sends and the columns and output values sent back.
Imports System.Globalization
Imports System.Numerics

''' <summary>
''' Converts SQL Server TDS type descriptions and values in both directions. ReadInfo parses a
''' TYPE_INFO into a TdsType, whose ReadValue then decodes each incoming value, while WriteInfo and
''' WriteValue emit column metadata and row values for the client. Codes outside the listed
''' constants make ReadInfo throw NotSupportedException, unlike SQL Server, which also has types
''' such as xml and sql_variant.
''' </summary>
Friend Class TdsType
    Public Const IntN As Byte = &H26
    Public Const BitN As Byte = &H68
    Public Const FltN As Byte = &H6D
    Public Const DecimalN As Byte = &H6A
    Public Const NumericN As Byte = &H6C
    Public Const MoneyN As Byte = &H6E
    Public Const DateTimN As Byte = &H6F
    Public Const Guid As Byte = &H24
    Public Const NVarChar As Byte = &HE7
    Public Const NChar As Byte = &HEF
    Public Const BigVarChar As Byte = &HA7
    Public Const BigChar As Byte = &HAF
    Public Const BigVarBinary As Byte = &HA5
    Public Const BigBinary As Byte = &HAD
    Public Const NText As Byte = &H63
    Public Const Text As Byte = &H23
    Public Const Image As Byte = &H22
    Public Const DateN As Byte = &H28
    Public Const TimeN As Byte = &H29
    Public Const DateTime2N As Byte = &H2A
    Public Const Int1 As Byte = &H30
    Public Const Bit As Byte = &H32
    Public Const Int2 As Byte = &H34
    Public Const Int4 As Byte = &H38
    Public Const DateTim4 As Byte = &H3A
    Public Const Flt4 As Byte = &H3B
    Public Const Money As Byte = &H3C
    Public Const DateTime As Byte = &H3D
    Public Const Flt8 As Byte = &H3E
    Public Const Money4 As Byte = &H7A
    Public Const Int8 As Byte = &H7F

    ''' <summary>Max length: 0xFFFF marks the long (PLP) form of varchar/varbinary.</summary>
    Public Const Plp As Integer = &HFFFF

    ''' <summary>SQL_Latin1_General_CP1_CI_AS: LCID 0x0409, ignore case/kana/width, sort id 52.</summary>
    Public Shared ReadOnly DefaultCollation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    ''' <summary>
    ''' Non-Unicode text is always converted with code page 1252 (or Latin-1) whatever collation
    ''' TYPE_INFO carries, whereas SQL Server takes the code page from each column's collation.
    ''' </summary>
    Private Shared ReadOnly Latin As Encoding = WindowsLatin()
    Private Shared ReadOnly BaseDate As New Date(1900, 1, 1)

    ''' <summary>Code page 1252 of the collation above (Latin-1 where Mono lacks it).</summary>
    Private Shared Function WindowsLatin() As Encoding
        Try
            Return Encoding.GetEncoding(1252)
        Catch ex As Exception
            Return Encoding.GetEncoding(28591)
        End Try
    End Function

    Public Code As Byte
    Public Length As Integer
    Public Precision As Byte
    Public Scale As Byte
    Public Collation As Byte() = DefaultCollation

    Public Sub New(code As Byte, Optional length As Integer = 0, Optional precision As Byte = 0, Optional scale As Byte = 0)
        Me.Code = code
        Me.Length = length
        Me.Precision = precision
        Me.Scale = scale
    End Sub

    Private ReadOnly Property IsCharacter As Boolean
        Get
            Return Code = NVarChar OrElse Code = NChar OrElse Code = BigVarChar OrElse Code = BigChar OrElse Code = NText OrElse Code = Text
        End Get
    End Property

    Private ReadOnly Property IsUnicode As Boolean
        Get
            Return Code = NVarChar OrElse Code = NChar OrElse Code = NText
        End Get
    End Property

    ''' <summary>Fixed-length types have no length byte in TYPE_INFO nor before their values.</summary>
    Private ReadOnly Property FixedSize As Integer
        Get
            Select Case Code
                Case Int1, Bit : Return 1
                Case Int2 : Return 2
                Case Int4, DateTim4, Flt4, Money4 : Return 4
                Case Money, DateTime, Flt8, Int8 : Return 8
                Case Else : Return 0
            End Select
        End Get
    End Property

    ''' <summary>The variable-length type (INTN, BITN, ...) of a fixed-length one (INT4, BIT, ...).</summary>
    Private ReadOnly Property NullableCode As Byte
        Get
            Select Case Code
                Case Int1, Int2, Int4, Int8 : Return IntN
                Case Bit : Return BitN
                Case Flt4, Flt8 : Return FltN
                Case DateTim4, DateTime : Return DateTimN
                Case Money, Money4 : Return MoneyN
                Case Else : Return Code
            End Select
        End Get
    End Property

    ''' <summary>
    ''' The fixed-length form of this type for a NOT NULL column: SqlClient reads the values of a
    ''' column without fNullable in the fixed format (no length byte), whatever TYPE_INFO says.
    ''' </summary>
    Public Function NotNullable() As TdsType
        Dim fixedCode As Byte = Code
        Select Case Code
            Case IntN : fixedCode = If(Length = 1, Int1, If(Length = 2, Int2, If(Length = 4, Int4, Int8)))
            Case BitN : fixedCode = Bit
            Case FltN : fixedCode = If(Length = 4, Flt4, Flt8)
            Case DateTimN : fixedCode = If(Length = 4, DateTim4, DateTime)
            Case MoneyN : fixedCode = If(Length = 4, Money4, Money)
        End Select
        Return New TdsType(fixedCode, Length, Precision, Scale) With {.Collation = Collation}
    End Function

    ' ---- TYPE_INFO ----

    Public Shared Function ReadInfo(r As TdsReader) As TdsType
        Dim t As New TdsType(r.U8())
        If t.FixedSize > 0 Then Return t
        Select Case t.Code
            Case IntN, BitN, FltN, MoneyN, DateTimN, Guid
                t.Length = r.U8()
            Case DecimalN, NumericN
                t.Length = r.U8()
                t.Precision = r.U8()
                t.Scale = r.U8()
            Case NVarChar, NChar, BigVarChar, BigChar
                t.Length = r.U16()
                t.Collation = r.Bytes(5)
            Case BigVarBinary, BigBinary
                t.Length = r.U16()
            Case NText, Text
                t.Length = r.I32()
                t.Collation = r.Bytes(5)
            Case Image
                t.Length = r.I32()
            Case DateN
            Case TimeN, DateTime2N
                t.Scale = r.U8()
            Case Else
                Throw New NotSupportedException("TDS type 0x" & Hex(t.Code) & " is not supported by this stand-in")
        End Select
        Return t
    End Function

    Public Sub WriteInfo(w As TdsWriter)
        w.U8(Code)
        If FixedSize > 0 Then Return
        ' DATETIME2N gets no scale byte here, and TEXT, NTEXT and IMAGE get only their type byte,
        ' whereas in MS-TDS their TYPE_INFO also carries a scale, or a length plus a collation for
        ' the text types.
        Select Case Code
            Case IntN, BitN, FltN, MoneyN, DateTimN, Guid
                w.U8(Length)
            Case DecimalN, NumericN
                w.U8(Length)
                w.U8(Precision)
                w.U8(Scale)
            Case NVarChar, NChar, BigVarChar, BigChar
                w.U16(Length)
                w.Bytes(Collation)
            Case BigVarBinary, BigBinary
                w.U16(Length)
            Case TimeN
                w.U8(Scale)
        End Select
    End Sub

    ' ---- values sent by the client ----

    ''' <summary>Reads one value; NULL comes back as DBNull.Value.</summary>
    Public Function ReadValue(r As TdsReader) As Object
        If FixedSize > 0 Then Return Decode(r.Bytes(FixedSize))
        Select Case Code
            Case NVarChar, NChar, BigVarChar, BigChar, BigVarBinary, BigBinary
                If Length = Plp Then Return ReadPlp(r)
                Dim n As Integer = r.U16()
                If n = &HFFFF Then Return DBNull.Value
                Return Decode(r.Bytes(n))
            Case NText, Text, Image
                Dim n As Integer = r.I32()
                If n = -1 Then Return DBNull.Value
                Return Decode(r.Bytes(n))
            Case Else
                Dim n As Integer = r.U8()
                If n = 0 Then Return DBNull.Value
                Return Decode(r.Bytes(n))
        End Select
    End Function

    Private Function ReadPlp(r As TdsReader) As Object
        Dim total As Long = r.I64()
        If total = -1 Then Return DBNull.Value
        Dim ms As New MemoryStream()
        Do
            Dim chunk As Integer = r.I32()
            If chunk = 0 Then Exit Do
            ms.Write(r.Bytes(chunk), 0, chunk)
        Loop
        Return Decode(ms.ToArray())
    End Function

    Private Function Decode(b As Byte()) As Object
        If IsCharacter Then
            If IsUnicode Then Return Encoding.Unicode.GetString(b)
            Return Latin.GetString(b)
        End If
        Select Case Code
            Case BigVarBinary, BigBinary, Image
                Return b
            Case IntN, Int1, Int2, Int4, Int8
                Select Case b.Length
                    Case 1 : Return CInt(b(0))
                    Case 2 : Return CInt(BitConverter.ToInt16(b, 0))
                    Case 4 : Return BitConverter.ToInt32(b, 0)
                    Case Else : Return BitConverter.ToInt64(b, 0)
                End Select
            Case BitN, Bit
                Return b(0) <> 0
            Case FltN, Flt4, Flt8
                If b.Length = 4 Then Return CDbl(BitConverter.ToSingle(b, 0))
                Return BitConverter.ToDouble(b, 0)
            Case MoneyN, Money, Money4
                If b.Length = 4 Then Return CDec(BitConverter.ToInt32(b, 0)) / 10000D
                Dim v As Long = (CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4)
                Return CDec(v) / 10000D
            Case DecimalN, NumericN
                Dim magnitude(b.Length - 1) As Byte
                Buffer.BlockCopy(b, 1, magnitude, 0, b.Length - 1)
                Dim n As New BigInteger(magnitude)
                Dim v As Decimal = CDec(n) / CDec(BigInteger.Pow(10, Scale))
                Return If(b(0) = 0, -v, v)
            Case DateTimN, DateTime, DateTim4
                If b.Length = 4 Then
                    Return BaseDate.AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                End If
                Dim ticks As Long = BitConverter.ToUInt32(b, 4)
                Return BaseDate.AddDays(BitConverter.ToInt32(b, 0)).AddTicks((ticks * 10000000L + 150) \ 300)
            Case Guid
                Return New System.Guid(b)
            Case DateN
                Return Date.MinValue.AddDays(b(0) Or (CInt(b(1)) << 8) Or (CInt(b(2)) << 16))
            Case TimeN
                Return New TimeSpan(TimeTicks(b, b.Length))
            Case DateTime2N
                Dim timeLength As Integer = b.Length - 3
                Dim days As Integer = b(timeLength) Or (CInt(b(timeLength + 1)) << 8) Or (CInt(b(timeLength + 2)) << 16)
                Return Date.MinValue.AddDays(days).AddTicks(TimeTicks(b, timeLength))
        End Select
        Throw New NotSupportedException("TDS type 0x" & Hex(Code))
    End Function

    ''' <summary>The time part of TIME/DATETIME2: units of 10^-Scale seconds, in 100 ns ticks.</summary>
    Private Function TimeTicks(b As Byte(), count As Integer) As Long
        Dim units As Long = 0
        For i As Integer = count - 1 To 0 Step -1
            units = (units << 8) Or b(i)
        Next
        For i As Integer = Scale To 6
            units *= 10
        Next
        Return units
    End Function

    ' ---- values sent to the client ----

    ''' <summary>Writes value (DBNull or Nothing for NULL) in this type's row format.</summary>
    Public Sub WriteValue(w As TdsWriter, value As Object)
        Dim isNull As Boolean = value Is Nothing OrElse TypeOf value Is DBNull
        If FixedSize > 0 Then
            w.Bytes(If(isNull, New Byte(FixedSize - 1) {}, Encode(value)))
            Return
        End If
        Select Case Code
            Case NVarChar, NChar, BigVarChar, BigChar, BigVarBinary, BigBinary
                Dim b As Byte() = If(isNull, Nothing, Encode(value))
                If Length = Plp Then
                    If isNull Then
                        w.I64(-1)
                    Else
                        w.I64(b.Length)
                        If b.Length > 0 Then
                            w.I32(b.Length)
                            w.Bytes(b)
                        End If
                        w.I32(0)
                    End If
                ElseIf isNull Then
                    w.U16(&HFFFF)
                Else
                    w.U16(b.Length)
                    w.Bytes(b)
                End If
            Case Else
                If isNull Then
                    w.U8(0)
                Else
                    Dim b As Byte() = Encode(value)
                    w.U8(b.Length)
                    w.Bytes(b)
                End If
        End Select
    End Sub

    Private Function Encode(value As Object) As Byte()
        Dim length As Integer = If(FixedSize > 0, FixedSize, Me.Length)
        ' No case covers DATEN or DATETIME2N, so writing such a value throws NotSupportedException
        ' in this stub, unlike SQL Server.
        Select Case NullableCode
            Case NVarChar, NChar
                Return Encoding.Unicode.GetBytes(AsText(value))
            Case BigVarChar, BigChar
                Return Latin.GetBytes(AsText(value))
            Case BigVarBinary, BigBinary
                If TypeOf value Is Byte() Then Return DirectCast(value, Byte())
                Return Encoding.UTF8.GetBytes(AsText(value))
            Case IntN
                Dim v As Long = Convert.ToInt64(value, CultureInfo.InvariantCulture)
                Select Case length
                    Case 1 : Return {CByte(v)}
                    Case 2 : Return BitConverter.GetBytes(CShort(v))
                    Case 4 : Return BitConverter.GetBytes(CInt(v))
                    Case Else : Return BitConverter.GetBytes(v)
                End Select
            Case BitN
                Return {If(AsBoolean(value), CByte(1), CByte(0))}
            Case FltN
                If length = 4 Then Return BitConverter.GetBytes(Convert.ToSingle(value, CultureInfo.InvariantCulture))
                Return BitConverter.GetBytes(Convert.ToDouble(value, CultureInfo.InvariantCulture))
            Case MoneyN
                Dim v As Long = CLng(Decimal.Round(Convert.ToDecimal(value, CultureInfo.InvariantCulture) * 10000D))
                If length = 4 Then Return BitConverter.GetBytes(CInt(v))
                Dim b(7) As Byte
                Buffer.BlockCopy(BitConverter.GetBytes(CInt(v >> 32)), 0, b, 0, 4)
                Buffer.BlockCopy(BitConverter.GetBytes(CUInt(v And &HFFFFFFFFL)), 0, b, 4, 4)
                Return b
            Case DecimalN, NumericN
                Return EncodeDecimal(Convert.ToDecimal(value, CultureInfo.InvariantCulture))
            Case DateTimN
                Dim d As Date = AsDate(value)
                Dim days As Integer = CInt(Math.Floor((d.Date - BaseDate).TotalDays))
                If length = 4 Then
                    Dim b(3) As Byte
                    Buffer.BlockCopy(BitConverter.GetBytes(CUShort(days)), 0, b, 0, 2)
                    Buffer.BlockCopy(BitConverter.GetBytes(CUShort(d.Hour * 60 + d.Minute)), 0, b, 2, 2)
                    Return b
                End If
                Dim ticks As Long = (d.TimeOfDay.Ticks * 300L + 5000000L) \ 10000000L
                Dim r(7) As Byte
                Buffer.BlockCopy(BitConverter.GetBytes(days), 0, r, 0, 4)
                Buffer.BlockCopy(BitConverter.GetBytes(CUInt(ticks)), 0, r, 4, 4)
                Return r
            Case Guid
                If TypeOf value Is System.Guid Then Return DirectCast(value, System.Guid).ToByteArray()
                Return New System.Guid(AsText(value)).ToByteArray()
            Case TimeN
                Dim ts As TimeSpan = If(TypeOf value Is TimeSpan, DirectCast(value, TimeSpan), TimeSpan.Parse(AsText(value)))
                ' Always writes five bytes of 100 ns ticks, the layout of scale 7, whatever Scale
                ' holds, whereas SQL Server sends 3 to 5 bytes counted in units of 10^-Scale
                ' seconds.
                Dim b(4) As Byte
                Buffer.BlockCopy(BitConverter.GetBytes(ts.Ticks), 0, b, 0, 5)
                Return b
        End Select
        Throw New NotSupportedException("TDS type 0x" & Hex(Code))
    End Function

    ''' <summary>sign byte and a 16-byte magnitude, value scaled by 10^Scale.</summary>
    Private Function EncodeDecimal(v As Decimal) As Byte()
        v = Decimal.Round(v, Math.Min(CInt(Scale), 28), MidpointRounding.AwayFromZero)
        Dim bits As Integer() = Decimal.GetBits(v)
        Dim ownScale As Integer = (bits(3) >> 16) And &HFF
        Dim raw(12) As Byte
        Buffer.BlockCopy(bits, 0, raw, 0, 12)
        Dim n As New BigInteger(raw)
        n *= BigInteger.Pow(10, Scale - ownScale)
        Dim magnitude As Byte() = n.ToByteArray()
        ' The value always takes 17 bytes whatever the precision, where SQL Server sends 5, 9, 13
        ' or 17 bytes according to the precision.
        Dim b(16) As Byte
        b(0) = If(v < 0, CByte(0), CByte(1))
        Buffer.BlockCopy(magnitude, 0, b, 1, Math.Min(16, magnitude.Length))
        Return b
    End Function

    Private Shared Function AsText(value As Object) As String
        If TypeOf value Is Date Then Return DirectCast(value, Date).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
        If TypeOf value Is Byte() Then Return Encoding.UTF8.GetString(DirectCast(value, Byte()))
        Return Convert.ToString(value, CultureInfo.InvariantCulture)
    End Function

    Private Shared Function AsBoolean(value As Object) As Boolean
        If TypeOf value Is String Then
            Dim s As String = DirectCast(value, String).Trim()
            If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return True
            If s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return False
            Return Val(s) <> 0
        End If
        Return Convert.ToBoolean(value)
    End Function

    Private Shared Function AsDate(value As Object) As Date
        If TypeOf value Is Date Then Return DirectCast(value, Date)
        Return Date.Parse(AsText(value), CultureInfo.InvariantCulture)
    End Function
End Class
