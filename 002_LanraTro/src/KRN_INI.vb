Imports System.Runtime.InteropServices
Imports System.Text
Imports Microsoft.VisualBasic

Module KRN_INI

    ''' <summary>
    ''' Reads and writes one INI file through the Win32 profile API.
    ''' </summary>
    Public Class ArchivosIni
        Private Declare Ansi Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, _
          ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As _
          StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

        Private Declare Ansi Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As _
          String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName _
          As String) As Integer

        Private Declare Ansi Function GetPrivateProfileInt Lib "kernel32.dll" Alias "GetPrivateProfileIntA" (ByVal lpApplicationName As String, _
          ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) _
          As Integer

        ''' <summary>
        ''' This is the same export as WritePrivateProfileStringA, but with Integer parameters, so
        ''' passing 0 sends null pointers. With null section, key and string, Windows flushes the
        ''' cached file to disk.
        ''' </summary>
        Private Declare Ansi Function FlushPrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As _
          Integer, ByVal lpKeyName As Integer, ByVal lpString As Integer, ByVal lpFileName _
          As String) As Integer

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

            ' Flushing after each write lets other readers see the change right away.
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
            FlushPrivateProfileString(0, 0, 0, Me.strFilename)
        End Sub

    End Class

End Module
