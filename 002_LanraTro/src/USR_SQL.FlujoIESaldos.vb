' Builds an income-and-expense cash-flow table in RPT_FLUJO_IE from several source views, one pass
' per source, each reading with a parameterized reader on one reused connection and writing one
' insert per row through EJECUTAR_SQL. The [VISTA CP] pass also writes a "Saldo Anterior" and a ">
' Saldo Actual" row whenever the entity changes, and a later pass adds those two rows for entities
' that only appear through the other sources. Each pass recomputes intProveedorB and Signo per row
' and depends on the table having been emptied first. The last pass reads the finished table back
' and splits each IMPORTE into EGRESO and INGRESO by the first two characters of REFERENCIA, so a
' new REFERENCIA prefix has to be added to those Select Case blocks.
Imports System.Data.SqlClient

Partial Module USR_SQL

    ''' <summary>
    ''' Rebuilds RPT_FLUJO_IE for the range Desde..Hasta, then fills EGRESO and INGRESO on every
    ''' row. Returns True when all steps finish, and False after a failed balance insert (already
    ''' reported by EJECUTAR_SQL) or any exception, which is passed to PROCESAR_ERROR.
    ''' </summary>
    Public Function GENERAR_RPT_FLUJO_IE_2(ByVal Desde As String, ByVal Hasta As String, ByVal IdEntidad As String) As Boolean
        ' Declared outside the Try so the Finally block can close it on every exit, including the
        ' early Return False statements in the entity pass.
        Dim Cnx As SqlConnection = Nothing
        Try
            ' The table is cleared first because every pass below only inserts, and the entity
            ' pass decides which entities still need balance rows by counting what is already in
            ' the table.
            If EJECUTAR_SQL("DELETE FROM [RPT_FLUJO_IE]") = False Then
                Stop
            End If
            ' Pauses half a second between the delete and the first read.
            Threading.Thread.Sleep(500)
            Dim Cmd As SqlCommand
            Dim Rst As SqlDataReader
            Dim intProveedorB As Integer
            Dim Signo As Integer
            Dim dblEgreso, dblIngreso As Double
            Dim EntidadActual, EntidadNombre As String
            Dim dblSaldoActual As Double
            Dim Func As New KRN_FuncionesGenerales.FuncionesGenerales
            Dim Sql As String
            Cnx = New SqlConnection(CadenaConexionSQLWindows)
            Cmd = New SqlCommand
            Cnx.Open()
            ' IdEntidad is a String, so this comparison converts it to a number: "0" selects every
            ' entity, any other number filters by ID_ENTIDAD, and a non-numeric value raises an
            ' exception that ends in the Catch.
            If IdEntidad = 0 Then
                Cmd = New SqlCommand("select * from [VISTA CP] where FECHA IS NOT NULL and ANULADA_B <> 1 and FECHA >=@Desde and FECHA <=@Hasta order by ID_ENTIDAD,ID_CP", Cnx)
            Else
                Cmd = New SqlCommand("select * from [VISTA CP] where FECHA IS NOT NULL and ANULADA_B <> 1 and FECHA >=@Desde and FECHA <=@Hasta and ID_ENTIDAD=@IdEntidad order by ID_ENTIDAD,ID_CP", Cnx)
                Cmd.Parameters.AddWithValue("@IdEntidad", IdEntidad)
            End If
            Cmd.Parameters.AddWithValue("@Desde", Desde)
            Cmd.Parameters.AddWithValue("@Hasta", Hasta)
            Rst = Cmd.ExecuteReader
            ' Placeholder that differs from the first row's ENTIDAD unless that name is "xxx", so
            ' the first row read triggers the balance inserts.
            EntidadActual = "xxx"
            EntidadNombre = FORMATO_FECHA(Func.DEVOLVER_FECHA_SERVER(False))
            Do While Rst.Read
                ' Boolean columns are compared by their text, which is "True" or, under a Spanish
                ' culture, "Verdadero"; any other text is treated as a customer row.
                If Rst.Item("PROVEEDOR_B").ToString = "Verdadero" Or Rst.Item("PROVEEDOR_B").ToString = "True" Then
                    intProveedorB = 1
                    EsProveedor = True
                Else
                    intProveedorB = 0
                    EsProveedor = False
                End If
                ' Sign rule for [VISTA CP] rows: supplier rows get -1 whatever their TC, customer
                ' NC rows get -1 and other customer rows +1. Example: a customer row with TC "FC"
                ' and TOTAL 100 stores 100, a customer NC with TOTAL 100 stores -100, and a
                ' supplier row with TOTAL 100 stores -100.
                If intProveedorB = 1 Then
                    If Rst.Item("TC") = "NC" Then
                        Signo = -1
                    Else
                        Signo = -1
                    End If
                Else
                    If Rst.Item("TC") = "NC" Then
                        Signo = -1
                    Else
                        Signo = 1
                    End If
                End If
                ' Rows are ordered by ID_ENTIDAD, so each entity's rows arrive together and this
                ' branch runs when the ENTIDAD text differs from the previous row's.
                If EntidadActual <> Rst.Item("ENTIDAD") Then
                    ' The opening balance is taken as of the day before Desde and negated for
                    ' suppliers, so a supplier balance of 500 is stored as -500 and later lands in
                    ' EGRESO.
                    dblSaldoActual = DEVOLVER_SALDO_A_FECHA(Rst.Item("ID_ENTIDAD"), FORMATO_FECHA(DateAdd(DateInterval.Day, -1, CDate(Desde))))
                    If intProveedorB = 1 Then
                        dblSaldoActual = dblSaldoActual * -1
                    End If
                    ' Single quotes inside names are doubled so the literal SQL text stays valid;
                    ' every text value inserted below is escaped the same way.
                    Sql = "insert into [RPT_FLUJO_IE] (FECHA,ENTIDAD,REFERENCIA,IMPORTE,PROVEEDOR_B) values ('" & FORMATO_FECHA(DateAdd(DateInterval.Day, -1, CDate(Desde))) & "','" & Rst.Item("ENTIDAD").ToString.Replace("'", "''") & "','" & "Saldo Anterior" & "'," & FORMATO_IMPORTE(dblSaldoActual) & "," & intProveedorB & ")"
                    If EJECUTAR_SQL(Sql) = False Then
                        Stop
                    End If
                    EntidadActual = Rst.Item("ENTIDAD")
                    ' DEVOLVER_SALDO_ACTUAL is called with an empty second argument; its result is
                    ' stored with the fixed date 01/01/2050 under REFERENCIA "> Saldo Actual", the
                    ' text the entity pass later searches for.
                    dblSaldoActual = DEVOLVER_SALDO_ACTUAL(Rst.Item("ID_ENTIDAD"), "")
                    ' Signo is overwritten here, so for an entity's first row the document insert
                    ' below uses this value rather than the one chosen from TC above.
                    If intProveedorB = 1 Then
                        Signo = -1
                    Else
                        Signo = 1
                    End If
                    Sql = "insert into [RPT_FLUJO_IE] (FECHA,ENTIDAD,REFERENCIA,IMPORTE,PROVEEDOR_B) values ('" & FORMATO_FECHA("01/01/2050") & "','" & EntidadActual.Replace("'", "''") & "','" & "> Saldo Actual" & "'," & FORMATO_IMPORTE(dblSaldoActual * Signo) & "," & intProveedorB & ")"
                    If EJECUTAR_SQL(Sql) = False Then
                        Stop
                    End If
                End If
                ' Each document row stores TOTAL times Signo with the entity's supplier flag; the
                ' final pass classifies it only if REFERENCIA starts with one of its listed
                ' prefixes.
                Sql = "insert into [RPT_FLUJO_IE] (FECHA,ENTIDAD,REFERENCIA,IMPORTE,PROVEEDOR_B) values ('" & FORMATO_FECHA(Rst.Item("FECHA")) & "','" & Rst.Item("ENTIDAD").ToString.Replace("'", "''") & "','" & Rst.Item("REFERENCIA").ToString.Replace("'", "''") & "'," & FORMATO_IMPORTE(Rst.Item("TOTAL") * Signo) & "," & intProveedorB & ")"
                If EJECUTAR_SQL(Sql) = False Then
                    Stop
                End If
                ' For cash-paid documents a second row is added only when [VISTA CTACTE] holds an
                ' entry whose CONCEPTO starts with the reference and whose REFERENCIA and CONTROL
                ' both equal it.
                If Rst.Item("PAGO_CONTADO_B").ToString = "Verdadero" Or Rst.Item("PAGO_CONTADO_B").ToString = "True" Then
                    If CANTIDAD_REGISTROS("Select CONCEPTO,REFERENCIA,CONTROL from [VISTA CTACTE] where CONCEPTO LIKE('" & Rst.Item("REFERENCIA").ToString.Replace("'", "''") & "%') and REFERENCIA='" & Rst.Item("REFERENCIA").ToString.Replace("'", "''") & "' and CONTROL='" & Rst.Item("REFERENCIA").ToString.Replace("'", "''") & "'") > 0 Then
                        ' The two multiplications by -1 cancel, so the row stores TOTAL unchanged;
                        ' its "Pago Contado " text starts with "Pa", which the final pass sends to
                        ' INGRESO. Example: TOTAL 100 gives IMPORTE 100, EGRESO 0, INGRESO 100.
                        Sql = "insert into [RPT_FLUJO_IE] (FECHA,ENTIDAD,REFERENCIA,IMPORTE,PROVEEDOR_B) values ('" & FORMATO_FECHA(Rst.Item("FECHA")) & "','" & Rst.Item("ENTIDAD").ToString.Replace("'", "''") & "','" & "Pago Contado " & Rst.Item("REFERENCIA").ToString.Replace("'", "''") & "'," & FORMATO_IMPORTE(Rst.Item("TOTAL") * -1 * -1) & "," & intProveedorB & ")"
                        If EJECUTAR_SQL(Sql) = False Then
                            Stop
                        End If
                    End If
                End If
            Loop
            ' Closing and reopening the same connection releases the previous reader before the
            ' next command runs.
            Cnx.Close()

            Cnx.Open()
            If IdEntidad = 0 Then
                Cmd = New SqlCommand("select * from [VISTA OP] where FECHA_OP IS NOT NULL and ANULADO_B <> 1 and FECHA_OP >=@Desde and FECHA_OP <=@Hasta order by ID_PROVEEDOR,ID_OP", Cnx)
            Else
                Cmd = New SqlCommand("select * from [VISTA OP] where FECHA_OP IS NOT NULL and ANULADO_B <> 1 and FECHA_OP >=@Desde and FECHA_OP <=@Hasta and ID_PROVEEDOR=@IdEntidad order by ID_PROVEEDOR,ID_OP", Cnx)
                Cmd.Parameters.AddWithValue("@IdEntidad", IdEntidad)
            End If
            Cmd.Parameters.AddWithValue("@Desde", Desde)
            Cmd.Parameters.AddWithValue("@Hasta", Hasta)
            Rst = Cmd.ExecuteReader
            Do While Rst.Read
                ' Payment orders from [VISTA OP] are written as supplier rows with TOTAL_SALDOS as
                ' is; balance rows for these entities come from the entity pass when the [VISTA
                ' CP] pass did not write them.
                Sql = "insert into [RPT_FLUJO_IE] (FECHA,ENTIDAD,REFERENCIA,IMPORTE,PROVEEDOR_B) values ('" & FORMATO_FECHA(Rst.Item("FECHA_OP")) & "','" & Rst.Item("ENTIDAD").ToString.Replace("'", "''") & "','" & Rst.Item("REFERENCIA").ToString.Replace("'", "''") & "'," & FORMATO_IMPORTE(Rst.Item("TOTAL_SALDOS")) & "," & "1" & ")"
                If EJECUTAR_SQL(Sql) = False Then
                    Stop
                End If
            Loop
            Cnx.Close()

            Cnx.Open()
            If IdEntidad = 0 Then
                Cmd = New SqlCommand("select * from [VISTA REC] where FECHA_REC IS NOT NULL and ANULADO_B <> 1 and FECHA_REC >=@Desde and FECHA_REC <=@Hasta order by ID_CLIENTE,ID_REC", Cnx)
            Else
                Cmd = New SqlCommand("select * from [VISTA REC] where FECHA_REC IS NOT NULL and ANULADO_B <> 1 and FECHA_REC >=@Desde and FECHA_REC <=@Hasta and ID_CLIENTE=@IdEntidad order by ID_CLIENTE,ID_REC", Cnx)
                Cmd.Parameters.AddWithValue("@IdEntidad", IdEntidad)
            End If
            Cmd.Parameters.AddWithValue("@Desde", Desde)
            Cmd.Parameters.AddWithValue("@Hasta", Hasta)
            Rst = Cmd.ExecuteReader
            Do While Rst.Read
                ' Receipts from [VISTA REC] are written as customer rows with TOTAL_REC as is.
                Sql = "insert into [RPT_FLUJO_IE] (FECHA,ENTIDAD,REFERENCIA,IMPORTE,PROVEEDOR_B) values ('" & FORMATO_FECHA(Rst.Item("FECHA_REC")) & "','" & Rst.Item("ENTIDAD").ToString.Replace("'", "''") & "','" & Rst.Item("REFERENCIA").ToString.Replace("'", "''") & "'," & FORMATO_IMPORTE(Rst.Item("TOTAL_REC")) & "," & "0" & ")"
                If EJECUTAR_SQL(Sql) = False Then
                    Stop
                End If
            Loop
            Cnx.Close()

            Cnx.Open()
            If IdEntidad = 0 Then
                ' ANP rows are read from [VISTA CTACTE] by FECHA_COMPROBANTE, without the
                ' null-date and cancelled-row filters the other sources apply.
                Cmd = New SqlCommand("select * from [VISTA CTACTE] where FECHA_COMPROBANTE >=@Desde and FECHA_COMPROBANTE <=@Hasta and REFERENCIA LIKE('ANP%') order by ID_CTACTE", Cnx)
            Else
                Cmd = New SqlCommand("select * from [VISTA CTACTE] where FECHA_COMPROBANTE >=@Desde and FECHA_COMPROBANTE <=@Hasta and REFERENCIA LIKE('ANP%') and ID_ENTIDAD=@IdEntidad order by ID_CTACTE", Cnx)
                Cmd.Parameters.AddWithValue("@IdEntidad", IdEntidad)
            End If
            Cmd.Parameters.AddWithValue("@Desde", Desde)
            Cmd.Parameters.AddWithValue("@Hasta", Hasta)
            Rst = Cmd.ExecuteReader
            Do While Rst.Read
                ' The entity name is looked up in ENTIDADES by ID_ENTIDAD because it is not read
                ' from this view; DEBE is stored as a supplier row whose "AN" prefix the final
                ' pass turns into EGRESO = -IMPORTE. Example: DEBE 80 gives EGRESO -80 and INGRESO
                ' 0.
                Sql = "insert into [RPT_FLUJO_IE] (FECHA,ENTIDAD,REFERENCIA,IMPORTE,PROVEEDOR_B) values ('" & FORMATO_FECHA(Rst.Item("FECHA_COMPROBANTE")) & "','" & CStr(DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "ENTIDAD", Rst.Item("ID_ENTIDAD"), True)).Replace("'", "''") & "','" & Rst.Item("REFERENCIA").ToString.Replace("'", "''") & "'," & FORMATO_IMPORTE(Rst.Item("DEBE")) & "," & "1" & ")"
                If EJECUTAR_SQL(Sql) = False Then
                    Stop
                End If
            Loop
            Cnx.Close()

            Cnx.Open()
            If IdEntidad = 0 Then
                Cmd = New SqlCommand("select * from [VISTA CTACTE] where FECHA_COMPROBANTE >=@Desde and FECHA_COMPROBANTE <=@Hasta and REFERENCIA LIKE('ANC%') order by ID_CTACTE", Cnx)
            Else
                Cmd = New SqlCommand("select * from [VISTA CTACTE] where FECHA_COMPROBANTE >=@Desde and FECHA_COMPROBANTE <=@Hasta and REFERENCIA LIKE('ANC%') and ID_ENTIDAD=@IdEntidad order by ID_CTACTE", Cnx)
                Cmd.Parameters.AddWithValue("@IdEntidad", IdEntidad)
            End If
            Cmd.Parameters.AddWithValue("@Desde", Desde)
            Cmd.Parameters.AddWithValue("@Hasta", Hasta)
            Rst = Cmd.ExecuteReader
            Do While Rst.Read
                ' ANC rows store HABER as customer rows; in the final pass their "AN" prefix again
                ' gives EGRESO = -IMPORTE and INGRESO 0.
                Sql = "insert into [RPT_FLUJO_IE] (FECHA,ENTIDAD,REFERENCIA,IMPORTE,PROVEEDOR_B) values ('" & FORMATO_FECHA(Rst.Item("FECHA_COMPROBANTE")) & "','" & CStr(DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "ENTIDAD", Rst.Item("ID_ENTIDAD"), True)).Replace("'", "''") & "','" & Rst.Item("REFERENCIA").ToString.Replace("'", "''") & "'," & FORMATO_IMPORTE(Rst.Item("HABER")) & "," & "0" & ")"
                If EJECUTAR_SQL(Sql) = False Then
                    Stop
                End If
            Loop
            Cnx.Close()

            Cnx.Open()
            If IdEntidad = 0 Then
                Cmd = New SqlCommand("select * from [AVISOS DC] where FECHA IS NOT NULL and ANULADO_B <> 1 and FECHA >=@Desde and FECHA <=@Hasta order by ID_ENTIDAD,ID_DC", Cnx)
            Else
                Cmd = New SqlCommand("select * from [AVISOS DC] where FECHA IS NOT NULL and ANULADO_B <> 1 and FECHA >=@Desde and FECHA <=@Hasta and ID_ENTIDAD=@IdEntidad order by ID_ENTIDAD,ID_DC", Cnx)
                Cmd.Parameters.AddWithValue("@IdEntidad", IdEntidad)
            End If
            Cmd.Parameters.AddWithValue("@Desde", Desde)
            Cmd.Parameters.AddWithValue("@Hasta", Hasta)
            Rst = Cmd.ExecuteReader
            Do While Rst.Read
                ' In [AVISOS DC] the supplier flag comes from the REFERENCIA prefix: ACP and ADP
                ' mark supplier rows, anything else a customer row.
                If Rst.Item("REFERENCIA").ToString.StartsWith("ACP") Or Rst.Item("REFERENCIA").ToString.StartsWith("ADP") Then
                    intProveedorB = 1
                Else
                    intProveedorB = 0
                End If
                ' ADP rows are negated for suppliers and ACC rows for customers; other notes keep
                ' their sign. Example: an ADP with IMPORTE 50 is stored as -50, an ACP with
                ' IMPORTE 50 as 50.
                If intProveedorB = 1 Then
                    If Rst.Item("REFERENCIA").ToString.StartsWith("ADP") Then
                        Signo = -1
                    Else
                        Signo = 1
                    End If
                Else
                    If Rst.Item("REFERENCIA").ToString.StartsWith("ACC") Then
                        Signo = -1
                    Else
                        Signo = 1
                    End If
                End If
                ' In the final pass the stored -50 of an ADP row becomes EGRESO -50, and the 50 of
                ' an ACP row becomes INGRESO 50.
                Sql = "insert into [RPT_FLUJO_IE] (FECHA,ENTIDAD,REFERENCIA,IMPORTE,PROVEEDOR_B) values ('" & FORMATO_FECHA(Rst.Item("FECHA")) & "','" & CStr(DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "ENTIDAD", Rst.Item("ID_ENTIDAD"), True)).Replace("'", "''") & "','" & Rst.Item("REFERENCIA").ToString.Replace("'", "''") & "'," & FORMATO_IMPORTE(Rst.Item("IMPORTE") * Signo) & "," & intProveedorB & ")"
                If EJECUTAR_SQL(Sql) = False Then
                    Stop
                End If
            Loop
            Cnx.Close()

            Cnx.Open()
            ' This pass writes balance rows for entities that reached the table only through
            ' payment orders, receipts, advances or notes.
            If IdEntidad = 0 Then
                Cmd = New SqlCommand("select ID_ENTIDAD,ENTIDAD from [VISTA ENTIDADES] order by ID_ENTIDAD", Cnx)
            Else
                Cmd = New SqlCommand("select ID_ENTIDAD,ENTIDAD from [VISTA ENTIDADES] where ID_ENTIDAD=@IdEntidad", Cnx)
                Cmd.Parameters.AddWithValue("@IdEntidad", IdEntidad)
            End If
            Rst = Cmd.ExecuteReader
            Do While Rst.Read
                ' An entity gets balance rows here only when it has no "> Saldo Actual" row yet
                ' but has at least one row in the table, so entities handled in the [VISTA CP]
                ' pass are skipped and entities with no rows add nothing.
                If CANTIDAD_REGISTROS("Select ENTIDAD,REFERENCIA from [RPT_FLUJO_IE] where REFERENCIA='" & "> Saldo Actual" & "' and ENTIDAD='" & Rst.Item("ENTIDAD").ToString.Replace("'", "''") & "'") < 1 Then
                    If CANTIDAD_REGISTROS("Select ENTIDAD from [RPT_FLUJO_IE] where ENTIDAD='" & Rst.Item("ENTIDAD").ToString.Replace("'", "''") & "'") > 0 Then
                        ' The supplier flag is taken from rows already written: any row with
                        ' PROVEEDOR_B = 1 for this entity name makes it a supplier.
                        If CANTIDAD_REGISTROS("Select ENTIDAD from [RPT_FLUJO_IE] where PROVEEDOR_B=1 and ENTIDAD='" & Rst.Item("ENTIDAD").ToString.Replace("'", "''") & "'") > 0 Then
                            intProveedorB = 1
                            EsProveedor = True
                        Else
                            intProveedorB = 0
                            EsProveedor = False
                        End If
                        ' Same two balance rows and sign rules as in the [VISTA CP] pass.
                        dblSaldoActual = DEVOLVER_SALDO_A_FECHA(Rst.Item("ID_ENTIDAD"), FORMATO_FECHA(DateAdd(DateInterval.Day, -1, CDate(Desde))))
                        If intProveedorB = 1 Then
                            dblSaldoActual = dblSaldoActual * -1
                        End If
                        Sql = "insert into [RPT_FLUJO_IE] (FECHA,ENTIDAD,REFERENCIA,IMPORTE,PROVEEDOR_B) values ('" & FORMATO_FECHA(DateAdd(DateInterval.Day, -1, CDate(Desde))) & "','" & Rst.Item("ENTIDAD").ToString.Replace("'", "''") & "','" & "Saldo Anterior" & "'," & FORMATO_IMPORTE(dblSaldoActual) & "," & intProveedorB & ")"
                        If EJECUTAR_SQL(Sql) = False Then
                            ' A failed insert here ends the function at once, while other failed
                            ' inserts let the loop go on; the Finally block still closes the
                            ' connection.
                            Return False
                        End If
                        dblSaldoActual = DEVOLVER_SALDO_ACTUAL(Rst.Item("ID_ENTIDAD"), "")
                        If intProveedorB = 1 Then
                            Signo = -1
                        Else
                            Signo = 1
                        End If
                        Sql = "insert into [RPT_FLUJO_IE] (FECHA,ENTIDAD,REFERENCIA,IMPORTE,PROVEEDOR_B) values ('" & FORMATO_FECHA("01/01/2050") & "','" & Rst.Item("ENTIDAD").ToString.Replace("'", "''") & "','" & "> Saldo Actual" & "'," & FORMATO_IMPORTE(dblSaldoActual * Signo) & "," & intProveedorB & ")"
                        If EJECUTAR_SQL(Sql) = False Then
                            Return False
                        End If
                    End If
                End If
            Loop
            Cnx.Close()

            Cnx.Open()
            ' Rows are read back in ID order and each one is updated by its own ID.
            Cmd = New SqlCommand("select * from [RPT_FLUJO_IE] order by ID", Cnx)
            Rst = Cmd.ExecuteReader
            Do While Rst.Read
                ' EGRESO and INGRESO depend on the supplier flag and the first two characters of
                ' REFERENCIA; a REFERENCIA shorter than two characters makes Substring throw,
                ' which ends in the Catch.
                If Rst.Item("PROVEEDOR_B").ToString = "Verdadero" Or Rst.Item("PROVEEDOR_B").ToString = "True" Then
                    Select Case Rst.Item("REFERENCIA").ToString.Substring(0, 2)
                        ' Supplier FC and AD rows were stored negative, so EGRESO receives that
                        ' negative amount; OP, AC, NC and Pa rows put nothing in EGRESO.
                        Case "FC", "AD"
                            dblEgreso = Rst.Item("IMPORTE")
                        Case "AN"
                            dblEgreso = Rst.Item("IMPORTE") * -1
                        Case "OP", "AC", "NC", "Pa"
                            dblEgreso = 0
                        ' Saldo Anterior rows go to EGRESO when zero or negative and to INGRESO
                        ' when positive. Example: -500 gives EGRESO -500 and INGRESO 0; 300 gives
                        ' EGRESO 0 and INGRESO 300.
                        Case "Sa"
                            If Rst.Item("IMPORTE") <= 0 Then
                                dblEgreso = Rst.Item("IMPORTE")
                            Else
                                dblEgreso = 0
                            End If
                        ' "> Saldo Actual" rows put zero in both columns.
                        Case "> "
                            dblEgreso = 0
                        ' Any unlisted prefix writes -0.99 here and in INGRESO below, so such rows
                        ' show -0.99 instead of an amount.
                        Case Else
                            dblEgreso = -0.99
                    End Select
                Else
                    Select Case Rst.Item("REFERENCIA").ToString.Substring(0, 2)
                        Case "FC", "AD"
                            dblEgreso = Rst.Item("IMPORTE")
                        ' Customer NC rows were stored negative, so negating gives a positive
                        ' EGRESO. Example: a customer NC with TOTAL 100 was stored as -100 and
                        ' gets EGRESO 100, INGRESO 0.
                        Case "AN", "NC"
                            dblEgreso = Rst.Item("IMPORTE") * -1
                        Case "RC", "AC", "Pa"
                            dblEgreso = 0
                        Case "Sa"
                            If Rst.Item("IMPORTE") <= 0 Then
                                dblEgreso = Rst.Item("IMPORTE")
                            Else
                                dblEgreso = 0
                            End If
                        Case "> "
                            dblEgreso = 0
                        Case Else
                            dblEgreso = -0.99
                    End Select
                End If
                ' INGRESO mirrors the EGRESO split, so each listed prefix fills at most one of the
                ' two columns.
                If Rst.Item("PROVEEDOR_B").ToString = "Verdadero" Or Rst.Item("PROVEEDOR_B").ToString = "True" Then
                    Select Case Rst.Item("REFERENCIA").ToString.Substring(0, 2)
                        Case "FC", "AD", "AN"
                            dblIngreso = 0
                        ' Supplier NC rows were stored negative by the [VISTA CP] pass, so their
                        ' INGRESO is that negative amount; OP rows carry TOTAL_SALDOS as is.
                        Case "OP", "AC", "NC", "Pa"
                            dblIngreso = Rst.Item("IMPORTE")
                        Case "Sa"
                            If Rst.Item("IMPORTE") <= 0 Then
                                dblIngreso = 0
                            Else
                                dblIngreso = Rst.Item("IMPORTE")
                            End If
                        Case "> "
                            dblIngreso = 0
                        Case Else
                            dblIngreso = -0.99
                    End Select
                Else
                    Select Case Rst.Item("REFERENCIA").ToString.Substring(0, 2)
                        Case "FC", "AD", "AN", "NC"
                            dblIngreso = 0
                        Case "RC", "AC", "Pa"
                            dblIngreso = Rst.Item("IMPORTE")
                        Case "Sa"
                            If Rst.Item("IMPORTE") <= 0 Then
                                dblIngreso = 0
                            Else
                                dblIngreso = Rst.Item("IMPORTE")
                            End If
                        Case "> "
                            dblIngreso = 0
                        Case Else
                            dblIngreso = -0.99
                    End Select
                End If
                ' Amounts pass through FORMATO_IMPORTE before going into the SQL text, as in every
                ' insert above.
                Sql = "update [RPT_FLUJO_IE] SET "
                Sql = Sql & "EGRESO=" & FORMATO_IMPORTE(dblEgreso) & ","
                Sql = Sql & "INGRESO=" & FORMATO_IMPORTE(dblIngreso)
                Sql = Sql & " where ID=" & Rst.Item("ID")
                If EJECUTAR_SQL(Sql) = False Then
                    Stop
                End If
            Loop

            Func = Nothing
            Return True
        Catch ex As Exception
            ' The failure details are read from the Err object and passed with the function name
            ' to PROCESAR_ERROR; Err is cleared before returning.
            PROCESAR_ERROR("GENERAR_RPT_FLUJO_IE_2", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        Finally
            ' Runs after success, after the Catch and after the early returns, so the connection
            ' is closed in every case.
            If Cnx IsNot Nothing Then Cnx.Close()
        End Try
    End Function

End Module
