Imports System.Globalization
Imports System.Threading
Imports LanraTro

' The tests share the program's module variables (the session, the connection), so they run one
' at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The session the program opens at its start, on the test database that test.sh loads
''' (LanraTroTest): es-AR as on the program's machines, the connection, the seeded user's login
''' (LoginForm) and the ids PantallaPrincipal_Load derives from it.
''' </summary>
Friend Module SesionDePrueba

    ''' <summary>LanraTroTest, or the database test.sh names in LANRATRO_TEST_DB.</summary>
    Friend ReadOnly Property BaseDePrueba As String
        Get
            Return If(Environment.GetEnvironmentVariable("LANRATRO_TEST_DB"), "LanraTroTest")
        End Get
    End Property

    Friend ReadOnly Property CadenaDePrueba As String
        Get
            Return "Database=" & BaseDePrueba & ";Uid=" & USR_VariablesGlobalesProyecto.UserSQL & ";Pwd=" &
                USR_VariablesGlobalesProyecto.PasswordSQL & ";Data Source=" & If(Environment.GetEnvironmentVariable("LANRATRO_TEST_SERVER"), "127.0.0.1") & "\SQLEXPRESS;Persist Security Info=TRUE;"
        End Get
    End Property

    Friend Sub Iniciar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-AR")
        ' The pointer waits in the screen's corner, off VELNEVEX's centred window: Mono's pointer query
        ' (a message box's CenterToScreen) loops for ever on BadWindow if that window closes under it.
        System.Windows.Forms.Cursor.Position = System.Drawing.Point.Empty
        USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows = CadenaDePrueba
        Assert.True(LoginForm.VALIDAR_USUARIO("SUPERVISOR", "supervisor"))
        USR_VariablesGlobalesProyecto.msEntidad = USR_SQL.DEVOLUCION_PRIMARIA("VISTA SUCURSALES", "SUCURSAL", "EMPRESA", USR_VariablesGlobalesProyecto.msSucursalUsuario, True)
        USR_VariablesGlobalesProyecto.IdUsuarioActivo = USR_SQL.DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", USR_VariablesGlobalesProyecto.msUsuarioActivo, True)
        USR_VariablesGlobalesProyecto.IdSucursalActiva = USR_SQL.DEVOLUCION_PRIMARIA("VISTA USUARIOS", "ALIAS", "ID_SUCURSAL", USR_VariablesGlobalesProyecto.msUsuarioActivo, True)
        USR_VariablesGlobalesProyecto.IdPerfilUsuario = USR_SQL.DEVOLUCION_PRIMARIA("PERFILES USUARIOS", "PERFIL", "ID_PERFIL", USR_VariablesGlobalesProyecto.msPerfilUsuario, True)
    End Sub

    ''' <summary>The licence server as LoginAccess names it, which this machine can't reach.</summary>
    Friend Sub ServidorDeLicencias()
        KRN_MySQL.CadenaConexionMySQL = "Server=" & KRN_MySQL.SitioMySQL & ";Port=3306;Database=" & KRN_MySQL.BaseMySQL & ";Uid=" & KRN_MySQL.UserMySQL &
            ";Pwd=" & KRN_MySQL.PassMySQL & ";Connect Timeout=" & KRN_MySQL.TimeOutMySQL & ";"
    End Sub

    ''' <summary>The rows a query gives on the test database, with its values as parameters.</summary>
    Friend Function Consultar(ByVal Sql As String, ParamArray Valores() As Object) As DataTable
        Using Conexion As New SqlClient.SqlConnection(CadenaDePrueba), Comando As New SqlClient.SqlCommand(Sql, Conexion)
            For i As Integer = 0 To Valores.Length - 1
                Comando.Parameters.AddWithValue("@p" & i, Valores(i))
            Next
            Dim Tabla As New DataTable()
            Using Adaptador As New SqlClient.SqlDataAdapter(Comando)
                Adaptador.Fill(Tabla)
            End Using
            Return Tabla
        End Using
    End Function
End Module

''' <summary>
''' Answers the message boxes (MsgBox, XtraMessageBox) that the program's code shows while a test
''' runs, in order; with no answer left, a box is closed with OK. Mono's boxes are forms of the
''' process, so a timer of the test's thread finds them in Application.OpenForms.
''' </summary>
Friend Class RespuestasDeMensajes
    Implements IDisposable

    Private ReadOnly Respuestas As New Queue(Of DialogResult)
    Private WithEvents Reloj As New System.Windows.Forms.Timer With {.Interval = 50}
    Friend ReadOnly Textos As New List(Of String)

    Friend Sub New(ParamArray Respuestas() As DialogResult)
        For Each r In Respuestas
            Me.Respuestas.Enqueue(r)
        Next
        Reloj.Start()
    End Sub

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        For Each f As Form In Application.OpenForms
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim Mensaje = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Textos.Add(If(Mensaje Is Nothing, f.Text, CStr(Mensaje.GetValue(f))))
                f.DialogResult = If(Respuestas.Count > 0, Respuestas.Dequeue(), DialogResult.OK)
                Exit For
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Reloj.Dispose()
    End Sub
End Class
