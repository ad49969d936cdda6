' Builds a per-user cash-flow report table and records item claims, pending requests and pending
' orders. The report function first clears the current user's rows in RPT_FLUJO_IE. For a supplier
' it then writes one outflow row per cash-paid purchase voucher that has a matching account entry,
' plus one per payment order. Otherwise it writes one inflow row per receipt. Every write goes
' through EJECUTAR_SQL_PARAMETROS, which opens its own connection, so inserts can run while a
' reader still holds the query connection. INGRESAR_MET creates MET rows with nothing received,
' and DESCONTAR_MET later adds received quantities to them until they are marked fulfilled.
Imports LanraTro.USR_CONSULTAS
Imports LanraTro.USR_ControlesDeUsuario
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports LanraTro.SIS_FuncionesGenerales
Imports LanraTro.SIS_Identificadores
Imports LanraTro.KRN_FuncionesGenerales
Imports LanraTro.KRN_ManejoDeErrores
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports System.Management
Imports System.Data.SqlClient

Partial Module USR_SQL

    ''' <summary>
    ''' Returns True once all rows are written and False if any exception reaches the Catch. A
    ''' failed single delete or insert only triggers a debugger break, and the loop continues.
    ''' </summary>
    Public Function GENERAR_RPT_FLUJO_IE(ByVal Desde As String, ByVal Hasta As String, ByVal IdEntidad As String) As Boolean
        Dim vConn As SqlConnection = Nothing
        Try

            ' This key scopes both the initial delete and the ID_USUARIO column of every inserted
            ' row, so users running the report at the same time keep separate rows.
            Dim xId_Usuario As String = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)

            ' Clearing first means each run replaces the user's previous report instead of adding
            ' to it.
            If Not EJECUTAR_SQL_PARAMETROS("DELETE FROM [RPT_FLUJO_IE] WHERE ID_USUARIO=@p0", xId_Usuario) Then
                System.Diagnostics.Debugger.Break()
            End If
            Threading.Thread.Sleep(500)

            Dim fHelp As New FuncionesGenerales
            vConn = New SqlConnection(CadenaConexionSQLWindows)
            Dim vCmd As New System.Data.SqlClient.SqlCommand
            Dim xFecha_Desde As String = "xxx"
            Dim xFecha_Hasta As String = FORMATO_FECHA(fHelp.DEVOLVER_FECHA_SERVER(False))
            Dim SQL As String
            Dim SQlReader As SqlDataReader

            ' EsProveedor picks the report side: purchase vouchers and payment orders as outflows,
            ' or receipts as inflows.
            If EsProveedor Then

                vConn.Open()
                ' IdEntidad is a String compared with 0, so the comparison is numeric: "0" selects
                ' every entity, and any other number adds the ID_ENTIDAD filter.
                If IdEntidad = 0 Then
                    vCmd = New SqlClient.SqlCommand("select * from [VISTA CP] where FECHA IS NOT NULL and ANULADA_B <> 1 and FECHA >=@Desde and FECHA <=@Hasta order by ID_ENTIDAD,ID_CP", vConn)
                Else
                    vCmd = New SqlClient.SqlCommand("select * from [VISTA CP] where FECHA IS NOT NULL and ANULADA_B <> 1 and FECHA >=@Desde and FECHA <=@Hasta and ID_ENTIDAD=@IdEntidad order by ID_ENTIDAD,ID_CP", vConn)
                End If
                ' All three parameters are added in both branches; the unfiltered query text has
                ' no @IdEntidad, and its value goes unused.
                vCmd.Parameters.AddWithValue("@Desde", If(Desde, ""))
                vCmd.Parameters.AddWithValue("@Hasta", If(Hasta, ""))
                vCmd.Parameters.AddWithValue("@IdEntidad", If(IdEntidad, ""))
                ' The reader keeps vConn busy, which works only because the inserts and the count
                ' below use separate connections.
                SQlReader = vCmd.ExecuteReader()
                Do While SQlReader.Read()

                    ' Only vouchers paid in cash are considered, and the flag is accepted in
                    ' either its Spanish or English text form.
                    If SQlReader("PAGO_CONTADO_B").ToString = "Verdadero" Or SQlReader("PAGO_CONTADO_B").ToString = "True" Then
                        ' The single value is bound to @p0, which the query uses three times:
                        ' CONCEPTO must start with the reference, and REFERENCIA and CONTROL must
                        ' equal it. With no match, the voucher is skipped.
                        If DEVOLUCION_PRIMARIA_PARAMETROS("Select COUNT(*) from [VISTA CTACTE] where CONCEPTO LIKE (@p0 + '%') and REFERENCIA=@p0 and CONTROL=@p0", SQlReader("REFERENCIA").ToString) > 0 Then

                            ' TOTAL is formatted straight into the SQL text and used for both
                            ' IMPORTE and EGRESO. PROVEEDOR_B is 1 and INGRESO is 0. Dates, names
                            ' and the user key stay bound as @p0 to @p4.
                            SQL = "insert into [RPT_FLUJO_IE] (FECHA,ENTIDAD,REFERENCIA,IMPORTE,PROVEEDOR_B,EGRESO,INGRESO,ID_USUARIO,PERIODO) values (@p0,@p1,@p2," & FORMATO_IMPORTE(SQlReader("TOTAL")) & "," & "1," & FORMATO_IMPORTE(SQlReader("TOTAL")) & "," & "0,@p3,@p4)"

                            ' PERIODO is the year padded to four digits, a slash, and the month
                            ' padded to two; a third month gives "/03" after the year. REFERENCIA
                            ' gets the "Pago Contado " prefix to mark the cash origin.
                            If Not EJECUTAR_SQL_PARAMETROS(SQL, CStr(FORMATO_FECHA(SQlReader("FECHA"))), SQlReader("ENTIDAD").ToString, "Pago Contado " & SQlReader("REFERENCIA").ToString, xId_Usuario, MASCARA_CEROS(Year(FORMATO_FECHA(SQlReader("FECHA"))), 4) & "/" & MASCARA_CEROS(Month(FORMATO_FECHA(SQlReader("FECHA"))), 2)) Then
                                System.Diagnostics.Debugger.Break()
                            End If
                        End If
                    End If


                Loop
                ' Closing here ends the voucher pass before the same connection object is reopened
                ' for the payment order query.
                vConn.Close()

                vConn.Open()
                If IdEntidad = 0 Then
                    vCmd = New SqlClient.SqlCommand("select * from [VISTA OP] where FECHA_OP IS NOT NULL and ANULADO_B <> 1 and FECHA_OP >=@Desde and FECHA_OP <=@Hasta order by ID_PROVEEDOR,ID_OP", vConn)
                Else
                    vCmd = New SqlClient.SqlCommand("select * from [VISTA OP] where FECHA_OP IS NOT NULL and ANULADO_B <> 1 and FECHA_OP >=@Desde and FECHA_OP <=@Hasta and ID_PROVEEDOR=@IdEntidad order by ID_PROVEEDOR,ID_OP", vConn)
                End If
                vCmd.Parameters.AddWithValue("@Desde", If(Desde, ""))
                vCmd.Parameters.AddWithValue("@Hasta", If(Hasta, ""))
                vCmd.Parameters.AddWithValue("@IdEntidad", If(IdEntidad, ""))
                SQlReader = vCmd.ExecuteReader()
                Do While SQlReader.Read()

                    ' Payment orders use TOTAL_SALDOS as both IMPORTE and EGRESO. Unlike cash
                    ' vouchers, their REFERENCIA is copied as is and needs no account-entry match.
                    SQL = "insert into [RPT_FLUJO_IE] (FECHA,ENTIDAD,REFERENCIA,IMPORTE,PROVEEDOR_B,EGRESO,INGRESO,ID_USUARIO,PERIODO) values (@p0,@p1,@p2," & FORMATO_IMPORTE(SQlReader("TOTAL_SALDOS")) & "," & "1," & FORMATO_IMPORTE(SQlReader("TOTAL_SALDOS")) & "," & "0,@p3,@p4)"

                    If Not EJECUTAR_SQL_PARAMETROS(SQL, CStr(FORMATO_FECHA(SQlReader("FECHA_OP"))), SQlReader("ENTIDAD").ToString, SQlReader("REFERENCIA").ToString, xId_Usuario, MASCARA_CEROS(Year(FORMATO_FECHA(SQlReader("FECHA_OP"))), 4) & "/" & MASCARA_CEROS(Month(FORMATO_FECHA(SQlReader("FECHA_OP"))), 2)) Then
                        System.Diagnostics.Debugger.Break()
                    End If
                Loop
                vConn.Close()
            Else

                vConn.Open()
                If IdEntidad = 0 Then
                    vCmd = New SqlClient.SqlCommand("select * from [VISTA REC] where FECHA_REC IS NOT NULL and ANULADO_B <> 1 and FECHA_REC >=@Desde and FECHA_REC <=@Hasta order by ID_CLIENTE,ID_REC", vConn)
                Else
                    vCmd = New SqlClient.SqlCommand("select * from [VISTA REC] where FECHA_REC IS NOT NULL and ANULADO_B <> 1 and FECHA_REC >=@Desde and FECHA_REC <=@Hasta and ID_CLIENTE=@IdEntidad order by ID_CLIENTE,ID_REC", vConn)
                End If
                vCmd.Parameters.AddWithValue("@Desde", If(Desde, ""))
                vCmd.Parameters.AddWithValue("@Hasta", If(Hasta, ""))
                vCmd.Parameters.AddWithValue("@IdEntidad", If(IdEntidad, ""))
                SQlReader = vCmd.ExecuteReader()
                Do While SQlReader.Read()

                    ' Receipts are the mirror image: PROVEEDOR_B is 0, EGRESO is 0, and TOTAL_REC
                    ' goes to both IMPORTE and INGRESO.
                    SQL = "insert into [RPT_FLUJO_IE] (FECHA,ENTIDAD,REFERENCIA,IMPORTE,PROVEEDOR_B,EGRESO,INGRESO,ID_USUARIO,PERIODO) values (@p0,@p1,@p2," & FORMATO_IMPORTE(SQlReader("TOTAL_REC")) & "," & "0," & "0," & FORMATO_IMPORTE(SQlReader("TOTAL_REC")) & ",@p3,@p4)"

                    If Not EJECUTAR_SQL_PARAMETROS(SQL, CStr(FORMATO_FECHA(SQlReader("FECHA_REC"))), SQlReader("ENTIDAD").ToString, SQlReader("REFERENCIA").ToString, xId_Usuario, MASCARA_CEROS(Year(FORMATO_FECHA(SQlReader("FECHA_REC"))), 4) & "/" & MASCARA_CEROS(Month(FORMATO_FECHA(SQlReader("FECHA_REC"))), 2)) Then
                        System.Diagnostics.Debugger.Break()
                    End If
                Loop
                vConn.Close()
            End If


            fHelp = Nothing

            Return True

        Catch ex As Exception
            ' The connection may still be open with a reader when an exception occurs, so it is
            ' closed before the error is reported.
            If vConn IsNot Nothing Then vConn.Close()
            PROCESAR_ERROR("GENERAR_RPT_FLUJO_IE", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads CODIGO and RUBRO for a quick-entry item into the shared mItemEsquema and returns True.
    ''' The placeholder "..." returns the default False without querying.
    ''' </summary>
    Public Function DEVOLUCION_ITEM_ESQUEMA(ByVal Descripcion As String) As Boolean
        Dim vConn As New SqlConnection(CadenaConexionSQLWindows)
        Dim vDa As SqlDataAdapter
        Dim vDs As New DataSet()
        Dim SQL As String

        If Descripcion = "..." Then Exit Function

        Try

            SQL = "Select * from [CARGA RAPIDA] where ITEM=@Item"
            vDa = New SqlDataAdapter(SQL, vConn)
            vDa.SelectCommand.Parameters.AddWithValue("@Item", If(Descripcion, ""))
            ' If no row matches, Rows(0) throws, the Catch reports it and returns False, and
            ' mItemEsquema keeps its earlier Codigo and Rubro.
            vDa.Fill(vDs)
            With vDs.Tables(0)
                mItemEsquema.Descripcion = Descripcion
                mItemEsquema.Codigo = .Rows(0)("CODIGO").ToString.Trim
                mItemEsquema.Rubro = .Rows(0)("RUBRO").ToString.Trim
            End With

            vDs = Nothing
            vDa = Nothing
            vConn.Close()
            vConn = Nothing

            Return True

        Catch ex As Exception
            PROCESAR_ERROR("DEVOLUCION_ITEM_ESQUEMA", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Inserts an open claim (CERRADO_B 0) for an article, stamped with the server time, and passes
    ''' on the insert's success flag.
    ''' </summary>
    Public Function RECLAMAR_ARTICULO(ByVal IdArticulo As String, ByVal Cantidad As Integer) As Boolean
        Dim xH As New FuncionesGenerales
        Dim SQL As String

        Try

            Dim xFecha As String = Format(xH.DEVOLVER_FECHA_SERVER(True), "dd/MM/yyyy HH:mm:ss")
            ' Cantidad is an Integer placed directly into the text, while the date and article are
            ' bound as @p0 and @p1.
            SQL = "insert into [ZCD_RECLAMOS] (FECHA,ID_ARTICULO,CANTIDAD,CERRADO_B) values (@p0,@p1," & Cantidad & ",0)"
            xH = Nothing

            Return EJECUTAR_SQL_PARAMETROS(SQL, xFecha, IdArticulo)

        Catch ex As Exception
            PROCESAR_ERROR("RECLAMAR_ARTICULO", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try

    End Function

    Public Function INGRESAR_NPD(ByVal IdArticulo As String, ByVal Vendido As Integer, ByVal Referencia As String, ByVal IdEntidad As String) As Boolean
        Dim xH As New FuncionesGenerales
        Dim SQL As String

        Try

            ' The date is turned into text with CStr, so it follows the current culture.
            ' RECLAMAR_ARTICULO and INGRESAR_MET use a fixed dd/MM/yyyy HH:mm:ss format instead.
            Dim xFecha As String = CStr(xH.DEVOLVER_FECHA_SERVER(True))
            ' New rows start with PEDIR_B 0, and the sold quantity is placed into the text like
            ' Cantidad above.
            SQL = "insert into [NPD] (FECHA_NPD,ID_ARTICULO,VENDIDO,PEDIR_B,REFERENCIA,ID_ENTIDAD) values (@p0,@p1," & Vendido & ",0,@p2,@p3)"

            xH = Nothing

            Return EJECUTAR_SQL_PARAMETROS(SQL, xFecha, IdArticulo, Referencia, IdEntidad)

        Catch ex As Exception
            PROCESAR_ERROR("INGRESAR_NPD", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Records an ordered article with nothing received yet (CUMPLIDO_B 0, CANT_RECIBIDA 0).
    ''' DESCONTAR_MET later matches these rows by REFERENCIA and ID_ARTICULO.
    ''' </summary>
    Public Function INGRESAR_MET(ByVal IdArticulo As String, ByVal CantidadPedida As Integer, ByVal DiasPlazoEntrega As Integer, ByVal Referencia As String) As Boolean
        Dim xH As New FuncionesGenerales
        Dim SQL As String

        Try

            Dim xFecha As String = Format(xH.DEVOLVER_FECHA_SERVER(True), "dd/MM/yyyy HH:mm:ss")
            ' The due date is the server time plus DiasPlazoEntrega days; 15 gives a date fifteen
            ' days after the order.
            Dim xPlazo As String = CStr(DateAdd(DateInterval.Day, DiasPlazoEntrega, xH.DEVOLVER_FECHA_SERVER(True)))
            SQL = "insert into [MET] (FECHA_PED,ID_ARTICULO,CANT_PEDIDA,PLAZO_ENTREGA,CUMPLIDO_B,REFERENCIA,CANT_RECIBIDA) values (@p0,@p1," & CantidadPedida & ",@p2,0,@p3,0)"

            xH = Nothing

            Return EJECUTAR_SQL_PARAMETROS(SQL, xFecha, IdArticulo, xPlazo, Referencia)

        Catch ex As Exception
            PROCESAR_ERROR("INGRESAR_MET", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds Cantidad to CANT_RECIBIDA on every MET row for the reference and article, earliest
    ''' PLAZO_ENTREGA first. A row that reaches exactly its ordered quantity is marked fulfilled,
    ''' and the matching OT ITEMS rows are flagged as received.
    ''' </summary>
    Public Function DESCONTAR_MET(ByVal IdArticulo As String, ByVal Cantidad As Integer, ByVal IdOT As String, ByVal Referencia As String) As Boolean
        Dim vConn As SqlConnection = Nothing
        Try
            vConn = New SqlConnection(CadenaConexionSQLWindows)
            Dim vCmd As New System.Data.SqlClient.SqlCommand
            Dim SQlreader As SqlDataReader
            Dim xDiff As Integer

            vConn.Open()

            vCmd = New SqlClient.SqlCommand("Select * from [MET] where REFERENCIA=@Referencia and ID_ARTICULO=@IdArticulo order by PLAZO_ENTREGA", vConn)
            vCmd.Parameters.AddWithValue("@Referencia", If(Referencia, ""))
            vCmd.Parameters.AddWithValue("@IdArticulo", If(IdArticulo, ""))
            SQlreader = vCmd.ExecuteReader()
            Do While SQlreader.Read

                ' The new total is read from the reader plus Cantidad and written before the check
                ' below. A row that ends up over its order has already been updated when the
                ' exception is raised.
                If Not EJECUTAR_SQL_PARAMETROS("update [MET] set CANT_RECIBIDA=" & CInt(SQlreader("CANT_RECIBIDA")) + Cantidad & " where ID_MET=@p0", SQlreader("ID_MET")) Then
                    Return False
                End If
                Threading.Thread.Sleep(500)

                ' Example: CANT_PEDIDA 10, CANT_RECIBIDA 6 and Cantidad 4 give 0, which fulfils
                ' the row. Cantidad 5 gives -1 and throws. Cantidad 3 gives 1, and the row stays
                ' open.
                xDiff = CInt(SQlreader("CANT_PEDIDA")) - (CInt(SQlreader("CANT_RECIBIDA")) + Cantidad)

                Select Case xDiff
                    Case 0
                        If Not EJECUTAR_SQL_PARAMETROS("update [MET] set CUMPLIDO_B=1 where ID_MET=@p0", SQlreader("ID_MET")) Then
                            Return False
                        End If
                        Try
                            If Not EJECUTAR_SQL_PARAMETROS("update [OT ITEMS] set RECIBIDO_B=1 where ID_OT=@p0 and ID_ARTICULO=@p1", IdOT, IdArticulo) Then
                                Return False
                            End If
                        Catch ex As Exception
                            ' A failure inside this block is rethrown with a prefix and ends up in
                            ' the outer Catch, which reports it and returns False.
                            Throw New Exception("ControlPedir error: " & ex.ToString)
                        End Try

                    Case Is < 0
                        Throw New Exception("CANT_RECIBIDA supera CANT_PEDIDA en MET")
                    Case Is > 0

                End Select
            Loop

            Return True
        Catch ex As Exception
            PROCESAR_ERROR("DESCONTAR_MET", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        Finally
            ' Runs on the early Return False paths as well, so the reader's connection is always
            ' closed.
            If vConn IsNot Nothing Then vConn.Close()
        End Try

    End Function

    Friend Function EJECUTAR_SQL_PARAMETROS(ByVal SQL As String, ByVal ParamArray Valores() As Object) As Boolean
        Try
            Using vConn As New SqlConnection(CadenaConexionSQLWindows)
                Using vCmd As New SqlCommand(SQL, vConn)
                    For i As Integer = 0 To Valores.Length - 1
                        vCmd.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
                    Next
                    vConn.Open()
                    vCmd.ExecuteNonQuery()
                End Using
            End Using
            Return True
        Catch ex As Exception
            PROCESAR_ERROR("EJECUTAR_SQL_PARAMETROS", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The Integer the statement selects (a key read back, or an insert's own
    ''' SCOPE_IDENTITY()), with the values bound as @p0, @p1...; errors reach the caller.
    ''' </summary>
    Friend Function DEVOLUCION_PRIMARIA_PARAMETROS(ByVal SQL As String, ByVal ParamArray Valores() As Object) As Integer
        Using vConn As New SqlConnection(CadenaConexionSQLWindows)
            Using vCmd As New SqlCommand(SQL, vConn)
                For i As Integer = 0 To Valores.Length - 1
                    vCmd.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
                Next
                vConn.Open()
                ' If no row is selected, ExecuteScalar yields Nothing and CInt turns it into 0.
                ' That is why the cash-voucher check above treats "no matching entry" as a count
                ' that is not above zero.
                Return CInt(vCmd.ExecuteScalar())
            End Using
        End Using
    End Function

End Module
