' Stand-in for Microsoft SQL Server: the TDS 7.4 wire format (packets, and the little-endian
' reader and writer of message bodies). Written from the MS-TDS documentation.
Imports System.Net.Sockets

''' <summary>TDS packet types (MS-TDS 2.2.3.1.1).</summary>
Friend Module TdsPacket
    Public Const SqlBatch As Byte = &H1
    Public Const Rpc As Byte = &H3
    Public Const TabularResult As Byte = &H4
    Public Const Attention As Byte = &H6
    Public Const TransactionManager As Byte = &HE
    Public Const Login7 As Byte = &H10
    Public Const PreLogin As Byte = &H12

    Public Const StatusEom As Byte = &H1
    Public Const StatusResetConnection As Byte = &H8
    Public Const StatusResetConnectionSkipTran As Byte = &H10
End Module

''' <summary>Reads and writes whole TDS messages, made of packets of at most PacketSize bytes.</summary>
Friend Class TdsChannel
    Private ReadOnly _stream As NetworkStream
    Public PacketSize As Integer = 4096

    Public Sub New(stream As NetworkStream)
        _stream = stream
    End Sub

    ''' <summary>
    ''' Reads packets until the one marked end-of-message and returns their joined data, or Nothing
    ''' when the client has closed the connection. Status is the first packet's status byte.
    ''' </summary>
    Public Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim body As New MemoryStream()
        Dim first As Boolean = True
        Dim header(7) As Byte
        Do
            If Not ReadExactly(header, 8) Then Return Nothing
            Dim length As Integer = (CInt(header(2)) << 8) Or header(3)
            If length < 8 Then Throw New InvalidDataException("TDS packet shorter than its header")
            Dim data(length - 9) As Byte
            If Not ReadExactly(data, length - 8) Then Return Nothing
            If first Then
                type = header(0)
                status = header(1)
                first = False
            End If
            body.Write(data, 0, data.Length)
            If (header(1) And StatusEom) <> 0 Then Exit Do
        Loop
        Return body.ToArray()
    End Function

    Private Function ReadExactly(buffer As Byte(), count As Integer) As Boolean
        Dim done As Integer = 0
        While done < count
            Dim n As Integer = _stream.Read(buffer, done, count - done)
            If n <= 0 Then Return False
            done += n
        End While
        Return True
    End Function

    ''' <summary>Sends data as one message, cut into packets of PacketSize bytes.</summary>
    Public Sub WriteMessage(type As Byte, data As Byte())
        Dim room As Integer = PacketSize - 8
        Dim offset As Integer = 0
        Dim packetId As Byte = 1
        Do
            Dim n As Integer = Math.Min(room, data.Length - offset)
            Dim last As Boolean = offset + n >= data.Length
            Dim packet(n + 7) As Byte
            packet(0) = type
            packet(1) = If(last, StatusEom, CByte(0))
            packet(2) = CByte((n + 8) >> 8)
            packet(3) = CByte((n + 8) And &HFF)
            packet(6) = packetId
            Buffer.BlockCopy(data, offset, packet, 8, n)
            _stream.Write(packet, 0, packet.Length)
            offset += n
            packetId = CByte((packetId + 1) And &HFF)
            If last Then Exit Do
        Loop
        _stream.Flush()
    End Sub
End Class

''' <summary>Reads the little-endian fields of a message body.</summary>
Friend Class TdsReader
    Public ReadOnly Data As Byte()
    Public Position As Integer

    Public Sub New(data As Byte())
        Me.Data = data
    End Sub

    Public ReadOnly Property AtEnd As Boolean
        Get
            Return Position >= Data.Length
        End Get
    End Property

    Public Function U8() As Byte
        Dim b As Byte = Data(Position)
        Position += 1
        Return b
    End Function

    Public Function U16() As Integer
        Dim v As Integer = BitConverter.ToUInt16(Data, Position)
        Position += 2
        Return v
    End Function

    Public Function I32() As Integer
        Dim v As Integer = BitConverter.ToInt32(Data, Position)
        Position += 4
        Return v
    End Function

    Public Function I64() As Long
        Dim v As Long = BitConverter.ToInt64(Data, Position)
        Position += 8
        Return v
    End Function

    Public Function Bytes(count As Integer) As Byte()
        Dim b(count - 1) As Byte
        Buffer.BlockCopy(Data, Position, b, 0, count)
        Position += count
        Return b
    End Function

    ''' <summary>count UCS-2 characters.</summary>
    Public Function Chars(count As Integer) As String
        Dim s As String = Encoding.Unicode.GetString(Data, Position, count * 2)
        Position += count * 2
        Return s
    End Function

    ''' <summary>B_VARCHAR: a one-byte character count and the characters.</summary>
    Public Function BVarChar() As String
        Return Chars(U8())
    End Function

    ''' <summary>Skips ALL_HEADERS, which starts with its own total length.</summary>
    Public Sub SkipAllHeaders()
        Dim total As Integer = BitConverter.ToInt32(Data, Position)
        Position += total
    End Sub
End Class

''' <summary>Builds a message body (tokens) with little-endian fields.</summary>
Friend Class TdsWriter
    Private ReadOnly _ms As New MemoryStream()

    Public ReadOnly Property Length As Long
        Get
            Return _ms.Length
        End Get
    End Property

    Public Sub U8(v As Integer)
        _ms.WriteByte(CByte(v And &HFF))
    End Sub

    Public Sub U16(v As Integer)
        _ms.WriteByte(CByte(v And &HFF))
        _ms.WriteByte(CByte((v >> 8) And &HFF))
    End Sub

    Public Sub I32(v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub I64(v As Long)
        Bytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub Bytes(b As Byte())
        _ms.Write(b, 0, b.Length)
    End Sub

    Public Sub Chars(s As String)
        Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>B_VARCHAR: one-byte character count.</summary>
    Public Sub BVarChar(s As String)
        If s Is Nothing Then s = ""
        If s.Length > 255 Then s = s.Substring(0, 255)
        U8(s.Length)
        Chars(s)
    End Sub

    ''' <summary>US_VARCHAR: two-byte character count.</summary>
    Public Sub USVarChar(s As String)
        If s Is Nothing Then s = ""
        U16(s.Length)
        Chars(s)
    End Sub

    ''' <summary>Writes a token whose body starts with its two-byte length.</summary>
    Public Sub LengthPrefixed(token As Integer, body As TdsWriter)
        U8(token)
        Dim b As Byte() = body.ToArray()
        U16(b.Length)
        Bytes(b)
    End Sub

    ''' <summary>Clears bits of the byte written at offset (the MORE bit of a DONE already written).</summary>
    Public Sub ClearBit(offset As Integer, bits As Integer)
        Dim data As Byte() = _ms.GetBuffer()
        data(offset) = CByte(data(offset) And Not bits)
    End Sub

    Public Function ToArray() As Byte()
        Return _ms.ToArray()
    End Function
End Class
