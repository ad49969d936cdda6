Imports System.Data.SqlClient
Imports System.Data.Sql
Imports KRN_Seguridad
Imports KRN_INI
Imports KRN_FuncionesGenerales
Imports Microsoft.Win32
Imports System.Threading
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
''' <summary>
''' Windows form that activates a license against a remote MySQL LICENCIAS table and keeps a local
''' license key in both the current-user registry and the INI "Key" entry. GUARDAR checks the email
''' and code, marks the row activated with a hash of the machine serial, then has CrearValue rebuild
''' the key from the fetched expiry date. VENCE_LICENCIA_REGISTRO and CONTROL_OFF_LINE read that key
''' back by fixed character offsets, so they depend on the layout CrearValue writes. The close box
''' is disabled, and closing succeeds only through CERRAR, which sets m_cancelar first.
''' </summary>
Public Class RegistroLicencias
    Dim ArchivoINI As New KRN_INI.ArchivosIni(PathPRG + "config.ini")
    Dim Email As String
    ''' <summary>
    ''' Set only by CERRAR; while False, FormClosing cancels every close attempt.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Const CS_DBLCLKS As Integer = &H8
            Const CS_NOCLOSE As Integer = &H200
            Dim Parametros As CreateParams
            Parametros = MyBase.CreateParams
            ' Assigns the class style outright rather than OR-ing it into the base style.
            ' CS_NOCLOSE greys out the window's close command.
            Parametros.ClassStyle = CS_DBLCLKS Or CS_NOCLOSE
            Return Parametros
        End Get
    End Property

    Private Sub RegistroLicencias_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ArchivoINI = Nothing
    End Sub

    Private Sub RegistroLicencias_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False Then
            e.Cancel = True
        End If
    End Sub
    Private Sub RegistroLicencias_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub
    Public Sub CrearKey()
        Dim strSubKey As String
        ' Built the same way in CrearValue and CONTROL_OFF_LINE, so all three use one registry
        ' path.
        strSubKey = "SistemasObrinia\" + Application.ProductName
        Registry.CurrentUser.CreateSubKey(strSubKey)
    End Sub
    Public Sub CrearValue()
        Dim strNameKey As String
        Dim strKey As String
        Dim intTmpX As Integer
        Dim strNameValue As String

        Dim MENS As New Security
        Dim SERI As New KRN_Seguridad.Seguridad
        strKey = "SistemasObrinia\" + Application.ProductName
        strNameValue = "Licencia"
        Dim regKey As Microsoft.Win32.RegistryKey

        ' Key layout: 31 random letters, encrypted serial, 9 random letters, encrypted expiry
        ' date, 60 random letters, then one type flag. The readers take Substring(31, 24) for the
        ' serial and Substring(64, 24) for the date, so each encrypted part is expected to be 24
        ' characters long.
        strNameKey = ""
        For intTmpX = 0 To 30
            ' RandomNumberGenerator(30) returns 1..30, so the padding uses codes 65..94. For
            ' example, 21 gives Chr(85), which is "U".
            strNameKey = strNameKey + Chr(64 + RandomNumberGenerator(30))
        Next
        strNameKey = strNameKey + MENS.encryptString(SERI.ObtenerSerie)
        For intTmpX = 31 To 39
            strNameKey = strNameKey + Chr(64 + RandomNumberGenerator(30))
        Next
        ' Encrypts whatever VenceLicencia holds at call time, so callers set it before calling
        ' this.
        strNameKey = strNameKey + MENS.encryptString(VenceLicencia)
        For intTmpX = 40 To 99
            strNameKey = strNameKey + Chr(64 + RandomNumberGenerator(30))
        Next
        If TipoLicencia.ToUpper = "TALLER" Then
            strNameKey = strNameKey + "^" 'nLicencia
        Else
            ' With range 20 the codes are 65..84, so a non-TALLER key never ends in "^".
            strNameKey = strNameKey + Chr(64 + RandomNumberGenerator(20)) 'nLicencia
        End If


        MENS = Nothing
        SERI = Nothing

        regKey = Registry.CurrentUser.OpenSubKey(strKey, True)
        If Not regKey Is Nothing Then
            regKey.SetValue(strNameValue, strNameKey, RegistryValueKind.String)
            ArchivoINI.WriteString("CONFIG", "Key", strNameKey)
        Else
            CrearKey()
            ' After the missing key is created, the call repeats and builds a completely new
            ' random string.
            CrearValue()
        End If
    End Sub
    ''' <summary>
    ''' Reads one random byte (0..255), so the result lies in 1..RandomNumber. For example, byte 200
    ''' with 30 gives 200 Mod 30 = 20, plus 1 = 21. A zero argument throws on Mod.
    ''' </summary>
    Public Function RandomNumberGenerator(ByVal RandomNumber As Integer) As Integer
        Dim Mybuffer(0) As Byte
        Dim myProvider As New System.Security.Cryptography.RNGCryptoServiceProvider
        Dim myValue As Integer

        myProvider.GetBytes(Mybuffer)
        myValue = System.Convert.ToInt32(Mybuffer(0))
        Return (myValue Mod RandomNumber) + 1
    End Function

    Public Sub VENCE_LICENCIA_REGISTRO()
        Dim MENSAJE As New Security
        Dim strValue As String = ArchivoINI.GetString("CONFIG", "Key", "?")

        ' 1/1/1900 is the value used here for "no valid license". A missing key or one shorter
        ' than 88 characters (the end of the date segment) gets it.
        If strValue = "?" Then
            VenceLicencia = #1/1/1900#  '01/01/1900
        Else
            If Len(strValue) < 88 Then
                VenceLicencia = #1/1/1900#  '01/01/1900
            Else
                Try
                    If Not IsBase64String(strValue.Substring(64, 24)) Then 'Verificamos si la cadena es desencriptable para saber si es DEMO o OBRINIA
                        Dim FUN As New KRN_FuncionesGenerales.FuncionesGenerales
                        ' When the date segment is not Base64, the expiry becomes the server date
                        ' plus the INI "R" day count (0 if absent).
                        VenceLicencia = DateAdd(DateInterval.Day, CInt(ArchivoINI.GetString("CONFIG", "R", "0")), FUN.DEVOLVER_FECHA_SERVER(False))
                        FUN = Nothing
                    Else
                        VenceLicencia = CStr(MENSAJE.decryptString(strValue.Substring(64, 24)))
                    End If

                    ' Character code 94 is "^", the flag CrearValue writes for TALLER licenses.
                    ' TipoLicencia is only ever set here, never cleared.
                    If Asc(strValue.Substring(100, 1)) = 94 Then
                        TipoLicencia = "TALLER"
                    End If
                Catch
                    ' Any failure leaves VenceLicencia and TipoLicencia as they were before the
                    ' call.
                    Err.Clear()
                End Try
            End If
        End If
        MENSAJE = Nothing
    End Sub
    Public Function IsBase64String(ByVal base64 As String) As Boolean
        Try
            Convert.FromBase64String(base64)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sets mbPiracy when there is no key, when the key belongs to another machine, when the key
    ''' has expired, or when any step throws. In the mismatch and expiry cases it also rewrites the
    ''' key with the 1900 date.
    ''' </summary>
    Public Sub CONTROL_OFF_LINE()
        Dim NumeroSerie, strAux, FechaBD As String
        Dim strSubKey As String = "SistemasObrinia\" + Application.ProductName
        Dim strNameValue As String = "Licencia"
        Try
            Dim FUN As New KRN_FuncionesGenerales.FuncionesGenerales
            Dim SERI As New Seguridad
            Dim MENS As New Security
            strAux = ArchivoINI.GetString("CONFIG", "Key", "?")

            If strAux = "?" Then
                mbPiracy = True
                Exit Sub
            End If
            'Control Registro
            If SERI.GenerateHash(MENS.decryptString(strAux.Substring(31, 24))) <> SERI.GenerateHash(SERI.ObtenerSerie) Then
                mbPiracy = True
                VenceLicencia = #1/1/1900# '01/01/1900
                ' VenceLicencia was just set to 1900, so the rewritten key carries that date.
                CrearValue()
                Exit Sub
            End If
            FechaBD = MENS.decryptString(strAux.Substring(64, 24))
            ' Both dates go through CDate, so the comparison depends on the current culture's date
            ' parsing.
            If CDate(FechaBD) < CDate(FORMATO_FECHA(FUN.DEVOLVER_FECHA_SERVER(False))) Then
                mbPiracy = True
                VenceLicencia = #1/1/1900# '01/01/1900
                CrearValue()
            End If
            FUN = Nothing
            MENS = Nothing
            SERI = Nothing
        Catch ex As Exception
            ' Also covers decryption failures and keys too short for Substring.
            mbPiracy = True
        End Try


    End Sub

    Private Sub RegistroLicencias_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Prefills the email from MySQL. A failure shows a warning and leaves the field empty.
            Email = EMAIL_MYSQL()
        Catch
            XtraMessageBox.Show("Hay problemas de conexión con internet, verifique dicha conexión e inténtelo nuevamente.", "Conexión", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Email = ""
        End Try
        Text = "Registro Licencia de " & Email
        txtEMAIL.Text = Email
        txtEMAIL.Focus()
        txtEMAIL.SelectAll()
    End Sub
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim opcion As String
        opcion = e.Button.Caption
        Select Case opcion
            Case "(F11) Activar y Cerrar"
                GUARDAR()
                ' GUARDAR may return early on invalid input, but CERRAR still closes the form.
                CERRAR()
            Case "(F12) Salir"
                CERRAR()
            Case "Información CBU"
                DatosCBU.ShowDialog()
                DatosCBU.Close()
        End Select
    End Sub
    Private Sub CERRAR()
        m_cancelar = True
        Close()
    End Sub
    Private Sub GUARDAR()
        Dim cant As Long
        If txtEMAIL.Text = "" Then
            txtEMAIL.Focus()
            Exit Sub
        End If
        ' Lowercased before validation and before all queries, so comparisons against stored
        ' emails use lowercase.
        txtEMAIL.Text = LCase(txtEMAIL.Text)
        If Not Validar_Email(txtEMAIL.Text) Then
            txtEMAIL.Focus()
            Exit Sub
        End If
        If txtCodRegistro.Text = "" Then
            txtCodRegistro.Focus()
            Exit Sub
        End If

        Try
            Dim SERI As New KRN_Seguridad.Seguridad
            Dim FUN As New KRN_FuncionesGenerales.FuncionesGenerales

            ' SISTEMA is matched as ProductName in upper case with ".EXE" appended. Zero rows
            ' means an unknown email, and the method returns silently.
            cant = CANTIDAD_REGISTROS_MYSQL("Select count(*) from LICENCIAS where EMAIL='" & MySqlHelper.EscapeString(txtEMAIL.Text) & "' and SISTEMA='" & UCase(Application.ProductName) & ".EXE'")
            If cant = 0 Then
                txtEMAIL.Focus()
                Exit Sub
            ElseIf cant = 1 Then
                Thread.Sleep(80)
                ' Matches the trimmed registration code against PASS for the same email and
                ' system. A wrong code also ends silently.
                cant = CANTIDAD_REGISTROS_MYSQL("Select count(*) from LICENCIAS where EMAIL='" & MySqlHelper.EscapeString(txtEMAIL.Text) & "' and SISTEMA='" & UCase(Application.ProductName) & ".EXE' and PASS='" & MySqlHelper.EscapeString(Trim(txtCodRegistro.Text)) & "'")
                If cant = 1 Then 'CORRECTO
                    Thread.Sleep(80)
                    'EXISTE EN BD ACTIVAMOS LICENCIA
                    If Not MODIFICAR_DATOS("UPDATE LICENCIAS SET CLAVEHARD='" & SERI.GenerateHash(SERI.ObtenerSerie) & "', FECHA_ACT='" & FUN.DEVOLVER_FECHA_SERVER(True).ToString("yyyy-MM-dd HH:mm:ss") & "', ACTIVACIONES=" & (CANTIDAD_ACTIVACIONES_MYSQL(txtEMAIL.Text.ToLower) + 1) & ", ACTIVADO_B=1 where EMAIL='" & MySqlHelper.EscapeString(txtEMAIL.Text) & "' and SISTEMA='" & UCase(Application.ProductName) & ".EXE'") Then
                        txtEMAIL.Focus()
                        Exit Sub
                    Else

                        ' The local INI gets the same hash stored remotely, plus the normalized
                        ' email.
                        ArchivoINI.WriteString("CONFIG", "Lic", SERI.GenerateHash(SERI.ObtenerSerie))
                        ArchivoINI.WriteString("CONFIG", "Email", txtEMAIL.Text.Trim.ToLower)

                        SERI = Nothing
                        FUN = Nothing

                        CONTROL_HARD_MYSQL()
                        ' The expiry is fetched before CrearValue so that the rebuilt key encrypts
                        ' the server's date.
                        VenceLicencia = FECHA_VENCIMIENTO_MYSQL()
                        CrearValue()
                        ' Refreshes the main screen's license state from the key just written.
                        PantallaPrincipal.CONTROL_LICENCIA()
                        PantallaPrincipal.Refrescar_Ping()

                        Me.Close()
                    End If
                End If
            ElseIf cant > 1 Then
                ' More than one row for the same email and system blocks activation.
                XtraMessageBox.Show("La licencia se encuentra duplicada, verifique su Email de Usuario e inténtelo nuevamente.", "Conexión", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtEMAIL.Focus()
                Exit Sub
            End If

        Catch
            XtraMessageBox.Show("Hay problemas de conexión con internet, verifique dicha conexión e inténtelo nuevamente.", "Conexión", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtEMAIL.Focus()
        End Try

    End Sub
End Class
