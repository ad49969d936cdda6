' Runs the program's database work over one shared MySqlConnection. Each helper opens it with
' CONECTAR_MYSQL using CadenaConexionMySQL, so that string has to be set before any helper runs;
' the helper then executes one command, reads at most the first row and closes the connection with
' DESCONECTAR_MYSQL. The license helpers match LICENCIAS rows on the upper-cased product name plus
' ".EXE" and a hash of a machine serial from KRN_Seguridad, adding the email from config.ini as a
' parameter when that file holds one. Several helpers catch MySqlException, show it in a message
' box and return a fallback value, while other exceptions reach the caller.
Imports MySql.Data.MySqlClient

Module KRN_MySQL

    Public Const BaseMySQL As String = "demo_SM"
    Public Const SitioMySQL As String = "db.example"
    Public Const UserMySQL As String = "demo_lanratro"
    Public Const UserFTP As String = "demo"
    Public Const PassMySQL As String = "YOUR_MYSQL_PASSWORD"

    Public Const TimeOutMySQL As Integer = 5
    ''' <summary>
    ''' Shared by the connect and disconnect loops; a retry happens only while the failure count is
    ''' still below this value.
    ''' </summary>
    Public Const IntentosConexion As Integer = 1
    Public IntentosSqlError As Integer = 0
    Public msStatusConexion As String
    Public MySqlError As Boolean
    Public CadenaConexionMySQL As String
    ''' <summary>
    ''' The single connection that all helpers share. A helper that needs another helper's query
    ''' closes its own reader and disconnects first, as CONTROL_HARD_MYSQL does before counting.
    ''' </summary>
    Public ConexionMySQL As New MySqlConnection

    ''' <summary>
    ''' Returns True when the connection was already open, since the loop body then never runs, or
    ''' when Open succeeds. Returns False after the last failed attempt, with the reason left in
    ''' msStatusConexion.
    ''' </summary>
    Public Function CONECTAR_MYSQL(ByVal CadenaConexion As String) As Boolean

        Dim ReintentosConexion As Integer = 0
        Dim Conexion As Boolean = True
        Do While ConexionMySQL.State <> ConnectionState.Open
            Try
                ConexionMySQL.ConnectionString = CadenaConexion
                Application.DoEvents()
                ConexionMySQL.Open()
                msStatusConexion = ("Conectado")
            Catch myerror As MySqlException
                ' Example with IntentosConexion = 1: the first failure makes the count 1, and 1 <
                ' 1 is false, so no retry is made and that failure is final.
                ReintentosConexion += 1
                If ReintentosConexion < IntentosConexion Then
                    GoTo Reintento
                End If
                Conexion = False
                Select Case myerror.Number
                    Case 0
                        msStatusConexion = ("Error Cannot connect to server")
                    Case 1045
                        msStatusConexion = ("Error Invalid username/password")
                    Case 1042
                        msStatusConexion = ("Error de dirección Server")
                    Case Else
                        msStatusConexion = "Error " & myerror.Number
                End Select
            End Try
            ' Reached after a successful Open and after the final failure; only the GoTo to
            ' Reintento skips it, so the loop tests the state again.
            Exit Do
Reintento:
        Loop
        CONECTAR_MYSQL = Conexion
    End Function

    ''' <summary>
    ''' Mirrors CONECTAR_MYSQL for closing. It shows a wait cursor on PantallaPrincipal while
    ''' closing and returns False only when the last close attempt throws MySqlException; an already
    ''' closed connection gives True without any attempt.
    ''' </summary>
    Public Function DESCONECTAR_MYSQL() As Boolean

        Dim ReintentosConexion As Integer = 0
        Dim Conexion As Boolean = True
        Do While ConexionMySQL.State <> ConnectionState.Closed
            Try
                Application.DoEvents()
                PantallaPrincipal.Cursor = Cursors.WaitCursor
                ConexionMySQL.Close()
                msStatusConexion = ("Desconectado")
            Catch myerror As MySqlException
                ReintentosConexion += 1
                If ReintentosConexion < IntentosConexion Then
                    GoTo Reintento
                End If
                Conexion = False
                msStatusConexion = "Error " & myerror.Number
            End Try
            Exit Do
