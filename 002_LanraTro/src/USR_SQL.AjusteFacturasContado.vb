' Reconciles current-account (CTACTE) movements in two batch routines. AJUSTAR_FACTURAS_CONTADO
' scans invoice, credit-note and debit-note movements whose PAGO_CONTADO_B does not read as False,
' and uses CONTAR_REGISTROS to check whether a payment or other movement already covers each one.
' When nothing does, it settles the document, writes a mirrored adjustment to [AVISOS DC] and
' [CTACTE], and logs the adjustment to a text file. DEVOLVER_SALDO_ENTIDADES_CONTROL compares two
' balance calculations for each supplier and writes the entities that differ by more than 0.06 to
' a trace file, which it then opens. Both routines keep a reader open on one connection while
' other statements run on separate connections, and close everything in Finally.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Partial Module USR_SQL
    ''' <summary>
    ''' Counts rows by reading the whole result set rather than using COUNT(*), so callers can pass
    ''' any SELECT. Each call opens and disposes its own connection, which lets it run while another
    ''' reader is still open elsewhere.
    ''' </summary>
    Private Function CONTAR_REGISTROS(ByVal Consulta As String, ByVal ParamArray Parametros() As SqlParameter) As Integer
        Using cnx As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Using cmd As New SqlClient.SqlCommand(Consulta, cnx)
                cmd.Parameters.AddRange(Parametros)
                cnx.Open()
                Using lector As SqlDataReader = cmd.ExecuteReader
                    Dim n As Integer = 0
                    ' Every row is read, and an empty result returns 0.
                    Do While lector.Read
                        n += 1
                    Loop
                    Return n
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Declared without a return type and never assigns a result, so callers get only its side
    ''' effects: database rows and the log file.
    ''' </summary>
    Function AJUSTAR_FACTURAS_CONTADO()
        Dim f As System.IO.StreamWriter = Nothing
        Dim cn As SqlClient.SqlConnection = Nothing
        Dim cn2 As SqlClient.SqlConnection = Nothing
        Dim cn3 As SqlClient.SqlConnection = Nothing
        Try
            ' The fixed path is overwritten on each run. The writer is closed in Finally, which
            ' also runs after Exit Function.
            f = New System.IO.StreamWriter("C:\temp\ajustes_contado.txt")


            ' cn holds the open reader for the whole loop, and an ADO.NET connection with an open
            ' reader cannot execute another command. The two inserts therefore use cn2 and cn3,
            ' and each of these is opened and closed once per adjusted row.
            cn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            cn2 = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            cn3 = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cm3 As New SqlClient.SqlCommand
            Dim cm2 As New SqlClient.SqlCommand
            Dim cm As New SqlClient.SqlCommand
            Dim dr As SqlDataReader
            Dim dr2 As SqlDataReader
            Dim dr3 As SqlDataReader
            Dim Sql As String
            ' The insert below starts at index 1, so ID_DC is left out of its column list.
            Dim CAMPOS() As String = {"ID_DC", "FECHA", "TALONARIO", "NRO", "ID_ENTIDAD", "IMPORTE", "REFERENCIA", "N_B", "DEBITO_B", "FECHA_VENC"}

            Dim DEBE_HABER As Object
            Dim REF_O_CONTROL As String

            Dim REFERENCIA As String

            Dim NUEVO_IMPORTE As Double
            Dim CADENA As String
            Dim NRO_CONTABLE As String
            Dim TALONARIO_CONTABLE As String

            cn.Open()
            ' Ordering by entity and then by movement id groups the log lines by entity.
            cm = New SqlClient.SqlCommand("Select * from [VISTA CTACTE] order by ID_ENTIDAD,ID_CTACTE", cn)
            dr = cm.ExecuteReader
            If dr.HasRows = True Then

                PantallaPrincipal.Cursor = Cursors.WaitCursor

                NUEVO_IMPORTE = 0
                DEBE_HABER = 0


                Do While dr.Read = True

                    ' A null PAGO_CONTADO_B gives an empty string, so it passes the "not F" test
                    ' just as True does.
                    If Not dr("PAGO_CONTADO_B").ToString.StartsWith("F") And (dr("REFERENCIA").ToString.StartsWith("FC") Or dr("REFERENCIA").ToString.StartsWith("NC") Or dr("REFERENCIA").ToString.StartsWith("ND")) Then

                        ' For a reference such as "FCC-X-0001-00001234", Mid(…, 5, 14) gives
                        ' "X-0001-0000123". The Replace then changes only the first hyphen, giving
                        ' "X 0001-0000123", which is the text searched for in CONCEPTO.
                        REF_O_CONTROL = Mid(dr("REFERENCIA").ToString, 5, 14)
                        REF_O_CONTROL = Replace(REF_O_CONTROL, "-", " ", 1, 1)

                        ' The third letter chooses between supplier and customer. EsProveedor is
                        ' not declared here, so it keeps its last value after the function ends.
                        If dr("REFERENCIA").ToString.StartsWith("FCP") Or dr("REFERENCIA").ToString.StartsWith("NCP") Or dr("REFERENCIA").ToString.StartsWith("NDP") Then
                            EsProveedor = True
                        Else
                            EsProveedor = False
                        End If

                        ' Looks for a payment that already covers the document. For a supplier
                        ' this is an OP-X- movement whose concept starts with "Factura " plus the
                        ' extracted text. For a customer it is an ANC-X- movement whose concept
                        ' contains that text and "Por venta Contado RC-X-".
                        If EsProveedor = True Then
                            CADENA = "select ID_ENTIDAD,REFERENCIA,CONTROL,CONCEPTO from [VISTA CTACTE] " &
                                     "where ID_ENTIDAD=@ID_ENTIDAD" &
                                     " AND REFERENCIA LIKE 'OP-X-%' AND CONTROL LIKE 'OP-X-%' AND CONCEPTO LIKE 'Factura ' + @REF_O_CONTROL + '%'"
                        Else
                            CADENA = "select ID_ENTIDAD,REFERENCIA,CONTROL,CONCEPTO from [VISTA CTACTE] " &
                                    "where ID_ENTIDAD=@ID_ENTIDAD" &
                                    " AND REFERENCIA LIKE 'ANC-X-%' AND CONTROL LIKE 'ANC-X-%' AND CONCEPTO LIKE '%' + @REF_O_CONTROL + '%' AND CONCEPTO LIKE '%Por venta Contado RC-X-%'"
                        End If

                        If CONTAR_REGISTROS(CADENA, New SqlParameter("@ID_ENTIDAD", dr("ID_ENTIDAD")), New SqlParameter("@REF_O_CONTROL", REF_O_CONTROL)) < 1 Then

                            ' The document's own movement matches REFERENCIA=@REFERENCIA, so a
                            ' count of 1 means no other movement of this entity uses the reference
                            ' as its REFERENCIA or CONTROL.
                            If CONTAR_REGISTROS(
                            "select ID_ENTIDAD,REFERENCIA,CONTROL from [VISTA CTACTE] " &
                            "where ID_ENTIDAD=@ID_ENTIDAD AND (REFERENCIA=@REFERENCIA or CONTROL=@REFERENCIA)",
                            New SqlParameter("@ID_ENTIDAD", dr("ID_ENTIDAD")),
                            New SqlParameter("@REFERENCIA", dr("REFERENCIA").ToString)) <= 1 Then

                                ' The original is settled before its adjustment type is chosen.
                                ' The update and the two inserts share no transaction, so an Exit
                                ' Function further down leaves this update, and every earlier
                                ' row's changes, in place.
                                If Not EJECUTAR_SQL("update [CTACTE] set SALDADO_B=1 where ID_CTACTE=" & dr("ID_CTACTE")) Then
                                    Exit Function
                                End If
                                ' NCP and NCC/NCE become ADP or ADC adjustments and take their
                                ' numbers from TAL_AD and DEVOLUCION_PROXIMO_AD, with DEBE_HABER
                                ' 1. FCP/NDP and FCC/NDC/FCE/NDE become ACP or ACC, use TAL_AC and
                                ' DEVOLUCION_PROXIMO_AC, with DEBE_HABER 0. Supplier NCP takes the
                                ' amount from DEBE and FCP/NDP from HABER, while customers take it
                                ' the other way round.
                                If EsProveedor Then
                                    If dr("REFERENCIA").ToString.StartsWith("NCP") Then
                                        ' The reference is built as prefix-X-, then the
                                        ' CONTROL_CLAVE value through MASCARA_CEROS with width 4,
                                        ' a hyphen, and the DEVOLUCION_PROXIMO_AD value with width
                                        ' 8.
                                        NRO_CONTABLE = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_AD", "N")), 4)
                                        TALONARIO_CONTABLE = MASCARA_CEROS(DEVOLUCION_PROXIMO_AD, 8)
                                        REFERENCIA = "ADP-X-" & NRO_CONTABLE & "-" & TALONARIO_CONTABLE
                                        NUEVO_IMPORTE = dr("DEBE")
                                        DEBE_HABER = 1
                                    ElseIf dr("REFERENCIA").ToString.StartsWith("FCP") Or dr("REFERENCIA").ToString.StartsWith("NDP") Then
                                        NRO_CONTABLE = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_AC", "N")), 4)
                                        TALONARIO_CONTABLE = MASCARA_CEROS(DEVOLUCION_PROXIMO_AC, 8)
                                        REFERENCIA = "ACP-X-" & NRO_CONTABLE & "-" & TALONARIO_CONTABLE
                                        NUEVO_IMPORTE = dr("HABER")
                                        DEBE_HABER = 0
                                    Else
                                        Exit Function
                                    End If
                                Else
                                    If dr("REFERENCIA").ToString.StartsWith("NCC") Or dr("REFERENCIA").ToString.StartsWith("NCE") Then
                                        NRO_CONTABLE = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_AD", "N")), 4)
                                        TALONARIO_CONTABLE = MASCARA_CEROS(DEVOLUCION_PROXIMO_AD, 8)
                                        REFERENCIA = "ADC-X-" & NRO_CONTABLE & "-" & TALONARIO_CONTABLE
                                        NUEVO_IMPORTE = dr("HABER")
                                        DEBE_HABER = 1
                                    ElseIf dr("REFERENCIA").ToString.StartsWith("FCC") Or dr("REFERENCIA").ToString.StartsWith("NDC") Or dr("REFERENCIA").ToString.StartsWith("FCE") Or dr("REFERENCIA").ToString.StartsWith("NDE") Then
                                        NRO_CONTABLE = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_AC", "N")), 4)
                                        TALONARIO_CONTABLE = MASCARA_CEROS(DEVOLUCION_PROXIMO_AC, 8)
                                        REFERENCIA = "ACC-X-" & NRO_CONTABLE & "-" & TALONARIO_CONTABLE
                                        NUEVO_IMPORTE = dr("DEBE")
                                        DEBE_HABER = 0
                                    Else
                                        ' A customer-side reference whose third letter is neither
                                        ' C nor E, such as "FCA", stops the whole run here, after
                                        ' its SALDADO_B update, and no later rows of the reader
                                        ' are processed.
                                        Exit Function
                                    End If
                                End If

                                If EsProveedor = True Then
                                    ' The entity name is looked up for each row. The line records
                                    ' the new adjustment reference, the original reference, the
                                    ' amount and the payment date.
                                    f.WriteLine("Proveedor: " & DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "ENTIDAD", dr("ID_ENTIDAD"), False) & " Ajuste: " & REFERENCIA & " Referencia: " & dr("REFERENCIA") & " Importe: " & NUEVO_IMPORTE & " F.Pago: " & FORMATO_FECHA(dr("FECHA_PAGO")))
                                Else
                                    f.WriteLine("Cliente: " & DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "ENTIDAD", dr("ID_ENTIDAD"), False) & " Ajuste: " & REFERENCIA & " Referencia: " & dr("REFERENCIA") & " Importe: " & NUEVO_IMPORTE & " F.Pago: " & FORMATO_FECHA(dr("FECHA_PAGO")))
                                End If


                                ' Values follow the column order, so NRO_CONTABLE goes into
                                ' TALONARIO and TALONARIO_CONTABLE into NRO. CInt drops the
                                ' padding, so "0003" is stored as 3. N_B is fixed at 0, DEBITO_B
                                ' receives DEBE_HABER, and both FECHA and FECHA_VENC take
                                ' FECHA_COMPROBANTE. Only the reference is a parameter; dates and
                                ' amounts are formatted into the SQL text.
                                Sql = "insert into [AVISOS DC] ("
                                Sql &= CAMPOS(1) & ","
                                Sql &= CAMPOS(2) & ","
                                Sql &= CAMPOS(3) & ","
                                Sql &= CAMPOS(4) & ","
                                Sql &= CAMPOS(5) & ","
                                Sql &= CAMPOS(6) & ","
                                Sql &= CAMPOS(7) & ","
                                Sql &= CAMPOS(8) & ","
                                Sql &= CAMPOS(9)
                                Sql &= ") values ("
                                Sql &= "'" & FORMATO_FECHA(dr("FECHA_COMPROBANTE")) & "',"
                                Sql &= CInt(NRO_CONTABLE) & ","
                                Sql &= CInt(TALONARIO_CONTABLE) & ","
                                Sql &= CInt(dr("ID_ENTIDAD")) & ","
                                Sql &= FORMATO_IMPORTE(NUEVO_IMPORTE) & ","
                                Sql &= "@REFERENCIA,"
                                Sql &= "0,"
                                Sql = Sql & DEBE_HABER & ","
                                Sql &= "'" & FORMATO_FECHA(dr("FECHA_COMPROBANTE")) & "'"
                                Sql &= ")"
                                cn2.Open()
                                cm2 = New SqlClient.SqlCommand(Sql, cn2)
                                cm2.Parameters.AddWithValue("@REFERENCIA", REFERENCIA)
                                dr2 = cm2.ExecuteReader
                                cn2.Close()



                                Dim aux As Integer

                                ' aux becomes PROVEEDOR_B of the new movement.
                                If EsProveedor = True Then
                                    aux = 1
                                Else
                                    aux = 0
                                End If


                                ' The adjustment mirrors the original. Its DEBE is the original
                                ' HABER and its HABER is the original DEBE, so an original with
                                ' DEBE 1000 and HABER 0 gets DEBE 0 and HABER 1000, and the two
                                ' cancel. REFERENCIA, CONTROL and REF_CTACTE all carry the new
                                ' reference, and the row is inserted already settled with
                                ' SALDADO_B 1.
                                Sql = "insert into [CTACTE] (" &
                                         "NRO_CUIT," &
                                         "FECHA_PAGO," &
                                         "FECHA_COMPROBANTE," &
                                         "CONCEPTO," &
                                         "DEBE," &
                                         "HABER," &
                                         "REFERENCIA," &
                                         "CONTROL," &
                                         "PROVEEDOR_B," &
                                         "ID_ENTIDAD," &
                                         "SALDADO_B," &
                                         "FECHA_VENCIMIENTO," &
                                         "REF_CTACTE" &
                                         ") values (" &
                                         "@NRO_CUIT," &
                                         "'" & FORMATO_FECHA(dr("FECHA_COMPROBANTE")) & "'," &
                                         "'" & FORMATO_FECHA(dr("FECHA_COMPROBANTE")) & "'," &
                                         "'Ajuste Sistema'," &
                                         FORMATO_IMPORTE(dr("HABER")) & "," &
                                         FORMATO_IMPORTE(dr("DEBE")) & "," &
                                         "@REFERENCIA," &
                                         "@REFERENCIA," &
                                         aux & "," &
                                         CInt(dr("ID_ENTIDAD")) & "," &
                                         1 & "," &
                                         "'" & FORMATO_FECHA(dr("FECHA_COMPROBANTE")) & "'," &
                                         "@REFERENCIA" &
                                         ")"
                                cn3.Open()
                                cm3 = New SqlClient.SqlCommand(Sql, cn3)
                                cm3.Parameters.AddWithValue("@NRO_CUIT", dr("NRO_CUIT").ToString)
                                cm3.Parameters.AddWithValue("@REFERENCIA", REFERENCIA)
                                dr3 = cm3.ExecuteReader
                                cn3.Close()

                            End If
                        End If

                    End If

                Loop

            End If

        Catch ex As Exception
            ' VB fills Err.Number and Err.Description from the caught exception. The cursor is
            ' reset here and again in Finally.
            PantallaPrincipal.Cursor = Cursors.Default
            PROCESAR_ERROR("AJUSTAR_FACTURAS_CONTADO", Err.Number, Err.Description, True, False)
            Err.Clear()
        Finally
            ' Finally also runs for every Exit Function above, so each exit path restores the
            ' cursor and releases the connections and the log.
            PantallaPrincipal.Cursor = Cursors.Default
            If cn3 IsNot Nothing Then cn3.Close()
            If cn2 IsNot Nothing Then cn2.Close()
            If cn IsNot Nothing Then cn.Close()
            If f IsNot Nothing Then f.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns -1 when the delete or any other step fails. On success no Return statement is
    ''' reached, so the Double result is 0.
    ''' </summary>
    Function DEVOLVER_SALDO_ENTIDADES_CONTROL() As Double
        ' Overwrites the module-level active user, and the change persists after this function
        ' returns. Its ID selects which [RPT CTACTE] rows are cleared below.
        msUsuarioActivo = "SUPERVISOR"
        Dim ID_USUARIO_AC As String = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)
        Dim cn As SqlClient.SqlConnection = Nothing
        Dim archivo As System.IO.StreamWriter = Nothing
        Try

            cn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cm As New SqlClient.SqlCommand
            Dim dr As SqlDataReader
            Dim DEUDA As Double
            Dim TOTAL_DEUDA_SALDO_CTACTE As Double
            Dim ES_PROVEEDOR_B As Boolean

            DEUDA = 0
            TOTAL_DEUDA_SALDO_CTACTE = 0

            cn.Open()

            cm = New SqlClient.SqlCommand("SELECT * from [ENTIDADES] where TIPO_ENTIDAD = 'Proveedor' ORDER BY ID_ENTIDAD", cn)
            dr = cm.ExecuteReader

            ' Fixed path, overwritten on each run.
            archivo = New System.IO.StreamWriter("C:\SistemasObrinia\LanraTro\trazactatces.txt")

            Do While dr.Read

                ' That user's [RPT CTACTE] rows are cleared once per entity, before its control
                ' balance is computed. A failed delete returns -1, and Finally still closes the
                ' connection and the file.
                If Not EJECUTAR_SQL("Delete from [RPT CTACTE] where ID_USUARIO=" & ID_USUARIO_AC) Then Return -1

                DEUDA = 0
                TOTAL_DEUDA_SALDO_CTACTE = 0

                ' The WHERE clause already filters on this value, so the Else branch runs only for
                ' a value the database comparison accepts but VB's exact, case-sensitive "="
                ' rejects, for example different case or trailing spaces.
                If dr("TIPO_ENTIDAD").ToString = "Proveedor" Then
                    ES_PROVEEDOR_B = True
                Else
                    ES_PROVEEDOR_B = False
                End If
                ' DEUDA is looked up by entity name and the control balance by entity ID.
                DEUDA = DEVOLVER_SALDO_ENTIDAD(dr("ENTIDAD"), ES_PROVEEDOR_B)
                TOTAL_DEUDA_SALDO_CTACTE = DEVOLVER_SALDO_ENTIDAD_CONTROL_RPT_CTACTE(dr("ID_ENTIDAD"), ES_PROVEEDOR_B)
                ' Only magnitudes are compared, with a tolerance of 0.06. DEUDA -1500.00 against
                ' control 1500.04 gives 0.04 and is not logged, while 100.00 against 100.10 gives
                ' -0.10 and is logged. A balance and its negative therefore count as equal.
                If Math.Abs(DEUDA) - Math.Abs(TOTAL_DEUDA_SALDO_CTACTE) < -0.06 Or Math.Abs(DEUDA) - Math.Abs(TOTAL_DEUDA_SALDO_CTACTE) > 0.06 Then
                    archivo.WriteLine("Saldo Entidad: " & DEUDA & " Saldo Control: " & TOTAL_DEUDA_SALDO_CTACTE & "  -  " & dr("ID_ENTIDAD") & " >> " & dr("ENTIDAD") & " Tipo: " & dr("TIPO_ENTIDAD"))
                End If


            Loop
            cn.Close()

            ' The writer is closed before the file is opened, so its buffered lines are on disk
            ' first.
            archivo.Close()

            Try
                ' If the file cannot be opened, only a message is shown; the function still
                ' completes and returns 0.
                Process.Start("C:\SistemasObrinia\LanraTro\trazactatces.txt")
            Catch ex As Exception
                MessageBox.Show("No se pudo abrir el archivo: " & ex.Message)
            End Try

        Catch ex As Exception
            ' Same error reporting as the adjustment routine, except that this one reports failure
            ' with -1.
            PROCESAR_ERROR("DEVOLVER_SALDO_ENTIDADES_CONTROL", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return -1
        Finally
            ' Closing a connection or writer that is already closed has no effect, so the earlier
            ' closes in the normal path do no harm here.
            If cn IsNot Nothing Then cn.Close()
            If archivo IsNot Nothing Then archivo.Close()
        End Try
    End Function


End Module
