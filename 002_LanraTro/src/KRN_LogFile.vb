' Appends timestamped error records to control.txt in the application's base directory. When the
' file does not exist yet, it is created and a start-of-log line is written before the first
' record.
Imports System.IO

Module KRN_LogFile

    Private FILE_NAME As String = System.AppDomain.CurrentDomain.BaseDirectory() & "\control.txt"

    Public Class ArchivoLog

        Public Sub GUARDAR_LOG(ByVal CodInternoArchivoError As String, ByVal NroError As String, ByVal Descripcion As String)
            ' Record layout: timestamp, internal code in square brackets, number in parentheses,
            ' then the description.
            Dim sLinea As String = Now.ToString & "[ " & CodInternoArchivoError & " ] ( " & NroError & " ) " & Descripcion

            If File.Exists(FILE_NAME) Then
                Using w As StreamWriter = File.AppendText(FILE_NAME)
                    w.WriteLine(sLinea)
                    w.Close()
                End Using
            Else
                Dim fs As New StreamWriter(FILE_NAME)
                Using fs
                    fs.WriteLine(Now.ToString & " Inicio Log")
                    fs.WriteLine(sLinea)
                    fs.Close()
                End Using
            End If
        End Sub

    End Class

End Module
