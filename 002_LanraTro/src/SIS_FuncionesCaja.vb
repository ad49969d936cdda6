' Keeps cash-box movements and balances in [CAJA CHICA] and in either [BOLSA] or [CAJA], which the
' global EnNegro flag chooses between. INGRESAR_MOVIMIENTO_CAJA reads the SALDO of the highest-id
' row and inserts a new row whose SALDO is that value plus or minus the peso amount, so each row's
' balance builds on the previous row. Other functions return the first or latest [CAJA CHICA] date
' as text, or add up INGRESO and EGRESO over filtered rows to give totals and balances up to a
' date. Most of them open their own connection from CadenaConexionSQLWindows and, on an exception,
' call PROCESAR_ERROR and return a marker value such as False, -1 or -987654321 instead of
' throwing.
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports System.Windows.Forms
Imports System.Data.SqlClient

Module SIS_FuncionesCaja

    ''' <summary>
    ''' EsCajaChica sends the movement to [CAJA CHICA]; otherwise EnNegro chooses [BOLSA] over
    ''' [CAJA]. Unlike the bank version, CANTIDAD and COTIZACION are stored alongside the peso
    ''' amount and the new running SALDO.
    ''' </summary>
    Public Function INGRESAR_MOVIMIENTO_CAJA(ByVal EsCajaChica As Boolean, ByVal Concepto As String, ByVal IdConceptoCaja As Integer, ByVal Ingreso As Boolean, ByVal IdTipoPago As Integer, ByVal FechaAsiento As Date, ByVal IdMoneda As Integer, ByVal Cotizacion As Double, ByVal Cantidad As Double, ByVal Detalle As String) As Boolean

        Dim MiconBD As SqlConnection
        MiconBD = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

        Dim myDS As New DataSet

        Dim Importe As Double = 0
        Dim Saldo As Double = 0
        ' Cantidad 20 at Cotizacion 1 gives 20 pesos; at Cotizacion 900 it gives 18000 pesos.
        Dim IngresoEnPesos As Double = Cantidad * Cotizacion

        Try

            Dim Comando As String

            If EsCajaChica = True Then
                ' Only the row with the highest id is read. Saldo is its SALDO, or 0 when
                ' there are none.
                Comando = "Select TOP 1 SALDO from [CAJA CHICA] order by ID_CAJACHICA DESC"
            Else
                ' The balance is read from the same table the insert below writes to, because both
                ' choices use the same flags.
                If USR_VariablesGlobalesProyecto.EnNegro Then
                    Comando = "Select TOP 1 SALDO from [BOLSA] order by ID_CAJA DESC"
                Else
                    Comando = "Select TOP 1 SALDO from [CAJA] order by ID_CAJA DESC"
                End If

            End If
            Dim myDA As New SqlClient.SqlDataAdapter(Comando, MiconBD)

            myDA.Fill(myDS)
            Dim myDT As DataTable = myDS.Tables(0)
            If myDT.Rows.Count > 0 Then
                ' Because the query is TOP 1, the last row is also the only row.
                Saldo = myDT.Rows(myDT.Rows.Count - 1).Item("SALDO")
            Else
                Saldo = 0
            End If

            myDT = Nothing
            myDS = Nothing
            myDA = Nothing
            MiconBD.Close()

            Dim InsertarADA As New SqlClient.SqlDataAdapter

            'Abro la Conexion
            InsertarADA.InsertCommand = New SqlClient.SqlCommand
            InsertarADA.InsertCommand.Connection = MiconBD
            MiconBD.Open()

            'Crear filtro de valores
            If EsCajaChica = True Then
                ' The three INSERT statements share one column list, so the value order built
                ' below serves all of them.
                Comando = "INSERT INTO [CAJA CHICA] (FECHA_MOV,ID_CC,CONCEPTO,CANTIDAD,COTIZACION,ID_MONEDA,INGRESO,EGRESO,SALDO,ID_TP,OBSERVACIONES)"
            Else
                If USR_VariablesGlobalesProyecto.EnNegro Then
                    Comando = "INSERT INTO [BOLSA] (FECHA_MOV,ID_CC,CONCEPTO,CANTIDAD,COTIZACION,ID_MONEDA,INGRESO,EGRESO,SALDO,ID_TP,OBSERVACIONES)"
                Else
                    Comando = "INSERT INTO [CAJA] (FECHA_MOV,ID_CC,CONCEPTO,CANTIDAD,COTIZACION,ID_MONEDA,INGRESO,EGRESO,SALDO,ID_TP,OBSERVACIONES)"
                End If
            End If
            Comando = Comando + " values ("
            ' The date is passed as a typed parameter, so no text format is involved.
            Comando = Comando + "@FECHA_MOV,"
            Comando = Comando & IdConceptoCaja & ","
            Comando = Comando & "@CONCEPTO,"
            ' Cantidad and Cotizacion are stored as given, before the conversion to pesos.
            Comando = Comando + SIS_FuncionesGenerales.FORMATO_IMPORTE(Cantidad) + ","
            Comando = Comando + SIS_FuncionesGenerales.FORMATO_IMPORTE(Cotizacion) + ","
            Comando = Comando + IdMoneda.ToString() + ","
            ' With a previous SALDO of 1000 and IngresoEnPesos of 250, an income writes INGRESO
            ' 250, EGRESO 0, SALDO 1250. An expense writes 0, 250 and SALDO 750.
            If Ingreso = True Then
                Comando = Comando + SIS_FuncionesGenerales.FORMATO_IMPORTE(IngresoEnPesos) + ","
                Comando = Comando + "0,"
                Comando = Comando + SIS_FuncionesGenerales.FORMATO_IMPORTE(Saldo + IngresoEnPesos) + ","
            Else
                Comando = Comando + "0,"
                Comando = Comando + SIS_FuncionesGenerales.FORMATO_IMPORTE(IngresoEnPesos) + ","
                Comando = Comando + SIS_FuncionesGenerales.FORMATO_IMPORTE(Saldo - IngresoEnPesos) + ","
            End If
            ' ID_TP comes after SALDO, matching its place in the column list.
            Comando = Comando & IdTipoPago.ToString() & ","
            Comando = Comando & "@OBSERVACIONES"
            Comando = Comando + ")"
            InsertarADA.InsertCommand.CommandText = Comando
            InsertarADA.InsertCommand.Parameters.AddWithValue("@FECHA_MOV", FechaAsiento)
            InsertarADA.InsertCommand.Parameters.AddWithValue("@CONCEPTO", If(Concepto, ""))
            InsertarADA.InsertCommand.Parameters.AddWithValue("@OBSERVACIONES", If(Detalle, ""))
            InsertarADA.InsertCommand.ExecuteNonQuery()

            'Cierro los objetos db
            MiconBD.Close()
            InsertarADA.Dispose()
            MiconBD = Nothing

            'De todo ha funcionado bien
            Return True

        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("INGRESAR_MOVIMIENTO_CAJA", Err.Number, Err.Description)
            ' The connection is closed on the error path too, whichever of the two steps failed.
            If MiconBD IsNot Nothing Then MiconBD.Close()
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns, formatted as dd/MM/yyyy, the date of the row whose id equals IDENT_CURRENT, the
    ''' last identity value generated for [CAJA CHICA]. If that row no longer exists, the loop never
    ''' runs and the text "#1/1/1900#" is returned, as it is on error.
    ''' </summary>
    Public Function DEVOLVER_FECHA_CAJA_DIARIA() As String
        Dim resultado As String
        Try
            Dim conn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim command As New SqlClient.SqlCommand
            conn.Open()
            command = New SqlClient.SqlCommand("Select FECHA_MOV from [CAJA CHICA] where ID_CAJACHICA=IDENT_CURRENT('[CAJA CHICA]')", conn)
            Dim dataReader As SqlClient.SqlDataReader = command.ExecuteReader

            ' Call Read before accessing data.
            While dataReader.Read
                resultado = Format(dataReader.GetValue(0), "dd/MM/yyyy")
                conn.Close()
                Return resultado
            End While

            conn.Close()

        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLVER_FECHA_CAJA_DIARIA", Err.Number, Err.Description)
            Err.Clear()
            Return "#1/1/1900#"
        End Try
        Return "#1/1/1900#"
    End Function

    ''' <summary>
    ''' Same pattern as DEVOLVER_FECHA_CAJA_DIARIA, but it takes the date of the lowest-id row, the
    ''' first movement. An empty table gives "#1/1/1900#".
    ''' </summary>
    Public Function DEVOLVER_PRIMER_FECHA_CAJA_DIARIA() As String
        Dim resultado As String
        Try
            Dim conn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim command As New SqlClient.SqlCommand
            conn.Open()
            command = New SqlClient.SqlCommand("select top 1 FECHA_MOV from [CAJA CHICA] order by ID_CAJACHICA", conn)
            Dim dataReader As SqlClient.SqlDataReader = command.ExecuteReader

            ' Call Read before accessing data.
            While dataReader.Read
                resultado = Format(dataReader.GetValue(0), "dd/MM/yyyy")
                conn.Close()
                Return resultado
            End While

            conn.Close()

        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLVER_PRIMER_FECHA_CAJA_DIARIA", Err.Number, Err.Description)
            Err.Clear()
            Return "#1/1/1900#"
        End Try
        Return "#1/1/1900#"
    End Function

    ''' <summary>
    ''' Nets the movements of one payment type from [VISTA CAJA CHICA]. TipoPago is upper-cased
    ''' before it is compared with TP, and the total is returned as text, or "-1" on error.
    ''' </summary>
    Public Function DEVOLUCION_TOTAL_CAJA_DIARIA(ByVal TipoPago As String) As String

        Dim resultado As String
        Dim conn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Try
            Dim command As New SqlClient.SqlCommand
            Dim dataReader As SqlClient.SqlDataReader
            Dim TotalIngreso As Double = 0

            conn.Open()
            command = New SqlClient.SqlCommand("Select ID_CAJACHICA,INGRESO,EGRESO from [VISTA CAJA CHICA] where TP=@TP order by ID_CAJACHICA", conn)
            command.Parameters.AddWithValue("@TP", TipoPago.ToUpper())
            dataReader = command.ExecuteReader
            ' Call Read before accessing data.
            While dataReader.Read
                ' A row with EGRESO 0 adds its INGRESO; otherwise it subtracts EGRESO and ignores
                ' INGRESO. Rows (100, 0) and (0, 30) give 70.
                If CDbl(dataReader.Item("EGRESO")) = 0 Then
                    TotalIngreso = TotalIngreso + CDbl(dataReader.Item("INGRESO"))
                Else
                    TotalIngreso = TotalIngreso - CDbl(dataReader.Item("EGRESO"))
                End If
            End While

            conn.Close()
            resultado = TotalIngreso.ToString()

            'Fin de la salida
            Return resultado

        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLUCION_TOTAL_CAJA_DIARIA", Err.Number, Err.Description)
            conn.Close()
            Err.Clear()
            Return "-1"
        End Try

    End Function

    Public Function MODIFICAR_CHEQUES_TERCEROS_AFECTADOS_CAJA() As Boolean

        Try

            Return True

        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("MODIFICAR_CHEQUES_TERCEROS_AFECTADOS_CAJA", Err.Number, Err.Description)
            Err.Clear()
            Return False
        End Try

    End Function

    Public Function GUARDAR_HISTORICO_CAJA_CHICA() As Boolean

    End Function

    Public Function GUARDAR_HISTORICO_CAJA_CHICA2() As Boolean

    End Function

    ''' <summary>
    ''' Clears the CAJA_CHICA_B mark on cheques still EN CARTERA through [VISTA CHEQUES]. Returns
    ''' False if EJECUTAR_SQL returns False or throws.
    ''' </summary>
    Public Function LIBERAR_CHEQUES_TERCEROS_AFECTADOS_CAJA() As Boolean

        Try

            If Not EJECUTAR_SQL("update [VISTA CHEQUES] set CAJA_CHICA_B = 0 where CAJA_CHICA_B=1 and EST_CHEQUE='EN CARTERA'") Then Return False

            Return True

        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("LIBERAR_CHEQUES_TERCEROS_AFECTADOS_CAJA", Err.Number, Err.Description)
            Err.Clear()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Recomputes a balance from every [BOLSA] or [CAJA] row, chosen by EnNegro, dated on or before
    ''' Fecha, optionally for one ID_CC. It does not use the stored running SALDO. On error it
    ''' returns -987654321.
    ''' </summary>
    Public Function DEVOLVER_SALDO_ACTUAL_A_FECHA_CAJA(ByVal Fecha As String, Optional ByVal IdConcepto As String = "") As Double

        Dim conn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Try


            Dim command As New SqlClient.SqlCommand
            Dim dataReader As SqlClient.SqlDataReader
            Dim TotalIngreso As Double = 0

            conn.Open()
            If USR_VariablesGlobalesProyecto.EnNegro Then
                ' An empty IdConcepto means all concepts, and then no @ID_CC parameter is added.
                If IdConcepto = "" Then
                    command = New SqlClient.SqlCommand("Select * from [BOLSA] where FECHA_MOV <=@FECHA ORDER BY FECHA_MOV", conn)
                Else
                    command = New SqlClient.SqlCommand("Select * from [BOLSA] where FECHA_MOV <=@FECHA AND ID_CC=@ID_CC ORDER BY FECHA_MOV", conn)
                End If

            Else
                If IdConcepto = "" Then
                    command = New SqlClient.SqlCommand("Select * from [CAJA] where FECHA_MOV <=@FECHA ORDER BY FECHA_MOV", conn)
                Else
                    command = New SqlClient.SqlCommand("Select * from [CAJA] where FECHA_MOV <=@FECHA AND ID_CC=@ID_CC ORDER BY FECHA_MOV", conn)
                End If

            End If
            ' Fecha is passed as text, so the server converts it when comparing it with FECHA_MOV.
            command.Parameters.AddWithValue("@FECHA", If(Fecha, ""))
            If IdConcepto <> "" Then command.Parameters.AddWithValue("@ID_CC", IdConcepto)

            dataReader = command.ExecuteReader
            ' Call Read before accessing data.
            While dataReader.Read
                ' Each row moves the total by INGRESO minus EGRESO: a row (100, 0) adds 100 and a
                ' row (0, 40) subtracts 40.
                TotalIngreso = TotalIngreso + dataReader.Item("INGRESO")
                TotalIngreso = TotalIngreso - dataReader.Item("EGRESO")
            End While

            conn.Close()

            'Fin de la salida
            Return TotalIngreso

        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLVER_SALDO_ACTUAL_A_FECHA_CAJA", Err.Number, Err.Description)
            conn.Close()
            Err.Clear()
            Return -987654321
        End Try

    End Function

    ''' <summary>
    ''' Same computation as DEVOLVER_SALDO_ACTUAL_A_FECHA_CAJA, always on [CAJA CHICA] and with the
    ''' same optional ID_CC filter.
    ''' </summary>
    Public Function DEVOLVER_SALDO_ACTUAL_A_FECHA_CAJA_CHICA(ByVal Fecha As String, Optional ByVal IdConcepto As String = "") As Double

        Dim conn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Try


            Dim command As New SqlClient.SqlCommand
            Dim dataReader As SqlClient.SqlDataReader
            Dim TotalIngreso As Double = 0

            conn.Open()
            If IdConcepto = "" Then
                command = New SqlClient.SqlCommand("Select * from [CAJA CHICA] where FECHA_MOV <=@FECHA ORDER BY FECHA_MOV", conn)
            Else
                command = New SqlClient.SqlCommand("Select * from [CAJA CHICA] where FECHA_MOV <=@FECHA AND ID_CC=@ID_CC ORDER BY FECHA_MOV", conn)
            End If
            command.Parameters.AddWithValue("@FECHA", If(Fecha, ""))
            If IdConcepto <> "" Then command.Parameters.AddWithValue("@ID_CC", IdConcepto)

            dataReader = command.ExecuteReader
            ' Call Read before accessing data.
            While dataReader.Read
                TotalIngreso = TotalIngreso + dataReader.Item("INGRESO")
                TotalIngreso = TotalIngreso - dataReader.Item("EGRESO")
            End While

            conn.Close()

            'Fin de la salida
            Return TotalIngreso

        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLVER_SALDO_ACTUAL_A_FECHA_CAJA_CHICA", Err.Number, Err.Description)
            conn.Close()
            Err.Clear()
            Return -987654321
        End Try

    End Function

    ''' <summary>
    ''' Returns the FECHA_MOV of the lowest-id [CAJA CHICA] row through ToString, so the text
    ''' follows the current culture and includes the time, unlike the dd/MM/yyyy strings above. An
    ''' empty table gives "1/1/1900".
    ''' </summary>
    Public Function DEVOLUCION_FECHA_CAJA_DIARIA() As String
        Dim MiconBD As SqlConnection
        MiconBD = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim myDS As New DataSet

        Dim resultado As String = "..."
        Try

            Dim Comando As String

            Comando = "SELECT TOP 1 ID_CAJACHICA,FECHA_MOV FROM [CAJA CHICA] ORDER BY ID_CAJACHICA"


            Dim myDA As New SqlClient.SqlDataAdapter(Comando, MiconBD)
            myDA.Fill(myDS)
            Dim myDT As DataTable = myDS.Tables(0)

            If myDT.Rows.Count > 0 Then
                resultado = myDT.Rows(0).Item("FECHA_MOV").ToString()
            Else
                resultado = "1/1/1900"
            End If

            myDT = Nothing
            myDS = Nothing
            myDA = Nothing
            MiconBD.Close()
            MiconBD = Nothing

            Return resultado

        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLUCION_FECHA_CAJA_DIARIA", Err.Number, Err.Description)
            Err.Clear()

        End Try

    End Function

    ''' <summary>
    ''' Totals [VISTA CAJA CHICA] rows whose TP matches TipoValor. Only the exact texts EFECTIVO,
    ''' CHEQUE and TARJETA select a query.
    ''' </summary>
    Public Function DEVOLVER_TOTAL_CAJA_DIARIA(ByVal TipoValor As String) As Double
        Dim cnnConex As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Try
            Dim cmdComando As New SqlClient.SqlCommand
            Dim drRemitosPendientes As SqlClient.SqlDataReader
            Dim Total As Double = 0

            cnnConex.Open()
            Select Case TipoValor
                Case "EFECTIVO"
                    cmdComando = New SqlClient.SqlCommand("SELECT * from [VISTA CAJA CHICA] WHERE TP='EFECTIVO' order by ID_CAJACHICA", cnnConex)
                Case "CHEQUE"
                    cmdComando = New SqlClient.SqlCommand("SELECT * from [VISTA CAJA CHICA] WHERE TP='CHEQUE' order by ID_CAJACHICA", cnnConex)
                Case "TARJETA"
                    cmdComando = New SqlClient.SqlCommand("SELECT * from [VISTA CAJA CHICA] WHERE TP='TARJETA' order by ID_CAJACHICA", cnnConex)
            End Select

            drRemitosPendientes = cmdComando.ExecuteReader
            ' Call Read before accessing data.
            While drRemitosPendientes.Read
                ' Uses the same netting rule as DEVOLUCION_TOTAL_CAJA_DIARIA: income when EGRESO
                ' is 0, otherwise minus EGRESO. The result stays numeric, and -1 is returned on
                ' error.
                If drRemitosPendientes("EGRESO") = 0 Then
                    Total = Total + drRemitosPendientes("INGRESO")
                Else
                    Total = Total - drRemitosPendientes("EGRESO")
                End If
            End While
            cnnConex.Close()

            'Fin de la salida
            Return Total

        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLVER_TOTAL_CAJA_DIARIA", Err.Number, Err.Description)
            cnnConex.Close()
            Err.Clear()
            Return -1
        End Try

    End Function
End Module
