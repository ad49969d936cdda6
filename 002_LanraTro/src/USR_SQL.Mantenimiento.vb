' Maintenance routines over the SQL Server database: syncing per-branch printer rows, computing
' the next PAQ number, checking for duplicate budget ids, closing expired budgets, recomputing the
' OT/FAC flags on PRE, logging deletions, purging unused articles and rewriting photo paths. Each
' routine opens its own connection from the shared Windows connection string. Most of them read a
' driving table with a SqlDataReader and apply per-row changes through EJECUTAR_SQL. Errors go to
' PROCESAR_ERROR in a Catch, after which the functions return False, except the PAQ lookup, which
' returns 0. GoTo labels skip rows or jump to a common exit, and the two UI routines switch the
' main form to a wait cursor and restore it on each exit path.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports LanraTro.KRN_FuncionesGenerales
Imports DevExpress.XtraEditors

Partial Module USR_SQL

    ''' -----------------------------------------------------------------------------------------------
    ''' Descripcion: SINCRONIZA IMPRESORAS DE CADA SUCURSAL 
    ''' Prametros:   
    ''' Retorno:     True o False
    ''' -----------------------------------------------------------------------------------------------
    Public Function SINCRONIZAR_IMPRESORAS(ByVal IdSucursal As String) As Boolean
        ' Declared outside Try so that Finally can close it, even when the Return False inside the
        ' loop leaves early.
        Dim cnn As SqlConnection = Nothing

        Try

            Dim SQL As String
            Dim CuentaReg As Integer
            Dim R_Q As String
            ' Round-trips the branch id through Long so that only an integer reaches the SQL text.
            ' For example, " 007" becomes "7", while "7A" throws a FormatException, which is
            ' caught below and gives False.
            Dim Sucursal As String = Long.Parse(IdSucursal, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
            cnn = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim cm As SqlCommand = New SqlCommand
            Dim dr As SqlDataReader
            cnn.Open()

            ''''''''''''''''''''''''''''''''''''''''
            'CREACION DE REGISTROS EN [IMPRESORAS]
            ''''''''''''''''''''''''''''''''''''''''
            SQL = "Select * from [REPORTES]"

            cm = New SqlCommand(SQL, cnn)
            dr = cm.ExecuteReader

            ' An empty REPORTES table is not an error: control jumps to Salida and returns True
            ' without touching IMPRESORAS.
            If dr.HasRows = False Then GoTo Salida

            Do While dr.Read

                ' Checks whether this report already has a row for this branch. Single quotes in
                ' the report name are doubled, so a name like O'Neil is matched as literal text.
                R_Q = "Select ID_SUCURSAL,REPORTE from [IMPRESORAS] where ID_SUCURSAL=" & Sucursal & " and REPORTE='" & Replace(dr("REPORTE").ToString, "'", "''") & "'"

                CuentaReg = CANTIDAD_REGISTROS(R_Q)

                ' Only missing (report, branch) pairs are inserted, so running the sync again adds
                ' nothing and never overwrites a printer that is already configured.
                If CuentaReg < 1 Then

                    ' The default row has an empty printer name, 1 copy and the on-screen print
                    ' route, so a new report prints to screen until a printer is assigned.
                    SQL = "insert into [IMPRESORAS] (REPORTE,IMPRESORA,COPIAS,VIA_IMPRESION,ID_SUCURSAL) values ('" & Replace(dr("REPORTE").ToString, "'", "''") & "'," & "''," & "1," & "'Impresión por Pantalla'," & Sucursal & ")"

                    ' Stops at the first failed insert. Rows inserted before it stay in place, and
                    ' Finally still closes the connection.
                    If EJECUTAR_SQL(SQL) = False Then Return False

                End If

            Loop

Salida:
            SINCRONIZAR_IMPRESORAS = True

        Catch
            PROCESAR_ERROR("SINCRONIZAR_IMPRESORAS", Err.Number, Err.Description, True, False)
            Err.Clear()
            SINCRONIZAR_IMPRESORAS = False
        Finally
            If cnn IsNot Nothing Then cnn.Close()
        End Try

    End Function

    ''' -----------------------------------------------------------------------------------------------
    ''' DEVUELVE EL PRÓXIMO NRO DE PAQ
    ''' -----------------------------------------------------------------------------------------------
    Public Function DEVOLUCION_PROXIMO_PAQ() As Integer
        Dim cnn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim PROXIMO As Integer

        Try
            Dim sSql As String = ""
            Dim dtsBase As New DataSet
            Dim UltimoCP As Integer = 0

            ''''''''''''''''''''''''''''''''''''''''''''''''''''
            'BUSCO ULTIMO NRO DE PAQ
            ''''''''''''''''''''''''''''''''''''''''''''''''''''

            sSql = "SELECT TOP 1 ID_PAQ,NRO FROM [PAQ] WHERE NRO > 0 ORDER BY NRO DESC"
            ' SqlDataAdapter.Fill opens and closes the connection itself when it starts closed, so
            ' no explicit Open is needed here.
            Dim dAdapter As New SqlDataAdapter(sSql, cnn)
            dAdapter.Fill(dtsBase)

            With dtsBase.Tables(0)
                ' TOP 1 with ORDER BY NRO DESC returns the highest positive NRO; zero and negative
                ' numbers are ignored.
                If .Rows.Count > 0 Then
                    UltimoCP = .Rows(0)("NRO")
                Else
                    ' When no numbered PAQ exists yet, the start value comes from CONTROL_CLAVE
                    ' minus one, so the +1 below yields exactly that value. For example,
                    ' CONTROL_CLAVE 100 gives 100.
                    UltimoCP = CONTROL_CLAVE("NRO_PAQ", "N") - 1
                End If
            End With

            dtsBase = Nothing
            dAdapter = Nothing
            cnn.Close()
            cnn = Nothing

            ' For example, a highest NRO of 41 gives 42.
            PROXIMO = UltimoCP + 1

        Catch
            PROCESAR_ERROR("DEVOLUCION_PROXIMO_PAQ", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        ' On any error PROXIMO keeps its default of 0, so callers receive 0 instead of a number.
        Return PROXIMO

    End Function

    ''' <summary>
    ''' VERIFICO QUE NO HAYA DOBLES PRESUPUESTOS POR REFERENCIA
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function VERIFICACION_DOBLES_PRE() As Boolean
        Dim COMANDO As SqlCommand
        Dim DR As SqlDataReader
        Dim cnn As SqlClient.SqlConnection = Nothing

        Try
            cnn = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            COMANDO = New SqlClient.SqlCommand

            cnn.Open()

            ' Ordering by ID_PRE puts any duplicates next to each other, so comparing each row
            ' with the previous id is enough.
            COMANDO = New SqlClient.SqlCommand("Select ID_PRE FROM [PRE] ORDER BY ID_PRE", cnn)
            DR = COMANDO.ExecuteReader

            Dim IdPre As Integer
            Dim CuentaPre As Integer = 0
            IdPre = 0

            Do While DR.Read

                ' Trace for ids 5,5: the first 5 differs from 0, so IdPre becomes 5 and the count
                ' restarts. The second 5 matches and reaches Stop, then the count becomes 2 and
                ' reaches the second Stop.
                If IdPre <> CInt(DR("ID_PRE")) Then
                    IdPre = DR("ID_PRE").ToString
                    CuentaPre = 0
                Else
                    Stop
                End If

                CuentaPre += 1
                If CuentaPre > 1 Then Stop

            Loop

            cnn.Close()

            ' Duplicates do not change the result: the function returns True whenever the scan
            ' finishes, since duplicates only reach Stop statements.
            VERIFICACION_DOBLES_PRE = True
        Catch
            If cnn IsNot Nothing Then cnn.Close()
            PROCESAR_ERROR("VERIFICACION_DOBLES_PRE", Err.Number, Err.Description, True, False)
            Err.Clear()
            VERIFICACION_DOBLES_PRE = False
        End Try

    End Function

    ''' <summary>
    ''' PASA EL FLAG DE CERRADO A BASE DE DATOS PARA LOS PRESUPUESTOS QUE YA ESTAN VENCIDOS
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CERRAR_PRE_VENCIDOS(ByVal SQL As String) As Boolean
        ' The caller's query runs exactly as given and must return a PRE column holding a budget
        ' reference. For each row, every PRE with that REFERENCIA gets CERRADO_B=1.
        Dim COMANDO As SqlCommand
        Dim DR As SqlDataReader
        Dim cnn As SqlClient.SqlConnection = Nothing

        Try
            cnn = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            COMANDO = New SqlClient.SqlCommand

            cnn.Open()

            COMANDO = New SqlClient.SqlCommand(SQL, cnn)
            DR = COMANDO.ExecuteReader

            ' An empty result jumps to Salida and still returns True.
            If DR.HasRows = False Then GoTo Salida

            Do While DR.Read

                ' A failed update reaches Stop, and the loop then continues with the next
                ' reference, so the function still returns True.
                If EJECUTAR_SQL("update [PRE] SET CERRADO_B=1 where REFERENCIA=" & "'" & Replace(DR("PRE").ToString, "'", "''") & "'") = False Then
                    Stop
                End If
            Loop

Salida:
            cnn.Close()

            CERRAR_PRE_VENCIDOS = True
        Catch
            If cnn IsNot Nothing Then cnn.Close()
            PROCESAR_ERROR("CERRAR_PRE_VENCIDOS", Err.Number, Err.Description, True, False)
            Err.Clear()
            CERRAR_PRE_VENCIDOS = False
        End Try

    End Function

    ''' -----------------------------------------------------------------------------------------------
    ''' Descripcion: SETEA PRESUPUESTOS OT Y FAC
    ''' Prametros:   
    ''' Retorno:     True o False
    ''' ------------------------------------------------------------------------------------------------
    Public Function SETEAR_PRE_OT_FAC() As Boolean
        Dim cnn As SqlClient.SqlConnection = Nothing

        Try
            Dim COMANDO As SqlCommand
            Dim DR As SqlDataReader
            cnn = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            COMANDO = New SqlClient.SqlCommand

            cnn.Open()

            '''''''''''''''''''''''''''
            'ID_PRE EN FAC
            '''''''''''''''''''''''''''
            COMANDO = New SqlClient.SqlCommand("Select * from [PRE-CP] order by ID", cnn)
            ' PRE-CP drives the FAC_B flags: any PRE whose ID_PRE appears here ends with FAC_B=1,
            ' and all others end with 0.
            DR = COMANDO.ExecuteReader

            ' If PRE-CP is empty, the reset is skipped too, so existing FAC_B values stay as they
            ' were instead of being cleared.
            If DR.HasRows = False Then GoTo SALIDA_FAC

            ' The reset has to come before the marking loop; otherwise a PRE that is no longer
            ' referenced would keep a stale 1. A 500 ms pause separates the reset from the first
            ' per-row update.
            If EJECUTAR_SQL("UPDATE [PRE] set FAC_B=0") = False Then Stop
            Threading.Thread.Sleep(500)

            Do While DR.Read

                ' Rows without an ID_PRE are skipped through label 10. A repeated id simply sets 1
                ' again.
                If IsDBNull(DR("ID_PRE")) = True Then GoTo 10

                If EJECUTAR_SQL("UPDATE [PRE] set FAC_B=1 where ID_PRE=" & CInt(DR("ID_PRE"))) = False Then
                    Stop
                End If
10:
            Loop

SALIDA_FAC:
            ' Closing the connection also closes the open reader, which lets the same connection
            ' be reopened for the OT pass.
            cnn.Close()


            ''''''''''''''''''''''''''''''
            'ID_PRE EN OT
            ''''''''''''''''''''''''''''''
            cnn.Open()

            ' Applies the same reset-then-mark scheme to OT_B, driven by the ID_PRE values in
            ' [OT]. An empty [OT] leaves OT_B untouched.
            COMANDO = New SqlClient.SqlCommand("Select * from [OT] order by ID_OT", cnn)
            DR = COMANDO.ExecuteReader

            If DR.HasRows = False Then GoTo SALIDA_OT

            If EJECUTAR_SQL("UPDATE [PRE] set OT_B=0") = False Then Stop
            Threading.Thread.Sleep(500)

            Do While DR.Read

                If IsDBNull(DR("ID_PRE")) = True Then GoTo 20

                If EJECUTAR_SQL("UPDATE [PRE] set OT_B=1 where ID_PRE=" & CInt(DR("ID_PRE"))) = False Then
                    Stop
                End If
20:
            Loop

SALIDA_OT:
            cnn.Close()
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''


            SETEAR_PRE_OT_FAC = True

        Catch
            If cnn IsNot Nothing Then cnn.Close()
            PROCESAR_ERROR("SETEAR_PRE_OT_FAC", Err.Number, Err.Description, True, False)
            Err.Clear()
            SETEAR_PRE_OT_FAC = False
        End Try

    End Function

    ''' <summary>
    ''' INGRESA UN REGISTRO EN LA TABLA [REGISTRO ELIMINACION]
    ''' </summary>
    ''' <param name="Tabla"></param>
    ''' <param name="Clave"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function INGRESAR_REGISTRO_ELIMINACION(ByVal Tabla As String, ByVal Clave As String) As Boolean
        Dim MiTool As New KRN_FuncionesGenerales.FuncionesGenerales
        Dim cnn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

        Try
            ' The adapter only holds the InsertCommand; the command itself is run directly with
            ' ExecuteNonQuery below.
            Dim adapter As New SqlDataAdapter
            adapter.InsertCommand = New SqlCommand
            adapter.InsertCommand.Connection = cnn

            cnn.Open()

            Dim SQL As String

            SQL = "INSERT INTO [REGISTRO ELIMINACION] (FECHA,HORA,CLAVE,TABLA,USUARIO,PUESTO,PIDC,PIDS,UID,APPN"
            SQL += ") values ("
            ' Date and time come from the server through DEVOLVER_FECHA_SERVER rather than the
            ' local clock. They go into the text as literals, while the remaining values are sent
            ' as parameters.
            SQL += "'" & MiTool.DEVOLVER_FECHA_SERVER(False) & "',"
            Dim HoraServer As Date = MiTool.DEVOLVER_FECHA_SERVER(True)
            ' The parts are not zero-padded, so a server time of 9:05:03 is stored as '9:5:3'.
            SQL += "'" & Hour(HoraServer) & ":" & Minute(HoraServer) & ":" & Second(HoraServer) & "',"
            SQL += "@CLAVE,"
            SQL += "@TABLA,"
            SQL += "@USUARIO,"
            SQL += "@PUESTO,"
            SQL += "@PIDC,"
            SQL += "@PIDS,"
            SQL += "@UID,"
            SQL += "@APPN"
            SQL += ")"

            adapter.InsertCommand.CommandText = SQL
            ' Prefixing "" turns a Nothing string into an empty string before it is bound.
            adapter.InsertCommand.Parameters.AddWithValue("@CLAVE", "" & Clave)
            adapter.InsertCommand.Parameters.AddWithValue("@TABLA", "" & Tabla)
            adapter.InsertCommand.Parameters.AddWithValue("@USUARIO", "" & USR_VariablesGlobalesProyecto.msUsuarioActivo)
            adapter.InsertCommand.Parameters.AddWithValue("@PUESTO", "" & USR_VariablesGlobalesProyecto.msPuestoActual)
            adapter.InsertCommand.Parameters.AddWithValue("@PIDC", USR_VariablesGlobalesProyecto.PIDC.ToString)
            adapter.InsertCommand.Parameters.AddWithValue("@PIDS", USR_VariablesGlobalesProyecto.PIDS.ToString)
            adapter.InsertCommand.Parameters.AddWithValue("@UID", "" & USR_VariablesGlobalesProyecto.IDPC)
            adapter.InsertCommand.Parameters.AddWithValue("@APPN", "" & Application.ProductName)
            adapter.InsertCommand.ExecuteNonQuery()
            cnn.Close()
            adapter.Dispose()
            cnn = Nothing
            MiTool = Nothing
            INGRESAR_REGISTRO_ELIMINACION = True

        Catch
            ' No return value is assigned on this path, so the Boolean result stays at its default
            ' of False.
            If cnn IsNot Nothing Then cnn.Close()
            PROCESAR_ERROR("INGRESAR_REGISTRO_ELIMINACION", Err.Number, Err.Description, True, False)
            Err.Clear()
            MiTool = Nothing
        End Try

    End Function



    ''' ----------------------------------------------------------------------------------
    ''' SE DEPURA LA TABLA [ARTICULOS]
    ''' ----------------------------------------------------------------------------------
    Public Function DEPURAR_ARTICULOS() As Boolean
        Dim COMANDO As SqlCommand
        Dim DR As SqlDataReader
        Dim cnn As SqlClient.SqlConnection = Nothing

        Try
            cnn = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            COMANDO = New SqlClient.SqlCommand
            Dim CONTADOR As Integer = 0

            cnn.Open()
            COMANDO = New SqlClient.SqlCommand("Select * from [ARTICULOS] order by ID_ARTICULO", cnn)
            DR = COMANDO.ExecuteReader

            If DR.HasRows = False Then GoTo SALIDA

            ' The wait cursor is set only when there are rows to scan. It is restored at SALIDA,
            ' on a failed delete and in Catch.
            My.Forms.PantallaPrincipal.Cursor = Cursors.WaitCursor

            Do While DR.Read

                ' Codes that begin with C-X, and the code N/A, are never deleted, whatever their
                ' references.
                If DR("CODIGO").ToString.StartsWith("C-X") Then GoTo SIGCICLO
                If DR("CODIGO").ToString = "N/A" Then GoTo SIGCICLO

                ' An article is deleted only when INTEGRIDAD_REFERENCIAL returns True for its id.
                If (INTEGRIDAD_REFERENCIAL("[ARTICULOS]", DR("ID_ARTICULO"))) Then

                    ' The first failed delete restores the cursor and returns False. Earlier
                    ' deletes remain, no summary message is shown, and Finally still closes the
                    ' connection.
                    If EJECUTAR_SQL("delete from [ARTICULOS] where ID_ARTICULO=" & CInt(DR("ID_ARTICULO"))) = False Then
                        My.Forms.PantallaPrincipal.Cursor = Cursors.Default
                        DEPURAR_ARTICULOS = False
                        Exit Function
                    Else
                        CONTADOR += 1
                    End If

                End If

SIGCICLO:
            Loop

SALIDA:
            My.Forms.PantallaPrincipal.Cursor = Cursors.Default

            ' A count of 0, including an empty table, shows the nothing-to-remove message.
            ' Otherwise the message reports how many articles were deleted, for example "( 3 )".
            If CONTADOR < 1 Then
                XtraMessageBox.Show("No se encontraron items para remover.", "Información", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
                GoTo Salida2
            Else
                XtraMessageBox.Show("El proceso removió ( " & CONTADOR & " ) de la base.", "Información", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

Salida2:
            DEPURAR_ARTICULOS = True

        Catch
            My.Forms.PantallaPrincipal.Cursor = Cursors.Default
            PROCESAR_ERROR("DEPURAR_ARTICULOS", Err.Number, Err.Description, True, False)
            Err.Clear()
            DEPURAR_ARTICULOS = False
        Finally
            If cnn IsNot Nothing Then cnn.Close()
        End Try

    End Function

    ''' <summary>
    ''' 3K DEFINE LAS FOTOS PARA IMPRESION DE TARJETA Y PRECIOS EN [FOTOS]
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SETEO_FOTOS_IMPEESA()
        Dim cnn As SqlClient.SqlConnection = Nothing
        Try
            Dim COMANDO As SqlCommand
            Dim DR As SqlDataReader
            cnn = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            COMANDO = New SqlClient.SqlCommand
            Dim CONTADOR As Integer = 0

            cnn.Open()

            COMANDO = New SqlClient.SqlCommand("Select * from [FOTOS] order by ID_FOTO", cnn)
            DR = COMANDO.ExecuteReader

            If DR.HasRows = False Then GoTo SALIDA

            My.Forms.PantallaPrincipal.Cursor = Cursors.WaitCursor

            Do While DR.Read

                Dim PATH As String = Replace(DR("PATH_ARCHIVO"), " ", "")

                ' The new path is the fixed shared-folder prefix, then REFERENCIA, then the last
                ' 27 characters of the current PATH_ARCHIVO (the whole value if it is shorter).
                ' Because the rewritten value still ends in those same 27 characters, a second run
                ' produces the same path when the original was at least 27 long. Quotes in both
                ' parts are doubled.
                If EJECUTAR_SQL("update [FOTOS] set PATH_ARCHIVO=" & "'\\servidor.example\Compartido\LanraTro\Fotos\" & Replace(DR("REFERENCIA").ToString, "'", "''") & Replace(Right(DR("PATH_ARCHIVO").ToString, 27), "'", "''") & "'" & " where ID_FOTO=" & DR("ID_FOTO").ToString) = False Then
                    My.Forms.PantallaPrincipal.Cursor = Cursors.Default
                    ' A failed update stops the run and leaves the earlier rows already rewritten.
                    ' Being a Sub, it reports failures only through PROCESAR_ERROR in Catch, and
                    ' this early exit reports nothing.
                    Exit Sub
                End If

            Loop

SALIDA:
            My.Forms.PantallaPrincipal.Cursor = Cursors.Default

        Catch
            My.Forms.PantallaPrincipal.Cursor = Cursors.Default
            PROCESAR_ERROR("SETEO_FOTOS_IMPEESA", Err.Number, Err.Description, True, False)
            Err.Clear()
        Finally
            If cnn IsNot Nothing Then cnn.Close()
        End Try

    End Sub


End Module
