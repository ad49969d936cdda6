' Builds display texts, next voucher numbers, stock levels and balances by reading SQL Server
' tables and views. Each function opens its own connection from CadenaConexionSQLWindows and gets
' single values through the shared helpers DEVOLUCION_PRIMARIA, CANTIDAD_REGISTROS and
' CONTROL_CLAVE. Several functions depend on module-level state set elsewhere (EnNegro,
' ComprobanteVenta, EsProveedor). DEVOLUCION_DETALLE_ADICIONALES instead writes its result into
' mPatente and mSiniestro for the caller to read afterwards. Errors go to PROCESAR_ERROR, and each
' function then returns its own fallback value.
Partial Module USR_SQL
#Region "Funciones SQL para el Proyecto"

    ''' <summary>
    ''' Builds one line describing the vehicle linked to a voucher: vehicle, claim number, expert,
    ''' holder and issuing user. Starts from "...", and on an error the return value is left unset.
    ''' </summary>
    Public Function DEVOLUCION_DETALLE_UNIDAD_FE(ByVal IdCP As String) As String
        Dim mCon As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim DS As New DataSet
        Dim Sql As String
        Dim mUnidad As String = "..."
        Dim mSiniestro As String
        Dim mPerito As String
        Dim mEmitio As String
        Dim mTitular As String
        Try
            mUnidad = DEVOLUCION_PRIMARIA("CP ADICIONALES", "ID_CP", "ID_VEHICULO", IdCP, False)
            ' When the vehicle lookup yields the "..." placeholder, every other query is skipped
            ' and that placeholder is returned.
            If mUnidad = "..." Then GoTo SEGUIR
            mSiniestro = DEVOLUCION_PRIMARIA("CP ADICIONALES", "ID_CP", "NRO_SINIESTRO", IdCP, False)
            mPerito = DEVOLUCION_PRIMARIA("VISTA CP ADICIONALES", "ID_CP", "PERITO", IdCP, False)
            ' The holder is read with its own parameterised query, and becomes an empty string
            ' when the voucher has no row in the view.
            Dim daTitular As New SqlClient.SqlDataAdapter("Select ID_CP,ENTREGADOA from [VISTA CP ADICIONALES] WHERE ID_CP=@IdCP", mCon)
            daTitular.SelectCommand.Parameters.AddWithValue("@IdCP", If(IdCP, ""))
            Dim dtTitular As New DataTable
            daTitular.Fill(dtTitular)
            If dtTitular.Rows.Count > 0 Then mTitular = dtTitular.Rows(0).Item("ENTREGADOA").ToString Else mTitular = ""
            dtTitular = Nothing
            daTitular = Nothing
            ' This takes two steps: first the user id stored on the voucher, then that id is
            ' replaced by the user name from USUARIOS.
            mEmitio = DEVOLUCION_PRIMARIA("CP", "ID_CP", "ID_USUARIO", IdCP, False)
            mEmitio = DEVOLUCION_PRIMARIA("USUARIOS", "ID_USUARIO", "USUARIO", mEmitio, False)
            Sql = "Select ID_VEHICULO,VEHICULOFULL from [VISTA VEHICULOS] where ID_VEHICULO=@IdVehiculo"
            Dim da As New SqlClient.SqlDataAdapter(Sql, mCon)
            da.SelectCommand.Parameters.AddWithValue("@IdVehiculo", mUnidad)
            ' Fill opens and closes the connection by itself, which is why mCon is never opened
            ' explicitly here.
            da.Fill(DS)
            Dim dt As DataTable
            dt = DS.Tables(0)
            ' If no vehicle row matches, mUnidad still holds the raw ID_VEHICULO from the first
            ' lookup, and that id is what gets returned.
            If dt.Rows.Count > 0 Then
                mUnidad = "Vehículo: " & dt.Rows(0).Item("VEHICULOFULL").ToString & " - Nro.Siniestro: " & mSiniestro & " - Perito: " & mPerito & " - Titular: " & mTitular & " - Emitió: " & mEmitio
            End If
            dt = Nothing
            DS = Nothing
            da = Nothing
            mCon.Close()
            mCon = Nothing
