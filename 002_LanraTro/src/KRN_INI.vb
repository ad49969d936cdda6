Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic

Module KRN_INI

    ''' <summary>
    ''' Reads and writes one INI file in the format of the Win32 profile API.
    ''' </summary>
    Public Class ArchivosIni
        ' The kernel32 profile calls are not there under Mono. These read and write the same INI
        ' format in managed code, with what the Win32 calls give back: [Section] and key=value
        ' lines, ";" lines as comments, names matched without regard to case, values trimmed and
        ' one pair of surrounding quotes dropped, and the default for a missing file, section or
        ' key. Every call reads or rewrites the whole file, so another reader, in this process or
        ' another, sees a write at once.
        Private Shared Function GetPrivateProfileString(ByVal lpApplicationName As String, _
          ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As _
          StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

            Dim sValor As String = LeerValor(lpApplicationName, lpKeyName, lpFileName)
            If sValor Is Nothing Then sValor = If(lpDefault, "").TrimEnd()
            If sValor.Length > nSize - 1 Then sValor = sValor.Substring(0, nSize - 1)
            lpReturnedString.Length = 0
            lpReturnedString.Append(sValor)
            Return sValor.Length
        End Function

        Private Shared Function WritePrivateProfileString(ByVal lpApplicationName As _
          String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName _
          As String) As Integer

            Try
                Dim lineas As New List(Of String)(If(LeerLineas(lpFileName), New String() {}))
                Dim iSeccion As Integer = lineas.FindIndex(Function(l) String.Equals(NombreSeccion(l), _
                  lpApplicationName.Trim, StringComparison.OrdinalIgnoreCase))
                If iSeccion < 0 Then
                    lineas.Add("[" & lpApplicationName & "]")
                    iSeccion = lineas.Count - 1
                End If
                ' The section runs to the next header; a new key goes after its last non-blank line.
                Dim iFin As Integer = iSeccion + 1
                Dim iUltima As Integer = iSeccion
                Dim iClave As Integer = -1
                Do While iFin < lineas.Count AndAlso NombreSeccion(lineas(iFin)) Is Nothing
                    If lineas(iFin).Trim <> "" Then iUltima = iFin
                    If iClave < 0 AndAlso String.Equals(NombreClave(lineas(iFin)), lpKeyName.Trim, StringComparison.OrdinalIgnoreCase) Then iClave = iFin
                    iFin += 1
                Loop
                If iClave >= 0 Then
                    lineas(iClave) = lpKeyName & "=" & lpString
                Else
                    lineas.Insert(iUltima + 1, lpKeyName & "=" & lpString)
                End If
                File.WriteAllText(lpFileName, String.Join(vbCrLf, lineas) & vbCrLf, Ansi)
                Return 1
            Catch ex As IOException
                Return 0
            Catch ex As UnauthorizedAccessException
                Return 0
            End Try
        End Function

        Private Shared Function GetPrivateProfileInt(ByVal lpApplicationName As String, _
          ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) _
          As Integer

            ' As in Win32: a missing or empty value gives the default; otherwise an optional sign
            ' and the leading decimal digits count, so "12abc" is 12 and "True" is 0.
            Dim sValor As String = LeerValor(lpApplicationName, lpKeyName, lpFileName)
            If String.IsNullOrEmpty(sValor) Then Return nDefault
            Dim m As Match = Regex.Match(sValor, "^([+-]?)(\d*)")
            Dim n As Long = 0
            For Each c As Char In m.Groups(2).Value
                n = (n * 10 + AscW(c) - 48) And &HFFFFFFFFL
            Next
            If m.Groups(1).Value = "-" Then n = -n
            Return BitConverter.ToInt32(BitConverter.GetBytes(n), 0)
        End Function

        ''' <summary>
        ''' The trimmed value of the first matching key, without one pair of surrounding quotes, or
        ''' Nothing when the file, the section or the key is missing.
        ''' </summary>
        Private Shared Function LeerValor(ByVal Seccion As String, ByVal Clave As String, ByVal Archivo As String) As String
            Dim lineas() As String
            Try
                lineas = LeerLineas(Archivo)
            Catch ex As IOException
                Return Nothing
            Catch ex As UnauthorizedAccessException
                Return Nothing
            End Try
            Dim bEnSeccion As Boolean = False
            For Each linea As String In If(lineas, New String() {})
                If NombreSeccion(linea) IsNot Nothing Then
                    bEnSeccion = String.Equals(NombreSeccion(linea), Seccion.Trim, StringComparison.OrdinalIgnoreCase)
                ElseIf bEnSeccion AndAlso String.Equals(NombreClave(linea), Clave.Trim, StringComparison.OrdinalIgnoreCase) Then
                    Dim i As Integer = linea.IndexOf("="c)
                    Dim sValor As String = If(i < 0, "", linea.Substring(i + 1).Trim)
                    If sValor.Length > 1 AndAlso (sValor(0) = """"c OrElse sValor(0) = "'"c) AndAlso sValor(sValor.Length - 1) = sValor(0) Then
                        sValor = sValor.Substring(1, sValor.Length - 2)
                    End If
                    Return sValor
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' The code page of the profile files, as Windows' profile calls read them (ANSI, 1252 for
        ''' Spanish); under Mono Encoding.Default follows the C locale and loses the accents.
        ''' </summary>
        Private Shared ReadOnly Ansi As Encoding = Encoding.GetEncoding(1252)

        ''' <summary>
        ''' The lines of the file, or Nothing when it is missing; a file that cannot be read throws.
        ''' It is opened, not looked up with File.Exists, which under Mono does not find a "C:\..."
        ''' path that MONO_IOMAP opens.
        ''' </summary>
        Private Shared Function LeerLineas(ByVal Archivo As String) As String()
            Try
                Using fs As New FileStream(Archivo, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete), _
                  sr As New StreamReader(fs, Ansi)
                    Dim texto As String = sr.ReadToEnd
                    If texto.EndsWith(vbLf) Then texto = texto.Substring(0, texto.Length - 1)
                    If texto.EndsWith(vbCr) Then texto = texto.Substring(0, texto.Length - 1)
                    Return If(texto = "", New String() {}, texto.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None))
                End Using
            Catch ex As FileNotFoundException
                Return Nothing
            Catch ex As DirectoryNotFoundException
                Return Nothing
            End Try
        End Function

        ''' <summary>The name inside "[...]", or Nothing when the line is no section header.</summary>
        Private Shared Function NombreSeccion(ByVal Linea As String) As String
            Dim s As String = Linea.Trim
            If Not s.StartsWith("[") Then Return Nothing
            Dim i As Integer = s.IndexOf("]"c)
            Return If(i < 0, s.Substring(1), s.Substring(1, i - 1)).Trim
        End Function

        ''' <summary>The trimmed name before "=", or Nothing for a comment line.</summary>
        Private Shared Function NombreClave(ByVal Linea As String) As String
            Dim s As String = Linea.Trim
            If s.StartsWith(";") Then Return Nothing
            Dim i As Integer = s.IndexOf("="c)
            Return If(i < 0, s, s.Substring(0, i)).Trim
        End Function

        Private strFilename As String

        Public Sub New(ByVal Filename As String)
            Me.strFilename = Filename
        End Sub

        Public ReadOnly Property FileName() As String
            Get
                Return strFilename
            End Get
        End Property

        Public Function GetString(ByVal Section As String, ByVal Key As String, ByVal _
          [Default] As String) As String
            Dim sResult As String
            Dim iChars As Integer
            ' Values longer than 255 characters come back truncated.
            Dim sbFont As New StringBuilder(256)

            iChars = GetPrivateProfileString(Section, Key, [Default], sbFont, sbFont. _
              Capacity, Me.strFilename)

            ' A key that is present but empty returns 0 characters, so it also reads as Default.
            If iChars > 0 Then
                sResult = Microsoft.VisualBasic.Left(sbFont.ToString, iChars)
            Else
                sResult = [Default]
            End If

            Return sResult
        End Function

        Public Function GetInteger(ByVal Section As String, ByVal Key As String, ByVal _
          [Default] As Integer) As Integer

            Return GetPrivateProfileInt(Section, Key, [Default], strFilename)
        End Function

        Public Function GetBoolean(ByVal Section As String, ByVal Key As String, ByVal _
          [Default] As Boolean) As Boolean

            ' A True default is passed as -1. Any nonzero stored value reads as True.
            Return (GetPrivateProfileInt(Section, Key, ([Default] = True), strFilename) <> 0)
        End Function

        Public Sub WriteString(ByVal Section As String, ByVal Key As String, ByVal Value As _
          String)

            WritePrivateProfileString(Section, Key, Value, Me.strFilename)

            Flush()

        End Sub

        Public Sub WriteInteger(ByVal Section As String, ByVal Key As String, ByVal Value _
          As Integer)

            ' The Integer is implicitly converted to its decimal text.
            WriteString(Section, Key, Value)
            Flush()

        End Sub

        Public Sub WriteBoolean(ByVal Section As String, ByVal Key As String, ByVal Value _
          As Boolean)

            ' CInt(True) is -1, so True is stored as "-1" and False as "0".
            WriteString(Section, Key, CInt(Value))
            Flush()

        End Sub

        Private Sub Flush()
            ' WritePrivateProfileString rewrites the whole file at once, so nothing is left to flush.
        End Sub

    End Class

End Module
