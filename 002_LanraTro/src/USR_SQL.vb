Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Module USR_SQL
    Dim con As SqlConnection
    Dim cmd As SqlCommand
    Dim dread As SqlDataReader

#Region " MANEJO DE BLOQUEOS "

    ''' <summary>
    ''' Looks up lock rows in BLOQUEOS matching both the table name and the key, with a null
    ''' argument sent as an empty string. When one exists, the lock holder's USUARIO and PUESTO from
    ''' the first row go into the shared UsuarioBloqueador and PuestoBloqueador before returning
    ''' True. With no row, or when the query fails (reported through PROCESAR_ERROR), the result
    ''' stays False and those two values are left as they were.
    ''' </summary>
    Public Function REGISTRO_BLOQUEADO(ByVal Tabla As String, ByVal Clave As String) As Boolean
        Dim BCConectar As New SqlConnection(CadenaConexionSQLWindows)
        Dim BCAdapter As SqlDataAdapter
        Dim BCDataSet As DataSet
        Dim BCTabla As DataTable

        BCAdapter = New SqlDataAdapter("select * from [BLOQUEOS] where CLAVE=@CLAVE AND TABLA=@TABLA", BCConectar)
        BCAdapter.SelectCommand.Parameters.AddWithValue("@CLAVE", If(Clave, ""))
        BCAdapter.SelectCommand.Parameters.AddWithValue("@TABLA", If(Tabla, ""))
        BCDataSet = New DataSet()
        Try
            ' Fill opens and closes the still-closed connection by itself, so no explicit Open is
            ' needed here.
            BCAdapter.Fill(BCDataSet)

            BCTabla = BCDataSet.Tables(0)

            If BCTabla.Rows.Count <= 0 Then
                REGISTRO_BLOQUEADO = False
                Exit Function
            Else
                UsuarioBloqueador = BCTabla.Rows(0)("USUARIO").ToString
                PuestoBloqueador = BCTabla.Rows(0)("PUESTO").ToString
                REGISTRO_BLOQUEADO = True
            End If

        Catch
            PROCESAR_ERROR("REGISTRO_BLOQUEADO", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Writes one lock row for the table and key. It stamps the lock with the active user, the
    ''' current workstation, both process ids, the machine id and the application name.
    ''' REGISTRO_BLOQUEADO reads back the user and workstation; BORRAR_BLOQUEO removes the row by
    ''' the same CLAVE and TABLA pair. Errors close the connection and go to PROCESAR_ERROR rather
    ''' than propagating.
    ''' </summary>
    Public Function INGRESAR_BLOQUEO(ByVal Tabla As String, ByVal Clave As String) As Boolean
        Dim Conectar As New SqlConnection(CadenaConexionSQLWindows)
        Try
            Dim Adapter As New SqlDataAdapter
            Adapter.InsertCommand = New SqlCommand
            Adapter.InsertCommand.Connection = Conectar
            Conectar.Open()

            Dim q As String
            q = "INSERT INTO [BLOQUEOS] (CLAVE,TABLA,USUARIO,PUESTO,PIDC,PIDS,UID,APPN"
            q = q & ") values ("
            q = q & "@CLAVE,@TABLA,@USUARIO,@PUESTO,@PIDC,@PIDS,@UID,@APPN"
            q = q & ")"

            Adapter.InsertCommand.CommandText = q
            With Adapter.InsertCommand.Parameters
                .AddWithValue("@CLAVE", If(Clave, ""))
                .AddWithValue("@TABLA", If(Tabla, ""))
                .AddWithValue("@USUARIO", If(msUsuarioActivo, ""))
                .AddWithValue("@PUESTO", If(msPuestoActual, ""))
                ' PIDC and PIDS are stored as text, so they go in through ToString.
                .AddWithValue("@PIDC", PIDC.ToString)
                .AddWithValue("@PIDS", PIDS.ToString)
                .AddWithValue("@UID", If(IDPC, ""))
                .AddWithValue("@APPN", If(Application.ProductName, ""))
            End With
            Adapter.InsertCommand.ExecuteNonQuery()
            Conectar.Close()

            Adapter.Dispose()
            Conectar = Nothing
        Catch
            If Conectar IsNot Nothing Then Conectar.Close()
            PROCESAR_ERROR("INGRESAR_BLOQUEO", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Removes every lock row for the table and key, returning True whether rows existed or not.
    ''' Failures return the default False after the connection is closed and the error reported. It
    ''' first loads the matching rows only to decide whether a delete is needed; the delete itself
    ''' is a separate parameterized command run on the explicitly opened connection.
    ''' </summary>
    Public Function BORRAR_BLOQUEO(ByVal Tabla As String, ByVal Clave As String) As Boolean
        Dim Conectar As SqlConnection = Nothing
        Try
            Conectar = New SqlConnection(CadenaConexionSQLWindows)
            Dim Adapter As SqlDataAdapter
            Dim DataSet As DataSet
            Dim Tabla0 As DataTable

            Dim Comando As String
            Dim RegistrosAfectados As Boolean

            Dim Row As Integer

            Adapter = New SqlDataAdapter("select * from [BLOQUEOS] where CLAVE=@CLAVE AND TABLA=@TABLA", Conectar)
            Adapter.SelectCommand.Parameters.AddWithValue("@CLAVE", If(Clave, ""))
            Adapter.SelectCommand.Parameters.AddWithValue("@TABLA", If(Tabla, ""))
            DataSet = New DataSet()
            RegistrosAfectados = False
            Adapter.Fill(DataSet)
            ' The connection must be open here because the DeleteCommand below is run directly
            ' with ExecuteNonQuery, unlike Fill, which manages the connection itself.
            Conectar.Open()

            Tabla0 = DataSet.Tables(0)
            If Tabla0.Rows.Count <= 0 Then
                RegistrosAfectados = True
            Else
                ' Each pass runs the same delete on CLAVE and TABLA. The first pass already
                ' removes all matching rows, so with two lock rows for one key the second pass
                ' deletes zero rows.
                For Row = 0 To Tabla0.Rows.Count - 1
                    Comando = "delete from [BLOQUEOS] where CLAVE=@CLAVE AND TABLA=@TABLA"

                    Adapter.DeleteCommand = Conectar.CreateCommand
                    Adapter.DeleteCommand.CommandText = Comando
                    Adapter.DeleteCommand.Parameters.AddWithValue("@CLAVE", If(Clave, ""))
                    Adapter.DeleteCommand.Parameters.AddWithValue("@TABLA", If(Tabla, ""))
                    Adapter.DeleteCommand.ExecuteNonQuery()

                    ' The filled rows were never modified, so their state stays Unchanged and
                    ' Update has no changes to send back.
                    Adapter.Update(DataSet)
                Next Row
            End If
            RegistrosAfectados = True
            Tabla0 = Nothing
            DataSet = Nothing
            Adapter = Nothing
            Conectar.Close()
            Conectar = Nothing
            BORRAR_BLOQUEO = RegistrosAfectados

        Catch
            If Conectar IsNot Nothing Then Conectar.Close()
            PROCESAR_ERROR("BORRAR_BLOQUEO", CStr(Err.Number), Err.Description, True, False)
            If Err.Number = -2147467259 Then
                Err.Clear()
            End If
            Err.Clear()
        End Try
    End Function

#End Region

#Region " REGISTROS SIMPLE "

    ''' <summary>
    ''' Counts rows by loading the whole result of the caller's SQL into memory and reading
    ''' Rows.Count. The SQL text is run as given. On failure the error is reported and the function
    ''' returns 0.
    ''' </summary>
    Public Function CANTIDAD_REGISTROS(ByVal SQL As String) As Integer
        Dim Conectar As New SqlConnection(CadenaConexionSQLWindows)
        Dim DataSet As New DataSet()
        Try
            Dim Adapter As New SqlDataAdapter(SQL, Conectar)
            Adapter.Fill(DataSet)
            CANTIDAD_REGISTROS = DataSet.Tables(0).Rows.Count

            DataSet = Nothing
            Adapter = Nothing
            Conectar.Close()
            Conectar = Nothing
        Catch
            PROCESAR_ERROR("CANTIDAD_REGISTROS", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Inserts one value into the single column Campo of the table named by the shared TablaSimple.
    ''' The table and column names are concatenated into the statement; only the value goes through
    ''' a parameter, as an empty string when null. Returns True on success and False after reporting
    ''' any error.
    ''' </summary>
    Public Function INGRESAR_REGISTRO_SIMPLE(ByVal Campo As String, ByVal Valor As String) As Boolean
        Dim Conectar As New SqlConnection(CadenaConexionSQLWindows)
        Try
            Dim Adapter As New SqlDataAdapter
            Adapter.InsertCommand = New SqlCommand
            Adapter.InsertCommand.Connection = Conectar
            Conectar.Open()

            Dim q As String
            q = "INSERT INTO " & TablaSimple & " (" & Campo & ") values (@VALOR)"

            Adapter.InsertCommand.CommandText = q
            Adapter.InsertCommand.Parameters.AddWithValue("@VALOR", If(Valor, ""))
            Adapter.InsertCommand.ExecuteNonQuery()
            Conectar.Close()

            Adapter.Dispose()
            Conectar = Nothing

            Return True
        Catch
            ' Conectar is created before the Try, so it is never Nothing here.
            Conectar.Close()
            PROCESAR_ERROR("INGRESAR_REGISTRO_SIMPLE", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs the caller's SQL text through ExecuteReader and reads through every row it returns,
    ''' discarding them, so a non-query statement also completes. Returns True if nothing threw;
    ''' otherwise it closes the connection, reports the error and returns False.
    ''' </summary>
    Public Function MODIFICAR_REGISTRO_SIMPLE(ByVal mSQL As String) As Boolean
        Dim Conexion As SqlConnection = Nothing
        Try
            Conexion = New SqlConnection(CadenaConexionSQLWindows)
            Dim Comando_Select As SqlCommand
            Comando_Select = New SqlCommand
            Conexion.Open()
            Comando_Select = New SqlCommand(mSQL, Conexion)
            Dim Dr_Select As SqlDataReader = Comando_Select.ExecuteReader()
            ' Draining the reader makes the whole batch run before the connection is closed.
            Do While Dr_Select.Read
            Loop
            Conexion.Close()
            Return True
        Catch
            If Conexion IsNot Nothing Then Conexion.Close()
            PROCESAR_ERROR("MODIFICAR_REGISTRO_SIMPLE", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Works exactly like MODIFICAR_REGISTRO_SIMPLE: the caller's SQL is executed through a reader
    ''' that is drained, with True on success and False after an error is reported.
    ''' </summary>
    Public Function ELIMINAR_REGISTRO_GENERAL(ByVal mSQL As String) As Boolean
        Dim Conexion As SqlConnection = Nothing
        Try
            Conexion = New SqlConnection(CadenaConexionSQLWindows)
            Dim Comando_Select As SqlCommand
            Comando_Select = New SqlCommand
            Conexion.Open()
            Comando_Select = New SqlCommand(mSQL, Conexion)
            Dim Dr_Select As SqlDataReader = Comando_Select.ExecuteReader()
            Do While Dr_Select.Read
            Loop
            Conexion.Close()
            Return True
        Catch
            If Conexion IsNot Nothing Then Conexion.Close()
            PROCESAR_ERROR("ELIMINAR_REGISTRO_GENERAL", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

#End Region

#Region " TIPOS DE DEVOLUCION "

#End Region

#Region " DEVOLUCIONES DENTRO DEL PROYECTO "

    ''' <summary>
    ''' Reads and advances the counter NRO_N stored in CONTROL CLAVE under ID_CLAVE_T. "A" adds one,
    ''' "EF" subtracts one, "N" only reads it, and any other code yields "0". Only "A" and "EF"
    ''' write back. For example, with NRO_N = 41, "A" produces "42" and "EF" "40", each passed
    ''' through MASCARA_CEROS with width 8 before being stored and returned, while "N" returns 41
    ''' masked with no write.
    ''' </summary>
    Public Function CONTROL_CLAVE(ByVal Clave As String, ByVal llave As String) As String
        Dim Conectar As New SqlConnection(CadenaConexionSQLWindows)
        Dim DataSet As New DataSet
        Dim msResultado As String
        Dim Editar As Boolean
        Try
            Dim mSQL As String
            mSQL = "Select * from [CONTROL CLAVE] where ID_CLAVE_T=@CLAVE"
            Dim Adapter As New SqlDataAdapter(mSQL, Conectar)
            Adapter.SelectCommand.Parameters.AddWithValue("@CLAVE", If(Clave, ""))
            Adapter.Fill(DataSet)

            Dim Tabla0 As DataTable
            Tabla0 = DataSet.Tables(0)

            ' When no row matches, msResultado is never assigned and the function returns Nothing
            ' rather than "0".
            If Tabla0.Rows.Count > 0 Then
                Select Case llave
                    Case "A"
                        msResultado = CStr(CInt(Tabla0.Rows(0).Item("NRO_N")) + 1)
                        Editar = True
                    Case "EF"
                        msResultado = CStr(CInt(Tabla0.Rows(0).Item("NRO_N")) - 1)
                        Editar = True
                    Case "N"
                        msResultado = Tabla0.Rows(0).Item("NRO_N").ToString
                        Editar = False
                    Case Else
                        msResultado = "0"
                        Editar = False
                End Select
                ' The masked string is what gets written to NRO_N as well as returned.
                msResultado = MASCARA_CEROS(msResultado, 8)

                If Editar Then
                    mSQL = "update [CONTROL CLAVE] set NRO_N=@P0 where ID_CLAVE_T=@P1"
                    ' If the write-back fails the caller gets "0", although the incremented value
                    ' is not stored.
                    If EJECUTAR_SQL_PARAMETROS(mSQL, msResultado, Clave) = False Then
                        msResultado = "0"
                    End If
                End If
            End If

            Tabla0 = Nothing
            DataSet = Nothing
            Adapter = Nothing
            Conectar.Close()
            Conectar = Nothing
            CONTROL_CLAVE = msResultado
        Catch
            PROCESAR_ERROR("CONTROL_CLAVE", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            CONTROL_CLAVE = "0"
        End Try
    End Function

#End Region

#Region " MENSAJES "

    Public Function ENVIAR_CORREO(ByVal De As String, ByVal Para As String, ByVal Enviado As String, ByVal Asunto As String, ByVal IdImportancia As Integer, _
                             ByVal Eliminado As Integer, ByVal Leido As Integer, ByVal Accion As Integer, ByVal Mensaje As String) As Boolean
        If EJECUTAR_SQL_PARAMETROS("insert into [CORREO] (DE,ENVIADO,ASUNTO,ID_IMPORTANCIA,ELIMINADO_B,LEIDO_B,PARA,ID_ACCION,MENSAJE) values (@P0,@P1,@P2,@P3,@P4,@P5,@P6,@P7,@P8)", _
                                   De, Enviado, Asunto, CStr(IdImportancia), CStr(Eliminado), CStr(Leido), Para, CStr(Accion), Mensaje) = False Then
            Return False
        End If
        Return True
    End Function

#End Region

#Region " BackUp y Restore "

    ''' <summary>
    ''' "backup" (any letter case) writes the LanraTro database to PathBKP, and any other value
    ''' restores it from the most recent backup file there. Returns True once the statement has run.
    ''' Any failure, including no backup file existing (First throws on an empty list), closes the
    ''' connection, reports the error and returns False.
    ''' </summary>
    Public Function BACKUP_RESTORE_SQL(ByVal Accion As String) As Boolean
        Dim Funcion As New KRN_FuncionesGenerales.FuncionesGenerales
        Dim Conectar As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim Command As SqlCommand
        Try
            Conectar.Open()
            If Accion.ToLower = "backup" Then
                ' The file name is LANRATRO_ followed by day, month and two-digit year from the
                ' server date, then hour and minute. Hour and Minute are not zero-padded, so 14:07
                ' adds "147" and 1:07 adds "17". The path is embedded in the statement text, so it
                ' is read by the SQL Server, not by this program.
                Command = New SqlCommand("backup database LanraTro to disk='" & USR_VariablesGlobalesProyecto.PathBKP & UCase("LanraTro") & "_" & Format$(Funcion.DEVOLVER_FECHA_SERVER(True), "dd") & Format$(Funcion.DEVOLVER_FECHA_SERVER(True), "MM") & Format$(Funcion.DEVOLVER_FECHA_SERVER(True), "yy") & Hour(Funcion.DEVOLVER_FECHA_SERVER(True)) & Minute(Funcion.DEVOLVER_FECHA_SERVER(True)) & ".bak'", Conectar)
            Else
                ' The last backup taken: the newest LANRATRO_*.bak in PathBKP (the backup names its file by the minute it starts in).
                Dim UltimoBackup As String = IO.Directory.GetFiles(RUTA_LOCAL(USR_VariablesGlobalesProyecto.PathBKP), UCase("LanraTro") & "_*.bak").OrderByDescending(Function(a) IO.File.GetLastWriteTime(a)).First()
                ' Only the file name found locally is kept and joined back onto PathBKP, so the
                ' server resolves the file under the same path the backup wrote to.
                Command = New SqlCommand("restore database LanraTro from disk='" & USR_VariablesGlobalesProyecto.PathBKP & IO.Path.GetFileName(UltimoBackup) & "'", Conectar)
            End If

            Command.ExecuteNonQuery()
            Conectar = Nothing
            Funcion = Nothing
            Return True
        Catch
            If Conectar IsNot Nothing Then Conectar.Close()
            PROCESAR_ERROR("BACKUP_RESTORE_SQL", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            Funcion = Nothing
            Return False
        End Try
    End Function

#End Region

#Region " PERMISOS "

    ''' <summary>
    ''' Checks whether the current profile has the permission identified by TAG in ARBOL PERMISOS.
    ''' Without a profile id it returns False before touching the database. With no matching row, or
    ''' on any error, it also returns False.
    ''' </summary>
    Public Function AUTORIZAR_PERMISO(ByVal TAG As String) As Boolean
        Dim Conectar As New SqlConnection(CadenaConexionSQLWindows)
        Dim DataSet As New DataSet
        Dim msSQL As String
        Dim Resultado As Boolean = False
        If IsNothing(IdPerfilUsuario) Then Return False
        Try
            Dim Adapter As SqlDataAdapter
            msSQL = "Select * from [ARBOL PERMISOS] where ID_PERFIL=@ID_PERFIL and TAG=@TAG"

            Adapter = New SqlDataAdapter(msSQL, Conectar)
            Adapter.SelectCommand.Parameters.AddWithValue("@ID_PERFIL", USR_VariablesGlobalesProyecto.IdPerfilUsuario)
            Adapter.SelectCommand.Parameters.AddWithValue("@TAG", If(TAG, ""))
            Adapter.Fill(DataSet)

            Dim Tabla0 As DataTable
            Tabla0 = DataSet.Tables(0)

            If Tabla0.Rows.Count > 0 Then
                ' CHECK_B is compared as text, so "False" and "Falso" both deny. Any other text,
                ' including an empty value, grants the permission.
                If Tabla0.Rows(0).Item("CHECK_B").ToString = "False" Or Tabla0.Rows(0).Item("CHECK_B").ToString = "Falso" Then
                    Resultado = False
                Else
                    Resultado = True
                End If
            End If

            Tabla0 = Nothing
            DataSet = Nothing
            Adapter = Nothing
            Conectar.Close()
            Conectar = Nothing

            Return Resultado
        Catch
            PROCESAR_ERROR("AUTORIZAR_PERMISO", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

#End Region

#Region " CONTROL COTIZACION DOLAR "

    ''' <summary>
    ''' Returns True only when the DOLAR table has at least one row and reading it succeeded.
    ''' Otherwise the shared cdFecha, cdHora and cdValorDolar keep their previous values.
    ''' </summary>
    Public Function LEER_COT_DOLAR() As Boolean
        Dim BCConectar As New SqlConnection(CadenaConexionSQLWindows)
        Dim BCDataSet As New DataSet
        Dim BCBanderaExisteCot As Boolean = False
        ' The last rate entered (Dolar) gives cdValorDolar, cdFecha and cdHora.
        Try
            ' Ordering uses FECHA alone, so when several rows share the newest FECHA, HORA does
            ' not decide which one TOP 1 returns.
            Dim BCAdapter As New SqlDataAdapter("select TOP 1 FECHA,HORA,VALOR from [DOLAR] order by FECHA desc", BCConectar)
            BCAdapter.Fill(BCDataSet)
            If BCDataSet.Tables(0).Rows.Count > 0 Then
                cdFecha = SIS_FuncionesGenerales.FORMATO_FECHA(BCDataSet.Tables(0).Rows(0)("FECHA"))
                cdHora = BCDataSet.Tables(0).Rows(0)("HORA").ToString
                ' CDbl throws on a null VALOR. The error is then reported and False returned, but
                ' cdFecha and cdHora have already been updated.
                cdValorDolar = CDbl(BCDataSet.Tables(0).Rows(0)("VALOR"))
                BCBanderaExisteCot = True
            End If
        Catch
            PROCESAR_ERROR("LEER_COT_DOLAR", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
        Return BCBanderaExisteCot
    End Function

#End Region

End Module
