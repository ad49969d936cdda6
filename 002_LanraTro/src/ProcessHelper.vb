Imports System.Threading

Public Class ProcessHelper
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As IntPtr) As Boolean
    Private Declare Function ShowWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean

    Private Const SW_MINIMIZE As Integer = 6
    Private Const SW_MAXIMIZE As Integer = 3

    ''' <summary>
    ''' Every running VELNEVEX instance is stopped before config.ini is written, so the new instance
    ''' starts with the current TEST flag.
    ''' </summary>
    Public Shared Sub ManejarProcesoVELNEVEX()

        Dim processName As String = "VELNEVEX"
        Dim processPath As String = PathPRG & "VELNEVEX.exe"
        processPath = RUTA_LOCAL(processPath)

        Try

            Dim invoice As System.Diagnostics.Process
            For Each invoice In System.Diagnostics.Process.GetProcessesByName(processName)
                invoice.Kill()
                invoice.WaitForExit()
            Next

            Dim ArchivosIni As KRN_INI.ArchivosIni = New KRN_INI.ArchivosIni(PathPRG & "config.ini")

            If KRN_FacturacionElectronica.ModoPruebas Then
                ArchivosIni.WriteString("FE", "TEST", "1")
            Else
                ArchivosIni.WriteString("FE", "TEST", "0")
            End If

            ArchivosIni = Nothing


            Thread.Sleep(500)

            Dim invoicePro As System.Diagnostics.Process = System.Diagnostics.Process.Start(processPath)


            Thread.Sleep(1000)


            ' The main window of the process just started. If it is not up after the 1 s wait it
            ' is not minimised; under Mono, which shows no other process's window and has no
            ' user32, it never is (VELNEVEX opens minimised anyway).
            Dim hWnd As IntPtr = invoicePro.MainWindowHandle

            ' If found, activate the window
            If hWnd <> IntPtr.Zero Then
                ShowWindow(hWnd, SW_MINIMIZE)
                SetForegroundWindow(hWnd) ' Optionally, bring it to the foreground
            End If

        Catch ex As Exception
            ' A failure at any step skips the rest, which can leave VELNEVEX stopped.
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
