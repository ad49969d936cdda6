Imports LanraTro.USR_VariablesGlobalesProyecto
Imports LanraTro.KRN_ManejoDeErrores
Imports LanraTro.USR_SQL
Imports LanraTro.SIS_FuncionesGenerales
Imports System.Data.SqlClient

''' <summary>
''' Keeps the CTACTE current-account ledger for customers and suppliers, works out balances from it,
''' and fills the per-user report tables (RPT CTACTE, RPT SALDOS, RPT SALDOS ENTIDADES,
''' RPT_RESULTADOS). Nearly every function opens its own SqlConnection, reads rows in ID order and
''' folds DEBE and HABER into a running total. The sign of that total depends on the global
''' EsProveedor, on a Proveedor argument, or on mEntidad.TipoEntidad. The report builders call the
''' balance helpers (DEVOLVER_SALDO_ACTUAL, DEVOLVER_SALDO_COMPROBANTE_POR_ENTIDAD,
''' DEVOLVER_SALDO_INICIAL) row by row and leave their totals in shared globals such as
''' SaldoActualCtaCte and SaldoTotalCtaCte. Receipt-walking functions share the global
''' ComprobanteAnterior. Functions that touch the database catch their errors and return False or a
''' fixed negative number instead of throwing.
''' </summary>
Module SIS_FuncionesCtaCte

	''************************************************************************/
	''*       Devuelve en USR.mdSaldoActual el Saldo y en USR.mdSaldoAnterior '*/
	''*       el Saldo anterior                                               '*/
	''************************************************************************/
	''*                                                                       '*/
	Public Function DEVUELVE_SALDOS_ACTUALES(ByVal NroCuit As String, _
										   ByVal NroReferencia As String) As Boolean

		' Reads every CTACTE row for the reference on the current side and copies the stored
		' SALDO_ANTERIOR and SALDO_ACTUAL of the last one into the globals mdSaldoAnterior and
		' mdSaldoActual. NroCuit is accepted but plays no part in the query. The connection is
		' never opened explicitly: SqlDataAdapter.Fill opens a closed connection for the duration
		' of the fill and closes it again.
		Dim mcConn As New SqlConnection(CadenaConexionSQLWindows)
		Dim mcDataSet As New DataSet


		Try

			' Math.Abs(CInt(EsProveedor)) turns the Boolean into the 0/1 stored in PROVEEDOR_B.
			' CInt(True) is -1 in VB, so True becomes 1 and False becomes 0. The same expression
			' is used by the other side-filtered queries in this module. Only the reference
			' travels as a parameter, and a Nothing reference is sent as an empty string.
			Dim sSQL As String = "Select * from [CTACTE] where [NRO_REFERENCIA]=@NroReferencia and PROVEEDOR_B = " & Math.Abs(CInt(EsProveedor)) & " order by ID_CTACTE"
			Dim mcDataAdapter As New SqlDataAdapter(sSQL, mcConn)
			mcDataAdapter.SelectCommand.Parameters.AddWithValue("@NroReferencia", If(NroReferencia, ""))

			' Le mandamos llenar el DataSet
			mcDataAdapter.Fill(mcDataSet)
			' y traer los datos a el DataTable
			Dim mcDataTable As DataTable = mcDataSet.Tables(0)

			' ORDER BY ID_CTACTE makes the last row the newest movement for the reference, so its
			' stored balances are taken as current. With no rows both globals start at zero. That
			' is the base MOVIMIENTO_CTACTE_CUENTA uses for the first movement of a reference.
			If mcDataTable.Rows.Count > 0 Then

				mdSaldoAnterior = CDbl(mcDataTable.Rows(mcDataTable.Rows.Count - 1).Item("SALDO_ANTERIOR"))
				mdSaldoActual = CDbl(mcDataTable.Rows(mcDataTable.Rows.Count - 1).Item("SALDO_ACTUAL"))

			Else

				mdSaldoAnterior = 0.0
				mdSaldoActual = 0.0

			End If

			mcDataTable = Nothing
			mcDataSet = Nothing
			mcDataAdapter = Nothing
			mcConn.Close()
			mcConn = Nothing

			DEVUELVE_SALDOS_ACTUALES = True

		Catch

			' On failure the error goes to PROCESAR_ERROR, both globals are set to -1.0 and the
			' function returns False. Any caller that reads the globals afterwards sees -1.0, not
			' the previous balances.
			PROCESAR_ERROR("DEVUELVE_SALDOS_ACTUALES", Err.Number, Err.Description, True, False)
			Err.Clear()
			mdSaldoAnterior = -1.0
			mdSaldoActual = -1.0
			DEVUELVE_SALDOS_ACTUALES = False

		End Try

	End Function

	''************************************************************************/
	''*       Graba un registro en la tabla CTACTE con todos sus campos y     '*/
	''*       actualiza los saldos en USR.mdSaldoActual y USR.mdSaldoAnterior '*/
	''************************************************************************/
	Public Function MOVIMIENTO_CTACTE_CUENTA(ByVal NroReferencia As String, _
										   ByVal NroCuit As String, _
										   ByVal Concepto As String, _
										   ByVal DEBITAR As Boolean, _
										   ByVal Monto As Double, _
										   ByVal Control As String, Optional ByVal FechaComprobante As String = "") As Boolean

		' Appends one movement to CTACTE that chains from the previous one for the same reference.
		' It first refreshes mdSaldoActual through DEVUELVE_SALDOS_ACTUALES. It then writes that
		' value as SALDO_ANTERIOR and writes the value after applying Monto as SALDO_ACTUAL.
		' FUNCIONES is used only to obtain the date written to FECHA_PAGO.
		Dim FUNCIONES As New KRN_FuncionesGenerales.FuncionesGenerales

		Dim mConexion As New SqlConnection(CadenaConexionSQLWindows)

		Try

			' This call must run before the INSERT text is built. It sets the global
			' mdSaldoActual, which becomes this row's SALDO_ANTERIOR and the base for
			' SALDO_ACTUAL. Its filter uses the same EsProveedor side that this row writes into
			' PROVEEDOR_B.
			DEVUELVE_SALDOS_ACTUALES(NroCuit, NroReferencia)

			Dim mcArchivo As New SqlDataAdapter

			mcArchivo.InsertCommand = New SqlCommand
			mcArchivo.InsertCommand.Connection = mConexion

			mConexion.Open()

			Dim mSQL As String

			mSQL = "INSERT INTO [CTACTE] (NRO_REFERENCIA,NRO_CUIT,FECHA_PAGO,FECHA_COMPROBANTE,CONCEPTO,SALDO_ANTERIOR,IMPORTE_PAGO,DEBE,HABER,SALDO_ACTUAL,CONTROL,PROVEEDOR_B"

			mSQL = mSQL & ") values ("

			mSQL = mSQL & "@NroReferencia,"
			mSQL = mSQL & "@NroCuit,"
			mSQL = mSQL & "'" & FORMATO_FECHA(FUNCIONES.DEVOLVER_FECHA_SERVER(False)) & "',"

			' An empty FechaComprobante is stored as 1/1/1900, so FECHA_COMPROBANTE always
			' receives a value. Any non-empty text is passed unchanged as the @FechaComprobante
			' parameter and converted by the server.
			If FechaComprobante = "" Then
				FechaComprobante = "1/1/1900"
			End If

			mSQL = mSQL & "@FechaComprobante,"
			mSQL = mSQL & "@Concepto,"
			' Amounts are inlined as numeric SQL literals, not parameters. The double Replace
			' turns a comma-decimal rendering into a dot-decimal literal. With a culture that
			' prints 1234.5 as 1234,5, removing dots leaves 1234,5 and swapping the comma gives
			' 1234.5. The same conversion is repeated for IMPORTE_PAGO, DEBE, HABER and
			' SALDO_ACTUAL below.
			mSQL = mSQL & Replace(Replace(mdSaldoActual.ToString, ".", ""), ",", ".") & ","
			mSQL = mSQL & Replace(Replace(Monto.ToString, ".", ""), ",", ".") & ","

			' DEBITAR chooses the column that carries the amount. True puts Monto in DEBE and 0.00
			' in HABER; false does the reverse. IMPORTE_PAGO always holds Monto whichever side is
			' chosen.
			If DEBITAR Then

				mSQL = mSQL & Replace(Replace(Monto.ToString, ".", ""), ",", ".") & ","
				mSQL = mSQL & "0.00" & ","

			Else

				mSQL = mSQL & "0.00" & ","
				mSQL = mSQL & Replace(Replace(Monto.ToString, ".", ""), ",", ".") & ","

			End If

			' The new balance follows the same flag: a debit subtracts Monto from the previous
			' balance and a credit adds it. Example: previous balance 500 and Monto 200 give
			' SALDO_ACTUAL 300 when DEBITAR is true and 700 when it is false. mdSaldoActual itself
			' is only read here, so after the insert the globals still hold the balances from
			' before this row.
			If DEBITAR Then

				mSQL = mSQL & Replace(Replace((mdSaldoActual - Monto).ToString, ".", ""), ",", ".") & ","

			Else

				mSQL = mSQL & Replace(Replace((mdSaldoActual + Monto).ToString, ".", ""), ",", ".") & ","

			End If

			mSQL = mSQL & "@Control,"

			' PROVEEDOR_B is written as 1 or 0 from the global EsProveedor. This matches the side
			' filter DEVUELVE_SALDOS_ACTUALES used to fetch the previous balance, so the next call
			' for this reference will find this row.
			If EsProveedor Then
				mSQL = mSQL & "1"
			Else
				mSQL = mSQL & "0"
			End If


			mSQL = mSQL & ")"

			' CommandText is set first and the five text parameters are bound afterwards. Each
			' Nothing argument becomes an empty string. The date and amounts are already part of
			' the SQL text.
			mcArchivo.InsertCommand.CommandText = mSQL
			mcArchivo.InsertCommand.Parameters.AddWithValue("@NroReferencia", If(NroReferencia, ""))
			mcArchivo.InsertCommand.Parameters.AddWithValue("@NroCuit", If(NroCuit, ""))
			mcArchivo.InsertCommand.Parameters.AddWithValue("@FechaComprobante", If(FechaComprobante, ""))
			mcArchivo.InsertCommand.Parameters.AddWithValue("@Concepto", If(Concepto, ""))
			mcArchivo.InsertCommand.Parameters.AddWithValue("@Control", If(Control, ""))
			mcArchivo.InsertCommand.ExecuteNonQuery()

			mConexion.Close()

			mcArchivo.Dispose()

			mConexion = Nothing

			FUNCIONES = Nothing

			MOVIMIENTO_CTACTE_CUENTA = True

		Catch

			PROCESAR_ERROR("MOVIMIENTO_CTACTE_CUENTA", Err.Number, Err.Description, True, False)
			Err.Clear()
			MOVIMIENTO_CTACTE_CUENTA = False

		End Try

	End Function

	''************************************************************************/
	''*       Función que busca en la tabla CTACTE el saldo actual de una     '*/
	''*       entidad a una fecha determinada.  Si se pasa el NroCuit se busca '*/
	''*       un cliente o proveedor. Si se pasa IdEntidad se busca un         '*/
	''*       administrador o empleado.                                       '*/
	''************************************************************************/
	''*       Devuelve el saldo actual de acuerdo al parámetro "Proveedor"    '*/
	''*                                                  True: Proveedor      '*/
	''*                                                 False: Cliente        '*/
	''************************************************************************/
	Public Function DEVOLVER_SALDO_ACTUAL_A_FECHA(ByVal NroCuit As String, _
												 ByVal Fecha As String, Optional ByVal IdEntidad As String = "") As Double

		Try

			' Rebuilds a balance for one CUIT and entity on the current side by walking CTACTE
			' rows with FECHA_PAGO up to Fecha in ID order. Both NroCuit and IdEntidad must match.
			' Suppliers accumulate DEBE minus HABER. Customers accumulate HABER minus DEBE, plus
			' the SALDO of ANC- lines in RECIBOS-SALDOS for each receipt met. With no matching
			' rows the result is 0.
			Dim mcConn As New SqlConnection(CadenaConexionSQLWindows)
			Dim mcComando As New SqlCommand
			Dim mcRegistro As SqlDataReader
			Dim SaldoActual As Double = 0.0

			mcConn.Open()

			mcComando = New SqlCommand("Select ID_CTACTE,ID_ENTIDAD,NRO_CUIT,PROVEEDOR_B,FECHA_PAGO,DEBE,HABER,REFERENCIA from [CTACTE] where [NRO_CUIT]=@NroCuit and PROVEEDOR_B = " & Math.Abs(CInt(EsProveedor)) & " AND ID_ENTIDAD=@IdEntidad AND FECHA_PAGO <= @Fecha ORDER BY ID_CTACTE", mcConn)
			mcComando.Parameters.AddWithValue("@NroCuit", If(NroCuit, ""))
			mcComando.Parameters.AddWithValue("@IdEntidad", If(IdEntidad, ""))
			mcComando.Parameters.AddWithValue("@Fecha", If(Fecha, ""))
			mcRegistro = mcComando.ExecuteReader

			Dim mcComando2 As SqlCommand
			Dim mcConn2 As SqlConnection
			Dim mcRegistro2 As SqlDataReader

			Do While mcRegistro.Read

				If EsProveedor Then

					' Supplier branch: HABER lowers the total and DEBE raises it. Example: rows
					' (DEBE 100, HABER 0) then (DEBE 0, HABER 40) leave 60.
					SaldoActual -= mcRegistro.Item("HABER")
					SaldoActual += mcRegistro.Item("DEBE")

				Else

					' Customer receipts are recognised by the RC- prefix. Several CTACTE rows can
					' share one receipt reference. The global ComprobanteAnterior holds the last
					' receipt handled, so that receipt's RECIBOS-SALDOS lines are added once per
					' consecutive run of its rows. The global keeps its value between calls, so a
					' call that starts on the same receipt an earlier call ended on skips those
					' lines.
					If Mid(mcRegistro.Item("REFERENCIA").ToString, 1, 3) = "RC-" Then

						If mcRegistro.Item("REFERENCIA") <> ComprobanteAnterior Then

							Try

								mcConn2 = New SqlConnection(CadenaConexionSQLWindows)
								mcComando2 = New SqlCommand
								mcConn2.Open()
								' The receipt number is characters 11 to 18 of the reference. For
								' a reference shaped like RC-X-0001-00001234 that is 00001234,
								' which CInt makes 1234. Only RECIBOS-SALDOS rows whose CONTROL
								' starts with ANC- are summed. A short or non-numeric reference
								' makes CInt throw, and the inner Catch handles it.
								mcComando2 = New SqlCommand("Select * from [RECIBOS-SALDOS] WHERE CONTROL LIKE('ANC-%') AND NRO_REC=" & CInt(Mid(mcRegistro.Item("REFERENCIA").ToString, 11, 8)) & " order by ID_RS", mcConn2)
								mcRegistro2 = mcComando2.ExecuteReader
								If mcRegistro2.HasRows Then

									Do While mcRegistro2.Read
										SaldoActual += mcRegistro2.Item("SALDO")
									Loop

								End If
								mcConn2.Close()

							Catch

								' A failure in the receipt lookup is reported and cleared without
								' ending the outer walk. ComprobanteAnterior is still set below,
								' so a receipt whose lookup failed is not retried on its following
								' rows.
								PantallaPrincipal.Cursor = Cursors.Default
								PROCESAR_ERROR("DEVOLVER_SALDO_ACTUAL_A_FECHA", Err.Number, Err.Description, True, False)
								Err.Clear()

							End Try

							ComprobanteAnterior = mcRegistro.Item("REFERENCIA")

						End If
					End If

					' Customer branch: HABER raises the total and DEBE lowers it, the opposite
					' sign of the supplier branch. Example: rows DEBE 300 and HABER 500 leave 200.
					SaldoActual += mcRegistro.Item("HABER")
					SaldoActual -= mcRegistro.Item("DEBE")

				End If

			Loop

			mcConn.Close()

			DEVOLVER_SALDO_ACTUAL_A_FECHA = SaldoActual

		Catch

			' Errors outside the inner receipt lookup end here. The function then returns
			' -987654321.0 in place of a balance, so a caller has to compare against that exact
			' value to tell a failure from a real result.
			PROCESAR_ERROR("DEVOLVER_SALDO_ACTUAL_A_FECHA", Err.Number, Err.Description, True, False)
			Err.Clear()
			DEVOLVER_SALDO_ACTUAL_A_FECHA = -987654321.0

		End Try

	End Function

	''' <summary>
	''' Sums INGRESO minus EGRESO over the CTACTE BANCOS rows of one CBU with FECHA_MOV up to Fecha,
	''' in ID_CB order. Example: rows (INGRESO 1000, EGRESO 0) and (INGRESO 0, EGRESO 250) give 750.
	''' With no rows the result is 0, and on error it is -987654321.0.
	''' </summary>
	Public Function DEVOLVER_SALDO_ACTUAL_A_FECHA_BANCOS(ByVal NroCBU As String, _
														 ByVal Fecha As String) As Double

		Try

			Dim mcConn As New SqlConnection(CadenaConexionSQLWindows)
			Dim mcComando As New SqlCommand
			Dim mcRegistro As SqlDataReader
			Dim SaldoActual As Double = 0.0

			mcConn.Open()

			mcComando = New SqlCommand("Select * from [CTACTE BANCOS] where [NRO_CBU]=@NroCBU and FECHA_MOV <= @Fecha ORDER BY ID_CB", mcConn)
			mcComando.Parameters.AddWithValue("@NroCBU", If(NroCBU, ""))
			mcComando.Parameters.AddWithValue("@Fecha", If(Fecha, ""))
			mcRegistro = mcComando.ExecuteReader

			Do While mcRegistro.Read

				SaldoActual += mcRegistro.Item("INGRESO")
				SaldoActual -= mcRegistro.Item("EGRESO")

			Loop

			mcConn.Close()

			DEVOLVER_SALDO_ACTUAL_A_FECHA_BANCOS = SaldoActual

		Catch

			PROCESAR_ERROR("DEVOLVER_SALDO_ACTUAL_A_FECHA_BANCOS", Err.Number, Err.Description, True, False)
			Err.Clear()
			DEVOLVER_SALDO_ACTUAL_A_FECHA_BANCOS = -987654321.0

		End Try

	End Function

	''************************************************************************/
	''*       Función que graba en la CTACTE un registro de anulación         '*/
	''*       luego que un comprobantes es anulado.  Invierte los importes    '*/
	''*       respecto del comprobante y recalcula los saldos totales.        '*/
	''*       Se utiliza en la anulación de Facturas, NC y NC                 '*/
	''************************************************************************/
	Public Function AJUSTAR_CTACTE_POR_ANULACION(ByVal Referencia As String) As Boolean

		' Writes the reversing CTACTE row for an annulled document. It acts only when exactly one
		' row carries REFERENCIA = Referencia; zero or several matches write nothing and return
		' False. The inserted row reuses the same REFERENCIA, so a second call for the same
		' document finds two rows and does not add another reversal.
		Dim vGrabar As Boolean = False
		Dim mConexion As New SqlConnection(CadenaConexionSQLWindows)

		Try

			Dim mdsPrincipal As New DataSet
			Dim vProveedor As Integer

			Dim mSQL As String = "Select * from [CTACTE] where REFERENCIA=@Referencia"
			Dim mDataAdapter As New SqlDataAdapter(mSQL, mConexion)
			mDataAdapter.SelectCommand.Parameters.AddWithValue("@Referencia", If(Referencia, ""))
			mDataAdapter.Fill(mdsPrincipal)

			Dim mDataTable As DataTable = mdsPrincipal.Tables(0)
			Dim Debe As Double
			Dim Haber As Double
			If mDataTable.Rows.Count = 1 Then

				' PROVEEDOR_B is compared as text. Both False and Falso map to 0, and any other
				' text, including True, maps to 1.
				If mDataTable.Rows(0).Item("PROVEEDOR_B").ToString = "False" Or mDataTable.Rows(0).Item("PROVEEDOR_B").ToString = "Falso" Then
					vProveedor = 0
				Else
					vProveedor = 1
				End If

				' Only one side of the original is kept. If DEBE is zero the row is treated as a
				' credit and only HABER is copied; otherwise only DEBE is. The INSERT then writes
				' Haber into DEBE and Debe into HABER. Example: an original with DEBE 0 and HABER
				' 150 is reversed as DEBE 150 and HABER 0.
				If mDataTable.Rows(0).Item("DEBE") = 0.0 Then
					Debe = 0.0
					Haber = mDataTable.Rows(0).Item("HABER")
				Else
					Haber = 0.0
					Debe = mDataTable.Rows(0).Item("DEBE")
				End If

				' Every value is inlined as an SQL literal. Text passes through TEXTO_SQL, which
				' doubles single quotes, and amounts pass through FORMATO_IMPORTE. The concept
				' combines Referencia with the global ComprobanteVenta. REFERENCIA, CONTROL and
				' REF_CTACTE all receive Referencia, and SALDADO_B is written as 1.
				Dim vSQL As String = "insert into [CTACTE] (NRO_CUIT,FECHA_PAGO,FECHA_COMPROBANTE,CONCEPTO,DEBE,HABER,REFERENCIA,CONTROL,PROVEEDOR_B,ID_ENTIDAD,SALDADO_B,FECHA_VENCIMIENTO,REF_CTACTE) values ('" & TEXTO_SQL(mDataTable.Rows(0).Item("NRO_CUIT")) & "'," & "'" & TEXTO_SQL(mDataTable.Rows(0).Item("FECHA_PAGO")) & "'," & "'" & TEXTO_SQL(mDataTable.Rows(0).Item("FECHA_COMPROBANTE")) & "',"
				vSQL = vSQL & "'Anulación " & TEXTO_SQL(Referencia) & " " & TEXTO_SQL(ComprobanteVenta) & "'," & FORMATO_IMPORTE(CStr(Haber)) & "," & FORMATO_IMPORTE(CStr(Debe)) & "," & "'" & TEXTO_SQL(Referencia) & "'," & "'" & TEXTO_SQL(Referencia) & "'," & vProveedor & "," & mDataTable.Rows(0).Item("ID_ENTIDAD") & "," & "1," & "'" & TEXTO_SQL(mDataTable.Rows(0).Item("FECHA_VENCIMIENTO")) & "'," & "'" & TEXTO_SQL(Referencia) & "'" & ")"
				If EJECUTAR_SQL(vSQL) = False Then
					Stop
				End If

				vGrabar = True

			End If

			mDataTable = Nothing
			mDataAdapter = Nothing
			mdsPrincipal = Nothing
			mConexion.Close()
			mConexion = Nothing

			AJUSTAR_CTACTE_POR_ANULACION = vGrabar

		Catch

			PROCESAR_ERROR("AJUSTAR_CTACTE_POR_ANULACION", Err.Number, Err.Description, True, False)
			Err.Clear()
		End Try

	End Function

	''************************************************************************/
	''* Función que carga el reporte physycal RPT CTACTE con todos los datos '*/
	''* de la cuenta corriente por cliente o proveedor.  Si los el parámetro'*/
	''* IDEntidad es 0 entoces carga todas las cuenta corrientes de clientes'*/
	''* o proveedores, según el valor de la variable Proveedor.  Se utiliza  '*/
	''* para la vista previa de Ctas Ctes                                   '*/
	''* Parámetros: el Modo específica el contenido del informe.            '*/
	''*                       Si el Modo es 0 = Retorna solo los saldos > 0 '*/
	''*                       Si el Modo es 1 = Retorna solo los saldos < 0 '*/
	''*                       Si el Modo es 2 = Retorna sin discriminar por '*/
	''*                         saldo.  Este valor por defecto.             '*/
	''************************************************************************/
	Public Function GENERAR_RPT_CTACTE_TODOS(ByVal IdEntidad As String, Optional ByVal Modo As Integer = 2) As Boolean

		' Fills RPT CTACTE with every CTACTE row of one entity, or of all entities on the current
		' side when IdEntidad is 0, in ID_ENTIDAD order. SaldoAnterior is a running balance that
		' restarts at zero whenever ID_ENTIDAD changes, and each inserted row stores it as SALDO.
		' Modo filters by the entity's current balance from DEVOLVER_SALDO_ACTUAL: 0 keeps
		' balances above zero, 1 keeps balances below zero, and any other value keeps all.
		Dim SaldoAnterior As Double

		Try

			Dim mcConn As New SqlConnection(CadenaConexionSQLWindows)
			Dim mcComando As New SqlCommand
			Dim mcRegistro As SqlDataReader
			Dim mStrUsuario As String
			Dim SaldoActual As Double
			Dim Referencia As String
			Dim mSQL As String
			Dim NoCargar As Boolean = False

			mcConn.Open()

			' IdEntidad is a string compared with the number 0, so VB converts it to a number. The
			' text 0 selects all entities. An empty or non-numeric value raises a conversion error
			' that lands in the Catch. The same comparison appears in the other report builders.
			If IdEntidad = 0 Then

				If EsProveedor Then
					' Supplier rows are those with PROVEEDOR_B = 1. The customer query uses <> 1,
					' so any non-null value other than 1 counts as a customer row.
					mcComando = New SqlCommand("select * from [CTACTE] where PROVEEDOR_B = 1 ORDER BY ID_ENTIDAD", mcConn)
				Else
					mcComando = New SqlCommand("select * from [CTACTE] where PROVEEDOR_B <> 1 ORDER BY ID_ENTIDAD", mcConn)
				End If

			Else

				If EsProveedor Then
					mcComando = New SqlCommand("select * from [CTACTE] where PROVEEDOR_B = 1 AND ID_ENTIDAD=@IdEntidad ORDER BY ID_ENTIDAD", mcConn)
				Else
					mcComando = New SqlCommand("select * from [CTACTE] where PROVEEDOR_B <> 1 AND ID_ENTIDAD=@IdEntidad ORDER BY ID_ENTIDAD", mcConn)
				End If
				mcComando.Parameters.AddWithValue("@IdEntidad", If(IdEntidad, ""))

			End If

			mcRegistro = mcComando.ExecuteReader()

			' The active user's ID is looked up from USUARIOS by alias and inlined unquoted into
			' ID_USUARIO of every inserted row. Rows from earlier runs are not removed by this
			' function.
			mStrUsuario = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)
			' Referencia here tracks the ID_ENTIDAD of the previous row, not a document reference.
			' The comparison below resets SaldoAnterior when a new entity begins, which relies on
			' ORDER BY ID_ENTIDAD keeping each entity's rows together.
			Referencia = "0"

			If mcRegistro.HasRows Then

				Do While mcRegistro.Read

					If Referencia <> mcRegistro.Item("ID_ENTIDAD") Then

						SaldoAnterior = 0.0
						Referencia = mcRegistro.Item("ID_ENTIDAD")

					End If

					' DEVOLVER_SALDO_ACTUAL opens its own connection on every row, so an entity
					' with n rows is summed n times. Its result is the same for all rows of one
					' entity, so Modo keeps or drops an entity's rows as a whole.
					SaldoActual = DEVOLVER_SALDO_ACTUAL(mcRegistro.Item("ID_ENTIDAD"))

					NoCargar = False

					Select Case Modo

						Case 0

							If SaldoActual <= 0 Then
								Stop
								NoCargar = True
							End If

						Case 1

							If SaldoActual >= 0 Then
								Stop
								NoCargar = True
							End If

					End Select

					If Not NoCargar Then

						DEVOLUCION_DETALLE_ENTIDAD_CTACTE(mcRegistro.Item("ID_ENTIDAD"))
						' The sign of the running balance follows mEntidad.TipoEntidad, not
						' EsProveedor. Customers add DEBE and subtract HABER; suppliers do the
						' opposite. Example for a customer: DEBE 1000 followed by HABER 400 gives
						' SALDO 1000 on the first report row and 600 on the second. mEntidad is
						' read right after the detail call above, so that call must stay first.
						Select Case mEntidad.TipoEntidad

							Case "Cliente"
								SaldoAnterior += CDbl(mcRegistro.Item("DEBE"))
								SaldoAnterior -= CDbl(mcRegistro.Item("HABER"))

							Case "Proveedor"
								SaldoAnterior -= CDbl(mcRegistro.Item("DEBE"))
								SaldoAnterior += CDbl(mcRegistro.Item("HABER"))

							Case "?"
								Stop
							Case Else
								Stop

						End Select

						' One report row per ledger row. Dates pass through FORMATO_FECHA, text
						' through TEXTO_SQL and amounts through FORMATO_IMPORTE. The entity name,
						' address, locality and tax category come from mEntidad, while the CUIT
						' comes from the ledger row itself.
						mSQL = "insert into [RPT CTACTE] (FECHA_COMPROBANTE,FECHA_VENCIMIENTO,REFERENCIA,CONCEPTO,DEBE,HABER,SALDO,ENTIDAD,DIRECCION,LOCALIDAD,CAT_IVA,CUIT,ID_USUARIO) values ('" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA_COMPROBANTE"))) & "'," & "'" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA_VENCIMIENTO"))) & "'," & "'" & TEXTO_SQL(mcRegistro.Item("REFERENCIA")) & "'," & "'" & TEXTO_SQL(mcRegistro.Item("CONCEPTO")) & "'," & FORMATO_IMPORTE(CStr(mcRegistro.Item("DEBE"))) & "," & FORMATO_IMPORTE(CStr(mcRegistro.Item("HABER"))) & "," & FORMATO_IMPORTE(CStr(SaldoAnterior)) & "," & "'" & TEXTO_SQL(mEntidad.NombreEntidad) & "'," & "'" & TEXTO_SQL(mEntidad.Direccion) & "'," & "'" & TEXTO_SQL(mEntidad.Localidad) & "'," & "'" & TEXTO_SQL(mEntidad.CatIva) & "'," & "'" & TEXTO_SQL(mcRegistro.Item("NRO_CUIT")) & "'," & mStrUsuario & ")"
						If EJECUTAR_SQL(mSQL) = False Then
							Stop
						End If

					End If

				Loop

			End If

			mcConn.Close()

			GENERAR_RPT_CTACTE_TODOS = True

		Catch

			PROCESAR_ERROR("GENERAR_RPT_CTACTE_TODOS", Err.Number, Err.Description, True, False)
			Err.Clear()
			GENERAR_RPT_CTACTE_TODOS = False

		End Try

	End Function

	''************************************************************************/
	''*       Función que carga el reporte physycal RPT CTACTE con todos los  '*/
	''*       datos de la cuenta corriente por cliente o proveedor.           '*/
	''*       Si los el parámetro IDEntidad es 0 entoces carga todas las      '*/
	''*       cuenta corrientes de clientes o proveedores, según el valor de  '*/
	''*       la variable Proveedor.  Se utiliza para la vista previa de      '*/
	''*       Ctas Ctes                                                       '*/
	''************************************************************************/
	''* Parámetros: el Modo específica el contenido del informe.            '*/
	''*                       Si el Modo es 0 = Retorna solo los saldos > 0 '*/
	''*                       Si el Modo es 1 = Retorna solo los saldos < 0 '*/
	''*                       Si el Modo es 2 = Retorna sin discriminar por '*/
	''*                         saldo.  Este valor por defecto.             '*/
	''************************************************************************/
	Public Function GENERAR_RPT_CTACTE(ByVal IdEntidad As String, _
									   ByVal Desde As String, _
									   ByVal Hasta As String, _
									   Optional ByVal Modo As Integer = 2) As Boolean

		' Same report as GENERAR_RPT_CTACTE_TODOS, but read from VISTA CTACTE and limited to
		' FECHA_COMPROBANTE between Desde and Hasta. Cash-sale rows are excluded, and rows are
		' ordered by ID_CTACTE. SaldoAnterior is set to zero once before the loop and not reset
		' between entities. The last running value is left in the global SaldoActualCtaCte.
		Dim SaldoAnterior As Double

		Try

			Dim mcConn As New SqlConnection(CadenaConexionSQLWindows)
			Dim mcComando As New SqlCommand
			Dim mcRegistro As SqlDataReader
			Dim mStrUsuario As String
			Dim SaldoActual As Double
			Dim mSQL As String
			Dim NoCargar As Boolean = False

			mcConn.Open()

			If IdEntidad = 0 Then

				If EsProveedor Then
					' (PAGO_CONTADO_B IS NULL OR PAGO_CONTADO_B <> 1) also keeps rows where the
					' flag has no value. In SQL, NULL <> 1 is not true, so a plain <> 1 would drop
					' those rows.
					mcComando = New SqlCommand("select * from [VISTA CTACTE] where (PAGO_CONTADO_B IS NULL OR PAGO_CONTADO_B <> 1) AND PROVEEDOR_B = 1 AND FECHA_COMPROBANTE >=@Desde and FECHA_COMPROBANTE <=@Hasta order by ID_CTACTE", mcConn)
				Else
					mcComando = New SqlCommand("select * from [VISTA CTACTE] where (PAGO_CONTADO_B IS NULL OR PAGO_CONTADO_B <> 1) AND  PROVEEDOR_B <> 1 AND FECHA_COMPROBANTE >=@Desde and FECHA_COMPROBANTE <=@Hasta order by ID_CTACTE", mcConn)
				End If
			Else
				' With a specific entity the PROVEEDOR_B filter is dropped and the entity ID alone
				' selects the rows, whatever EsProveedor says.
				mcComando = New SqlCommand("select * from [VISTA CTACTE] where (PAGO_CONTADO_B IS NULL OR PAGO_CONTADO_B <> 1) AND  ID_ENTIDAD=@IdEntidad and FECHA_COMPROBANTE >=@Desde and FECHA_COMPROBANTE <=@Hasta order by ID_CTACTE", mcConn)
				mcComando.Parameters.AddWithValue("@IdEntidad", If(IdEntidad, ""))
			End If
			mcComando.Parameters.AddWithValue("@Desde", If(Desde, ""))
			mcComando.Parameters.AddWithValue("@Hasta", If(Hasta, ""))

			mcRegistro = mcComando.ExecuteReader
			mStrUsuario = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)

			' With no rows in the range a single placeholder row is still written. It carries the
			' entity details and the text No hay comprobantes en este rango de fechas with zero
			' amounts, and Desde and Hasta fill its two date columns.
			If mcRegistro.HasRows = False Then

				' The placeholder INSERT reads mEntidad, including Cuit, so these detail calls
				' have to run before it is built. IdEntidad 0 is passed through unchanged in this
				' path.
				DEVOLUCION_DETALLE_ENTIDAD_CTACTE(IdEntidad)

				If EsProveedor Then
					DEVOLUCION_DETALLE_ENTIDAD_PROVEEDOR(IdEntidad)
				Else
					DEVOLUCION_DETALLE_ENTIDAD_CLIENTE(IdEntidad)
				End If

				mSQL = "insert into [RPT CTACTE] (FECHA_COMPROBANTE,FECHA_VENCIMIENTO,REFERENCIA,CONCEPTO,DEBE,HABER,SALDO,ENTIDAD,DIRECCION,LOCALIDAD,CAT_IVA,CUIT,ID_USUARIO) values ('" & TEXTO_SQL(FORMATO_FECHA(Desde)) & "'," & "'" & TEXTO_SQL(FORMATO_FECHA(Hasta)) & "'," & "'','No hay comprobantes en este rango de fechas.',0,0,0," & "'" & TEXTO_SQL(mEntidad.NombreEntidad) & "'," & "'" & TEXTO_SQL(mEntidad.Direccion) & "'," & "'" & TEXTO_SQL(mEntidad.Localidad) & "'," & "'" & TEXTO_SQL(mEntidad.CatIva) & "'," & "'" & TEXTO_SQL(mEntidad.Cuit) & "'," & mStrUsuario & ")"
				' A failed insert here closes the connection and returns False at once, leaving
				' any rows already inserted in RPT CTACTE.
				If EJECUTAR_SQL(mSQL) = False Then
					mcConn.Close()
					Return False
				End If

			Else

				SaldoAnterior = 0.0

				Do While mcRegistro.Read

					SaldoActual = DEVOLVER_SALDO_ACTUAL(mcRegistro.Item("ID_ENTIDAD"))

					NoCargar = False

					Select Case Modo

						Case 0

							If SaldoActual <= 0 Then
								NoCargar = True
							End If

						Case 1

							If SaldoActual >= 0 Then
								NoCargar = True
							End If

					End Select

					If Not NoCargar Then
						' With IdEntidad 0 the entity is loaded from each row's ID_ENTIDAD;
						' otherwise the fixed IdEntidad is loaded again on every row.
						If IdEntidad = 0 Then
							DEVOLUCION_DETALLE_ENTIDAD_CTACTE(mcRegistro.Item("ID_ENTIDAD"))
						Else
							DEVOLUCION_DETALLE_ENTIDAD_CTACTE(IdEntidad)
						End If

						Select Case mEntidad.TipoEntidad

							Case "Cliente"
								SaldoAnterior += CDbl(mcRegistro.Item("DEBE"))
								SaldoAnterior -= CDbl(mcRegistro.Item("HABER"))

							Case "Proveedor"
								SaldoAnterior -= CDbl(mcRegistro.Item("DEBE"))
								SaldoAnterior += CDbl(mcRegistro.Item("HABER"))

							Case "?"
								Stop
							Case Else
								Stop

						End Select

						mSQL = "insert into [RPT CTACTE] (FECHA_COMPROBANTE,FECHA_VENCIMIENTO,REFERENCIA,CONCEPTO,DEBE,HABER,SALDO,ENTIDAD,DIRECCION,LOCALIDAD,CAT_IVA,CUIT,ID_USUARIO) values ('" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA_COMPROBANTE"))) & "'," & "'" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA_VENCIMIENTO"))) & "'," & "'" & TEXTO_SQL(mcRegistro.Item("REFERENCIA")) & "'," & "'" & TEXTO_SQL(mcRegistro.Item("CONCEPTO")) & "'," & FORMATO_IMPORTE(CStr(mcRegistro.Item("DEBE"))) & "," & FORMATO_IMPORTE(CStr(mcRegistro.Item("HABER"))) & "," & FORMATO_IMPORTE(CStr(SaldoAnterior)) & "," & "'" & TEXTO_SQL(mEntidad.NombreEntidad) & "'," & "'" & TEXTO_SQL(mEntidad.Direccion) & "'," & "'" & TEXTO_SQL(mEntidad.Localidad) & "'," & "'" & TEXTO_SQL(mEntidad.CatIva) & "'," & "'" & TEXTO_SQL(mcRegistro.Item("NRO_CUIT")) & "'," & mStrUsuario & ")"
						If EJECUTAR_SQL(mSQL) = False Then
							mcConn.Close()
							Return False
						End If

					End If

				Loop

			End If

			mcConn.Close()

			' SaldoActualCtaCte receives the running balance after the last processed row. With no
			' rows, SaldoAnterior keeps its default value of 0, so the global becomes 0.
			SaldoActualCtaCte = SaldoAnterior

			GENERAR_RPT_CTACTE = True

		Catch

			PROCESAR_ERROR("GENERAR_RPT_CTACTE", Err.Number, Err.Description, True, False)
			Err.Clear()
			GENERAR_RPT_CTACTE = False

		End Try

	End Function

	''************************************************************************/
	''*       Devuelve el saldo de un comprobantes para una determinada entidad'/
	''*       en un rango de fechas de vencimiento                            '*/
	''************************************************************************/
	Public Function DEVOLVER_SALDO_COMPROBANTE_POR_ENTIDAD(ByVal IdEntidad As String, _
														   ByVal Proveedor As Boolean, _
														   ByVal Desde As String, _
														   ByVal Hasta As String, _
														   ByVal NegroBlanco As Integer) As Double

		' Totals the unsettled rows (SALDADO_B <> 1) of one entity in VISTA RPT SALDOS whose
		' FECHA_VENCIMIENTO lies between Desde and Hasta. Proveedor true accumulates HABER minus
		' DEBE, and false accumulates DEBE minus HABER. NegroBlanco narrows the rows by REF_CTACTE
		' prefix: 0 takes FC, NC and ND; 1 takes DI, CI and NI; 2 or any other value takes all.
		Try

			Dim mcConn As New SqlConnection(CadenaConexionSQLWindows)
			Dim mcComando As New SqlCommand
			Dim mcRegistro As SqlDataReader
			Dim msTipos As String

			Dim SaldoActual As Double = 0.0

			mcConn.Open()

			msTipos = ""

			Select Case NegroBlanco

				Case 0 ' Negro

					' The prefix lists are fixed text appended to the WHERE clause, while the
					' entity and dates travel as parameters. Because the Select Case has no Case
					' Else, an unexpected NegroBlanco leaves msTipos empty and applies no prefix
					' filter.
					msTipos = " and ((REF_CTACTE LIKE N'FC%') OR (REF_CTACTE LIKE N'NC%') OR (REF_CTACTE LIKE N'ND%')) "

				Case 1 ' Blanco

					msTipos = " and ((REF_CTACTE LIKE N'DI%') OR (REF_CTACTE LIKE N'CI%') OR (REF_CTACTE LIKE N'NI%')) "

				Case 2 ' Los dos blancos y negros

					msTipos = ""

			End Select

			mcComando = New SqlCommand("Select ID_ENTIDAD,CONTROL,DEBE,HABER,SALDADO_B,FECHA_VENCIMIENTO,REF_CTACTE from [VISTA RPT SALDOS] where ID_ENTIDAD=@IdEntidad AND SALDADO_B <> 1 AND FECHA_VENCIMIENTO >=@Desde and FECHA_VENCIMIENTO <=@Hasta" & msTipos & " ORDER BY ID_CTACTE", mcConn)
			mcComando.Parameters.AddWithValue("@IdEntidad", If(IdEntidad, ""))
			mcComando.Parameters.AddWithValue("@Desde", If(Desde, ""))
			mcComando.Parameters.AddWithValue("@Hasta", If(Hasta, ""))
			mcRegistro = mcComando.ExecuteReader

			' Example with Proveedor false: rows DEBE 500 and HABER 200 give 300. With Proveedor
			' true the same rows give -300. With no rows the result is 0, and on error it is
			' -987654321.0.
			Do While mcRegistro.Read

				If Proveedor Then

					SaldoActual += mcRegistro.Item("HABER")
					SaldoActual -= mcRegistro.Item("DEBE")

				Else

					SaldoActual -= mcRegistro.Item("HABER")
					SaldoActual += mcRegistro.Item("DEBE")

				End If

			Loop

			mcConn.Close()

			DEVOLVER_SALDO_COMPROBANTE_POR_ENTIDAD = SaldoActual

		Catch

			PROCESAR_ERROR("DEVOLVER_SALDO_COMPROBANTE_POR_ENTIDAD", Err.Number, Err.Description, True, False)
			Err.Clear()
			DEVOLVER_SALDO_COMPROBANTE_POR_ENTIDAD = -987654321.0

		End Try

	End Function

	''************************************************************************/
	''* Función que carga el reporte physycal RPT SALDOS ENTIDADES con todos'/
	''* los datos de la cuenta corriente por cliente o proveedor            '/
	''************************************************************************/
	''* Parámetros: CampoFecha="FECHA_COMPROBANTE" Recepción de FC, ND, NC '/
	''*                      -> Se utiliza para el analisis de resultados   '/
	''*                      -this-> en la parte de deudores (Proveedores)  '/
	''*                         "FECHA_VENCIMIENTO" Vencimientos de las ctas'/
	''*                      -this-> En la parte de acreedores (Clientes)   '/
	''************************************************************************/
	''* Parámetros: Modo retorna la lista discriminando los saldos.         '/
	''*                       Si el Modo es 0 = Retorna solo los saldos > 0 '/
	''*                       Si el Modo es 1 = Retorna solo los saldos < 0 '/
	''*                       Si el Modo es 2 = Retorna sin discriminar por '/
	''*                         saldo.  Este valor por defecto.             '/
	''************************************************************************/
	Public Function GENERAR_RPT_SALDOS_ENTIDADES(ByVal IdEntidad As String, _
												 ByVal CampoFecha As String, _
												 ByVal Desde As String, _
												 ByVal Hasta As String, _
												 ByVal Proveedor As Boolean, _
												 ByVal Saldos As Integer, _
												 ByVal IdViajante As String, _
												 ByVal NegroBlanco As Integer) As Boolean

		' Rebuilds the active user's rows in RPT SALDOS ENTIDADES from the unsettled rows of VISTA
		' RPT SALDOS. Each row's own balance, together with Saldos and the chosen side, decides
		' whether the row is written. Each entity's total from
		' DEVOLVER_SALDO_COMPROBANTE_POR_ENTIDAD is written on its rows as SALDO_ENTIDAD and added
		' once per entity to SaldoTotalCtaAcreedor, which ends in the global SaldoTotalCtaCte.
		' CampoFecha names the date column and is spliced into the SQL as raw text.
		Try

			Dim mConexion As New SqlConnection(CadenaConexionSQLWindows)
			Dim mcComando As New SqlCommand
			Dim mcRegistro As SqlDataReader
			Dim bNoCargar As Boolean = False
			Dim mStrUsuario As String
			Dim mSQL As String
			Dim SaldoActual As Double
			Dim ProveedorExterno As Integer
			Dim Proveedor2 As Integer
			Dim EntidadActual As String
			Dim EntidadAnterior As String
			Dim msTipos As String
			Dim iIndice As Integer
			Dim SaldoComprobante As Double
			Dim SaldoTotalCtaAcreedor As Double

			mConexion.Open()

			mStrUsuario = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)

			' The user's earlier rows are deleted before anything is inserted, so the table holds
			' only the latest run for that user. Rows of other users are left alone.
			If EJECUTAR_SQL("Delete from [RPT SALDOS ENTIDADES] where ID_USUARIO=" & mStrUsuario) = False Then
				Stop
			End If

			msTipos = ""

			' ProveedorExterno is the caller's choice of side. It drives the Saldos filters and
			' the PROVEEDOR_B value written. Proveedor2, set from each row's data below, decides
			' how that row's balance is signed.
			If Proveedor Then
				ProveedorExterno = 1
			Else
				ProveedorExterno = 0
			End If

			' Modes 0 and 1 select a different family of reference prefixes for each side. For
			' example, suppliers in mode 0 take FCP, NCP, NDP and OP, and customers in mode 1 take
			' DIC, CIC, NIC and SP. Mode 2 or any other value applies no prefix filter.
			Select Case NegroBlanco

				Case 0 ' Negro

					If Proveedor Then
						msTipos = " and ((REF_CTACTE LIKE N'FCP%') OR (REF_CTACTE LIKE N'NCP%') OR (REF_CTACTE LIKE N'NDP%') OR (REF_CTACTE LIKE N'OP%')) "
					Else
						msTipos = " and ((REF_CTACTE LIKE N'FCC%' OR REF_CTACTE LIKE N'FCE%') OR (REF_CTACTE LIKE N'NCC%' OR REF_CTACTE LIKE N'NCE%') OR (REF_CTACTE LIKE N'NDC%' OR REF_CTACTE LIKE N'NDE%') OR (REF_CTACTE LIKE N'RC%')) "
					End If

				Case 1 ' Blanco

					If Proveedor Then
						msTipos = " and ((REF_CTACTE LIKE N'DIP%') OR (REF_CTACTE LIKE N'CIP%') OR (REF_CTACTE LIKE N'NIP%') OR (REF_CTACTE LIKE N'NP%')) "
					Else
						msTipos = " and ((REF_CTACTE LIKE N'DIC%') OR (REF_CTACTE LIKE N'CIC%') OR (REF_CTACTE LIKE N'NIC%') OR (REF_CTACTE LIKE N'SP%')) "
					End If

				Case 2 ' Los dos blancos y negros

					msTipos = ""

			End Select

			' IdEntidad and IdViajante are strings compared with 0, and VB converts them to
			' numbers. A value of 0 means no filter on that field. The nested Ifs pick one of
			' eight query texts covering all or one entity, the side, and the IdViajante filter.
			If IdEntidad = 0 Then

				If Proveedor Then

					If IdViajante = 0 Then
						mcComando = New SqlCommand("select * from [VISTA RPT SALDOS] where SALDADO_B <> 1 AND PROVEEDOR_B = 1 AND " & CampoFecha & " >=@Desde and " & CampoFecha & " <=@Hasta" & msTipos & " order by ID_ENTIDAD", mConexion)
					Else
						mcComando = New SqlCommand("select * from [VISTA RPT SALDOS] where SALDADO_B <> 1 AND PROVEEDOR_B = 1 AND " & CampoFecha & " >=@Desde and " & CampoFecha & " <=@Hasta" & msTipos & " AND ID_VIAJANTE=@IdViajante" & msTipos & " order by ID_ENTIDAD", mConexion)
					End If

				Else

					If IdViajante = 0 Then
						mcComando = New SqlCommand("select * from [VISTA RPT SALDOS] where SALDADO_B <> 1 AND PROVEEDOR_B <> 1 AND " & CampoFecha & " >=@Desde and " & CampoFecha & " <=@Hasta" & msTipos & " order by ID_ENTIDAD", mConexion)
					Else
						mcComando = New SqlCommand("select * from [VISTA RPT SALDOS] where SALDADO_B <> 1 AND PROVEEDOR_B <> 1 AND " & CampoFecha & " >=@Desde and " & CampoFecha & " <=@Hasta" & msTipos & " AND ID_VIAJANTE=@IdViajante order by ID_ENTIDAD", mConexion)
					End If

				End If

			Else

				If Proveedor Then

					If IdViajante = 0 Then
						mcComando = New SqlCommand("select * from [VISTA RPT SALDOS] where SALDADO_B <> 1  AND PROVEEDOR_B = 1 AND ID_ENTIDAD=@IdEntidad and " & CampoFecha & " >=@Desde and " & CampoFecha & " <=@Hasta" & msTipos & " order by ID_ENTIDAD", mConexion)
					Else
						mcComando = New SqlCommand("select * from [VISTA RPT SALDOS] where SALDADO_B <> 1  AND PROVEEDOR_B = 1 AND ID_ENTIDAD=@IdEntidad and " & CampoFecha & " >=@Desde and " & CampoFecha & " <=@Hasta" & msTipos & " AND ID_VIAJANTE=@IdViajante order by ID_ENTIDAD", mConexion)
					End If

				Else

					If IdViajante = 0 Then
						mcComando = New SqlCommand("select * from [VISTA RPT SALDOS] where SALDADO_B <> 1  AND PROVEEDOR_B <> 1 AND ID_ENTIDAD=@IdEntidad and " & CampoFecha & " >=@Desde and " & CampoFecha & " <=@Hasta" & msTipos & " order by ID_ENTIDAD", mConexion)
					Else
						mcComando = New SqlCommand("select * from [VISTA RPT SALDOS] where SALDADO_B <> 1  AND PROVEEDOR_B <> 1 AND ID_ENTIDAD=@IdEntidad and " & CampoFecha & " >=@Desde and " & CampoFecha & " <=@Hasta" & msTipos & " AND ID_VIAJANTE=@IdViajante order by ID_ENTIDAD", mConexion)
					End If

				End If

			End If

			' All four parameters are added whichever query text was chosen. Parameters that the
			' text does not reference are simply unused.
			mcComando.Parameters.AddWithValue("@IdEntidad", If(IdEntidad, ""))
			mcComando.Parameters.AddWithValue("@IdViajante", If(IdViajante, ""))
			mcComando.Parameters.AddWithValue("@Desde", If(Desde, ""))
			mcComando.Parameters.AddWithValue("@Hasta", If(Hasta, ""))

			mcRegistro = mcComando.ExecuteReader

			iIndice = 1
			EntidadAnterior = "?"
			EntidadActual = "?"
			SaldoComprobante = 0.0
			SaldoTotalCtaAcreedor = 0.0

			Do While mcRegistro.Read

				' PROVEEDOR_B is checked as text against both True and Verdadero. Any other value,
				' including an empty one, counts as a customer row.
				If mcRegistro.Item("PROVEEDOR_B").ToString = "True" Or mcRegistro.Item("PROVEEDOR_B").ToString = "Verdadero" Then
					Proveedor2 = 1
				Else
					Proveedor2 = 0
				End If

				' The wait cursor is set per row and restored at the bottom of the loop on the
				' normal path. An exception skips the restore.
				PantallaPrincipal.Cursor = Cursors.WaitCursor

				' Row balance: supplier rows give HABER minus DEBE, and customer rows give DEBE
				' minus HABER. Example: a supplier row with HABER 800 and DEBE 300 gives 500.
				If Proveedor2 = 1 Then
					SaldoActual = CDbl(mcRegistro.Item("HABER")) - CDbl(mcRegistro.Item("DEBE"))
				Else
					SaldoActual = CDbl(mcRegistro.Item("DEBE")) - CDbl(mcRegistro.Item("HABER"))
				End If

				' The entity total is fetched again for every row, so all rows of one entity carry
				' the same SALDO_ENTIDAD. That function always filters on FECHA_VENCIMIENTO,
				' whatever CampoFecha names here.
				SaldoComprobante = DEVOLVER_SALDO_COMPROBANTE_POR_ENTIDAD(mcRegistro.Item("ID_ENTIDAD").ToString, CBool(Proveedor2), Desde, Hasta, NegroBlanco)

				bNoCargar = False

				' Row filter. A positive balance is kept under Saldos 0 only for suppliers and
				' under Saldos 1 only for customers. A negative balance is kept under Saldos 0
				' only for customers and under Saldos 1 only for suppliers. Zero balances and
				' Saldos 2 are always kept. Example: a customer row with balance -150 under Saldos
				' 0 is written.
				Select Case SaldoActual

					Case Is > 0

						Select Case Saldos

							Case 0 ' Solo los saldos positivos

								If ProveedorExterno = 1 Then
								Else
									bNoCargar = True
								End If

							Case 1 ' Solo los saldos negativos

								If ProveedorExterno = 1 Then
									bNoCargar = True
								End If

						End Select

					Case Is < 0

						Select Case Saldos

							Case 0 ' Solo los saldos positivos

								If ProveedorExterno = 1 Then
									bNoCargar = True
								End If

							Case 1 ' Solo los saldos negativos

								If ProveedorExterno = 1 Then
								Else
									bNoCargar = True
								End If

						End Select

					Case Else

				End Select

				EntidadActual = mcRegistro.Item("ID_ENTIDAD").ToString

				If bNoCargar = False Then

					' IMPORTE receives the row's own balance and SALDO_ENTIDAD the entity total.
					' VISIBLE_B receives iIndice, which stays 1 for every row. PROVEEDOR_B
					' receives the caller's side rather than the row's flag. FECHA_COMPROBANTE
					' takes the value of whichever column CampoFecha names.
					mSQL = "insert into [RPT SALDOS ENTIDADES] " & _
					"(ENTIDAD,REFERENCIA,VENCIMIENTO,IMPORTE,VISIBLE_B,PROVEEDOR_B,ID_USUARIO,SALDO_ENTIDAD," & _
					"CONCEPTO,DIRECCION,CONTACTO,LOCALIDAD,TELEFONOS,FECHA_COMPROBANTE) values ('" & TEXTO_SQL(mcRegistro.Item("ENTIDAD")) & "'," & _
					"'" & TEXTO_SQL(mcRegistro.Item("REF_CTACTE")) & "'," & _
					"'" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA_VENCIMIENTO"))) & "'," & _
					"" & FORMATO_IMPORTE(CStr(SaldoActual)) & "," & _
					iIndice & "," & ProveedorExterno & "," & mStrUsuario & "," & FORMATO_IMPORTE(CStr(SaldoComprobante)) & "," & _
					"'" & TEXTO_SQL(mcRegistro.Item("CONCEPTO")) & "'," & _
					"'" & TEXTO_SQL(mcRegistro.Item("DIRECCION")) & "'," & _
					"'" & TEXTO_SQL(mcRegistro.Item("CONTACTO")) & "'," & _
					"'" & TEXTO_SQL(mcRegistro.Item("LOCALIDAD_COMPLETA")) & "'," & _
					"'" & TEXTO_SQL(mcRegistro.Item("TEL_TRA")) & " / " & TEXTO_SQL(mcRegistro.Item("TEL_CEL")) & "'," & _
					"'" & FORMATO_FECHA(CStr(mcRegistro.Item(CampoFecha))) & "'" & ")"

					If EJECUTAR_SQL(mSQL) = False Then
						Stop
					End If

				End If

				bNoCargar = False

				' The entity total is added once per entity: on the first row, while
				' EntidadAnterior is still ?, and again each time ID_ENTIDAD changes. This relies
				' on ORDER BY ID_ENTIDAD. The sign rules match the row filter, and Saldos 2 always
				' adds. Example: suppliers under Saldos 0 with entity totals 300, -50 and 200 give
				' 500. bNoCargar is set in this block but does not affect what is added.
				If EntidadAnterior = "?" Then

					Select Case SaldoComprobante

						Case Is > 0

							Select Case Saldos

								Case 0 ' Solo los saldos positivos

									If ProveedorExterno = 1 Then
										SaldoTotalCtaAcreedor += SaldoComprobante
									Else
										bNoCargar = True
									End If

								Case 1 ' Solo los saldos negativos

									If ProveedorExterno = 1 Then
										bNoCargar = True
									Else
										SaldoTotalCtaAcreedor += SaldoComprobante
									End If

								Case 2 ' Sin discriminar
									SaldoTotalCtaAcreedor += SaldoComprobante

							End Select

						Case Is < 0

							Select Case Saldos

								Case 0 ' Solo los saldos positivos

									If ProveedorExterno = 1 Then
										bNoCargar = True
									Else
										SaldoTotalCtaAcreedor += SaldoComprobante
									End If

								Case 1 ' Solo los saldos negativos

									If ProveedorExterno = 1 Then
										SaldoTotalCtaAcreedor += SaldoComprobante
									Else
										bNoCargar = True
									End If

								Case 2 ' Sin discriminar

									SaldoTotalCtaAcreedor += SaldoComprobante

							End Select

						Case Else

					End Select

					EntidadAnterior = EntidadActual

				ElseIf EntidadAnterior <> EntidadActual AndAlso EntidadAnterior <> "?" Then

					Select Case SaldoComprobante

						Case Is > 0

							Select Case Saldos

								Case 0 ' Solo los saldos positivos

									If ProveedorExterno = 1 Then
										SaldoTotalCtaAcreedor += SaldoComprobante
									Else
										bNoCargar = True
									End If

								Case 1 ' Solo los saldos negativos

									If ProveedorExterno = 1 Then
										bNoCargar = True
									Else
										SaldoTotalCtaAcreedor += SaldoComprobante
									End If

								Case 2 ' Sin discriminar
									SaldoTotalCtaAcreedor += SaldoComprobante

							End Select

						Case Is < 0

							Select Case Saldos

								Case 0 ' Solo los saldos positivos

									If ProveedorExterno = 1 Then
										bNoCargar = True
									Else
										SaldoTotalCtaAcreedor += SaldoComprobante
									End If

								Case 1 ' Solo los saldos negativos

									If ProveedorExterno = 1 Then
										SaldoTotalCtaAcreedor += SaldoComprobante
									Else
										bNoCargar = True
									End If

								Case 2 ' Sin discriminar

									SaldoTotalCtaAcreedor += SaldoComprobante

							End Select

						Case Else

					End Select

					EntidadAnterior = EntidadActual

				End If

				PantallaPrincipal.Cursor = Cursors.Default

			Loop

			mcRegistro.Close()
			mConexion.Close()

			' SaldoTotalCtaCte receives the sum of the entity totals that passed the filter. With
			' no rows it becomes 0.
			SaldoTotalCtaCte = SaldoTotalCtaAcreedor

			GENERAR_RPT_SALDOS_ENTIDADES = True

		Catch

			PROCESAR_ERROR("GENERAR_RPT_SALDOS_ENTIDADES", Err.Number, Err.Description, True, False)
			Err.Clear()
			GENERAR_RPT_SALDOS_ENTIDADES = False

		End Try

	End Function

	''************************************************************************/
	''*       Función que busca en la tabla CTACTE el saldo actual de una     '*/
	''*       entidad.                                                        '*/
	''************************************************************************/
	''*       Devuelve el saldo actual de acuerdo al parámetro "Proveedor"    '*/
	''*                                                  True: Proveedor      '*/
	''*                                                 False: Cliente        '*/
	''************************************************************************/
	Public Function DEVOLVER_SALDO_ACTUAL(ByVal IdEntidad As String, _
										  Optional ByVal NroCuit As String = "") As Double

		' Sums every unsettled CTACTE row (SALDADO_B <> 1) of one entity, with no date limit. The
		' sign follows the global EsProveedor: customers get DEBE minus HABER and suppliers get
		' HABER minus DEBE. NroCuit is not used in the query. Example: customer rows DEBE 1000 and
		' HABER 250 give 750. The report builders call this once per row to apply their Modo
		' filters.
		Try

			Dim mcComando As SqlCommand
			Dim mcConn As New SqlConnection(CadenaConexionSQLWindows)
			mcComando = New SqlCommand
			Dim mcRegistro As SqlDataReader
			Dim SaldoActual As Double = 0.0

			mcConn.Open()

			mcComando = New SqlCommand("Select * from [CTACTE] where [ID_ENTIDAD]=@IdEntidad AND SALDADO_B <> 1 ORDER BY ID_CTACTE", mcConn)
			mcComando.Parameters.AddWithValue("@IdEntidad", If(IdEntidad, ""))

			mcRegistro = mcComando.ExecuteReader

			Do While mcRegistro.Read

				If EsProveedor = False Then

					SaldoActual -= mcRegistro.Item("HABER")
					SaldoActual += mcRegistro.Item("DEBE")

				Else

					SaldoActual += mcRegistro.Item("HABER")
					SaldoActual -= mcRegistro.Item("DEBE")

				End If

			Loop

			mcConn.Close()
			mcConn = Nothing

			DEVOLVER_SALDO_ACTUAL = SaldoActual

		Catch

			PROCESAR_ERROR("DEVOLVER_SALDO_ACTUAL", Err.Number, Err.Description, True, False)
			Err.Clear()
			DEVOLVER_SALDO_ACTUAL = -987654321.0

		End Try

	End Function

	''************************************************************************/
	''*       Carga el reporte RPT RESULTADOS                                 '*/
	''************************************************************************/
	Public Function GENERAR_RPT_RESULTADOS(ByVal ComboCC, ByVal Desde, ByVal Hasta) As Boolean

		' Fills RPT_RESULTADOS for the active user from three sources in the Desde to Hasta range.
		' The first is cash movements in VISTA MOV CAJAS other than Recibo and Orden de Pago. The
		' second is lines from VISTA RPT RESULTADOS CP, and the third is lines from VISTA RPT
		' RESULTADOS CP CONCEPTOS. Each line becomes one row labelled 01 - Ingresos or 02 -
		' Egresos. The three parameters are untyped objects whose Text property is read
		' late-bound, so callers pass controls rather than plain values.
		Try

			Dim mConexion As New SqlConnection(CadenaConexionSQLWindows)
			Dim mcComando As New SqlCommand

			Dim mStrUsuario As String
			Dim mSQL As String
			Dim mCC As String
			Dim mCCC As String
			Dim mstrconcepto As String
			Dim mStrImporte As String
			Dim mcRegistro As SqlDataReader
			Dim mstrTipo As String
			Dim Cargar As Boolean = False

			mConexion.Open()

			' A ComboCC text of N/A means no CEN_COSTO filter. The CEN_COSTO filter applies only
			' to this first query; the two later queries are limited by date alone.
			If ComboCC.text <> "N/A" Then

				mcComando = New SqlCommand("select * from [VISTA MOV CAJAS] WHERE CC <> 'Recibo' and CC <> 'Orden de Pago' and FECHA >=@Desde and FECHA <=@Hasta and CEN_COSTO=@CenCosto ORDER BY ID_MC", mConexion)
				mcComando.Parameters.AddWithValue("@CenCosto", ComboCC.Text)

			Else

				mcComando = New SqlCommand("select * from [VISTA MOV CAJAS] WHERE CC <> 'Recibo' and CC <> 'Orden de Pago' and FECHA >=@Desde and FECHA <=@Hasta ORDER BY ID_MC", mConexion)

			End If
			mcComando.Parameters.AddWithValue("@Desde", Desde.Text)
			mcComando.Parameters.AddWithValue("@Hasta", Hasta.Text)

			mcRegistro = mcComando.ExecuteReader

			mStrUsuario = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)

			If mcRegistro.HasRows Then

				Do While mcRegistro.Read

					Cargar = False

					If Cargar = False Then

						' A cash movement with INGRESO above zero is labelled income. Zero or
						' negative INGRESO makes it an expense. IMPORTE is written as stored in
						' both cases, and the CCC column shows Caja -> followed by the movement's
						' CC.
						If CDbl(mcRegistro.Item("INGRESO")) > 0 Then
							mstrTipo = "Ingresos"
							mStrImporte = "01 - Ingresos"
						Else
							mstrTipo = "Egresos"
							mStrImporte = "02 - Egresos"
						End If

						mCC = CStr(mcRegistro.Item("CEN_COSTO"))
						mstrconcepto = CStr(mcRegistro.Item("CONCEPTO"))
						mSQL = "insert into [RPT_RESULTADOS] " & _
							   "(ID_USUARIO,FECHA,TIPO,CC,CCC,IMPORTE,DESCRIPCION) " & _
							   "values (" & mStrUsuario & "," & _
							   "'" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA"))) & "'," & _
							   "'" & mStrImporte & "'," & "'" & TEXTO_SQL(mCC) & "'," & "'" & "Caja -> " & TEXTO_SQL(mcRegistro.Item("CC")) & "'," & _
							   "" & FORMATO_IMPORTE(CStr(mcRegistro.Item("IMPORTE"))) & "," & _
							   "'" & TEXTO_SQL(mstrconcepto) & "'" & ")"

						If EJECUTAR_SQL(mSQL) = False Then
							Stop
						End If

					End If

				Loop

			End If

			' The reader from the previous query is still open. Closing and reopening the
			' connection releases it, because a second ExecuteReader on a connection with an open
			' reader would fail.
			mConexion.Close()
			mConexion.Open()

			mcComando = New SqlCommand("select * from [VISTA RPT RESULTADOS CP] WHERE FECHA >=@Desde and FECHA <=@Hasta ORDER BY ID_IC", mConexion)
			mcComando.Parameters.AddWithValue("@Desde", Desde.Text)
			mcComando.Parameters.AddWithValue("@Hasta", Hasta.Text)
			mcRegistro = mcComando.ExecuteReader

			Dim mImporte As String

			If mcRegistro.HasRows Then

				Do While mcRegistro.Read

					If mcRegistro.Item("REFERENCIA") = "FCP-C-0001-00000075" Then
						Stop
					End If

					Cargar = False

					If Cargar = False Then

						' Label rule. For references starting with NC, the label is expense when
						' PROVEEDOR_B is false and income when it is true. For all other
						' references it is the reverse. CBool(...).ToString yields True or False,
						' so StartsWith(F) tests for false.
						If CStr(mcRegistro.Item("REFERENCIA")).StartsWith("NC") Then
							If CBool(mcRegistro.Item("PROVEEDOR_B")).ToString.StartsWith("F") Then
								mstrTipo = "Egresos"
								mStrImporte = "02 - Egresos"
							Else
								mstrTipo = "Ingresos"
								mStrImporte = "01 - Ingresos"
							End If
						Else
							If CBool(mcRegistro.Item("PROVEEDOR_B")).ToString.StartsWith("F") Then
								mstrTipo = "Ingresos"
								mStrImporte = "01 - Ingresos"
							Else
								mstrTipo = "Egresos"
								mStrImporte = "02 - Egresos"
							End If

						End If

						' When the document's CC_CP is N/A, the line's own CC_ITEM is used;
						' otherwise the document's CC_CP is used. CCC and the description are
						' taken the same way in both branches. The description joins the date, the
						' reference and ARTICULO with >.
						If mcRegistro.Item("CC_CP") = "N/A" Then

							mCC = mcRegistro.Item("CC_ITEM")
							mCCC = mcRegistro.Item("CCC")
							mstrconcepto = mcRegistro.Item("FECHA") & " > " & mcRegistro.Item("REFERENCIA") & " > " & mcRegistro.Item("ARTICULO")

						Else

							mCC = mcRegistro.Item("CC_CP")
							mCCC = mcRegistro.Item("CCC")
							mstrconcepto = mcRegistro.Item("FECHA") & " > " & mcRegistro.Item("REFERENCIA") & " > " & mcRegistro.Item("ARTICULO")

						End If

						' Net amount. When PROVEEDOR_B is true, Monotributo keeps TOTAL_ITEM,
						' letter A divides it by 1 plus PORC_IVA/100, and other letters keep it.
						' When PROVEEDOR_B is false, letter A keeps TOTAL_ITEM and other letters
						' are divided. Example: TOTAL_ITEM 121 with PORC_IVA 21 becomes 100.
						' mImporte is a String, so the quotient is turned into text with the
						' current culture before FORMATO_IMPORTE formats it.
						If CBool(mcRegistro.Item("PROVEEDOR_B")).ToString.StartsWith("F") = False Then

							If mcRegistro.Item("COND_IVA") = "Monotributo" Then
								mImporte = mcRegistro.Item("TOTAL_ITEM")
							Else
								If mcRegistro.Item("LETRA") = "A" Then
									mImporte = mcRegistro.Item("TOTAL_ITEM") / (1 + mcRegistro.Item("PORC_IVA") / 100)
								Else
									mImporte = mcRegistro.Item("TOTAL_ITEM")
								End If
							End If
						Else
							If mcRegistro.Item("LETRA") = "A" Then
								mImporte = mcRegistro.Item("TOTAL_ITEM")
							Else
								mImporte = mcRegistro.Item("TOTAL_ITEM") / (1 + mcRegistro.Item("PORC_IVA") / 100)
							End If
						End If

						mSQL = "insert into [RPT_RESULTADOS] (ID_USUARIO,FECHA,TIPO,CC,CCC,IMPORTE,DESCRIPCION) values (" & mStrUsuario & ",'" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA"))) & "'," & "'" & mStrImporte & "'," & "'" & TEXTO_SQL(mCC) & "'," & "'" & TEXTO_SQL(mCCC) & "'," & FORMATO_IMPORTE(mImporte) & ",'" & TEXTO_SQL(mstrconcepto) & "')"
						If EJECUTAR_SQL(mSQL) = False Then
							Stop
						End If

					End If

				Loop

			End If

			' Closed and reopened for the same reason as before the second query: the concept
			' query needs a connection without an open reader.
			mConexion.Close()
			mConexion.Open()

			mcComando = New SqlCommand("select * from [VISTA RPT RESULTADOS CP CONCEPTOS] WHERE FECHA >=@Desde and FECHA <=@Hasta ORDER BY ID_IC", mConexion)
			mcComando.Parameters.AddWithValue("@Desde", Desde.Text)
			mcComando.Parameters.AddWithValue("@Hasta", Hasta.Text)
			mcRegistro = mcComando.ExecuteReader

			If mcRegistro.HasRows Then

				Do While mcRegistro.Read

					Cargar = False

					If Cargar = False Then

						If CStr(mcRegistro.Item("REFERENCIA")).StartsWith("NC") Then
							If CBool(mcRegistro.Item("PROVEEDOR_B")).ToString.StartsWith("F") Then
								mstrTipo = "Egresos"
								mStrImporte = "02 - Egresos"
							Else
								mstrTipo = "Ingresos"
								mStrImporte = "01 - Ingresos"
							End If
						Else
							If CBool(mcRegistro.Item("PROVEEDOR_B")).ToString.StartsWith("F") Then
								mstrTipo = "Ingresos"
								mStrImporte = "01 - Ingresos"
							Else
								mstrTipo = "Egresos"
								mStrImporte = "02 - Egresos"
							End If

						End If

						If mcRegistro.Item("CC_CP") = "N/A" Then

							mCC = mcRegistro.Item("CC_ITEM")
							mCCC = mcRegistro.Item("CCC")
							mstrconcepto = mcRegistro.Item("FECHA") & " > " & mcRegistro.Item("REFERENCIA") & " > " & mcRegistro.Item("DESCRIPCION")

						Else

							mCC = mcRegistro.Item("CC_CP")
							mCCC = mcRegistro.Item("CCC")
							mstrconcepto = mcRegistro.Item("FECHA") & " > " & mcRegistro.Item("REFERENCIA") & " > " & mcRegistro.Item("DESCRIPCION")

						End If

						' Same net-amount rules as the line query above, except that the divisor
						' is the fixed 1.21 rather than the row's PORC_IVA. Example: TOTAL_ITEM
						' 242 becomes 200. The description uses DESCRIPCION instead of ARTICULO.
						If CBool(mcRegistro.Item("PROVEEDOR_B")).ToString.StartsWith("F") = False Then

							If mcRegistro.Item("COND_IVA") = "Monotributo" Then
								mImporte = mcRegistro.Item("TOTAL_ITEM")
							Else
								If mcRegistro.Item("LETRA") = "A" Then
									mImporte = mcRegistro.Item("TOTAL_ITEM") / 1.21
								Else
									mImporte = mcRegistro.Item("TOTAL_ITEM")
								End If
							End If
						Else
							If mcRegistro.Item("LETRA") = "A" Then
								mImporte = mcRegistro.Item("TOTAL_ITEM")
							Else
								mImporte = mcRegistro.Item("TOTAL_ITEM") / 1.21
							End If
						End If

						mSQL = "insert into [RPT_RESULTADOS] (ID_USUARIO,FECHA,TIPO,CC,CCC,IMPORTE,DESCRIPCION) values (" & mStrUsuario & ",'" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA"))) & "'," & "'" & mStrImporte & "'," & "'" & TEXTO_SQL(mCC) & "'," & "'" & TEXTO_SQL(mCCC) & "'," & FORMATO_IMPORTE(mImporte) & ",'" & TEXTO_SQL(mstrconcepto) & "')"
						If EJECUTAR_SQL(mSQL) = False Then
							Stop
						End If

					End If

				Loop

			End If

			mConexion.Close()

			GENERAR_RPT_RESULTADOS = True

		Catch

			PROCESAR_ERROR("GENERAR_RPT_RESULTADOS", Err.Number, Err.Description, True, False)
			Err.Clear()
			GENERAR_RPT_RESULTADOS = False

		End Try

	End Function

	''************************************************************************/
	''*       Inserta los renglones en la tabla CTACTE RPT la cual parte del  '*/
	''*       parámetro REFERENCIA devuelve todos los ITEMS insertados en las '*/
	''*       tablas VENTAS ITEMS y MOV STOCK                                 '*/
	''************************************************************************/
	Private Function INSERTAR_RENGLONES(ByVal Referencia As String, _
							  ByVal Desde As String, _
							  ByVal Hasta As String, _
							  ByVal Debe As Double, _
							  ByVal Haber As Double, _
							  ByVal Saldo As Double, _
							  ByVal ConceptoComprobante As String _
											  ) As Boolean

		' Writes the detail lines of one document into RPT CTACTE. The first two characters of
		' Referencia choose the source: FC, NC and ND read VISTA CP ITEMS, and AC and AD read
		' VISTA CS ITEMS for the stock reference embedded in ConceptoComprobante. MI returns True
		' without writing anything, and RC, AN and any other prefix return False. The user ID
		' lookup runs before the Try, so a failure there is not caught by this function.
		Dim mCodigoUsuario As String = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)

		Dim mConexion As New SqlConnection(CadenaConexionSQLWindows)
		Dim mcComando As New SqlCommand

		Try

			Dim ModoIva As String = "X"

			Dim mcRegistro As SqlDataReader
			Dim Concepto As String

			Select Case Mid(Referencia, 1, 2)

				Case "FC", "NC", "ND"

					' The fifth character is the document letter. For FCP-A-0001-00000001 it is A,
					' which in the loop below decides whether VAT is added to the line total.
					ModoIva = Mid(Referencia, 5, 1)

					mcComando = New SqlCommand("Select ID_IC,REFERENCIA,ARTICULO,DESCRIPCION,PUNIT,PORC_IVA,CANTIDAD,TOTAL from [VISTA CP ITEMS] where REFERENCIA=@Referencia ORDER BY ID_IC", mConexion)

				Case "RC" ' Recibos

					' Mirar con mucho detenimiento cuando se esta usando esta funcionalidad.
					Return False

				Case "AN" ' Operacion de anulación

					' Mirar con mucho detenimiento cuando se esta usando esta funcionalidad.
					Return False

				Case "AC" ' Corrección de stock

					If ConceptoComprobante.Contains("ENT-X") = False Then
						Return False
					End If

					' The stock reference is read as 19 characters starting at character 8 of the
					' concept, once the concept is known to contain ENT-X. A reference shaped like
					' ENT-X-0001-00000001 is exactly 19 characters. The AD branch does the same
					' with SAL-X.
					Referencia = Mid(ConceptoComprobante, 8, 19)

					If Referencia.StartsWith("ENT-X") = False Then
						Stop
					End If

					mcComando = New SqlCommand("Select ID,REFERENCIA,ARTICULO,PUNIT,CANTIDAD,UM from [VISTA CS ITEMS] where REFERENCIA=@Referencia ORDER BY ID", mConexion)

				Case "AD" ' Otro descuento de stock

					If ConceptoComprobante.Contains("SAL-X") = False Then
						Return False
					End If

					Referencia = Mid(ConceptoComprobante, 8, 19)

					If Referencia.StartsWith("SAL-X") = False Then
						Stop
					End If

					mcComando = New SqlCommand("Select ID,REFERENCIA,ARTICULO,PUNIT,CANTIDAD,UM from [VISTA CS ITEMS] where REFERENCIA=@Referencia ORDER BY ID", mConexion)

				Case "MI" ' Movimiento interno get entidades

					Return True

				Case Else

					Stop
					Return False

			End Select

			' For AC and AD, Referencia now holds the extracted stock reference. The parameter
			' carries that value, and the StartsWith tests in the loop see it.
			mcComando.Parameters.AddWithValue("@Referencia", If(Referencia, ""))

			mConexion.Open()
			mcRegistro = mcComando.ExecuteReader

			Do While mcRegistro.Read

				' Stock exit lines (SAL-X) go to DEBE and entry lines (ENT-X) go to HABER, each as
				' PUNIT times CANTIDAD. Example: PUNIT 12.5 and CANTIDAD 4 give 50.
				If Referencia.StartsWith("SAL-X") Then

					Concepto = mcRegistro.Item("ARTICULO") & " x " & mcRegistro.Item("CANTIDAD") & " " & mcRegistro.Item("UM")
					Haber = 0
					Debe = mcRegistro.Item("PUNIT") * mcRegistro.Item("CANTIDAD")

				ElseIf Referencia.StartsWith("ENT-X") Then

					Concepto = mcRegistro.Item("ARTICULO") & " x " & mcRegistro.Item("CANTIDAD") & " " & mcRegistro.Item("UM")
					Haber = mcRegistro.Item("PUNIT") * mcRegistro.Item("CANTIDAD")
					Debe = 0

				Else

					Concepto = mcRegistro.Item("ARTICULO") & " - " & mcRegistro.Item("DESCRIPCION") & " x " & mcRegistro.Item("CANTIDAD")

					' For document items, the current Debe decides the branch. With Debe zero,
					' letter-A lines put TOTAL with VAT added into HABER, and other letters put
					' TOTAL into DEBE. With Debe non-zero, every line goes to DEBE. Debe and Haber
					' carry over from line to line, so a non-A line that sets Debe sends the
					' following lines to the second branch. Example: TOTAL 100 with PORC_IVA 21
					' under letter A gives 121.
					If Debe = 0 Then

						If ModoIva = "A" Then
							Haber = mcRegistro.Item("TOTAL") * (1 + mcRegistro.Item("PORC_IVA") / 100)
						Else
							Debe = mcRegistro.Item("TOTAL")
						End If

					Else

						If ModoIva = "A" Then
							Debe = mcRegistro.Item("TOTAL") * (1 + mcRegistro.Item("PORC_IVA") / 100)
						Else
							Debe = mcRegistro.Item("TOTAL")
						End If

					End If

				End If

				Dim mSQL As String

				' The entity columns come from mEntidad, so the caller must have loaded the entity
				' before calling. Every line gets the same fixed dates and the fixed SALDO value
				' shown.
				mSQL = "insert into [RPT CTACTE] (FECHA_COMPROBANTE,FECHA_VENCIMIENTO,REFERENCIA,CONCEPTO,DEBE,HABER,SALDO,ENTIDAD,DIRECCION,LOCALIDAD,CAT_IVA,CUIT,ID_USUARIO) values ('01/01/1900','01/01/1900','" & TEXTO_SQL(Referencia) & "','" & TEXTO_SQL(Concepto) & "'," & FORMATO_IMPORTE(CStr(Debe)) & "," & FORMATO_IMPORTE(CStr(Haber)) & ",-987654321,'" & TEXTO_SQL(mEntidad.NombreEntidad) & "'," & "'" & TEXTO_SQL(mEntidad.Direccion) & "'," & "'" & TEXTO_SQL(mEntidad.Localidad) & "'," & "'" & TEXTO_SQL(mEntidad.CatIva) & "'," & "'" & TEXTO_SQL(mEntidad.Cuit) & "'," & mCodigoUsuario & ")"
				If EJECUTAR_SQL(mSQL) = False Then
					Stop
				End If

			Loop

			mcRegistro = Nothing
			mConexion.Close()
			mConexion = Nothing

			INSERTAR_RENGLONES = True

		Catch

			PROCESAR_ERROR("INSERTAR_RENGLONES", Err.Number, Err.Description, True, False)
			Err.Clear()
			INSERTAR_RENGLONES = False

		End Try

	End Function

	''************************************************************************/
	''* Función que carga el reporte physycal RPT CTACTE CON ITEMS con todos '/
	''* los datos de la cuenta corriente por cliente o proveedor.  Si los el'/
	''* parámetro IDEntidad es 0 entoces carga todas las cuenta corrientes  '/
	''* de clientes o proveedores, según el valor de la variable Proveedor. '/
	''* Se utiliza para la vista previa de Ctas Ctes                       '/
	''************************************************************************/
	''* Parámetros: el Modo específica el contenido del informe.            '/
	''*                       Si el Modo es 0 = Retorna solo los saldos > 0 '/ 
	''*                       Si el Modo es 1 = Retorna solo los saldos < 0 '/ 
	''*                       Si el Modo es 2 = Retorna sin discriminar por '/ 
	''*                         saldo.  Este valor por defecto.             '/ 
	''************************************************************************/
	Public Function GENERAR_RPT_CTACTE_CON_ITEMS(ByVal IdEntidad As String, ByVal Desde As String, ByVal Hasta As String, Optional ByVal Modo As Integer = 2) As Boolean

		' Builds the detailed RPT CTACTE for one entity, or for all entities on the current side,
		' over FECHA_PAGO between Desde and Hasta. The first four characters of each REFERENCIA
		' decide three things: how the row moves the running SaldoAnterior, what amount is shown
		' as Total Compr., and what note goes into the concept. The final running balance goes to
		' the global SaldoActualCtaCte, which GENERAR_RPT_CTACTE_CON_ITEMS_TODOS reads right after
		' each call.
		Dim SaldoAnterior As Double
		Dim ImporteComprobante As Double

		Try

			Dim SolamenteSaldosComprobantes As Boolean = True
			Dim mcConn As New SqlConnection(CadenaConexionSQLWindows)
			Dim mcComando As New SqlCommand
			Dim mcRegistro As SqlDataReader
			Dim mStrUsuario As String
			Dim SaldoActual As Double
			Dim Referencia As String
			Dim Aviso As String = ""
			Dim mSQL As String
			Dim Debe As Double
			Dim Haber As Double
			Dim NoCargar As Boolean = False
			Dim Indice As Integer

			mcConn.Open()

			If IdEntidad = 0 Then

				If EsProveedor Then
					mcComando = New SqlCommand("select * from [VISTA CTACTE] where PROVEEDOR_B = 1 AND  FECHA_PAGO >=@Desde and FECHA_PAGO <=@Hasta order by ID_CTACTE", mcConn)
				Else
					mcComando = New SqlCommand("select * from [VISTA CTACTE] where PROVEEDOR_B <> 1 AND  FECHA_PAGO >=@Desde and FECHA_PAGO <=@Hasta order by ID_CTACTE", mcConn)
				End If

			Else

				If EsProveedor Then
					mcComando = New SqlCommand("select * from [VISTA CTACTE] where PROVEEDOR_B = 1 AND ID_ENTIDAD=@IdEntidad and FECHA_PAGO >=@Desde and FECHA_PAGO <=@Hasta order by ID_CTACTE", mcConn)
				Else
					mcComando = New SqlCommand("select * from [VISTA CTACTE] where PROVEEDOR_B <> 1 AND ID_ENTIDAD=@IdEntidad and FECHA_PAGO >=@Desde and FECHA_PAGO <=@Hasta order by ID_CTACTE", mcConn)
				End If
				mcComando.Parameters.AddWithValue("@IdEntidad", If(IdEntidad, ""))

			End If
			mcComando.Parameters.AddWithValue("@Desde", If(Desde, ""))
			mcComando.Parameters.AddWithValue("@Hasta", If(Hasta, ""))

			mcRegistro = mcComando.ExecuteReader
			mStrUsuario = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)

			' With no rows in range a placeholder row with zero amounts is written, as in
			' GENERAR_RPT_CTACTE. The detail calls run first because the INSERT reads mEntidad.
			If mcRegistro.HasRows = False Then

				DEVOLUCION_DETALLE_ENTIDAD_CTACTE(IdEntidad)

				If EsProveedor Then
					DEVOLUCION_DETALLE_ENTIDAD_PROVEEDOR(IdEntidad)
				Else
					DEVOLUCION_DETALLE_ENTIDAD_CLIENTE(IdEntidad)
				End If

				mSQL = "insert into [RPT CTACTE] (FECHA_COMPROBANTE,FECHA_VENCIMIENTO,REFERENCIA,CONCEPTO,DEBE,HABER,SALDO,ENTIDAD,DIRECCION,LOCALIDAD,CAT_IVA,CUIT,ID_USUARIO) values ('" & TEXTO_SQL(FORMATO_FECHA(Desde)) & "'," & "'" & TEXTO_SQL(FORMATO_FECHA(Hasta)) & "'," & "'','No hay comprobantes en este rango de fechas.',0,0,0," & "'" & TEXTO_SQL(mEntidad.NombreEntidad) & "'," & "'" & TEXTO_SQL(mEntidad.Direccion) & "'," & "'" & TEXTO_SQL(mEntidad.Localidad) & "'," & "'" & TEXTO_SQL(mEntidad.CatIva) & "'," & "'" & TEXTO_SQL(mEntidad.Cuit) & "'," & mStrUsuario & ")"
				If EJECUTAR_SQL(mSQL) = False Then
					Stop
				End If

			Else

				SaldoAnterior = 0.0
				Indice = 0

				' centinela holds the last receipt or payment-order reference already totalled. A
				' document spread over several CTACTE rows therefore moves the balance once.
				Dim centinela As String = "?"

				Do While mcRegistro.Read

					Indice += 1

					Referencia = mcRegistro.Item("REFERENCIA")

					' The Modo filter uses the entity's current balance with no date limit, so it
					' gives the same answer for every row of that entity, as in
					' GENERAR_RPT_CTACTE.
					SaldoActual = DEVOLVER_SALDO_ACTUAL(mcRegistro.Item("ID_ENTIDAD"))

					NoCargar = False

					Select Case Modo

						Case 0

							If SaldoActual <= 0 Then
								NoCargar = True
							End If

						Case 1

							If SaldoActual >= 0 Then
								NoCargar = True
							End If

					End Select

					If Not NoCargar Then

						If IdEntidad = 0 Then
							DEVOLUCION_DETALLE_ENTIDAD_CTACTE(mcRegistro.Item("ID_ENTIDAD"))
						Else
							DEVOLUCION_DETALLE_ENTIDAD_CTACTE(IdEntidad)
						End If

						Debe = CDbl(mcRegistro.Item("DEBE"))
						Haber = CDbl(mcRegistro.Item("HABER"))

						Select Case mEntidad.TipoEntidad

							Case "Cliente"

								Select Case Mid(CStr(mcRegistro.Item("REFERENCIA")), 1, 4)

									' ANC- rows. If VISTA RECIBOS-SALDOS already links this
									' reference to a receipt of the same client, only HABER is
									' subtracted, the shown amount is 0, and the note names the
									' receipt number through MASCARA_CEROS with width 8. Otherwise
									' DEBE and HABER both apply and HABER is shown. The ID and
									' reference are inlined into these SQL texts.
									Case "ANC-"

										If CANTIDAD_REGISTROS("Select ID_CLIENTE,CONTROL from [VISTA RECIBOS-SALDOS] where ID_CLIENTE=" & mcRegistro.Item("ID_ENTIDAD") & " AND CONTROL='" & mcRegistro.Item("REFERENCIA") & "'") > 0 Then

											ImporteComprobante = 0
											SaldoAnterior -= Haber
											Aviso = "(Se utilizó en el recibo " & MASCARA_CEROS(DEVOLUCION_PRIMARIA_SQL("Select NRO_REC,CONTROL from [RECIBOS-SALDOS] where CONTROL='" & mcRegistro.Item("REFERENCIA") & "'", "NRO_REC"), 8) & " )"

										Else

											SaldoAnterior += Debe
											SaldoAnterior -= Haber
											ImporteComprobante = Haber
											Aviso = "(Según referencia comprobante)"

										End If

									' RC-X rows are handled once per receipt through centinela.
									' TOTAL_REC minus the absolute sum of the receipt's Anticipo
									' Clientes lines, rounded to 2 decimals, becomes HABER and is
									' subtracted. Example: TOTAL_REC 1000 with anticipo lines
									' summing -300 gives HABER 700. Later rows of the same receipt
									' leave the balance alone but are still written with their own
									' amounts.
									Case "RC-X"

										If centinela <> mcRegistro.Item("REFERENCIA") Then

											Dim TotalReferencias As Double = Math.Abs(Math.Round(SUMAR_SQL("Select sum(SALDO) from [VISTA RECIBOS-SALDOS] where CONCEPTO='Anticipo Clientes' AND CONTROL='" & mcRegistro.Item("REFERENCIA") & "'"), 2))
											ImporteComprobante = DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,TOTAL_REC from [RECIBOS] where REFERENCIA='" & mcRegistro.Item("REFERENCIA") & "'", "TOTAL_REC")

											Haber = ImporteComprobante - TotalReferencias
											SaldoAnterior -= Haber
											centinela = mcRegistro.Item("REFERENCIA")

											Aviso = "(Según referencia comprobante)"

										End If

									' ADC- and ACC- rows move the balance by DEBE minus HABER.
									' ADC- shows DEBE and ACC- shows HABER. When the concept
									' mentions SAL- or ENT-, the note becomes Remito followed by
									' characters 63 to 81 of the concept.
									Case "ADC-"

										SaldoAnterior += Debe
										SaldoAnterior -= Haber

										ImporteComprobante = Debe

										If mcRegistro.Item("CONCEPTO").ToString.Contains("SAL-") Then
											Aviso = "Remito " & Mid(mcRegistro.Item("CONCEPTO"), 63, 19)
										Else
											Aviso = mcRegistro.Item("CONCEPTO")
										End If

									Case "ACC-"

										SaldoAnterior += Debe
										SaldoAnterior -= Haber

										ImporteComprobante = Haber

										If mcRegistro.Item("CONCEPTO").ToString.Contains("ENT-") Then
											Aviso = "Remito " & Mid(mcRegistro.Item("CONCEPTO"), 63, 19)
										Else
											Aviso = mcRegistro.Item("CONCEPTO")
										End If

									' MIC- rows add and then remove the same amounts, so the
									' balance is unchanged and the shown amount is 0. These rows
									' are still written to the report.
									Case "MIC-"

										SaldoAnterior += Debe
										SaldoAnterior -= Haber

										SaldoAnterior -= Debe
										SaldoAnterior += Haber

										ImporteComprobante = 0

									' Any other customer prefix moves the balance by DEBE minus
									' HABER and shows HABER minus DEBE. Example: an invoice with
									' DEBE 1000 raises the balance by 1000 and shows -1000.
									Case Else

										SaldoAnterior += Debe
										SaldoAnterior -= Haber

										ImporteComprobante = mcRegistro.Item("HABER") - mcRegistro.Item("DEBE")
										Aviso = mcRegistro.Item("CONCEPTO").ToString

								End Select

							Case "Proveedor"

								Select Case Mid(CStr(mcRegistro.Item("REFERENCIA")), 1, 4)

									' ANP- rows mirror ANC- against VISTA OP-SALDOS. When the row
									' is linked to a payment order, DEBE is subtracted and 0 is
									' shown. When it is not linked, the balance is left as it is
									' and DEBE is shown.
									Case "ANP-"

										If CANTIDAD_REGISTROS("Select ID_PROVEEDOR,CONTROL from [VISTA OP-SALDOS] where ID_PROVEEDOR=" & mcRegistro.Item("ID_ENTIDAD") & " AND CONTROL='" & mcRegistro.Item("REFERENCIA") & "'") > 0 Then

											ImporteComprobante = 0
											SaldoAnterior -= Debe
											Aviso = "(Se utilizó en la orden de pago " & MASCARA_CEROS(DEVOLUCION_PRIMARIA_SQL("Select NRO_OP,CONTROL from [OP-SALDOS] where CONTROL='" & mcRegistro.Item("REFERENCIA") & "'", "NRO_OP"), 8) & " )"

										Else

											ImporteComprobante = Debe
											Aviso = "(Según referencia comprobante)"

										End If

									' OP-X rows, under the SolamenteSaldosComprobantes setting,
									' move the balance by HABER minus DEBE and show DEBE minus
									' HABER.
									Case "OP-X"

										If SolamenteSaldosComprobantes Then

											SaldoAnterior -= Debe
											SaldoAnterior += Haber

											ImporteComprobante = Debe - Haber

										Else

											If centinela <> mcRegistro.Item("REFERENCIA") Then

												Dim TotalReferencias As Double = Math.Abs(Math.Round(SUMAR_SQL("Select sum(SALDO) from [VISTA OP-SALDOS] where CONCEPTO='Anticipo a Proveedores' AND CONTROL='" & mcRegistro.Item("REFERENCIA") & "'"), 2))
												ImporteComprobante = DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,TOTAL_OP from [OP] where REFERENCIA='" & mcRegistro.Item("REFERENCIA") & "'", "TOTAL_OP")

												Debe = ImporteComprobante - TotalReferencias
												SaldoAnterior -= Debe
												Haber = 0
												centinela = mcRegistro.Item("REFERENCIA")
												Aviso = "(Según referencia comprobante)"

											End If

										End If

									' ADP- and ACP- rows move the balance by HABER minus DEBE.
									' ADP- shows HABER, ACP- shows DEBE, and the note is the row's
									' concept.
									Case "ADP-"

										SaldoAnterior -= Debe
										SaldoAnterior += Haber

										ImporteComprobante = Haber

										Aviso = mcRegistro.Item("CONCEPTO")

									Case "ACP-"

										SaldoAnterior -= Debe
										SaldoAnterior += Haber

										ImporteComprobante = Debe
										Aviso = mcRegistro.Item("CONCEPTO")

									Case "MIP-"

										SaldoAnterior += Debe
										SaldoAnterior -= Haber

										SaldoAnterior -= Debe
										SaldoAnterior += Haber

										ImporteComprobante = 0

									' Other supplier prefixes move the balance by HABER minus DEBE
									' and show DEBE minus HABER. Example: an invoice with HABER
									' 500 then a payment with DEBE 200 give running balances of
									' 500 and 300.
									Case Else

										SaldoAnterior -= Debe
										SaldoAnterior += Haber

										ImporteComprobante = (mcRegistro.Item("HABER") - mcRegistro.Item("DEBE")) * -1
										Aviso = mcRegistro.Item("CONCEPTO").ToString

								End Select

							Case "?"
								Stop
							Case Else
								Stop

						End Select

						Dim mImporte As Double = ImporteComprobante

						If SolamenteSaldosComprobantes Then

							' MIP- rows are never written to the report, while MIC- rows are. The
							' concept column joins the note, -> Total Compr. and the shown amount.
							' SALDO is the running balance rounded to 2 decimals, and FECHA_PAGO
							' fills the FECHA_COMPROBANTE column.
							If mcRegistro.Item("REFERENCIA").ToString.StartsWith("MIP-") = False Then

								mSQL = "insert into [RPT CTACTE] (FECHA_COMPROBANTE,FECHA_VENCIMIENTO,REFERENCIA,CONCEPTO,DEBE,HABER,SALDO,ENTIDAD,DIRECCION,LOCALIDAD,CAT_IVA,CUIT,ID_USUARIO) values ('" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA_PAGO"))) & "'," & "'" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA_VENCIMIENTO"))) & "'," & "'" & TEXTO_SQL(Referencia) & "'," & "'" & TEXTO_SQL(Aviso) & " -> Total Compr.: " & FORMATO_IMPORTE(CStr(mImporte)) & "'," & FORMATO_IMPORTE(CStr(Debe)) & "," & FORMATO_IMPORTE(CStr(Haber)) & "," & FORMATO_IMPORTE(CStr(Math.Round(SaldoAnterior, 2))) & "," & "'" & TEXTO_SQL(mEntidad.NombreEntidad) & "'," & "'" & TEXTO_SQL(mEntidad.Direccion) & "'," & "'" & TEXTO_SQL(mEntidad.Localidad) & "'," & "'" & TEXTO_SQL(mEntidad.CatIva) & "'," & "'" & TEXTO_SQL(mcRegistro.Item("NRO_CUIT")) & "'," & mStrUsuario & ")"
								If EJECUTAR_SQL(mSQL) = False Then
									Stop
								End If

							End If

						Else

							If Mid(mcRegistro.Item("REFERENCIA"), 1, 4) = "OP-X" And CANTIDAD_REGISTROS("Select REFERENCIA from [RPT CTACTE] WHERE REFERENCIA='" & mcRegistro.Item("REFERENCIA") & "'") > 0 Then
								' Pasar por alto los comprobantes repetidos.
								Continue Do
							End If

							If mcRegistro.Item("REFERENCIA").ToString.StartsWith("MIP-") = False Then

								mSQL = "insert into [RPT CTACTE] (FECHA_COMPROBANTE,FECHA_VENCIMIENTO,REFERENCIA,CONCEPTO,DEBE,HABER,SALDO,ENTIDAD,DIRECCION,LOCALIDAD,CAT_IVA,CUIT,ID_USUARIO) values ('" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA_PAGO"))) & "'," & "'" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA_VENCIMIENTO"))) & "'," & "'" & TEXTO_SQL(Referencia) & "'," & "'" & TEXTO_SQL(Aviso) & " -> Total Compr.: " & FORMATO_IMPORTE(CStr(mImporte)) & "'," & FORMATO_IMPORTE(CStr(Debe)) & "," & FORMATO_IMPORTE(CStr(Haber)) & "," & FORMATO_IMPORTE(CStr(Math.Round(SaldoAnterior, 2))) & "," & "'" & TEXTO_SQL(mEntidad.NombreEntidad) & "'," & "'" & TEXTO_SQL(mEntidad.Direccion) & "'," & "'" & TEXTO_SQL(mEntidad.Localidad) & "'," & "'" & TEXTO_SQL(mEntidad.CatIva) & "'," & "'" & TEXTO_SQL(mcRegistro.Item("NRO_CUIT")) & "'," & mStrUsuario & ")"
								If EJECUTAR_SQL(mSQL) = False Then
									Stop
								End If

							End If

						End If

					End If

				Loop

			End If

			mcConn.Close()

			SaldoActualCtaCte = SaldoAnterior
			GENERAR_RPT_CTACTE_CON_ITEMS = True

		Catch

			PROCESAR_ERROR("GENERAR_RPT_CTACTE_CON_ITEMS", Err.Number, Err.Description, True, False)
			Err.Clear()
			GENERAR_RPT_CTACTE_CON_ITEMS = False

		End Try

	End Function

	''************************************************************************/
	''*       Función que carga el reporte physycal RPT CTACTE CON ITEMS con  '/
	''*       todos los datos de la cuenta corriente por cliente o proveedor. '/
	''*       Si los el parámetro IDEntidad es 0 entoces carga todas las      '/
	''*       cuenta corrientes de clientes o proveedores, según el valor de  '/
	''*       la variable Proveedor.  Se utiliza para la vista previa de      '/
	''*       Ctas Ctes                                                       '/
	''************************************************************************/
	Public Function GENERAR_RPT_CTACTE_CON_ITEMS_TODOS(ByVal Desde As String, _
													   ByVal Hasta As String, _
													   ByVal Todos As Boolean, _
													   Optional ByVal Entidad As String = "") As Boolean

		Try

			Dim mcConn As New SqlConnection(CadenaConexionSQLWindows)
			Dim mcComando As New SqlCommand
			Dim mcRegistro As SqlDataReader
			Dim mStrUsuario As String

			mStrUsuario = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)

			mcConn.Open()

			If EsProveedor Then
				If Todos Then
					mcComando = New SqlCommand("Select ID_ENTIDAD,TIPO_ENTIDAD,ENTIDAD,CUIT from [VISTA ENTIDADES] where TIPO_ENTIDAD <> 'Cliente' ORDER BY ID_ENTIDAD", mcConn)
				Else
					mcComando = New SqlCommand("Select ID_ENTIDAD,TIPO_ENTIDAD,ENTIDAD,CUIT from [VISTA ENTIDADES] where TIPO_ENTIDAD <> 'Cliente' AND ENTIDAD=@Entidad ORDER BY ID_ENTIDAD", mcConn)
				End If
			Else
				If Todos Then
					mcComando = New SqlCommand("Select ID_ENTIDAD,TIPO_ENTIDAD,ENTIDAD,CUIT from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' ORDER BY ID_ENTIDAD", mcConn)
				Else
					mcComando = New SqlCommand("Select ID_ENTIDAD,TIPO_ENTIDAD,ENTIDAD,CUIT from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' AND ENTIDAD=@Entidad ORDER BY ID_ENTIDAD", mcConn)
				End If
			End If
			mcComando.Parameters.AddWithValue("@Entidad", If(Entidad, ""))

			mcRegistro = mcComando.ExecuteReader
			ComprobanteAnterior = "?"

			Do While mcRegistro.Read

				Call GENERAR_RPT_CTACTE_CON_ITEMS(mcRegistro.Item("ID_ENTIDAD"), Desde, Hasta)
				' CDate parses Desde with the current culture, and DateAdd moves it back one day,
				' so rows dated exactly Desde belong to the period and not to the opening balance.
				' The resulting Date is passed where a String is expected and is turned back into
				' text.
				Dim SaldoActual As Double = DEVOLVER_SALDO_INICIAL(mcRegistro.Item("ID_ENTIDAD"), DateAdd(DateInterval.Day, -1, CDate(Desde)))

				' The UPDATE matches report rows by the ENTIDAD text and the user ID. A failed
				' update closes the connection and returns False, so later entities are left
				' without their totals.
				If EJECUTAR_SQL("UPDATE [RPT CTACTE] SET SALDO_TOTAL=" & FORMATO_IMPORTE(SaldoActualCtaCte.ToString) & ", SALDO_INICIAL=" & FORMATO_IMPORTE(SaldoActual.ToString) & " where ENTIDAD='" & TEXTO_SQL(mcRegistro.Item("ENTIDAD")) & "' and ID_USUARIO=" & mStrUsuario) = False Then
					mcConn.Close()
					Return False
				End If

			Loop

			mcConn.Close()

			GENERAR_RPT_CTACTE_CON_ITEMS_TODOS = True

		Catch

			PROCESAR_ERROR("GENERAR_RPT_CTACTE_CON_ITEMS_TODOS", Err.Number, Err.Description, True, False)
			Err.Clear()
			GENERAR_RPT_CTACTE_CON_ITEMS_TODOS = False

		End Try

	End Function

	''************************************************************************/
	''*       Devuelve el saldo actual sin discriminar por saldos positivos o '/
	''*       negativos.  Según el valor de la variable proveedor lo trabaja  '/
	''*       como cuenta corriente de proveedores o acreedores.              '/
	''*       Se utiliza para la vista previa de Ctas Ctes                    '/
	''*       Este saldo no sirve si estamos hablando de una cta de proveedores'/
	''*       Externo, dado como se manejan las referencias.                  '/
	''************************************************************************/
	Public Function DEVOLVER_SALDO_INICIAL(ByVal IdEntidad As String, _
										  ByVal Hasta As String) As Double

		' Recomputes an opening balance from VISTA CTACTE rows with FECHA_PAGO up to Hasta,
		' excluding cash-sale rows. It applies prefix rules close to those of
		' GENERAR_RPT_CTACTE_CON_ITEMS without writing anything and returns the sum with its sign
		' flipped. The branch comes from mEntidad.TipoEntidad, which this function does not load,
		' so the caller must have loaded the entity first.
		Try

			Dim mcConn As New SqlConnection(CadenaConexionSQLWindows)
			Dim mcComando As New SqlCommand
			Dim mNroCuit As String = ""
			Dim mcRegistro As SqlDataReader
			Dim SaldoActual As Double
			Dim debe As Double
			Dim haber As Double
			Dim referencia As String
			Dim mSaldo As Double
			Dim mImporte As Double

			mcConn.Open()

			If IdEntidad = 0 Then

				If EsProveedor Then
					mcComando = New SqlCommand("select * from [VISTA CTACTE] where (PAGO_CONTADO_B IS NULL OR PAGO_CONTADO_B <> 1) AND PROVEEDOR_B = 1 AND FECHA_PAGO <=@Hasta order by ID_CTACTE", mcConn)
				Else
					mcComando = New SqlCommand("select * from [VISTA CTACTE] where (PAGO_CONTADO_B IS NULL OR PAGO_CONTADO_B <> 1) AND  PROVEEDOR_B <> 1 AND FECHA_PAGO <=@Hasta order by ID_CTACTE", mcConn)
				End If

			Else

				mcComando = New SqlCommand("select * from [VISTA CTACTE] where (PAGO_CONTADO_B IS NULL OR PAGO_CONTADO_B <> 1) AND  ID_ENTIDAD=@IdEntidad and FECHA_PAGO <=@Hasta order by ID_CTACTE", mcConn)
				mcComando.Parameters.AddWithValue("@IdEntidad", If(IdEntidad, ""))

			End If
			mcComando.Parameters.AddWithValue("@Hasta", If(Hasta, ""))

			mcRegistro = mcComando.ExecuteReader

			If mcRegistro.HasRows = False Then

				mSaldo = 0.0

			Else

				mSaldo = 0.0
				Dim centinela As String = "?"

				Do While mcRegistro.Read

					referencia = mcRegistro.Item("REFERENCIA")
					SaldoActual = DEVOLVER_SALDO_ACTUAL(mcRegistro.Item("ID_ENTIDAD"))

					debe = CDbl(mcRegistro.Item("DEBE"))
					haber = CDbl(mcRegistro.Item("HABER"))

					Select Case mEntidad.TipoEntidad

						Case "Cliente"

							Select Case Mid(CStr(mcRegistro.Item("REFERENCIA")), 1, 4)

								' ANC- rows linked to a receipt subtract only HABER. Unlinked ANC-
								' rows move the balance by DEBE minus HABER.
								Case "ANC-"

									If CANTIDAD_REGISTROS("Select ID_CLIENTE,CONTROL from [VISTA RECIBOS-SALDOS] where ID_CLIENTE=" & mcRegistro.Item("ID_ENTIDAD") & " AND CONTROL='" & mcRegistro.Item("REFERENCIA") & "'") > 0 Then

										mImporte = 0
										mSaldo -= haber

									Else

										mSaldo += debe
										mSaldo -= haber
										mImporte = haber

									End If

								' RC-X and OP-X rows subtract the full TOTAL_REC or TOTAL_OP once
								' per document, without netting out anticipo lines as the report
								' does. Example: a receipt of 1000 lowers mSaldo by 1000 however
								' many rows it spans.
								Case "RC-X"

									If centinela <> mcRegistro.Item("REFERENCIA") Then

										Dim mdTotalRecibo As Double = DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,TOTAL_REC from [RECIBOS] where REFERENCIA='" & mcRegistro.Item("REFERENCIA") & "'", "TOTAL_REC")

										mSaldo -= mdTotalRecibo
										centinela = mcRegistro.Item("REFERENCIA")

									End If

								' ADC-, ACC- and unlisted customer prefixes all move the balance
								' by DEBE minus HABER. MIC- adds and removes the same amounts and
								' leaves the balance unchanged.
								Case "ADC-"

									mSaldo += debe
									mSaldo -= haber

								Case "ACC-"

									mSaldo += debe
									mSaldo -= haber

								Case "MIC-"

									mSaldo += debe
									mSaldo -= haber

									mSaldo -= debe
									mSaldo += haber

									mImporte = 0

								Case Else

									mSaldo += debe
									mSaldo -= haber

							End Select

						Case "Proveedor"

							Select Case Mid(CStr(mcRegistro.Item("REFERENCIA")), 1, 4)

								' ANP- rows linked to a payment order subtract DEBE. Unlinked ANP-
								' rows move the balance by HABER minus DEBE. In the report, an
								' unlinked ANP- row leaves the balance as it is.
								Case "ANP-"

									If CANTIDAD_REGISTROS("Select ID_PROVEEDOR,CONTROL from [VISTA OP-SALDOS] where ID_PROVEEDOR=" & mcRegistro.Item("ID_ENTIDAD") & " AND CONTROL='" & mcRegistro.Item("REFERENCIA") & "'") > 0 Then

										mImporte = 0
										mSaldo -= debe

									Else

										mSaldo -= debe
										mSaldo += haber
										mImporte = debe

									End If

								Case "OP-X"

									If centinela <> mcRegistro.Item("REFERENCIA") Then

										Dim mdTotalRecibo As Double = DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,TOTAL_OP from [OP] where REFERENCIA='" & mcRegistro.Item("REFERENCIA") & "'", "TOTAL_OP")

										mSaldo -= mdTotalRecibo
										centinela = mcRegistro.Item("REFERENCIA")

									End If

								' ADP-, ACP- and unlisted supplier prefixes move the balance by
								' HABER minus DEBE. MIP- cancels itself out.
								Case "ADP-"

									mSaldo -= debe
									mSaldo += haber

								Case "ACP-"

									mSaldo -= debe
									mSaldo += haber

								Case "MIP-"

									mSaldo -= debe
									mSaldo += haber

									mSaldo += debe
									mSaldo -= haber

									mImporte = 0

								Case Else

									mSaldo -= debe
									mSaldo += haber

							End Select

						Case "?"
							Stop
						Case Else
							Stop

					End Select

				Loop

			End If

			mcConn.Close()
			' The sign flip converts the sum to the caller's convention: mSaldo 600 is returned as
			' -600. With no rows the result is 0. On error the value -98654321.0 is returned
			' instead.
			DEVOLVER_SALDO_INICIAL = mSaldo * -1.0

		Catch

			PROCESAR_ERROR("DEVOLVER_SALDO_INICIAL", Err.Number, Err.Description, True, False)
			Err.Clear()
			DEVOLVER_SALDO_INICIAL = -98654321.0

		End Try

	End Function

	''************************************************************************/
	''*       Devuelve el total de pagos de un determinado cliente o '*/
	''*       proveedos a una fecha                      '*/
	''************************************************************************/
	Public Function DEVOLVER_PAGOS_A_FECHA_CONTADO(ByVal NroCuit As String, _
												 ByVal Fecha As String, Optional ByVal IdEntidad As String = "") As Double

		' Follows the same walk as DEVOLVER_SALDO_ACTUAL_A_FECHA, but over VISTA CTACTE rows with
		' PAGO_CONTADO_B = 1, so only cash-sale movements up to Fecha are totalled. It uses the
		' same RECIBOS-SALDOS lookup for customer receipts and the same global
		' ComprobanteAnterior, so consecutive calls affect each other in the same way.
		Try

			Dim mcConn As New SqlConnection(CadenaConexionSQLWindows)
			Dim mcComando As New SqlCommand
			Dim mcRegistro As SqlDataReader
			Dim SaldoActual As Double = 0.0

			mcConn.Open()

			Dim mcComando2 As SqlCommand
			Dim mcConn2 As SqlConnection
			Dim mcRegistro2 As SqlDataReader

			mcComando = New SqlCommand("Select ID_CTACTE,ID_ENTIDAD,NRO_CUIT,PROVEEDOR_B,FECHA_PAGO,DEBE,HABER,REFERENCIA from [VISTA CTACTE] where [NRO_CUIT]=@NroCuit and PROVEEDOR_B = " & Math.Abs(CInt(EsProveedor)) & " AND ID_ENTIDAD=@IdEntidad AND FECHA_PAGO <= @Fecha AND PAGO_CONTADO_B = 1 ORDER BY ID_CTACTE", mcConn)
			mcComando.Parameters.AddWithValue("@NroCuit", If(NroCuit, ""))
			mcComando.Parameters.AddWithValue("@IdEntidad", If(IdEntidad, ""))
			mcComando.Parameters.AddWithValue("@Fecha", If(Fecha, ""))
			mcRegistro = mcComando.ExecuteReader

			Do While mcRegistro.Read

				If EsProveedor Then

					SaldoActual -= mcRegistro.Item("HABER")
					SaldoActual += mcRegistro.Item("DEBE")

				Else

					If Mid(mcRegistro.Item("REFERENCIA").ToString, 1, 3) = "RC-" Then

						If mcRegistro.Item("REFERENCIA") <> ComprobanteAnterior Then

							Try

								mcConn2 = New SqlConnection(CadenaConexionSQLWindows)
								mcComando2 = New SqlCommand
								mcConn2.Open()
								' Same receipt-number extraction as above: characters 11 to 18 of
								' the reference, converted with CInt. A short or non-numeric
								' reference is caught by the inner Catch.
								mcComando2 = New SqlCommand("Select * from [RECIBOS-SALDOS] WHERE CONTROL LIKE('ANC-%') AND NRO_REC=" & CInt(Mid(mcRegistro.Item("REFERENCIA").ToString, 11, 8)) & " order by ID_RS", mcConn2)
								mcRegistro2 = mcComando2.ExecuteReader
								If mcRegistro2.HasRows Then

									Do While mcRegistro2.Read
										SaldoActual += mcRegistro2.Item("SALDO")
									Loop

								End If
								mcConn2.Close()

							Catch

								PantallaPrincipal.Cursor = Cursors.Default
								PROCESAR_ERROR("DEVOLVER_SALDO_ACTUAL_A_FECHA", Err.Number, Err.Description, True, False)
								Err.Clear()

							End Try

							ComprobanteAnterior = mcRegistro.Item("REFERENCIA")

						End If
					End If

					SaldoActual += mcRegistro.Item("HABER")
					SaldoActual -= mcRegistro.Item("DEBE")

				End If

			Loop

			mcConn.Close()

			DEVOLVER_PAGOS_A_FECHA_CONTADO = SaldoActual

		Catch

			PROCESAR_ERROR("DEVOLVER_PAGOS_A_FECHA_CONTADO", Err.Number, Err.Description, True, False)
			Err.Clear()
			DEVOLVER_PAGOS_A_FECHA_CONTADO = -987654321.0

		End Try

	End Function

	''************************************************************************/
	''*       Función que busca en la tabla CTACTE el saldo actual de una     '*/
	''*       entidad a una fecha determinada.                                '*/
	''************************************************************************/
	''*       Devuelve el saldo actual de acuerdo al parámetro "Proveedor"    '*/
	''*                                                  True: Proveedor      '*/
	''*                                                 False: Cliente        '*/
	''************************************************************************/
	Public Function DEVOLVER_SALDO_ACTUAL_ENTIDAD_A_FECHA(ByVal IdEntidad As String, _
															ByVal Fecha As String) As Double

		' Balance of one entity up to Fecha, filtered on FECHA_COMPROBANTE rather than FECHA_PAGO
		' and without a CUIT filter; otherwise it follows the same walk as
		' DEVOLVER_SALDO_ACTUAL_A_FECHA. The sum is negated on return, so a supplier walk
		' totalling DEBE minus HABER of 200 returns -200. REGISTRAR_SALDOS_PERIODO calls it twice
		' to split a period.
		Try

			Dim mcConn As New SqlConnection(CadenaConexionSQLWindows)
			Dim mcComando As New SqlCommand
			Dim mcRegistro As SqlDataReader
			Dim SaldoActual As Double = 0.0

			mcConn.Open()

			Dim mcComando2 As SqlCommand
			Dim mcConn2 As SqlConnection
			Dim mcRegistro2 As SqlDataReader

			mcComando = New SqlCommand("Select ID_CTACTE,ID_ENTIDAD,NRO_CUIT,PROVEEDOR_B,FECHA_PAGO,DEBE,HABER,REFERENCIA from [CTACTE] where PROVEEDOR_B = " & Math.Abs(CInt(EsProveedor)) & " AND ID_ENTIDAD=@IdEntidad AND FECHA_COMPROBANTE <= @Fecha ORDER BY ID_CTACTE", mcConn)
			mcComando.Parameters.AddWithValue("@IdEntidad", If(IdEntidad, ""))
			mcComando.Parameters.AddWithValue("@Fecha", If(Fecha, ""))
			mcRegistro = mcComando.ExecuteReader

			Do While mcRegistro.Read

				If EsProveedor Then

					SaldoActual -= mcRegistro.Item("HABER")
					SaldoActual += mcRegistro.Item("DEBE")

				Else

					If Mid(mcRegistro.Item("REFERENCIA").ToString, 1, 3) = "RC-" Then

						If mcRegistro.Item("REFERENCIA") <> ComprobanteAnterior Then

							Try

								mcConn2 = New SqlConnection(CadenaConexionSQLWindows)
								mcComando2 = New SqlCommand
								mcConn2.Open()
								mcComando2 = New SqlCommand("Select * from [RECIBOS-SALDOS] WHERE CONTROL LIKE('ANC-%') AND NRO_REC=" & CInt(Mid(mcRegistro.Item("REFERENCIA").ToString, 11, 8)) & " order by ID_RS", mcConn2)
								mcRegistro2 = mcComando2.ExecuteReader
								If mcRegistro2.HasRows Then

									Do While mcRegistro2.Read
										SaldoActual += mcRegistro2.Item("SALDO")
									Loop

								End If
								mcConn2.Close()

							Catch

								PantallaPrincipal.Cursor = Cursors.Default
								PROCESAR_ERROR("DEVOLVER_SALDO_ACTUAL_A_FECHA", Err.Number, Err.Description, True, False)
								Err.Clear()

							End Try

							ComprobanteAnterior = mcRegistro.Item("REFERENCIA")

						End If
					End If

					SaldoActual += mcRegistro.Item("HABER")
					SaldoActual -= mcRegistro.Item("DEBE")

				End If

			Loop

			mcConn.Close()

			DEVOLVER_SALDO_ACTUAL_ENTIDAD_A_FECHA = SaldoActual * -1.0

		Catch

			PROCESAR_ERROR("DEVOLVER_SALDO_ACTUAL_ENTIDAD_A_FECHA", Err.Number, Err.Description, True, False)
			Err.Clear()
			DEVOLVER_SALDO_ACTUAL_ENTIDAD_A_FECHA = -987654321.0

		End Try

	End Function

	''************************************************************************/
	''* Función que carga el reporte physycal RPT SALDOS con todos los datos '/
	''* de la cuenta corriente por cliente o proveedor.  Si los el parámetro'/
	''* IDEntidad es 0 entoces carga todas las cuenta corrientes de clientes'/
	''* o proveedores, según el valor de la variable Proveedor.  Se utiliza '/
	''* para la vista previa de Ctas Ctes                                   '/
	''************************************************************************/
	''* Parámetros: el Modo específica el contenido del informe.            '/
	''*                       Si el Modo es 0 = Retorna solo los saldos > 0 '/
	''*                       Si el Modo es 1 = Retorna solo los saldos < 0 '/
	''*                       Si el Modo es 2 = Retorna sin discriminar por '/
	''*                         saldo.  Este valor por defecto.             '/
	''************************************************************************/
	Public Function GENERAR_RPT_SALDOS(ByVal IdEntidad As String, _
									   ByVal Desde As String, _
									   ByVal Hasta As String, _
									   Optional ByVal Modo As Integer = 2) As Boolean

		' Walks the same rows with the same prefix rules as GENERAR_RPT_CTACTE_CON_ITEMS, using
		' SolamenteComprobantes as the equivalent flag. The final running balance is left in
		' SaldoActualCtaCte. When the range has no rows it only loads the entity details and
		' inserts nothing.
		Dim SaldoAnterior As Double
		Dim ImporteComprobante As Double

		Try

			Dim SolamenteComprobantes As Boolean = True
			Dim mcConn As New SqlConnection(CadenaConexionSQLWindows)
			Dim mcComando As New SqlCommand
			Dim mcRegistro As SqlDataReader
			Dim mStrUsuario As String
			Dim SaldoActual As Double
			Dim Referencia As String
			Dim Aviso As String = ""
			Dim mSQL As String
			Dim Debe As Double
			Dim Haber As Double
			Dim NoCargar As Boolean = False
			Dim Indice As Integer

			mcConn.Open()

			If IdEntidad = 0 Then

				If EsProveedor Then
					mcComando = New SqlCommand("select * from [VISTA CTACTE] where PROVEEDOR_B = 1 AND  FECHA_PAGO >=@Desde and FECHA_PAGO <=@Hasta order by ID_CTACTE", mcConn)
				Else
					mcComando = New SqlCommand("select * from [VISTA CTACTE] where PROVEEDOR_B <> 1 AND  FECHA_PAGO >=@Desde and FECHA_PAGO <=@Hasta order by ID_CTACTE", mcConn)
				End If

			Else

				If EsProveedor Then
					mcComando = New SqlCommand("select * from [VISTA CTACTE] where PROVEEDOR_B = 1 AND ID_ENTIDAD=@IdEntidad and FECHA_PAGO >=@Desde and FECHA_PAGO <=@Hasta order by ID_CTACTE", mcConn)
				Else
					mcComando = New SqlCommand("select * from [VISTA CTACTE] where PROVEEDOR_B <> 1 AND ID_ENTIDAD=@IdEntidad and FECHA_PAGO >=@Desde and FECHA_PAGO <=@Hasta order by ID_CTACTE", mcConn)
				End If
				mcComando.Parameters.AddWithValue("@IdEntidad", If(IdEntidad, ""))

			End If
			mcComando.Parameters.AddWithValue("@Desde", If(Desde, ""))
			mcComando.Parameters.AddWithValue("@Hasta", If(Hasta, ""))

			mcRegistro = mcComando.ExecuteReader
			mStrUsuario = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)

			If mcRegistro.HasRows = False Then

				DEVOLUCION_DETALLE_ENTIDAD_CTACTE(IdEntidad)

				If EsProveedor Then
					DEVOLUCION_DETALLE_ENTIDAD_PROVEEDOR(IdEntidad)
				Else
					DEVOLUCION_DETALLE_ENTIDAD_CLIENTE(IdEntidad)
				End If

			Else

				SaldoAnterior = 0.0
				Indice = 0

				Dim centinela As String = "?"

				Do While mcRegistro.Read

					Indice += 1

					Referencia = mcRegistro.Item("REFERENCIA")

					SaldoActual = DEVOLVER_SALDO_ACTUAL(mcRegistro.Item("ID_ENTIDAD"))

					NoCargar = False

					Select Case Modo

						Case 0

							If SaldoActual <= 0 Then
								NoCargar = True
							End If

						Case 1

							If SaldoActual >= 0 Then
								NoCargar = True
							End If

					End Select

					If Not NoCargar Then

						If IdEntidad = 0 Then
							DEVOLUCION_DETALLE_ENTIDAD_CTACTE(mcRegistro.Item("ID_ENTIDAD"))
						Else
							DEVOLUCION_DETALLE_ENTIDAD_CTACTE(IdEntidad)
						End If

						Debe = CDbl(mcRegistro.Item("DEBE"))
						Haber = CDbl(mcRegistro.Item("HABER"))

						Select Case mEntidad.TipoEntidad

							Case "Cliente"

								Select Case Mid(CStr(mcRegistro.Item("REFERENCIA")), 1, 4)

									' The prefix branches here repeat those of
									' GENERAR_RPT_CTACTE_CON_ITEMS case for case. A change to how
									' a prefix moves the balance has to be made in both functions,
									' and in DEVOLVER_SALDO_INICIAL where it applies.
									Case "ANC-"

										If CANTIDAD_REGISTROS("Select ID_CLIENTE,CONTROL from [VISTA RECIBOS-SALDOS] where ID_CLIENTE=" & mcRegistro.Item("ID_ENTIDAD") & " AND CONTROL='" & mcRegistro.Item("REFERENCIA") & "'") > 0 Then

											ImporteComprobante = 0
											SaldoAnterior -= Haber
											Aviso = "(Se utilizó en el recibo " & MASCARA_CEROS(DEVOLUCION_PRIMARIA_SQL("Select NRO_REC,CONTROL from [RECIBOS-SALDOS] where CONTROL='" & mcRegistro.Item("REFERENCIA") & "'", "NRO_REC"), 8) & " )"

										Else

											SaldoAnterior += Debe
											SaldoAnterior -= Haber
											ImporteComprobante = Haber
											Aviso = "(Según referencia comprobante)"

										End If

									Case "RC-X"

										If centinela <> mcRegistro.Item("REFERENCIA") Then

											Dim TotalReferencias As Double = Math.Abs(Math.Round(SUMAR_SQL("Select sum(SALDO) from [VISTA RECIBOS-SALDOS] where CONCEPTO='Anticipo Clientes' AND CONTROL='" & mcRegistro.Item("REFERENCIA") & "'"), 2))
											ImporteComprobante = DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,TOTAL_REC from [RECIBOS] where REFERENCIA='" & mcRegistro.Item("REFERENCIA") & "'", "TOTAL_REC")

											Haber = ImporteComprobante - TotalReferencias
											SaldoAnterior -= Haber
											centinela = mcRegistro.Item("REFERENCIA")

											Aviso = "(Según referencia comprobante)"

										End If

									Case "ADC-"

										SaldoAnterior += Debe
										SaldoAnterior -= Haber

										ImporteComprobante = Debe

										If mcRegistro.Item("CONCEPTO").ToString.Contains("SAL-") Then
											Aviso = "Remito " & Mid(mcRegistro.Item("CONCEPTO"), 63, 19)
										Else
											Aviso = mcRegistro.Item("CONCEPTO")
										End If

									Case "ACC-"

										SaldoAnterior += Debe
										SaldoAnterior -= Haber

										ImporteComprobante = Haber

										If mcRegistro.Item("CONCEPTO").ToString.Contains("ENT-") Then
											Aviso = "Remito " & Mid(mcRegistro.Item("CONCEPTO"), 63, 19)
										Else
											Aviso = mcRegistro.Item("CONCEPTO")
										End If

									Case "MIC-"

										SaldoAnterior += Debe
										SaldoAnterior -= Haber

										SaldoAnterior -= Debe
										SaldoAnterior += Haber

										ImporteComprobante = 0

									Case Else

										SaldoAnterior += Debe
										SaldoAnterior -= Haber

										ImporteComprobante = mcRegistro.Item("HABER") - mcRegistro.Item("DEBE")
										Aviso = mcRegistro.Item("CONCEPTO").ToString

								End Select

							Case "Proveedor"

								Select Case Mid(CStr(mcRegistro.Item("REFERENCIA")), 1, 4)

									Case "ANP-"

										If CANTIDAD_REGISTROS("Select ID_PROVEEDOR,CONTROL from [VISTA OP-SALDOS] where ID_PROVEEDOR=" & mcRegistro.Item("ID_ENTIDAD") & " AND CONTROL='" & mcRegistro.Item("REFERENCIA") & "'") > 0 Then

											ImporteComprobante = 0
											SaldoAnterior -= Debe
											Aviso = "(Se utilizó en la orden de pago " & MASCARA_CEROS(DEVOLUCION_PRIMARIA_SQL("Select NRO_OP,CONTROL from [OP-SALDOS] where CONTROL='" & mcRegistro.Item("REFERENCIA") & "'", "NRO_OP"), 8) & " )"

										Else

											ImporteComprobante = Debe
											Aviso = "(Según referencia comprobante)"

										End If

									Case "OP-X"

										If SolamenteComprobantes Then

											SaldoAnterior -= Debe
											SaldoAnterior += Haber

											ImporteComprobante = Debe - Haber

										Else

											If centinela <> mcRegistro.Item("REFERENCIA") Then

												Dim TotalReferencias As Double = Math.Abs(Math.Round(SUMAR_SQL("Select sum(SALDO) from [VISTA OP-SALDOS] where CONCEPTO='Anticipo a Proveedores' AND CONTROL='" & mcRegistro.Item("REFERENCIA") & "'"), 2))
												ImporteComprobante = DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,TOTAL_OP from [OP] where REFERENCIA='" & mcRegistro.Item("REFERENCIA") & "'", "TOTAL_OP")

												Debe = ImporteComprobante - TotalReferencias
												SaldoAnterior -= Debe
												Haber = 0
												centinela = mcRegistro.Item("REFERENCIA")
												Aviso = "(Según referencia comprobante)"

											End If

										End If

									Case "ADP-"

										SaldoAnterior -= Debe
										SaldoAnterior += Haber

										ImporteComprobante = Haber

										Aviso = mcRegistro.Item("CONCEPTO")

									Case "ACP-"

										SaldoAnterior -= Debe
										SaldoAnterior += Haber

										ImporteComprobante = Debe
										Aviso = mcRegistro.Item("CONCEPTO")

									Case "MIP-"

										SaldoAnterior += Debe
										SaldoAnterior -= Haber

										SaldoAnterior -= Debe
										SaldoAnterior += Haber

										ImporteComprobante = 0

									Case Else

										SaldoAnterior -= Debe
										SaldoAnterior += Haber

										ImporteComprobante = (mcRegistro.Item("HABER") - mcRegistro.Item("DEBE")) * -1
										Aviso = mcRegistro.Item("CONCEPTO").ToString

								End Select

							Case "?"
								Stop
							Case Else
								Stop

						End Select

						Dim mImporte As Double = ImporteComprobante

						If SolamenteComprobantes Then

							If mcRegistro.Item("REFERENCIA").ToString.StartsWith("MIP-") = False Then

								mSQL = "insert into [RPT SALDOS] (ENTIDAD,SALDO_INICIAL,SALDO_FINAL,SALDO_PERIODO,PROVEEDOR_B,ID_USUARIO) values ('" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA_PAGO"))) & "'," & "'" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA_VENCIMIENTO"))) & "'," & "'" & TEXTO_SQL(Referencia) & "'," & "'" & TEXTO_SQL(Aviso) & " -> Total Compr.: " & FORMATO_IMPORTE(CStr(mImporte)) & "'," & FORMATO_IMPORTE(CStr(Debe)) & "," & FORMATO_IMPORTE(CStr(Haber)) & "," & FORMATO_IMPORTE(CStr(Math.Round(SaldoAnterior, 2))) & "," & "'" & TEXTO_SQL(mEntidad.NombreEntidad) & "'," & "'" & TEXTO_SQL(mEntidad.Direccion) & "'," & "'" & TEXTO_SQL(mEntidad.Localidad) & "'," & "'" & TEXTO_SQL(mEntidad.CatIva) & "'," & "'" & TEXTO_SQL(mcRegistro.Item("NRO_CUIT")) & "'," & mStrUsuario & ")"
								If EJECUTAR_SQL(mSQL) = False Then
									Stop
								End If

							End If

						Else

							If Mid(mcRegistro.Item("REFERENCIA"), 1, 4) = "OP-X" And CANTIDAD_REGISTROS("Select REFERENCIA from [RPT CTACTE] WHERE REFERENCIA='" & mcRegistro.Item("REFERENCIA") & "'") > 0 Then
								' Pasar por alto los comprobantes repetidos.
								Continue Do
							End If

							If mcRegistro.Item("REFERENCIA").ToString.StartsWith("MIP-") = False Then

								mSQL = "insert into [RPT CTACTE] (FECHA_COMPROBANTE,FECHA_VENCIMIENTO,REFERENCIA,CONCEPTO,DEBE,HABER,SALDO,ENTIDAD,DIRECCION,LOCALIDAD,CAT_IVA,CUIT,ID_USUARIO) values ('" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA_PAGO"))) & "'," & "'" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA_VENCIMIENTO"))) & "'," & "'" & TEXTO_SQL(Referencia) & "'," & "'" & TEXTO_SQL(Aviso) & " -> Total Compr.: " & FORMATO_IMPORTE(CStr(mImporte)) & "'," & FORMATO_IMPORTE(CStr(Debe)) & "," & FORMATO_IMPORTE(CStr(Haber)) & "," & FORMATO_IMPORTE(CStr(Math.Round(SaldoAnterior, 2))) & "," & "'" & TEXTO_SQL(mEntidad.NombreEntidad) & "'," & "'" & TEXTO_SQL(mEntidad.Direccion) & "'," & "'" & TEXTO_SQL(mEntidad.Localidad) & "'," & "'" & TEXTO_SQL(mEntidad.CatIva) & "'," & "'" & TEXTO_SQL(mcRegistro.Item("NRO_CUIT")) & "'," & mStrUsuario & ")"
								If EJECUTAR_SQL(mSQL) = False Then
									Stop
								End If

							End If

						End If

					End If

				Loop

			End If

			mcConn.Close()

			SaldoActualCtaCte = SaldoAnterior
			GENERAR_RPT_SALDOS = True

		Catch

			PROCESAR_ERROR("GENERAR_RPT_SALDOS", Err.Number, Err.Description, True, False)
			Err.Clear()
			GENERAR_RPT_SALDOS = False

		End Try

	End Function

	''************************************************************************/
	''*       Registra en la tabla RPT SALDOS la información necesaria para   '*/
	''*       generar los sados a una fecha dada.                             '*/
	''************************************************************************/
	Public Function REGISTRAR_SALDOS_PERIODO(ByVal IdEntidad As String, _
											 ByVal desde As String, _
											ByVal hasta As String) As Object

		' Writes one RPT SALDOS row for an entity. SALDO_INICIAL is the balance up to desde,
		' SALDO_FINAL is the movement between desde and hasta, and SALDO_PERIODO is their sum,
		' which equals the balance up to hasta. Example: 400 up to desde and 650 up to hasta give
		' 400, 250 and 650. Each figure is rounded to 2 decimals.
		Dim mdSaldoDesde As Double = 0.0

		Try

			' These calls load the entity details before the balances are read. The row itself
			' takes its name from ENTIDADES below.
			DEVOLUCION_DETALLE_ENTIDAD_CTACTE(IdEntidad)

			If EsProveedor Then
				DEVOLUCION_DETALLE_ENTIDAD_PROVEEDOR(IdEntidad)
			Else
				DEVOLUCION_DETALLE_ENTIDAD_CLIENTE(IdEntidad)
			End If

			Dim mdSaldoHastaHasta As Double
			Dim mdSaldoAlmometVencimiento As Double = Math.Round(DEVOLVER_SALDO_ACTUAL_ENTIDAD_A_FECHA(IdEntidad, desde), 2)

			mdSaldoHastaHasta = Math.Round(DEVOLVER_SALDO_ACTUAL_ENTIDAD_A_FECHA(IdEntidad, hasta) - mdSaldoAlmometVencimiento, 2)

			mdSaldoDesde += Math.Round(mdSaldoAlmometVencimiento + mdSaldoHastaHasta, 2)

			' The entity name is read from ENTIDADES, with the ID inlined as a quoted string. The
			' row is tagged with IdUsuarioActivo rather than with the alias lookup used by the
			' other report builders.
			Dim mstrEntidad As String = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,ENTIDAD from [ENTIDADES] WHERE ID_ENTIDAD='" & TEXTO_SQL(IdEntidad) & "'", "ENTIDAD")
			Dim mProveedor As Integer

			If EsProveedor Then
				mProveedor = 1
			Else
				mProveedor = 0
			End If

			Dim mSQL As String = "insert into [RPT SALDOS] (ENTIDAD,SALDO_INICIAL,SALDO_FINAL,SALDO_PERIODO,PROVEEDOR_B,ID_USUARIO) values ('" & TEXTO_SQL(mstrEntidad) & "'," & FORMATO_IMPORTE(CStr(mdSaldoAlmometVencimiento)) & "," & FORMATO_IMPORTE(CStr(mdSaldoHastaHasta)) & "," & FORMATO_IMPORTE(CStr(mdSaldoDesde)) & "," & mProveedor & "," & IdUsuarioActivo & ")"
			If EJECUTAR_SQL(mSQL) = False Then
				Stop
			End If

		Catch

			' Only the Catch assigns a return value. On success nothing is assigned, so the Object
			' result is Nothing.
			PROCESAR_ERROR("REGISTRAR_SALDOS_PERIODO", Err.Number, Err.Description, True, False)
			Err.Clear()
			REGISTRAR_SALDOS_PERIODO = False

		End Try

	End Function

	''************************************************************************/
	''*       Función que repara los contraasientos por diferencias de saldos.'/
	''************************************************************************/
	''*       Devuelve el saldo actual de acuerdo al parámetro "Proveedor"    '*/
	''*                                                  True: Proveedor      '*/
	''*                                                 False: Cliente        '*/
	''************************************************************************/
	Public Function REPARAR_CONTRAASIENTOS(ByVal Proveedor As Boolean) As Boolean

		' Scans every entity's ledger on one side in FECHA_PAGO, ID order. For each FC or NC
		' document (FCP-/NCP- for suppliers, FCC-/NCC- for customers) it inserts a counter-entry
		' when its SALDADO_B and PAGO_CONTADO_B texts do not start with F and at most one CTACTE
		' row points at it through CONTROL. Along the way it sums the SALDO of the receipt or
		' payment-order lines of each RC- or OP- reference. It returns True when that sum is
		' non-zero, and also on any outer error.
		Try

			Dim mcConn As New SqlConnection(CadenaConexionSQLWindows)
			Dim mcComando As New SqlCommand
			Dim mcRegistro As SqlDataReader
			Dim SaldoActual As Double = 0.0
			Dim VectorReferencia() As String
			Dim ReferenciaAct As String
			Dim Registro As Integer
			Dim Numero, Compro As Integer
			Dim EsProveedorB As Integer

			mcConn.Open()

			mcComando = New SqlCommand("Select ID_CTACTE,ID_ENTIDAD,NRO_CUIT,PROVEEDOR_B,FECHA_PAGO,DEBE,HABER,REFERENCIA,SALDADO_B,PAGO_CONTADO_B from [VISTA CTACTE] where ID_ENTIDAD > 0 AND PROVEEDOR_B = " & Math.Abs(CInt(Proveedor)).ToString & " ORDER BY FECHA_PAGO,ID_CTACTE", mcConn)
			mcRegistro = mcComando.ExecuteReader

			' The shared ComprobanteAnterior is reset so that the first receipt or payment order
			' is counted. The Or ComprobanteAnterior = ? tests below allow the same.
			ComprobanteAnterior = "?"

			Dim CodigoPorFC As String
			Dim CodigoPorNC As String

			If Proveedor Then
				CodigoPorFC = "FCP-"
				CodigoPorNC = "NCP-"
				EsProveedorB = 1
			Else
				CodigoPorFC = "FCC-"
				CodigoPorNC = "NCC-"
				EsProveedorB = 0
			End If

			Do While mcRegistro.Read

				Registro = CInt(mcRegistro.Item("ID_CTACTE"))

				If Proveedor = False Then

					If Mid(mcRegistro.Item("REFERENCIA").ToString, 1, 3) = "RC-" Then

						If mcRegistro.Item("REFERENCIA") <> ComprobanteAnterior Or ComprobanteAnterior = "?" Then

							Try

								Dim mcConn2 As New SqlConnection(CadenaConexionSQLWindows)
								Dim mcComando2 As New SqlCommand
								Dim mcRegistro2 As SqlDataReader

								mcConn2.Open()
								' The lookup key joins two pieces of the reference as text. For
								' RC-X-0001-00001234, CInt of characters 6 to 9 gives 1, and
								' characters 11 to 18 are appended, so NRO_REC is compared with
								' 100001234. The payment-order branch builds NRO_OP the same way.
								mcComando2 = New SqlCommand("Select * from [RECIBOS-SALDOS] WHERE NRO_REC=" & CInt(Mid(mcRegistro.Item("REFERENCIA").ToString, 6, 4)) & Mid(mcRegistro.Item("REFERENCIA").ToString, 11, 8) & " order by ID_RS", mcConn2)
								mcRegistro2 = mcComando2.ExecuteReader

								If mcRegistro2.HasRows Then

									Do While mcRegistro2.Read
										' Subtracting SALDO times -1 adds SALDO, so a line of -50
										' lowers the total by 50.
										SaldoActual -= mcRegistro2.Item("SALDO") * -1
									Loop

								End If

								mcConn2.Close()
								ComprobanteAnterior = mcRegistro.Item("REFERENCIA")

							Catch

								PantallaPrincipal.Cursor = Cursors.Default
								PROCESAR_ERROR("suma saldos recibo", Err.Number, Err.Description, True, False)
								Err.Clear()

							End Try

						End If

					End If

				Else

					If Mid(mcRegistro.Item("REFERENCIA").ToString, 1, 3) = "OP-" Then

						If mcRegistro.Item("REFERENCIA") <> ComprobanteAnterior Or ComprobanteAnterior = "?" Then

							Try

								Dim mcConn2 As New SqlConnection(CadenaConexionSQLWindows)
								Dim mcComando2 As New SqlCommand
								Dim mcRegistro2 As SqlDataReader

								mcConn2.Open()
								mcComando2 = New SqlCommand("Select * from [OP-SALDOS] WHERE NRO_OP=" & CInt(Mid(mcRegistro.Item("REFERENCIA").ToString, 6, 4)) & Mid(mcRegistro.Item("REFERENCIA").ToString, 11, 8) & " order by ID_RS", mcConn2)
								mcRegistro2 = mcComando2.ExecuteReader

								If mcRegistro2.HasRows Then

									Do While mcRegistro2.Read
										SaldoActual -= mcRegistro2.Item("SALDO") * -1
									Loop

								End If

								mcConn2.Close()
								ComprobanteAnterior = mcRegistro.Item("REFERENCIA")

							Catch

								PantallaPrincipal.Cursor = Cursors.Default
								PROCESAR_ERROR("suma saldos orden de pago", Err.Number, Err.Description, True, False)
								Err.Clear()

							End Try

						End If

					End If

				End If

				' ToString of a Boolean gives True or False, and a DBNull gives an empty string.
				' Rows pass when both flags are True or empty, and are skipped when either flag is
				' False.
				If ((Mid(mcRegistro.Item("REFERENCIA").ToString, 1, 4) = CodigoPorFC Or Mid(mcRegistro.Item("REFERENCIA").ToString, 1, 4) = CodigoPorNC) And mcRegistro.Item("SALDADO_B").ToString.StartsWith("F") = False And mcRegistro.Item("PAGO_CONTADO_B").ToString.StartsWith("F") = False) Then

					' Documents already referenced through CONTROL by more than one CTACTE row of
					' the same entity are skipped.
					If CANTIDAD_REGISTROS("Select ID_ENTIDAD,CONTROL FROM [CTACTE] where ID_ENTIDAD=" & mcRegistro.Item("ID_ENTIDAD") & " AND CONTROL='" & mcRegistro.Item("REFERENCIA").ToString & "'") <= 1 Then

						If Proveedor Then
						Else

							' Customer documents are also skipped when either of the next two
							' ledger IDs is an ANC- row of the same entity whose HABER equals this
							' row's DEBE. They are also skipped when any ANC- row of the entity
							' has that HABER and a concept that names this document followed by
							' Por venta Contado RC-X-. Example: FCC-A-0001-00000075 splits on -
							' into A, 1 and 75, which MASCARA_CEROS rebuilds with widths 4 and 8
							' for the LIKE pattern.
							If CANTIDAD_REGISTROS("Select ID_CTACTE,ID_ENTIDAD,HABER,REFERENCIA FROM [CTACTE] where REFERENCIA LIKE('ANC-%') AND (ID_CTACTE=" & Registro + 1 & " OR ID_CTACTE=" & Registro + 2 & ") AND ID_ENTIDAD=" & mcRegistro.Item("ID_ENTIDAD") & " AND HABER='" & FORMATO_IMPORTE(mcRegistro.Item("DEBE").ToString) & "'") > 0 Then
								Continue Do
							End If

							VectorReferencia = Split(mcRegistro.Item("REFERENCIA"), "-")
							ReferenciaAct = VectorReferencia(1)
							Numero = CInt(VectorReferencia(2))
							Compro = CInt(VectorReferencia(3))

							If CANTIDAD_REGISTROS("Select ID_CTACTE,ID_ENTIDAD,HABER,REFERENCIA,CONCEPTO from [CTACTE] where CONCEPTO LIKE ('% " & ReferenciaAct & " " & MASCARA_CEROS(CStr(Numero), 4) & "-" & MASCARA_CEROS(CStr(Compro), 8) & " Por venta Contado RC-X-%') AND REFERENCIA LIKE('ANC-%') AND ID_ENTIDAD=" & mcRegistro.Item("ID_ENTIDAD") & " AND HABER='" & FORMATO_IMPORTE(mcRegistro.Item("DEBE").ToString) & "'") > 0 Then
								Continue Do
							End If

						End If

						Dim dHaber As Double
						Dim dDebe As Double

						' The counter-entry swaps sides. Supplier NCP- moves DEBE into HABER, and
						' other supplier documents move HABER into DEBE. Customer NCC- moves HABER
						' into DEBE, and other customer documents move DEBE into HABER. Example:
						' an FCC- row with DEBE 1210 gets a counter-entry with HABER 1210.
						If Proveedor Then

							If Mid(mcRegistro.Item("REFERENCIA").ToString, 1, 4) = "NCP-" Then

								dDebe = 0.0
								dHaber = mcRegistro.Item("DEBE")

							Else

								dDebe = mcRegistro.Item("HABER")
								dHaber = 0.0

							End If

						Else

							If Mid(mcRegistro.Item("REFERENCIA").ToString, 1, 4) = "NCC-" Then

								dHaber = 0.0
								dDebe = mcRegistro.Item("HABER")

							Else

								dHaber = mcRegistro.Item("DEBE")
								dDebe = 0.0

							End If

						End If

						' REFERENCIA is the original with the FC prefix replaced by AJU-, so NC
						' references keep their text. CONTROL holds the original reference,
						' SALDADO_B is 1, and FECHA_PAGO fills all three date columns. REF_CTACTE
						' and REF_CTACTE2 are left empty.
						Dim vSQL As String = "insert into [CTACTE] (NRO_CUIT,FECHA_PAGO,FECHA_COMPROBANTE,CONCEPTO,DEBE,HABER,REFERENCIA,CONTROL,PROVEEDOR_B,ID_ENTIDAD,SALDADO_B,FECHA_VENCIMIENTO,REF_CTACTE,REF_CTACTE2) values ('" & TEXTO_SQL(mcRegistro.Item("NRO_CUIT")) & "'," & "'" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA_PAGO"))) & "'," & "'" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA_PAGO"))) & "','Ajuste x sistema comprobante " & TEXTO_SQL(mcRegistro.Item("REFERENCIA")) & "'," & FORMATO_IMPORTE(CStr(dDebe)) & "," & FORMATO_IMPORTE(CStr(dHaber)) & "," & "'" & TEXTO_SQL(Replace(mcRegistro.Item("REFERENCIA"), CodigoPorFC, "AJU-")) & "'," & "'" & TEXTO_SQL(mcRegistro.Item("REFERENCIA")) & "'," & EsProveedorB & "," & mcRegistro.Item("ID_ENTIDAD") & "," & "1," & "'" & FORMATO_FECHA(CStr(mcRegistro.Item("FECHA_PAGO"))) & "'," & "''," & "''" & ")"
						If EJECUTAR_SQL(vSQL) = False Then
							Stop
						End If

					End If

				End If

			Loop

			mcConn.Close()

			' True when the accumulated SALDO total is non-zero and False only when it is exactly
			' zero. Floating-point sums that cancel on paper can leave a tiny remainder and count
			' as non-zero.
			REPARAR_CONTRAASIENTOS = Not (SaldoActual * -1.0 = 0.0)

		Catch

			PROCESAR_ERROR("DEVOLVER_SALDO_ACTUAL_ENTIDAD_A_FECHA", Err.Number, Err.Description, True, False)
			Err.Clear()
			REPARAR_CONTRAASIENTOS = True
			' Esta marcado para salir forzado

		End Try

	End Function

	''' <summary>
	''' Rewrites NRO_ENTIDAD of every ENTIDADES row using MASCARA_CEROS with width 8, issuing one
	''' UPDATE per row through EJECUTAR_SQL while this reader stays open on its own connection.
	''' Errors are cleared without calling PROCESAR_ERROR and give False. The function has no
	''' declared return type, so it returns Object.
	''' </summary>
	Public Function AJUSTAR_REF_ENTIDADES()

		Try

			Dim mcConn As New SqlConnection(CadenaConexionSQLWindows)
			Dim mcComando As New SqlCommand
			Dim mcRegistro As SqlDataReader
			Dim SaldoActual As Double = 0.0

			mcConn.Open()

			mcComando = New SqlCommand("Select * from [ENTIDADES]", mcConn)
			mcRegistro = mcComando.ExecuteReader

			Do While mcRegistro.Read

				If EJECUTAR_SQL("update ENTIDADES SET NRO_ENTIDAD='" & MASCARA_CEROS(CStr(mcRegistro.Item("NRO_ENTIDAD")), 8) & "' WHERE ID_ENTIDAD=" & mcRegistro.Item("ID_ENTIDAD")) = False Then
					Stop
				End If

			Loop

			mcConn.Close()
			AJUSTAR_REF_ENTIDADES = True

		Catch

			Err.Clear()
			AJUSTAR_REF_ENTIDADES = False

		End Try

	End Function

	''************************************************************************/
	''*       Devuelve el valor como texto con las comillas simples dobladas '*/
	''*       para incluirlo dentro de un literal de texto SQL.               '*/
	''************************************************************************/
	Private Function TEXTO_SQL(ByVal Valor As Object) As String

		' Nothing and DBNull both become an empty string, so reader values can be passed in
		' directly. Doubling single quotes keeps the value inside a quoted SQL literal: it's
		' becomes it''s, which SQL reads back as it's. CStr formats numbers and dates with the
		' current culture.
		If Valor Is Nothing OrElse IsDBNull(Valor) Then
			Return ""
		End If

		Return Replace(CStr(Valor), "'", "''")

	End Function

End Module
