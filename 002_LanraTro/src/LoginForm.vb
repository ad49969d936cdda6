Imports System.Data.SqlClient

''' <summary>
''' The program's main form (My.Application): it runs the start-up checks of LoginAccess first, then
''' takes the user's alias and password, checks them against [VISTA USUARIOS], sets the session
''' values the rest of the program reads and opens PantallaPrincipal. Closing it ends the program,
''' so it only hides itself while PantallaPrincipal is open (PantallaPrincipal closes it).
''' </summary>
Public Class LoginForm
    Private ProcAlmacenados As New KRN_ProcedimientosAlmacenados.ProcedimientosAlmacenados

    Private Sub LoginForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoginAccess shows this form and closes itself when its checks pass; on an error it stays
        ' open with its settings and exit buttons.
        LoginAccess.ShowDialog()
        LoginAccess.Dispose()
        txtUSUARIO.Select()
    End Sub

    Private Sub btnACEPTAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnACEPTAR.Click
        If txtUSUARIO.Text.Trim = "" Then
            txtUSUARIO.Focus()
            Exit Sub
        End If
        If Not VALIDAR_USUARIO(txtUSUARIO.Text.Trim, txtCLAVE.Text) Then
            XtraMessageBox.Show("Usuario o contraseña incorrectos.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtCLAVE.Text = ""
            txtCLAVE.Focus()
            Exit Sub
        End If
        'Registro de la conexion (PantallaPrincipal la elimina al cerrar)
        ProcAlmacenados.prINGRESAR_USUARIO_LOGUEADO()
        Me.Hide()
        PantallaPrincipal.Show()
    End Sub

    Private Sub btnCANCELAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCELAR.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' True when Usuario is the ALIAS of a user whose CLAVE is exactly Clave. Then msUsuarioActivo
    ''' (the alias), msUsuarioCompleto (the name), msPerfilUsuario (the profile) and
    ''' msSucursalUsuario (the branch) are set for the session; otherwise they are left as they were.
    ''' </summary>
    Friend Shared Function VALIDAR_USUARIO(ByVal Usuario As String, ByVal Clave As String) As Boolean
        Try
            Using Conectar As New SqlConnection(CadenaConexionSQLWindows)
                Dim Comando As New SqlCommand("Select ALIAS,USUARIO,CLAVE,PERFIL,SUCURSAL from [VISTA USUARIOS] where ALIAS=@ALIAS", Conectar)
                Comando.Parameters.AddWithValue("@ALIAS", Usuario)
                Conectar.Open()
                Using Lector As SqlDataReader = Comando.ExecuteReader()
                    Do While Lector.Read()
                        If Lector("CLAVE").ToString() = Clave Then
                            msUsuarioActivo = Lector("ALIAS").ToString()
                            msUsuarioCompleto = Lector("USUARIO").ToString()
                            msPerfilUsuario = Lector("PERFIL").ToString()
                            msSucursalUsuario = Lector("SUCURSAL").ToString()
                            Return True
                        End If
                    Loop
                End Using
            End Using
            Return False
        Catch ex As Exception
            PROCESAR_ERROR("VALIDAR_USUARIO", Err.Number, ex.Message, True, False)
            Return False
        End Try
    End Function
End Class