Reintento:
        Loop
        PantallaPrincipal.Cursor = Cursors.Default
        DESCONECTAR_MYSQL = Conexion
    End Function

    ''' <summary>
    ''' Returns the first column of the first row as a Long, so the query must produce a single
    ''' number such as Select count(*). It has no Try, so any exception reaches the caller before
    ''' DESCONECTAR_MYSQL runs.
    ''' </summary>
    Public Function CANTIDAD_REGISTROS_MYSQL(ByVal SQL As String) As Long

        CANTIDAD_REGISTROS_MYSQL = 0
        CONECTAR_MYSQL(CadenaConexionMySQL)
        '----> Busca Cantidad de registros de la consulta SQL
        Dim strSQL As String = SQL
        Dim CmndMySQL As MySqlCommand
        Dim ReadeMySQL As MySqlDataReader

        '----> CantReg
        CmndMySQL = New MySqlCommand(strSQL, ConexionMySQL)
        ReadeMySQL = CmndMySQL.ExecuteReader
        ReadeMySQL.Read()
        ' The value goes through its text form, so a count of 3 becomes "3" and then 3L. A NULL
        ' value gives an empty string, which CLng cannot convert.
        CANTIDAD_REGISTROS_MYSQL = CLng(ReadeMySQL(0).ToString)
        ReadeMySQL.Close()
        DESCONECTAR_MYSQL()

    End Function

    ''' <summary>
    ''' Executes whatever SQL statement is passed in and reads once only to advance past a possible
    ''' result. Returns False only when MySqlException occurs, after closing the connection and
    ''' showing the error.
    ''' </summary>
    Public Function MODIFICAR_DATOS(ByVal CriterioSql As String) As Boolean

        MODIFICAR_DATOS = True
        CONECTAR_MYSQL(CadenaConexionMySQL)
        Dim MySqlComm As New MySqlCommand(CriterioSql, ConexionMySQL)
        Try
            Dim MySqlDr As MySqlDataReader = MySqlComm.ExecuteReader
            MySqlDr.Read()
            MySqlDr.Close()
            DESCONECTAR_MYSQL()
        Catch SqlError As MySqlException
            DESCONECTAR_MYSQL()
            MessageBox.Show("Error " & SqlError.Number & " has occurred: " & SqlError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MODIFICAR_DATOS = False
        End Try
    End Function

    ''' <summary>
    ''' Loads FVLOCAL from this executable's file version, and FVSERVER and FVSETUP from the VERSION
    ''' and REINSTALAR columns of the UPDATES row for the upper-cased product name. Returns False
    ''' when the connection fails or MySqlException occurs.
    ''' </summary>
    Public Function CONTROL_VERSIONES() As Boolean

        Dim myFileVersionInfo As FileVersionInfo = _
            FileVersionInfo.GetVersionInfo(Application.ExecutablePath)
        ' EXTRAER_DIGITOS_FILEVERSION leaves its result in the shared FV, so each call is followed
        ' at once by a copy before the next call overwrites FV.
        EXTRAER_DIGITOS_FILEVERSION(myFileVersionInfo.FileVersion.ToString)
        FVLOCAL = FV
        Try
            If Not CONECTAR_MYSQL(CadenaConexionMySQL) Then Return False
            Dim strsql As String = "Select * from UPDATES where PROGRAMA='" & UCase(Application.ProductName) & "'"
            Dim sqlcomm As New MySqlCommand(strsql, ConexionMySQL)
            Dim dr As MySqlDataReader = sqlcomm.ExecuteReader
            dr.Read()
            ' With no matching row, FVSERVER and FVSETUP keep their earlier values and the
            ' function still returns True.
            If dr.HasRows Then
                EXTRAER_DIGITOS_FILEVERSION(dr.Item("VERSION"))
                FVSERVER = FV
                EXTRAER_DIGITOS_FILEVERSION(dr.Item("REINSTALAR"))
                FVSETUP = FV
            End If
            dr.Close()
            DESCONECTAR_MYSQL()
            Return True
        Catch SqlError As MySqlException
            DESCONECTAR_MYSQL()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the server's now(), parsed with CDate from its text. Nothing, which for a Date is
    ''' its default value, comes back when the connection fails, no row arrives or MySqlException
    ''' occurs.
    ''' </summary>
    Public Function FECHA_SERVER_WEB() As Date

        FECHA_SERVER_WEB = Nothing
        Dim Fecha As Date = Nothing
        Try
            If Not CONECTAR_MYSQL(CadenaConexionMySQL) Then Return Nothing
            Dim strsql As String = "select now()"
            Dim sqlcomm As New MySqlCommand(strsql, ConexionMySQL)
            Dim dr As MySqlDataReader = sqlcomm.ExecuteReader
            dr.Read()
            If dr.HasRows Then
                Fecha = CDate(dr.Item(0).ToString())
            End If
            dr.Close()
            DESCONECTAR_MYSQL()
            FECHA_SERVER_WEB = Fecha
        Catch SqlError As MySqlException
            DESCONECTAR_MYSQL()
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the activated (ACTIVADO_B=1) LICENCIAS row for this program and machine hash, narrowed
    ''' to the configured email when there is one, and stores its expiry and type in VenceLicencia
    ''' and TipoLicencia. It then returns True only if a second count over the same program and hash
    ''' finds ACTIVACIONES &gt; 0; that count ignores email and ACTIVADO_B.
    ''' </summary>
    Public Function CONTROL_HARD_MYSQL() As Boolean

        Dim licenciaok As Boolean = False

        Try
            CONECTAR_MYSQL(CadenaConexionMySQL)

            Dim Sql As KRN_Seguridad.Seguridad = New KRN_Seguridad.Seguridad
            Dim smsSql As String
            Dim TablaLicencias As Object = New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG & "config.ini")
            ' The "?" default marks a missing Email key. The @Email parameter is still added
            ' below, but only the second query text uses it.
            If TablaLicencias.GetString("CONFIG", "Email", "?") = "?" Then
                smsSql = "Select * from LICENCIAS where SISTEMA='" & UCase(Application.ProductName) & ".EXE' and " & _
                "CLAVEHARD='" & Sql.GenerateHash(Sql.ObtenerSerie) & "' and ACTIVADO_B=1"
            Else
                smsSql = "Select * from LICENCIAS where EMAIL=@Email and " & _
                        "SISTEMA='" & UCase(Application.ProductName) & ".EXE' and " & _
                        "CLAVEHARD='" & Sql.GenerateHash(Sql.ObtenerSerie) & "' and ACTIVADO_B=1"
            End If
            Dim CmndMySQL As New MySqlCommand(smsSql, ConexionMySQL)
            CmndMySQL.Parameters.AddWithValue("@Email", TablaLicencias.GetString("CONFIG", "Email", "?"))
            TablaLicencias = Nothing
            Dim ReadeMySQL As MySqlDataReader = CmndMySQL.ExecuteReader
            ReadeMySQL.Read()
            If ReadeMySQL.HasRows Then
                VenceLicencia = Format(CDate(ReadeMySQL.Item("FECHA_VENC")), "short date")
                TipoLicencia = ReadeMySQL.Item("LICENCIA")
                ' The reader and connection are closed first because CANTIDAD_REGISTROS_MYSQL
                ' opens the shared connection again for its own query.
                ReadeMySQL.Close()
                DESCONECTAR_MYSQL()

                If CANTIDAD_REGISTROS_MYSQL("Select count(*) from LICENCIAS where SISTEMA='" & UCase(Application.ProductName) & ".EXE' and " & _
                          "CLAVEHARD='" & Sql.GenerateHash(Sql.ObtenerSerie) & "' and ACTIVACIONES > 0") <> 0 Then
                    licenciaok = True
                Else
                    licenciaok = False
                End If
                Sql = Nothing
            Else
                licenciaok = False
                ReadeMySQL.Close()
                DESCONECTAR_MYSQL()
                Sql = Nothing
                Return False
            End If


            Sql = Nothing
            Return licenciaok

        Catch SqlError As MySqlException
            DESCONECTAR_MYSQL()
            MessageBox.Show("Error " & SqlError.Number & " has occurred: " & SqlError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Returns ACTIVACIONES from the activated LICENCIAS row for this program, machine hash and
    ''' given email. A Nothing email is sent as an empty string, and no match or a MySqlException
    ''' gives 0.
    ''' </summary>
    Public Function CANTIDAD_ACTIVACIONES_MYSQL(ByVal Email As String) As Integer

        Dim Activa As Boolean = False

        Try
            CONECTAR_MYSQL(CadenaConexionMySQL)
            Dim Sql As KRN_Seguridad.Seguridad = New KRN_Seguridad.Seguridad
            Dim smsSql As String = "Select * from LICENCIAS where SISTEMA='" & UCase(Application.ProductName) & ".EXE' and " & _
                        "CLAVEHARD='" & Sql.GenerateHash(Sql.ObtenerSerie) & "' and ACTIVADO_B=1 and EMAIL=@Email"
            Dim CmndMySQL As New MySqlCommand(smsSql, ConexionMySQL)
            CmndMySQL.Parameters.AddWithValue("@Email", If(Email, ""))
            Dim ReadeMySQL As MySqlDataReader = CmndMySQL.ExecuteReader
            ReadeMySQL.Read()
            If ReadeMySQL.HasRows Then
                CANTIDAD_ACTIVACIONES_MYSQL = ReadeMySQL.Item("ACTIVACIONES")
            Else
                CANTIDAD_ACTIVACIONES_MYSQL = 0
            End If
            ReadeMySQL.Close()
            DESCONECTAR_MYSQL()
            Sql = Nothing
        Catch SqlError As MySqlException
            DESCONECTAR_MYSQL()
            MessageBox.Show("Error " & SqlError.Number & " has occurred: " & SqlError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Runs the same activated-license lookup as CONTROL_HARD_MYSQL and returns only the date part
    ''' of FECHA_VENC. #1/1/2000# is returned both for no matching row and for MySqlException.
    ''' </summary>
    Public Function FECHA_VENCIMIENTO_MYSQL() As Date

        Dim Licencia As Boolean = False
        ' config.ini is opened before the Try, so an exception here is not handled by the
        ' MySqlException catch.
        Dim TablaLicencias As Object = New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG & "config.ini")

        Try
            CONECTAR_MYSQL(CadenaConexionMySQL)

            Dim Sql As KRN_Seguridad.Seguridad = New KRN_Seguridad.Seguridad
            Dim smsSql As String
            Dim FechaVenc As Date
            If TablaLicencias.GetString("CONFIG", "Email", "?") = "?" Then
                smsSql = "Select * from LICENCIAS where SISTEMA='" & UCase(Application.ProductName) & ".EXE' and " & _
                 "CLAVEHARD='" & Sql.GenerateHash(Sql.ObtenerSerie) & "' and ACTIVADO_B=1"
            Else
                smsSql = "Select * from LICENCIAS where EMAIL=@Email and " & _
                         "SISTEMA='" & UCase(Application.ProductName) & ".EXE' and " & _
                         "CLAVEHARD='" & Sql.GenerateHash(Sql.ObtenerSerie) & "' and ACTIVADO_B=1"
            End If
            Dim CmndMySQL As New MySqlCommand(smsSql, ConexionMySQL)
            CmndMySQL.Parameters.AddWithValue("@Email", TablaLicencias.GetString("CONFIG", "Email", "?"))
            Dim ReadeMySQL As MySqlDataReader = CmndMySQL.ExecuteReader
            ReadeMySQL.Read()
            If ReadeMySQL.HasRows Then
                FechaVenc = CDate(ReadeMySQL.Item("FECHA_VENC")).Date
            Else
                FechaVenc = #1/1/2000#
            End If
            ReadeMySQL.Close()
            DESCONECTAR_MYSQL()
            TablaLicencias = Nothing
            Sql = Nothing

            Return FechaVenc

        Catch SqlError As MySqlException
            DESCONECTAR_MYSQL()
            MessageBox.Show("Error " & SqlError.Number & " has occurred: " & SqlError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return #1/1/2000#
        End Try


    End Function

    ''' <summary>
    ''' Uses the same lookup without the ACTIVADO_B condition, so non-activated rows for this
    ''' machine also match. Returns that row's EMAIL, or an empty string for no row or
    ''' MySqlException.
    ''' </summary>
    Public Function EMAIL_MYSQL() As String

        Dim Licencia As Boolean = False

        Try
            Dim TablaLicencias As Object = New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG & "config.ini")

            CONECTAR_MYSQL(CadenaConexionMySQL)

            Dim Sql As KRN_Seguridad.Seguridad = New KRN_Seguridad.Seguridad
            Dim smsSql As String
            If TablaLicencias.GetString("CONFIG", "Email", "?") = "?" Then
                smsSql = "Select * from LICENCIAS where SISTEMA='" & UCase(Application.ProductName) & ".EXE' and " & _
                "CLAVEHARD='" & Sql.GenerateHash(Sql.ObtenerSerie) & "'"
            Else
                smsSql = "Select * from LICENCIAS where EMAIL=@Email and " & _
                        "SISTEMA='" & UCase(Application.ProductName) & ".EXE' and " & _
                        "CLAVEHARD='" & Sql.GenerateHash(Sql.ObtenerSerie) & "'"
            End If
            Dim CmndMySQL As New MySqlCommand(smsSql, ConexionMySQL)
            CmndMySQL.Parameters.AddWithValue("@Email", TablaLicencias.GetString("CONFIG", "Email", "?"))
            Dim ReadeMySQL As MySqlDataReader = CmndMySQL.ExecuteReader
            ReadeMySQL.Read()
            If ReadeMySQL.HasRows Then
                EMAIL_MYSQL = ReadeMySQL.Item("EMAIL").ToString
            Else
                EMAIL_MYSQL = ""
            End If
            ReadeMySQL.Close()
            DESCONECTAR_MYSQL()
            TablaLicencias = Nothing
            Sql = Nothing

        Catch SqlError As MySqlException

            DESCONECTAR_MYSQL()
            MessageBox.Show("Error " & SqlError.Number & " has occurred: " & SqlError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try


    End Function

    Public Function GUARDAR_LOGIN(ByVal CriterioSql As String) As Boolean

        Return True

    End Function

End Module
