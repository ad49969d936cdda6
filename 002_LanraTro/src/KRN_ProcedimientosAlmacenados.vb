' Wraps SQL Server stored procedures as functions that the rest of the program calls to read
' parameters, check permissions, track logged-in workstations and sessions, and trigger backups.
' Every method opens its own connection from the shared CadenaConexionSQLWindows string, so each
' call is independent and none shares a connection or transaction with another. Inputs come mostly
' from shared state in USR_VariablesGlobalesProyecto (msUsuarioActivo, PIDC, PIDS, IDPC,
' msPuestoActual, mbIntranet) rather than from arguments, so that state must be filled before
' these calls. Results return through an output parameter named @Retorno. Failures go to
' PROCESAR_ERROR and become a fixed fallback value instead of an exception.
Imports System.Data.SqlClient
Imports LanraTro.USR_VariablesGlobalesProyecto
Module KRN_ProcedimientosAlmacenados
    ''' <summary>
    ''' Holds no fields; each function builds and discards its own SqlConnection and SqlCommand, so
    ''' instances carry no state between calls and the order of calls matters only through the
    ''' shared globals they read.
    ''' </summary>
    Public Class ProcedimientosAlmacenados
        ''' <summary>
        ''' Reads one configuration value by tag through prOBTENER_PARAMETRO and returns it as text,
        ''' or "?" when the call fails or the procedure reports affected rows.
        ''' </summary>
        Function prOBTENER_PARAMETRO2(ByVal Tag As String) As String
            Dim SQLcon As New SqlConnection
            Try
                ' Typed: Mono's late binder cannot resolve SQLcmd.Parameters("@Retorno") on an Object.
                Dim SQLcmd As SqlCommand
                Dim SQLparametro As SqlParameter
                Dim SQLparametro2 As SqlParameter
                Dim SQLresultado As Integer
                ' The connection is created before the Try so the Catch can dispose it even when
                ' Open or anything after it throws.
                SQLcon.ConnectionString = CadenaConexionSQLWindows
                SQLcon.Open()
                SQLcmd = SQLcon.CreateCommand
                SQLcmd.CommandText = "prOBTENER_PARAMETRO"
                SQLcmd.CommandType = CommandType.StoredProcedure
                ' After 30 seconds without an answer the command throws, and the Catch turns that
                ' into the "?" result.
                SQLcmd.CommandTimeout = 30
                'PARAMETROS
                SQLparametro = New SqlParameter
                With SQLparametro
                    .ParameterName = "@Tag"
                    .IsNullable = True
                    .SqlDbType = SqlDbType.NVarChar
                    .Direction = ParameterDirection.Input
                    ' With a size of 15, a Tag longer than 15 characters is cut to 15 before it is
                    ' sent, so two tags that differ only after the fifteenth character look up the
                    ' same row.
                    .Size = 15
                    .Value = Tag
                End With
                SQLcmd.Parameters.Add(SQLparametro)
                'parametro salida
                SQLparametro2 = New SqlParameter
                With SQLparametro2
                    .ParameterName = "@Retorno"
                    .IsNullable = True
                    .SqlDbType = SqlDbType.NVarChar
                    .Direction = ParameterDirection.Output
                    ' The output buffer holds at most 100 characters; a longer stored value comes
                    ' back cut to 100.
                    .Size = 100
                End With
                SQLcmd.Parameters.Add(SQLparametro2)
                'FIN PARAMETROS
                SQLresultado = SQLcmd.ExecuteNonQuery()
                ' Any positive row count is treated as an unexpected outcome and yields "?"
                ' instead of @Retorno.
                If SQLresultado > 0 Then
                    Stop
                    prOBTENER_PARAMETRO2 = "?"
                Else
                    ' The output value is read only after ExecuteNonQuery finishes, because SQL
                    ' Server fills output parameters at the end of the call.
                    prOBTENER_PARAMETRO2 = SQLcmd.Parameters("@Retorno").Value
                End If
                ' Cleanup here runs only on success; the Catch does its own dispose of the
                ' connection.
                SQLcon.Close()
                SQLcmd.Dispose()
                SQLcon.Dispose()
            Catch ex As Exception
                ' Err.Number and Err.Description mirror the caught exception, so the log gets the
                ' same error that ex carries.
                PROCESAR_ERROR("prOBTENER_PARAMETRO", Err.Number, Err.Description, True, False)
                Err.Clear()
                SQLcon.Dispose()
                ' "?" is the shared failure marker for this function, matching the value from the
                ' row-count branch above.
                Return "?"
            End Try
        End Function

        ''' <summary>
        ''' Fetches the database server's current date and time through prTIME_SERVER, so callers
        ''' get the server clock instead of the local one.
        ''' </summary>
        Function prTIME_SERVER() As Date
            Dim SQLcon As New SqlConnection
            Try
                Dim SQLcmd As SqlCommand
                Dim SQLparametro As SqlParameter
                Dim SQLresultado As Integer
                SQLcon.ConnectionString = CadenaConexionSQLWindows
                SQLcon.Open()
                SQLcmd = SQLcon.CreateCommand
                SQLcmd.CommandText = "prTIME_SERVER"
                SQLcmd.CommandType = CommandType.StoredProcedure
                SQLcmd.CommandTimeout = 30
                ' Clearing sError first means that after the call it holds text only if this call
                ' failed, not a message left from an earlier one.
                USR_VariablesGlobalesProyecto.sError = ""
                SQLparametro = New SqlParameter
                With SQLparametro
                    .ParameterName = "@Retorno"
                    .IsNullable = True
                    ' No Size is set because DateTime is fixed-length; the value comes back as a
                    ' date, not text.
                    .SqlDbType = SqlDbType.DateTime
                    .Direction = ParameterDirection.Output
                End With
                SQLcmd.Parameters.Add(SQLparametro)
                ' The same row-count rule as prOBTENER_PARAMETRO2 applies: only a count of zero or
                ' below goes on to read @Retorno.
                SQLresultado = SQLcmd.ExecuteNonQuery()
                If SQLresultado > 0 Then
                    Stop
                    prTIME_SERVER = "?"
                Else
                    prTIME_SERVER = SQLcmd.Parameters("@Retorno").Value
                End If
                SQLcon.Close()
                SQLcmd.Dispose()
                SQLcon.Dispose()
            Catch ex As Exception
                ' The message joins the name and number without a space, so error 5 with
                ' description "X" gives "prTIME_SERVER5 X".
                USR_VariablesGlobalesProyecto.sError = "prTIME_SERVER" & Err.Number & " " & Err.Description
                PROCESAR_ERROR("prTIME_SERVER", Err.Number, Err.Description, True, False)
                Err.Clear()
                ' With no Return in this Catch, the function ends with its default Date value, so
                ' callers should check sError rather than the date to detect failure.
                SQLcon.Dispose()

            End Try
        End Function

        ''' <summary>
        ''' Asks prDEVOLVER_EQUIPO_LOGUEADO which session or user is registered for this machine's
        ''' IDPC and returns it as text, or "?" on any error.
        ''' </summary>
        Function prDEVOLVER_EQUIPO_LOGUEADO() As String
            '  Procedimiento almacenado para VERIFICAR EQUIPO LOGUEADO
            Dim Conex As SqlConnection = Nothing
            Dim Cmd As SqlCommand = Nothing

            Try
                ' Declaring Conex as Nothing outside the Try lets the Finally tell apart "never
                ' created" from "created and maybe open".
                Conex = New SqlConnection(CadenaConexionSQLWindows)
                Cmd = New SqlCommand("prDEVOLVER_EQUIPO_LOGUEADO", Conex)
                Cmd.CommandType = CommandType.StoredProcedure
                ' No size is given, so the parameter's length follows the length of IDPC on each
                ' call.
                Cmd.Parameters.Add("@IDPC", SqlDbType.NVarChar)
                Cmd.Parameters("@IDPC").Value = IDPC
                ' The output buffer is 24 characters; a longer stored value comes back cut to 24.
                Cmd.Parameters.Add("@Retorno", SqlDbType.NVarChar, 24)
                Cmd.Parameters("@Retorno").Direction = ParameterDirection.Output
                Conex.Open()
                Cmd.ExecuteNonQuery()
                prDEVOLVER_EQUIPO_LOGUEADO = Cmd.Parameters("@Retorno").Value
            Catch ex As Exception
                ' The user sees the message box before the error is logged, so this call blocks
                ' until the box is dismissed.
                MessageBox.Show("Error: " & ex.Message)
                PROCESAR_ERROR("prDEVOLVER_EQUIPO_LOGUEADO", Err.Number, ex.Message, True, False)
                Return "?"
            Finally
                ' Finally runs after the Return in the Catch as well, so the connection is closed
                ' on every path; the Nothing check covers a failure inside the SqlConnection
                ' constructor.
                If Not Conex Is Nothing AndAlso Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Returns the profile stored for the active user on this machine, identified by the user
        ''' name and the PIDC and PIDS values, or "?" on failure.
        ''' </summary>
        Function prDEVOLVER_PERFIL_EQUIPO_LOGUEADO() As String
            Dim Conex As SqlConnection = Nothing
            Dim Cmd As SqlCommand = Nothing

            Try
                Conex = New SqlConnection(CadenaConexionSQLWindows)
                Cmd = New SqlCommand("prDEVOLVER_PERFIL_EQUIPO_LOGUEADO", Conex)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@Usuario", SqlDbType.NVarChar)
                Cmd.Parameters("@Usuario").Value = msUsuarioActivo
                Cmd.Parameters.Add("@PIDC", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDC").Value = PIDC
                Cmd.Parameters.Add("@PIDS", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDS").Value = PIDS
                ' The 40-character output matches the 40-character @PerfilUsuario input of
                ' prPERMITE_ACCION, so a profile returned here fits that parameter without being
                ' cut.
                Cmd.Parameters.Add("@Retorno", SqlDbType.NVarChar, 40)
                Cmd.Parameters("@Retorno").Direction = ParameterDirection.Output
                Conex.Open()
                Cmd.ExecuteNonQuery()
                prDEVOLVER_PERFIL_EQUIPO_LOGUEADO = Cmd.Parameters("@Retorno").Value
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message)
                PROCESAR_ERROR("prDEVOLVER_PERFIL_EQUIPO_LOGUEADO", Err.Number, ex.Message, True, False)
                Return "?"
            Finally
                If Not Conex Is Nothing AndAlso Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If
            End Try
        End Function


        ''' <summary>
        ''' Asks prPERMITE_ACCION whether the current profile may use the menu entry TagMenu; True
        ''' grants it, and False covers both denial and any error.
        ''' </summary>
        Function prPERMITE_ACCION(ByVal TagMenu As String) As Boolean
            'Devuelve 0 si no tiene permisos
            Dim SQLcon As New SqlConnection
            Try
                Dim SQLcmd As SqlCommand
                Dim SQLparametro As SqlParameter
                Dim SQLparametro2 As SqlParameter
                Dim SQLparametroRetorno As SqlParameter
                Dim SQLresultado As Integer
                SQLcon.ConnectionString = CadenaConexionSQLWindows
                SQLcon.Open()
                SQLcmd = SQLcon.CreateCommand
                SQLcmd.CommandText = "prPERMITE_ACCION"
                SQLcmd.CommandType = CommandType.StoredProcedure
                SQLcmd.CommandTimeout = 30
                'PARAMETROS
                SQLparametro = New SqlParameter
                With SQLparametro
                    .ParameterName = "@PerfilUsuario"
                    .IsNullable = True
                    .SqlDbType = SqlDbType.NVarChar
                    .Direction = ParameterDirection.Input
                    .Size = 40
                    ' The profile comes from msPerfilUsuario, not from
                    ' prDEVOLVER_PERFIL_EQUIPO_LOGUEADO directly, so any profile the caller
                    ' fetched must be stored there before this call.
                    .Value = msPerfilUsuario
                End With
                SQLcmd.Parameters.Add(SQLparametro)
                SQLparametro2 = New SqlParameter
                With SQLparametro2
                    .ParameterName = "@TagMenu"
                    .IsNullable = True
                    .SqlDbType = SqlDbType.NVarChar
                    .Direction = ParameterDirection.Input
                    .Size = 40
                    .Value = TagMenu
                End With
                SQLcmd.Parameters.Add(SQLparametro2)
                'parametro salida
                SQLparametroRetorno = New SqlParameter
                With SQLparametroRetorno
                    .ParameterName = "@Retorno"
                    .IsNullable = True
                    ' Bit comes back as a Boolean, so the value can be assigned to the function
                    ' result without parsing.
                    .SqlDbType = SqlDbType.Bit
                    .Direction = ParameterDirection.Output
                    .Size = 1
                End With
                SQLcmd.Parameters.Add(SQLparametroRetorno)
                'FIN PARAMETROS
                SQLresultado = SQLcmd.ExecuteNonQuery()
                ' A positive row count maps to denial, so an unexpected write by the procedure
                ' never grants access.
                If SQLresultado > 0 Then
                    Stop
                    prPERMITE_ACCION = False
                Else
                    prPERMITE_ACCION = SQLcmd.Parameters("@Retorno").Value
                End If
                SQLcon.Close()
                SQLcmd.Dispose()
                SQLcon.Dispose()
            Catch ex As Exception
                PROCESAR_ERROR("prPERMITE_ACCION", Err.Number, Err.Description, True, False)
                Err.Clear()
                SQLcon.Dispose()
                ' Returning False on error means a database failure hides or blocks the action
                ' rather than allowing it.
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Removes this machine's logged-in entry for this application by IDPC and the assembly
        ''' name; it returns True once the procedure runs without an exception.
        ''' </summary>
        Function prELIMINAR_USUARIO_LOGUEADO() As Boolean
            Dim Conex As SqlConnection = Nothing
            Dim Cmd As SqlCommand = Nothing

            Try
                Conex = New SqlConnection(CadenaConexionSQLWindows)
                Cmd = New SqlCommand("prELIMINAR_USUARIO_LOGUEADO", Conex)
                Cmd.CommandType = CommandType.StoredProcedure

                Cmd.Parameters.Add("@IDPC", SqlDbType.NVarChar)
                Cmd.Parameters("@IDPC").Value = IDPC
                Cmd.Parameters.Add("@APPN", SqlDbType.NVarChar)
                ' The assembly name scopes the row to this program, so several programs on one
                ' machine each keep their own login entries.
                Cmd.Parameters("@APPN").Value = My.Application.Info.AssemblyName.ToString

                Conex.Open()
                Cmd.ExecuteNonQuery()
                ' True reflects only that no exception occurred; the number of rows the procedure
                ' removed, including none, is not checked.
                prELIMINAR_USUARIO_LOGUEADO = True
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message)
                PROCESAR_ERROR("prELIMINAR_USUARIO_LOGUEADO", Err.Number, ex.Message, True, False)
                Return False
            Finally
                If Not Conex Is Nothing AndAlso Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Checks whether the active user already has a login entry for this application and
        ''' returns the procedure's Bit result.
        ''' </summary>
        Function prBUSCAR_USUARIO_LOGUEADO() As Boolean
            Dim Conex As SqlConnection = Nothing
            Dim Cmd As SqlCommand = Nothing

            Try
                Conex = New SqlConnection(CadenaConexionSQLWindows)
                Cmd = New SqlCommand("prBUSCAR_USUARIO_LOGUEADO", Conex)
                Cmd.CommandType = CommandType.StoredProcedure

                Cmd.Parameters.Add("@msUsuarioActivo", SqlDbType.NVarChar)
                Cmd.Parameters("@msUsuarioActivo").Value = msUsuarioActivo
                Cmd.Parameters.Add("@APPN", SqlDbType.NVarChar)
                Cmd.Parameters("@APPN").Value = My.Application.Info.AssemblyName.ToString

                Cmd.Parameters.Add("@Retorno", SqlDbType.Bit)
                Cmd.Parameters("@Retorno").Direction = ParameterDirection.Output

                Conex.Open()
                Cmd.ExecuteNonQuery()
                ' If the procedure leaves @Retorno unset, Value is DBNull and the conversion to
                ' Boolean throws, which lands in the Catch below.
                prBUSCAR_USUARIO_LOGUEADO = Cmd.Parameters("@Retorno").Value
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message)
                PROCESAR_ERROR("prBUSCAR_USUARIO_LOGUEADO", Err.Number, ex.Message, True, False)
                ' On failure this reports True, unlike the other Boolean calls here, which report
                ' False, so an error is treated the same as finding the user already logged in.
                Return True
            Finally
                If Not Conex Is Nothing AndAlso Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Checks the active user against the machine identifiers PIDC and PIDS and returns the
        ''' procedure's Bit answer, with False for any error.
        ''' </summary>
        Function prAUTENTICAR_EQUIPO_LOGUEADO() As Boolean
            '  Procedimiento almacenado para VERIFICAR EQUIPO LOGUEADO
            Dim Conex As SqlConnection = Nothing
            Dim Cmd As SqlCommand = Nothing

            Try
                Conex = New SqlConnection(CadenaConexionSQLWindows)
                Cmd = New SqlCommand("prAUTENTICAR_EQUIPO_LOGUEADO", Conex)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@Usuario", SqlDbType.NVarChar)
                Cmd.Parameters("@Usuario").Value = msUsuarioActivo
                Cmd.Parameters.Add("@PIDC", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDC").Value = PIDC
                Cmd.Parameters.Add("@PIDS", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDS").Value = PIDS
                Cmd.Parameters.Add("@Retorno", SqlDbType.Bit)
                Cmd.Parameters("@Retorno").Direction = ParameterDirection.Output
                Conex.Open()
                Cmd.ExecuteNonQuery()
                prAUTENTICAR_EQUIPO_LOGUEADO = Cmd.Parameters("@Retorno").Value
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message)
                PROCESAR_ERROR("prAUTENTICAR_EQUIPO_LOGUEADO", Err.Number, ex.Message, True, False)
                Return False
            Finally
                If Not Conex Is Nothing AndAlso Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Reads the shutdown flag stored for this machine and application, keyed by PIDC, PIDS,
        ''' IDPC and the assembly name; prSETEAR_ESTADO_CIERRE_SISTEMA writes the same flag.
        ''' </summary>
        Function prLEER_ESTADO_CIERRE_SISTEMA() As Boolean
            Dim Conex As SqlConnection = Nothing
            Dim Cmd As SqlCommand = Nothing

            Try
                Conex = New SqlConnection(CadenaConexionSQLWindows)
                Cmd = New SqlCommand("prLEER_ESTADO_CIERRE_SISTEMA", Conex)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@PIDC", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDC").Value = PIDC
                Cmd.Parameters.Add("@PIDS", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDS").Value = PIDS
                Cmd.Parameters.Add("@UID", SqlDbType.NVarChar)
                ' @UID receives IDPC here and in the other machine-keyed calls below, so the same
                ' identity appears under two parameter names across these procedures.
                Cmd.Parameters("@UID").Value = IDPC
                Cmd.Parameters.Add("@APPN", SqlDbType.NVarChar)
                Cmd.Parameters("@APPN").Value = My.Application.Info.AssemblyName.ToString

                Cmd.Parameters.Add("@Retorno", SqlDbType.Bit)
                Cmd.Parameters("@Retorno").Direction = ParameterDirection.Output

                Conex.Open()
                Cmd.ExecuteNonQuery()
                ' A failed read reports False, the same as a flag that is not set, so callers
                ' cannot tell the two apart from the result.
                prLEER_ESTADO_CIERRE_SISTEMA = Cmd.Parameters("@Retorno").Value
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message)
                PROCESAR_ERROR("prLEER_ESTADO_CIERRE_SISTEMA", Err.Number, ex.Message, True, False)
                Return False
            Finally
                If Not Conex Is Nothing AndAlso Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Checks whether this machine and application already have a workstation entry, using the
        ''' same four keys as the shutdown flag, and returns False on error.
        ''' </summary>
        Function prBUSCAR_PUESTO_LOGUEADO() As Boolean
            '  Procedimiento almacenado para VERIFICAR EQUIPO LOGUEADO
            Dim Conex As SqlConnection = Nothing
            Dim Cmd As SqlCommand = Nothing

            Try
                Conex = New SqlConnection(CadenaConexionSQLWindows)
                Cmd = New SqlCommand("prBUSCAR_PUESTO_LOGUEADO", Conex)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@PIDC", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDC").Value = PIDC
                Cmd.Parameters.Add("@PIDS", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDS").Value = PIDS
                Cmd.Parameters.Add("@UID", SqlDbType.NVarChar)
                Cmd.Parameters("@UID").Value = IDPC
                Cmd.Parameters.Add("@APPN", SqlDbType.NVarChar)
                Cmd.Parameters("@APPN").Value = My.Application.Info.AssemblyName.ToString

                Cmd.Parameters.Add("@Retorno", SqlDbType.Bit)
                Cmd.Parameters("@Retorno").Direction = ParameterDirection.Output

                Conex.Open()
                Cmd.ExecuteNonQuery()
                prBUSCAR_PUESTO_LOGUEADO = Cmd.Parameters("@Retorno").Value
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message)
                PROCESAR_ERROR("prBUSCAR_PUESTO_LOGUEADO", Err.Number, ex.Message, True, False)
                Return False
            Finally
                If Not Conex Is Nothing AndAlso Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Checks whether this machine's workstation is marked as blocked for this application;
        ''' errors come back as False, which reads as not blocked.
        ''' </summary>
        Function prBUSCAR_PUESTO_BLOQUEADO() As Boolean
            Dim Conex As SqlConnection = Nothing
            Dim Cmd As SqlCommand = Nothing

            Try
                Conex = New SqlConnection(CadenaConexionSQLWindows)
                Cmd = New SqlCommand("prBUSCAR_PUESTO_BLOQUEADO", Conex)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@PIDC", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDC").Value = PIDC
                Cmd.Parameters.Add("@PIDS", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDS").Value = PIDS
                Cmd.Parameters.Add("@UID", SqlDbType.NVarChar)
                Cmd.Parameters("@UID").Value = IDPC
                Cmd.Parameters.Add("@APPN", SqlDbType.NVarChar)
                Cmd.Parameters("@APPN").Value = My.Application.Info.AssemblyName.ToString

                Cmd.Parameters.Add("@Retorno", SqlDbType.Bit)
                Cmd.Parameters("@Retorno").Direction = ParameterDirection.Output

                Conex.Open()
                Cmd.ExecuteNonQuery()
                prBUSCAR_PUESTO_BLOQUEADO = Cmd.Parameters("@Retorno").Value
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message)
                PROCESAR_ERROR("prBUSCAR_PUESTO_BLOQUEADO", Err.Number, ex.Message, True, False)
                Return False
            Finally
                If Not Conex Is Nothing AndAlso Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Clears the stored state for this machine and application by the same four keys and
        ''' returns True once the procedure runs without an exception.
        ''' </summary>
        Function prELIMINAR_USUARIO_ESTADO() As Boolean
            Dim Conex As SqlConnection = Nothing
            Dim Cmd As SqlCommand = Nothing

            Try
                Conex = New SqlConnection(CadenaConexionSQLWindows)
                Cmd = New SqlCommand("prELIMINAR_USUARIO_ESTADO", Conex)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@PIDC", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDC").Value = PIDC
                Cmd.Parameters.Add("@PIDS", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDS").Value = PIDS
                Cmd.Parameters.Add("@UID", SqlDbType.NVarChar)
                Cmd.Parameters("@UID").Value = IDPC
                Cmd.Parameters.Add("@APPN", SqlDbType.NVarChar)
                Cmd.Parameters("@APPN").Value = My.Application.Info.AssemblyName.ToString
                Conex.Open()
                Cmd.ExecuteNonQuery()
                prELIMINAR_USUARIO_ESTADO = True
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message)
                PROCESAR_ERROR("prELIMINAR_USUARIO_ESTADO", Err.Number, ex.Message, True, False)
                Return False
            Finally
                If Not Conex Is Nothing AndAlso Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Registers the active user on this machine and application, including the current
        ''' workstation from msPuestoActual and the connection type.
        ''' </summary>
        Function prINGRESAR_USUARIO_LOGUEADO() As Boolean
            '  Procedimiento almacenado para INGRESAR usuario logueado
            Dim Conex As SqlConnection = Nothing
            Dim Cmd As SqlCommand = Nothing

            Try
                Conex = New SqlConnection(CadenaConexionSQLWindows)
                Cmd = New SqlCommand("prINGRESAR_USUARIO_LOGUEADO", Conex)
                Cmd.CommandType = CommandType.StoredProcedure

                Cmd.Parameters.Add("@Usuario", SqlDbType.NVarChar)
                Cmd.Parameters("@Usuario").Value = msUsuarioActivo
                Cmd.Parameters.Add("@Puesto", SqlDbType.NVarChar)
                Cmd.Parameters("@Puesto").Value = msPuestoActual
                Cmd.Parameters.Add("@PIDC", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDC").Value = PIDC
                Cmd.Parameters.Add("@PIDS", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDS").Value = PIDS
                Cmd.Parameters.Add("@UID", SqlDbType.NVarChar)
                Cmd.Parameters("@UID").Value = IDPC
                Cmd.Parameters.Add("@APPN", SqlDbType.NVarChar)
                Cmd.Parameters("@APPN").Value = My.Application.Info.AssemblyName.ToString
                ' @TIPO is "LAN" when mbIntranet is set and "WAN" otherwise, so the same flag must
                ' be set before login for the row to record the right network.
                Cmd.Parameters.Add("@TIPO", SqlDbType.NVarChar)
                If USR_VariablesGlobalesProyecto.mbIntranet Then
                    Cmd.Parameters("@TIPO").Value = "LAN"
                Else
                    Cmd.Parameters("@TIPO").Value = "WAN"
                End If
                Cmd.Parameters.Add("@GUID", SqlDbType.NVarChar)
                Cmd.Parameters("@GUID").Value = "???"
                Cmd.Parameters.Add("@IDSESSION", SqlDbType.NVarChar)
                Cmd.Parameters("@IDSESSION").Value = "???"

                Conex.Open()
                Cmd.ExecuteNonQuery()
                ' True means only that the insert call completed; whether a duplicate entry was
                ' rejected or replaced is decided inside the procedure.
                prINGRESAR_USUARIO_LOGUEADO = True
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message)
                PROCESAR_ERROR("prINGRESAR_USUARIO_LOGUEADO", Err.Number, ex.Message, True, False)
                Return False
            Finally
                If Not Conex Is Nothing AndAlso Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Returns the branch stored for the active user on this machine, using the same keys as
        ''' the profile lookup but a different procedure.
        ''' </summary>
        Function prDEVOLVER_SUCURSAL_EQUIPO_LOGUEADO() As String
            Dim Conex As SqlConnection = Nothing
            Dim Cmd As SqlCommand = Nothing

            Try
                Conex = New SqlConnection(CadenaConexionSQLWindows)
                Cmd = New SqlCommand("prDEVOLVER_SUCURSAL_EQUIPO_LOGUEADO", Conex)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@Usuario", SqlDbType.NVarChar)
                Cmd.Parameters("@Usuario").Value = msUsuarioActivo
                Cmd.Parameters.Add("@PIDC", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDC").Value = PIDC
                Cmd.Parameters.Add("@PIDS", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDS").Value = PIDS
                Cmd.Parameters.Add("@Retorno", SqlDbType.NVarChar, 40)
                Cmd.Parameters("@Retorno").Direction = ParameterDirection.Output
                Conex.Open()
                Cmd.ExecuteNonQuery()
                prDEVOLVER_SUCURSAL_EQUIPO_LOGUEADO = Cmd.Parameters("@Retorno").Value
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message)
                PROCESAR_ERROR("prDEVOLVER_SUCURSAL_EQUIPO_LOGUEADO", Err.Number, ex.Message, True, False)
                ' Failure returns "Desconocido" rather than "?", so callers that test for "?" will
                ' not see this failure.
                Return "Desconocido"
            Finally
                If Not Conex Is Nothing AndAlso Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Records the current date and time with the user, workstation, machine keys and
        ''' connection type, and returns True unless an exception occurs.
        ''' </summary>
        Function prGUARDA_FECHA_ACTUAL() As Boolean
            '  Procedimiento almacenado para Guardar Fecha actual
            Dim Conex As SqlConnection = Nothing
            Dim Cmd As SqlCommand = Nothing

            Try
                Conex = New SqlConnection(CadenaConexionSQLWindows)
                Cmd = New SqlCommand("prGUARDA_FECHA_ACTUAL", Conex)
                Cmd.CommandType = CommandType.StoredProcedure

                Cmd.Parameters.Add("@Fecha", SqlDbType.SmallDateTime)
                ' Today carries midnight as its time, which SmallDateTime stores exactly; the time
                ' of day travels separately in @Hora.
                Cmd.Parameters("@Fecha").Value = System.DateTime.Today
                Cmd.Parameters.Add("@Hora", SqlDbType.NVarChar)
                ' Now.ToString formats with the current culture, so the stored text can differ
                ' between machines with different regional settings.
                Cmd.Parameters("@Hora").Value = Now.ToString
                Cmd.Parameters.Add("@Usuario", SqlDbType.NVarChar)
                Cmd.Parameters("@Usuario").Value = msUsuarioActivo
                Cmd.Parameters.Add("@Puesto", SqlDbType.NVarChar)
                Cmd.Parameters("@Puesto").Value = msPuestoActual
                Cmd.Parameters.Add("@PIDC", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDC").Value = PIDC
                Cmd.Parameters.Add("@PIDS", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDS").Value = PIDS
                Cmd.Parameters.Add("@UID", SqlDbType.NVarChar)
                Cmd.Parameters("@UID").Value = IDPC
                Cmd.Parameters.Add("@APPN", SqlDbType.NVarChar)
                Cmd.Parameters("@APPN").Value = My.Application.Info.AssemblyName.ToString
                ' The LAN or WAN choice follows the same mbIntranet rule as in
                ' prINGRESAR_USUARIO_LOGUEADO.
                Cmd.Parameters.Add("@TIPO", SqlDbType.NVarChar)

                If USR_VariablesGlobalesProyecto.mbIntranet Then
                    Cmd.Parameters("@TIPO").Value = "LAN"
                Else
                    Cmd.Parameters("@TIPO").Value = "WAN"
                End If

                Cmd.Parameters.Add("@Retorno", SqlDbType.Int)
                Cmd.Parameters("@Retorno").Direction = ParameterDirection.Output

                Conex.Open()
                Cmd.ExecuteNonQuery()

            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message)
                PROCESAR_ERROR("prGUARDA_FECHA_ACTUAL", Err.Number, ex.Message, True, False)
                Return False

            Finally
                If Not Conex Is Nothing AndAlso Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If
            End Try
            ' This line is reached only when the Try finished, because the Catch has already
            ' returned False.
            Return True
        End Function


        ''' <summary>
        ''' Writes the shutdown flag VALOR for this machine and application and returns the
        ''' procedure's Bit confirmation, or False on error.
        ''' </summary>
        Function prSETEAR_ESTADO_CIERRE_SISTEMA(ByVal VALOR As Boolean) As Boolean
            '  Procedimiento almacenado para SETEAR estado de cierre
            Dim Conex As SqlConnection = Nothing
            Dim Cmd As SqlCommand = Nothing

            Try
                Conex = New SqlConnection(CadenaConexionSQLWindows)
                Cmd = New SqlCommand("prSETEAR_ESTADO_CIERRE_SISTEMA", Conex)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@PIDC", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDC").Value = PIDC
                Cmd.Parameters.Add("@PIDS", SqlDbType.NVarChar)
                Cmd.Parameters("@PIDS").Value = PIDS
                Cmd.Parameters.Add("@UID", SqlDbType.NVarChar)
                Cmd.Parameters("@UID").Value = IDPC
                Cmd.Parameters.Add("@APPN", SqlDbType.NVarChar)
                Cmd.Parameters("@APPN").Value = My.Application.Info.AssemblyName.ToString
                Cmd.Parameters.Add("@Valor", SqlDbType.Bit)
                ' A Boolean VALOR maps directly to Bit, with True sent as 1 and False as 0.
                Cmd.Parameters("@Valor").Value = VALOR
                Cmd.Parameters.Add("@Retorno", SqlDbType.Bit)
                Cmd.Parameters("@Retorno").Direction = ParameterDirection.Output
                Conex.Open()
                Cmd.ExecuteNonQuery()
                prSETEAR_ESTADO_CIERRE_SISTEMA = Cmd.Parameters("@Retorno").Value
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message)
                PROCESAR_ERROR("prSETEAR_ESTADO_CIERRE_SISTEMA", Err.Number, ex.Message, True, False)
                Return False
            Finally
                If Not Conex Is Nothing AndAlso Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Removes the blocks recorded for this machine and application by IDPC and the assembly
        ''' name, and returns True once the procedure runs without an exception.
        ''' </summary>
        Function prELIMINAR_BLOQUEOS() As Boolean
            Dim Conex As SqlConnection = Nothing
            Dim Cmd As SqlCommand = Nothing

            Try
                Conex = New SqlConnection(CadenaConexionSQLWindows)
                Cmd = New SqlCommand("prELIMINAR_BLOQUEOS", Conex)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@UID", SqlDbType.NVarChar)
                Cmd.Parameters("@UID").Value = IDPC
                Cmd.Parameters.Add("@APPN", SqlDbType.NVarChar)
                Cmd.Parameters("@APPN").Value = My.Application.Info.AssemblyName.ToString

                Conex.Open()
                Cmd.ExecuteNonQuery()
                prELIMINAR_BLOQUEOS = True
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message)
                PROCESAR_ERROR("prELIMINAR_BLOQUEOS", Err.Number, ex.Message, True, False)
                Return False
            Finally
                If Not Conex Is Nothing AndAlso Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If
            End Try
        End Function

        Function prSETEAR_TAS(ByVal IDPC As String, ByVal APPN As String, ByVal GUID As String) As Boolean
            Dim Conex As SqlConnection = Nothing
            Dim Cmd As SqlCommand = Nothing

            Try
                Conex = New SqlConnection(CadenaConexionSQLWindows)
                Cmd = New SqlCommand("prSETEAR_TAS", Conex)
                Cmd.CommandType = CommandType.StoredProcedure
                ' @APPN comes from the assembly name, as in the other calls, so it matches the
                ' rows they create.
                Cmd.Parameters.Add("@APPN", SqlDbType.NVarChar)
                Cmd.Parameters("@APPN").Value = My.Application.Info.AssemblyName.ToString
                Cmd.Parameters.Add("@IDPC", SqlDbType.NVarChar)
                Cmd.Parameters("@IDPC").Value = IDPC
                Cmd.Parameters.Add("@GUID", SqlDbType.NVarChar)
                Cmd.Parameters("@GUID").Value = GUID
                Cmd.Parameters.Add("@Retorno", SqlDbType.Bit)
                Cmd.Parameters("@Retorno").Direction = ParameterDirection.Output

                Conex.Open()
                Cmd.ExecuteNonQuery()
                prSETEAR_TAS = Cmd.Parameters("@Retorno").Value
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message)
                PROCESAR_ERROR("prSETEAR_TAS", Err.Number, ex.Message, True, False)
                Return False
            Finally
                If Not Conex Is Nothing AndAlso Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Starts a backup through prBACKUP for the database BASE at IP and returns the procedure's
        ''' Bit result.
        ''' </summary>
        Function prBACKUP(ByVal IP As String, ByVal BASE As String) As Boolean
            Dim Conex As SqlConnection = Nothing
            Dim Cmd As SqlCommand = Nothing

            ' The default command timeout applies here, since none is set, so a backup that runs
            ' past it throws and reports False even if the server keeps working.
            Try
                Conex = New SqlConnection(CadenaConexionSQLWindows)
                Cmd = New SqlCommand("prBACKUP", Conex)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@IP", SqlDbType.NVarChar)
                Cmd.Parameters("@IP").Value = IP
                Cmd.Parameters.Add("@BASE", SqlDbType.NVarChar)
                Cmd.Parameters("@BASE").Value = BASE
                Cmd.Parameters.Add("@Retorno", SqlDbType.Bit)
                Cmd.Parameters("@Retorno").Direction = ParameterDirection.Output

                Conex.Open()
                Cmd.ExecuteNonQuery()
                ' True means the procedure reported success in @Retorno; an error before or during
                ' the call comes back as False from the Catch.
                prBACKUP = Cmd.Parameters("@Retorno").Value
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message)
                PROCESAR_ERROR("prBACKUP", Err.Number, ex.Message, True, False)
                Return False
            Finally
                If Not Conex Is Nothing AndAlso Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If
            End Try
        End Function


    End Class
End Module
