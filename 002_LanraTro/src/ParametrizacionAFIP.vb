Imports KRN_INI

''' <summary>
''' Settings screen for electronic invoicing. The tax ID is stored in the [PARAMETROS SISTEMA]
''' table; file paths, point of sale and certificate expiry go to the FE section of config.ini.
''' </summary>
Public Class ParametrizacionAFIP
    Private m_cancelar As Boolean = False
    Dim ArchivoINI = New KRN_INI.ArchivosIni(PathPRG & "config.ini")
    Private Sub ParametrizacionAFIP_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Resto las variables
        ArchivoINI = Nothing
    End Sub
    Private Sub ParametrizacionAFIP_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form only closes after CERRAR or GUARDAR has set m_cancelar. The title-bar close
        ' button does nothing until one of them has run.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub
    Private Sub ParametrizacionAFIP_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
                Me.Close()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub
    Private Sub ParametrizacionAFIP_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        txtCUIT.Text = USR_SQL.PARAMETRO_SISTEMA("CUIT")
        txtCRT.Text = ArchivoINI.GetString("FE", "PATHCRT", "?")
        txtKEY.Text = ArchivoINI.GetString("FE", "PATHKEY", "?")
        txtPFX.Text = ArchivoINI.GetString("FE", "PATHPFX", "?")
        ' The point of sale must be loaded before the expiry date, because the date's key is built
        ' from it.
        txtPuntoVenta.Value = CInt(ArchivoINI.GetString("FE", "PUNTOVENTA", "0"))
        ' The expiry key is VENC plus the point of sale, so point of sale 3 reads VENC3.
        txtVencimiento.DateTime = ArchivoINI.GetString("FE", "VENC" & txtPuntoVenta.Value, "01/01/2000")
    End Sub
    Private Sub txtCRT_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCRT.ButtonClick
        Dim DIALOGO1 = New System.Windows.Forms.OpenFileDialog
        DIALOGO1.Filter = "Archivos de Texto (*.crt)|*.CRT|Todos los archivos (*.*)|*.*"
        DIALOGO1.Multiselect = False
        DIALOGO1.CheckFileExists = False
        DIALOGO1.Title = "Selección del archivo CERTIFICADO"
        DIALOGO1.ShowDialog()
        ' A cancelled dialog leaves FileName empty, so the current path is kept.
        If DIALOGO1.FileName <> "" Then
            txtCRT.Text = DIALOGO1.FileName
        End If
    End Sub
    Private Sub txtKEY_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtKEY.ButtonClick
        Dim DIALOGO1 = New System.Windows.Forms.OpenFileDialog
        DIALOGO1.Filter = "Archivos de Texto (*.key)|*.KEY|Todos los archivos (*.*)|*.*"
        DIALOGO1.Multiselect = False
        DIALOGO1.CheckFileExists = False
        DIALOGO1.Title = "Selección del archivo CLAVE PRIVADA"
        DIALOGO1.ShowDialog()
        If DIALOGO1.FileName <> "" Then
            txtKEY.Text = DIALOGO1.FileName
        End If
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by caption. These strings must stay identical to the captions set in
        ' the designer.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
                Me.Close()
            Case "(F12) Salir"
                CERRAR()
            Case "Probar Conexión"
                GUARDAR()
                Dim PV As Integer = Convert.ToInt32(txtPuntoVenta.Value)
                ' The PFX path is read back from config.ini rather than from txtPFX. GUARDAR must
                ' run first so the two agree.
                KRN_FacturacionElectronica.TEST_FE(PV, ArchivoINI.GetString("FE", "PATHPFX", ""))
            Case "Generar PFX"
                GENERAR_PFX()
        End Select
    End Sub
    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub
    Private Sub GUARDAR()
        m_cancelar = True
        Dim SQL1 As String
        Try
            SQL1 = "update [PARAMETROS SISTEMA] set VALOR='" & txtCUIT.Text.Replace("'", "''") & "' WHERE CODIGO='CUIT'"
            If Not USR_SQL.EJECUTAR_SQL(SQL1) Then MsgBox("No se pudo actualizar el CUIT en la base de datos.")
        Catch ex As Exception
            Throw New System.Exception("Update error :" & ex.ToString)
        End Try
        ArchivoINI.WriteString("FE", "PATHCRT", txtCRT.Text.Trim)
        ArchivoINI.WriteString("FE", "PATHKEY", txtKEY.Text.Trim)
        ArchivoINI.WriteString("FE", "PUNTOVENTA", txtPuntoVenta.Value.ToString)
        ' The date is written under the key for the current point of sale. Other points of sale
        ' keep their own VENC entries.
        ArchivoINI.WriteString("FE", "VENC" & txtPuntoVenta.Value.ToString, txtVencimiento.Text)
        ArchivoINI.WriteString("FE", "PATHPFX", txtPFX.Text.Trim)
    End Sub
    Private Sub txtPFX_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPFX.ButtonClick
        Dim DIALOGO1 = New System.Windows.Forms.OpenFileDialog
        DIALOGO1.Filter = "Archivos de Certificado (*.pfx)|*.PFX|Todos los archivos (*.*)|*.*"
        DIALOGO1.Multiselect = False
        DIALOGO1.CheckFileExists = False
        DIALOGO1.Title = "Selección del archivo CERTIFICADO"
        DIALOGO1.ShowDialog()
        If DIALOGO1.FileName <> "" Then
            txtPFX.Text = DIALOGO1.FileName
        End If
    End Sub
    Private Sub GENERAR_PFX()
        ' transforma un archivo crt y una clave key en un archivo PFX
        ' openssl pkcs12 -export -out Cert.pfx -inkey privateKey.key -in certificate.crt -certfile CAcert.crt

        If DevExpress.XtraEditors.XtraMessageBox.Show("Confirma generar un nuevo certificado PFX ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        ' This rejects blank paths and the "?" default from Load.
        If String.IsNullOrEmpty(txtCRT.Text.Trim) OrElse txtCRT.Text.Trim = "?" Then
            MsgBox("No asignó archivo CRT")
            Exit Sub
        End If
        If String.IsNullOrEmpty(txtKEY.Text.Trim) OrElse txtKEY.Text.Trim = "?" Then
            MsgBox("No asignó archivo KEY")
            Exit Sub
        End If

        Dim t As DateTime = DateAndTime.Now
        Dim sFecha As String
        Dim sComando As String
        Dim sPath As String
        Dim sPathDeOpenSSL As String
        ' This 14-digit stamp names both the .pfx file and its subfolder. Two runs in the same
        ' second share it and overwrite each other.
        sFecha = t.ToString("ddMMyyyyHHmmss")

        Dim crtFileName As String = System.IO.Path.GetFileName(txtCRT.Text)
        Dim keyFileName As String = System.IO.Path.GetFileName(txtKEY.Text)

        sPathDeOpenSSL = "C:\OpenSSL-Win32\bin"
        ' Under Mono, Directory.Exists misses the relative Windows path (run.sh makes the folder).
        sPathDeOpenSSL = RUTA_LOCAL(sPathDeOpenSSL)
        ' Only bare file names are passed, because the inputs are copied into the OpenSSL bin
        ' folder and the process runs there. The "set ... &&" applies OPENSSL_CONF to this child
        ' shell only. The PFX password (VELNEVEX's ClavePFX) reaches openssl in its environment,
        ' CLAVE_PFX below, not on its command line, which any process list shows.
        sComando = "set OPENSSL_CONF=C:\OpenSSL-Win32\bin\openssl.cfg && openssl pkcs12 -export -out """ & sFecha & ".pfx"" -inkey """ & keyFileName & """ -in """ & crtFileName & """ -passout env:CLAVE_PFX"

        Dim carpetaBase As String
        Dim subCarpeta As String
        Dim rutaCompletaBase As String

        ' 1. Definir la ruta base de Certificados
        carpetaBase = PathPRG & "Certificados\"

        ' 2. Usar la fecha previamente formateada para la subcarpeta
        subCarpeta = sFecha ' La variable ya tiene el formato 'ddMMyyyyHHmmss'
        ' Combinar la ruta base con la subcarpeta para obtener la ruta final
        rutaCompletaBase = System.IO.Path.Combine(carpetaBase, subCarpeta)


        ' 1. Verificar si el directorio existe
        If System.IO.Directory.Exists(sPathDeOpenSSL) Then
            ' 2. Copiar el archivo
            System.IO.File.Copy(txtCRT.Text, sPathDeOpenSSL & "\" & crtFileName, True)
            Threading.Thread.Sleep(50)
            System.IO.File.Copy(txtKEY.Text, sPathDeOpenSSL & "\" & keyFileName, True)
        Else
            System.Windows.Forms.MessageBox.Show("No se encontró OpenSSL instalado.")
            Exit Sub
        End If
        Threading.Thread.Sleep(200)

        ' 3. Configurar e iniciar el proceso
        Dim startInfo As New System.Diagnostics.ProcessStartInfo("cmd.exe", "/c " & sComando)
        ' Without cmd.exe (Mono on Linux) sh runs the same line: there "set ..." only sets its
        ' arguments, and Debian's openssl uses its own configuration.
        If Environment.OSVersion.Platform = PlatformID.Unix Then startInfo = New System.Diagnostics.ProcessStartInfo("sh", "-c '" & sComando & "'")
        startInfo.EnvironmentVariables("CLAVE_PFX") = "CLAVE_PFX_PLACEHOLDER"
        startInfo.WorkingDirectory = sPathDeOpenSSL ' Importante: Establecer el directorio de trabajo
        startInfo.RedirectStandardOutput = True
        startInfo.RedirectStandardError = True
        startInfo.UseShellExecute = False
        startInfo.CreateNoWindow = True

        Using process As System.Diagnostics.Process = System.Diagnostics.Process.Start(startInfo)

            ' 4. Leer la salida y errores del proceso
            Dim salida As String = process.StandardOutput.ReadToEnd()
            Dim errores As String = process.StandardError.ReadToEnd()

            ' Both streams are fully read before waiting, so the process has already finished writing.
            process.WaitForExit()

            ' 5. Verificar errores
            If errores <> "" Then
                MsgBox("El proceso OpenSSL generó errores: " & errores)
                Exit Sub
            End If
        End Using

        ' 1. Asegurarse de que la carpeta de Certificados exista
        If Not System.IO.Directory.Exists(rutaCompletaBase) Then
            ' The dated subfolder is created only after OpenSSL succeeds, so failed runs leave no
            ' empty folders.
            System.IO.Directory.CreateDirectory(rutaCompletaBase)
        End If

        Dim pfxFilePath As String
        sPath = sPathDeOpenSSL & "\" & sFecha & ".pfx"
        pfxFilePath = rutaCompletaBase & "\" & sFecha & ".pfx"

        ' 2. Verificar si el archivo fuente existe
        If System.IO.File.Exists(sPath) Then
            ' 4. Copiar el archivo PFX a la nueva ubicación, sobreescribiendo si es necesario
            System.IO.File.Copy(sPath, pfxFilePath, True)

            ' PATHPFX is saved right away, without GUARDAR. txtPFX is then refreshed from the
            ' file, so a later GUARDAR writes the same value.
            ArchivoINI.WriteString("FE", "PATHPFX", pfxFilePath)

            Threading.Thread.Sleep(200)

            txtPFX.Text = ArchivoINI.GetString("FE", "PATHPFX", "?")

            MsgBox("Archivo PFX generado correctamente.")

        Else
            MsgBox("El archivo PFX de origen no existe.")
        End If

    End Sub
End Class