SEGUIR:

            DEVOLUCION_DETALLE_UNIDAD_FE = mUnidad
        Catch
            PROCESAR_ERROR("DEVOLUCION_DETALLE_UNIDAD_FE", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Any error also returns False, so callers see a failure the same way as a missing table.
    ''' </summary>
    Public Function EXISTE_TABLA_SQL(ByVal Tabla As String) As Boolean
        Dim CnTablas As SqlClient.SqlConnection = Nothing
        Try

            CnTablas = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cmCantidad As New SqlClient.SqlCommand
            CnTablas.Open()
            ' The name must match exactly, so "KARDEX" does not match "VISTA KARDEX". The function
            ' returns True on the first matching row.
            cmCantidad = New SqlClient.SqlCommand("SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = @Tabla", CnTablas)
            ' A Nothing name is sent as an empty string, which matches no table.
            cmCantidad.Parameters.AddWithValue("@Tabla", If(Tabla, ""))
            Dim drCantidad As SqlClient.SqlDataReader = cmCantidad.ExecuteReader
            Do While drCantidad.Read
                CnTablas.Close()
                Return True
            Loop
            CnTablas.Close()
            Return False
        Catch
            If CnTablas IsNot Nothing Then CnTablas.Close()
            PROCESAR_ERROR("EJECUTAR_SQL", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Stock in a warehouse is the sum of "I" kardex rows minus the sum of "E" rows: 50 in and 20
    ''' out gives 30. The value -9999 signals an error.
    ''' </summary>
    Public Function EXISTENCIA_DEPOSITO(ByVal IdArticulo As String, ByVal IdDeposito As Integer) As Double
        Dim X As Double
        Dim Y As Double
        Try

            X = SUMAR_KARDEX(IdArticulo, IdDeposito, "I")
            Y = SUMAR_KARDEX(IdArticulo, IdDeposito, "E")
            EXISTENCIA_DEPOSITO = X - Y
        Catch
            PROCESAR_ERROR("EXISTENCIA_DEPOSITO", Err.Number, Err.Description, True, False)
            Err.Clear()
            EXISTENCIA_DEPOSITO = -9999
        End Try
    End Function

    ''' <summary>
    ''' Sums CANTIDAD for one article, warehouse and movement type. No matching rows gives NULL or
    ''' no scalar, and both become 0, so an unused article reports 0 rather than failing.
    ''' </summary>
    Private Function SUMAR_KARDEX(ByVal IdArticulo As String, ByVal IdDeposito As Integer, ByVal Tipo As String) As Double
        Using Cn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Using Cm As New SqlClient.SqlCommand("SELECT SUM(CANTIDAD) from [VISTA KARDEX] where ID_ARTICULO=@IdArticulo and ID_DEPOSITO=@IdDeposito and TIPO=@Tipo", Cn)
                Cm.Parameters.AddWithValue("@IdArticulo", If(IdArticulo, ""))
                Cm.Parameters.AddWithValue("@IdDeposito", IdDeposito)
                Cm.Parameters.AddWithValue("@Tipo", Tipo)
                Cn.Open()
                Dim R As Object = Cm.ExecuteScalar
                If R Is Nothing OrElse IsDBNull(R) Then Return 0
                Return CDbl(R)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns the next number for a voucher series, found from the last voucher of that series or,
    ''' for a series with no vouchers yet, from a stored counter. The result goes through
    ''' MASCARA_CEROS with width 8.
    ''' </summary>
    Public Function DEVOLUCION_PROX_NRO_COMPROBANTE(ByVal TC As String, ByVal Letra As String, ByVal Talonario As String) As String
        Dim mCon As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim DS As New DataSet
        Dim Sql As String
        Dim Siguiente As String
        Dim mControl As String
        Try
            ' Letra is uppercased so that both the filter and the counter key names (e.g.
            ' "NRO_FCA") use one case.
            Letra = Letra.ToUpper

            ' When EnNegro is set, Factura and Nota de Débito both read the "Débito Interno"
            ' series and Nota de Crédito reads "Crédito Interno", so those types share numbering.
            ' Asistencia Técnica and the other branch filter on the TC argument.
            If EnNegro Then
                Select Case ComprobanteVenta
                    Case "Asistencia Técnica"
                        ' Talonario goes through CInt before it is put into the text, so a value
                        ' that isn't numeric raises an error and ends in the Catch. "Newest" means
                        ' the highest ID_CP, not the highest NRO.
                        Sql = "Select TOP 1 ID_CP,TC,LETRA,TALONARIO,NRO,PROVEEDOR_B from [VISTA CP] where PROVEEDOR_B <> 1 AND DESCRIPCION=@TC and LETRA=@Letra and TALONARIO=" & CInt(Talonario) & " ORDER BY ID_CP DESC"
                    Case "Factura"
                        Sql = "Select TOP 1 ID_CP,TC,LETRA,TALONARIO,NRO,PROVEEDOR_B from [VISTA CP] where PROVEEDOR_B <> 1 AND DESCRIPCION='Débito Interno' and LETRA=@Letra and TALONARIO=" & CInt(Talonario) & " ORDER BY ID_CP DESC"
                    Case "Nota de Crédito"
                        Sql = "Select TOP 1 ID_CP,TC,LETRA,TALONARIO,NRO,PROVEEDOR_B from [VISTA CP] where PROVEEDOR_B <> 1 AND DESCRIPCION='Crédito Interno' and LETRA=@Letra and TALONARIO=" & CInt(Talonario) & " ORDER BY ID_CP DESC"
                    Case "Nota de Débito"
                        Sql = "Select TOP 1 ID_CP,TC,LETRA,TALONARIO,NRO,PROVEEDOR_B from [VISTA CP] where PROVEEDOR_B <> 1 AND DESCRIPCION='Débito Interno' and LETRA=@Letra and TALONARIO=" & CInt(Talonario) & " ORDER BY ID_CP DESC"
                End Select
            Else
                Sql = "Select TOP 1 ID_CP,TC,LETRA,TALONARIO,NRO,PROVEEDOR_B from [VISTA CP] where PROVEEDOR_B <> 1 AND DESCRIPCION=@TC and LETRA=@Letra and TALONARIO=" & CInt(Talonario) & " ORDER BY ID_CP DESC"
            End If

            Dim da As New SqlClient.SqlDataAdapter(Sql, mCon)
            ' @TC is added in every case, even when the chosen query uses a fixed DESCRIPCION
            ' instead.
            da.SelectCommand.Parameters.AddWithValue("@TC", If(TC, ""))
            da.SelectCommand.Parameters.AddWithValue("@Letra", Letra)
            da.Fill(DS)
            Dim dt As DataTable
            dt = DS.Tables(0)
            If dt.Rows.Count > 0 Then
                If dt.Rows.Count > 1 Then
                    Stop
                End If

                ' The query above already read the last voucher of this series (same
                ' DESCRIPCION, LETRA and TALONARIO, newest first), so its NRO gives the next
                ' number. With a last NRO of 123, Siguiente becomes 124.
                Siguiente = CInt(dt.Rows(0).Item("NRO")) + 1

            Else
                ' No earlier voucher exists in this series, so the number comes from
                ' CONTROL_CLAVE. The key is built from a prefix for the type, plus the letter for
                ' every type except Asistencia Técnica.
                If EnNegro Then
                    Select Case ComprobanteVenta
                        Case "Asistencia Técnica"
                            mControl = CONTROL_CLAVE("NRO_AT", "N")
                        Case "Factura"
                            mControl = CONTROL_CLAVE("NRO_DI" & Letra, "N")
                        Case "Nota de Crédito"
                            mControl = CONTROL_CLAVE("NRO_CI" & Letra, "N")
                        Case "Nota de Débito"
                            mControl = CONTROL_CLAVE("NRO_DI" & Letra, "N")
                    End Select
                Else
                    Select Case ComprobanteVenta
                        Case "Asistencia Técnica"
                            mControl = CONTROL_CLAVE("NRO_AT", "N")
                        Case "Factura"
                            mControl = CONTROL_CLAVE("NRO_FC" & Letra, "N")
                        Case "Nota de Crédito"
                            mControl = CONTROL_CLAVE("NRO_NC" & Letra, "N")
                        Case "Nota de Débito"
                            mControl = CONTROL_CLAVE("NRO_ND" & Letra, "N")
                    End Select
                End If
                ' Unlike the branch above, the counter value is used as it is, with no +1.
                Siguiente = mControl

            End If
            dt = Nothing
            DS = Nothing
            da = Nothing
            mCon.Close()
            mCon = Nothing
            DEVOLUCION_PROX_NRO_COMPROBANTE = MASCARA_CEROS(Siguiente, 8)
        Catch
            PROCESAR_ERROR("DEVOLUCION_PROX_NRO_COMPROBANTE", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Fills the module-level mPatente and mSiniestro from the voucher's additional data; the
    ''' return value only says whether the query ran. With no row, both become empty strings.
    ''' </summary>
    Public Function DEVOLUCION_DETALLE_ADICIONALES(ByVal IdComprobante As String) As Boolean
        Dim mCon As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim DS As New DataSet
        Dim Sql As String
        Try
            Sql = "Select TOP 1 ID_CP,PATENTE,NRO_SINIESTRO from [VISTA CP ADICIONALES] where ID_CP=@IdCP ORDER BY ID_CP ASC"

            Dim da As New SqlClient.SqlDataAdapter(Sql, mCon)
            da.SelectCommand.Parameters.AddWithValue("@IdCP", IdComprobante)
            da.Fill(DS)
            Dim dt As DataTable
            dt = DS.Tables(0)
            If dt.Rows.Count = 1 Then
                mPatente = dt.Rows(0).Item("PATENTE")
                mSiniestro = dt.Rows(0).Item("NRO_SINIESTRO")
            ElseIf dt.Rows.Count > 1 Then
                mPatente = "..."
                mSiniestro = "..."
            Else
                mPatente = ""
                mSiniestro = ""
            End If

            dt = Nothing
            DS = Nothing
            da = Nothing
            mCon.Close()
            mCon = Nothing
            DEVOLUCION_DETALLE_ADICIONALES = True
        Catch
            PROCESAR_ERROR("DEVOLUCION_DETALLE_ADICIONALES", Err.Number, Err.Description, True, False)
            Err.Clear()
            ' On failure mPatente and mSiniestro keep whatever values they held before the call.
            DEVOLUCION_DETALLE_ADICIONALES = False
        End Try
    End Function

    ''' <summary>
    ''' Builds a multi-line text for a debit/credit notice: the full entity name, the date, the
    ''' concept found in CTACTE by REFERENCIA, and the amount. Only the first matching row is used,
    ''' and "..." is returned when there is none.
    ''' </summary>
    Public Function DEVOLUCION_DETALLE_DETALLE_AVISOS_DC(ByVal IdDC As String) As String
        Dim mCon As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim DS As New DataSet
        Dim Sql As String
        Dim mEntidad As String
        Dim mDetalle As String = "..."
        Dim mFecha As String
        Try
            Sql = "Select * from [AVISOS DC] where ID_DC=@IdDC"
            Dim da As New SqlClient.SqlDataAdapter(Sql, mCon)
            da.SelectCommand.Parameters.AddWithValue("@IdDC", IdDC)
            da.Fill(DS)
            Dim dt As DataTable
            dt = DS.Tables(0)
            If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0).Item("FECHA")) Then mFecha = "" Else mFecha = Format(CDate(dt.Rows(0).Item("FECHA").ToString), "d")
            If dt.Rows.Count > 0 Then
                mEntidad = DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "ENTIDAD_COMPLETA", dt.Rows(0).Item("ID_ENTIDAD").ToString, False)
                ' The concept lookup passes True as the last argument to DEVOLUCION_PRIMARIA,
                ' while every other lookup in this file passes False.
                mDetalle = mEntidad & vbCrLf & "Fecha:    " & FORMATO_FECHA(dt.Rows(0).Item("FECHA").ToString) & vbCrLf & "Concepto: " & DEVOLUCION_PRIMARIA("CTACTE", "REFERENCIA", "CONCEPTO", dt.Rows(0).Item("REFERENCIA").ToString, True) & vbCrLf & "Total:  $ " & dt.Rows(0).Item("IMPORTE").ToString
            End If

            dt = Nothing
            DS = Nothing
            da = Nothing
            mCon.Close()
            mCon = Nothing
            DEVOLUCION_DETALLE_DETALLE_AVISOS_DC = mDetalle
        Catch
            PROCESAR_ERROR("DEVOLUCION_DETALLE_DETALLE_AVISOS_DC", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Allows a notice to be cancelled only when no cancelled-flag-free row in the balances view
    ''' has CONTROL equal to the reference. EsProveedor picks the payment-order view or the receipts
    ''' view.
    ''' </summary>
    Public Function HABILITA_ANULACION_AVISOS_DC(ByVal Referencia As String) As Boolean

        If EsProveedor Then
            ' Single quotes are doubled because the reference is put straight into the SQL text,
            ' so O'Brien becomes O''Brien.
            If CANTIDAD_REGISTROS("Select DETALLE,CONTROL from [VISTA OP-SALDOS] where CONTROL='" & Replace(Referencia, "'", "''") & "' AND ANULADO_B <> 1") > 0 Then
                Return False
            Else
                Return True
            End If
        Else
            If CANTIDAD_REGISTROS("Select DETALLE,CONTROL from [VISTA RECIBOS-SALDOS] where CONTROL='" & Replace(Referencia, "'", "''") & "' AND ANULADO_B <> 1") > 0 Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Adds up the open balance of an entity from unsettled ledger rows dated strictly before
    ''' FechaHasta. The value -1 is returned on error.
    ''' </summary>
    Public Function DEVOLVER_SALDO_A_FECHA(ByVal IdEntidad As String, ByVal FechaHasta As String) As Double
        Dim Cn As SqlClient.SqlConnection
        Dim Cm As SqlClient.SqlCommand
        Dim Dr As SqlClient.SqlDataReader
        Dim mSaldo As Double

        Try

            Cn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Cm = New SqlClient.SqlCommand
            Cn.Open()
            Cm = New SqlClient.SqlCommand("SELECT ID_CTACTE,DEBE,HABER,CONTROL,ID_ENTIDAD,PROVEEDOR_B,FECHA_COMPROBANTE,SALDADO_B from [VISTA CTACTE] WHERE ID_ENTIDAD=@IdEntidad and FECHA_COMPROBANTE < @FechaHasta and SALDADO_B <> 1", Cn)
            Cm.Parameters.AddWithValue("@IdEntidad", IdEntidad)
            Cm.Parameters.AddWithValue("@FechaHasta", If(FechaHasta, ""))
            Dr = Cm.ExecuteReader
            Do While Dr.Read
                ' Both "Verdadero" and "True" count as a supplier row. Math.Abs ignores the stored
                ' sign: DEBE 100 and HABER 30 give +70 for a customer and -70 for a supplier.
                If Dr("PROVEEDOR_B").ToString = "Verdadero" Or Dr("PROVEEDOR_B").ToString = "True" Then
                    mSaldo = mSaldo - Math.Abs(Dr("DEBE"))
                    mSaldo = mSaldo + Math.Abs(Dr("HABER"))
                Else
                    mSaldo = mSaldo + Math.Abs(Dr("DEBE"))
                    mSaldo = mSaldo - Math.Abs(Dr("HABER"))
                End If
            Loop
            Cn.Close()

            DEVOLVER_SALDO_A_FECHA = mSaldo
        Catch
            PROCESAR_ERROR("DEVOLVER_SALDO_A_FECHA", Err.Number, Err.Description, True, False)
            Err.Clear()
            ' Cn is closed again here because an exception in the reader loop skips the Close
            ' above.
            If Cn IsNot Nothing Then Cn.Close()
            DEVOLVER_SALDO_A_FECHA = -1
        End Try
    End Function

    ''' <summary>
    ''' Formats an article as "( CODIGO )ARTICULO -&gt; DESCRIPCION", for example "( 100 )Tornillo
    ''' -&gt; M6", looked up by ID_ARTICULO. Returns "..." when the id matches no article.
    ''' </summary>
    Public Function DEVOLUCION_DETALLE_ARTICULO_SIMPLE(ByVal Referencia As String) As String
        Dim mCon As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim DS As New DataSet
        Dim Sql As String
        Dim mDetalle As String = "..."
        Try
            Sql = "Select ID_ARTICULO,CODIGO,ARTICULO,DESCRIPCION from [ARTICULOS] where ID_ARTICULO=@IdArticulo"
            Dim da As New SqlClient.SqlDataAdapter(Sql, mCon)
            da.SelectCommand.Parameters.AddWithValue("@IdArticulo", Referencia)
            da.Fill(DS)
            Dim dt As DataTable
            dt = DS.Tables(0)
            If dt.Rows.Count > 0 Then
                mDetalle = "( " & dt.Rows(0).Item("CODIGO").ToString & " )" & dt.Rows(0).Item("ARTICULO").ToString & " -> " & dt.Rows(0).Item("DESCRIPCION").ToString
            End If

            dt = Nothing
            DS = Nothing
            da = Nothing
            mCon.Close()
            mCon = Nothing
            DEVOLUCION_DETALLE_ARTICULO_SIMPLE = mDetalle
        Catch
            PROCESAR_ERROR("DEVOLUCION_DETALLE_ARTICULO_SIMPLE", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

#End Region

End Module
