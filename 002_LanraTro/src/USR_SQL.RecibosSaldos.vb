' Holds database helpers used by receipt, balance, notice and quote screens. Every function opens
' its own SqlConnection from CadenaConexionSQLWindows, runs one query, and turns the rows into a
' scalar: a text summary, a flag, a running balance, the next notice number, a summed count or a
' stored setting. Failures are reported through PROCESAR_ERROR and turned into a fallback value,
' so callers get a value back instead of an exception. The last function reads service rows and
' writes them into quote items, and also updates the Presupuestos grid.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Globalization

Partial Module USR_SQL
   
   ''' <summary>
   ''' Builds a four-line summary of the receipt: entity, formatted date, total and observations,
   ''' taken from the first matching row. If no row matches, the result is "...". If an error is
   ''' reported, the function returns Nothing, the default for String.
   ''' </summary>
   Public Function DEVOLUCION_DETALLE_REC(ByVal Referencia As String) As String
      Dim mCn As SqlConnection = New SqlConnection(CadenaConexionSQLWindows)
      Dim mSql As String
      Dim mDs As New DataSet
      Dim DetalleRec As String = "..."

      Try

         mSql = "Select * from [VISTA REC] where REFERENCIA=@Referencia"

         ' The connection is never opened here, because SqlDataAdapter.Fill opens a closed
         ' connection itself and closes it again afterwards.
         Dim SqlAdapter As New SqlDataAdapter(mSql, mCn)
         SqlAdapter.SelectCommand.Parameters.AddWithValue("@Referencia", If(Referencia, ""))
         SqlAdapter.Fill(mDs)


         Dim mTable As DataTable = mDs.Tables(0)

         If mTable.Rows.Count > 0 Then

            DetalleRec = mTable.Rows(0).Item("ENTIDAD").ToString & vbCrLf &
                                   "Fecha:   " & SIS_FuncionesGenerales.FORMATO_FECHA(mTable.Rows(0).Item("FECHA_REC").ToString) & vbCrLf &
                                   "Total: $ " & mTable.Rows(0).Item("TOTAL_REC").ToString & vbCrLf &
                                   "Obs. :   " & mTable.Rows(0).Item("OBSERVACIONES").ToString
         End If

         mTable = Nothing
         mDs = Nothing
         SqlAdapter = Nothing

         mCn.Close()
         mCn = Nothing

         Return DetalleRec
      Catch
         PROCESAR_ERROR("DEVOLUCION_DETALLE_REC", Err.Number, Err.Description, True, False)
         Err.Clear()
      End Try
   End Function

   ''' <summary>
   ''' Returns True when the receipt has no value rows, or when every row's TPE is one of the five
   ''' listed payment types. The first row with any other type stops the loop and returns False, and
   ''' so does any reported error.
   ''' </summary>
   Public Function HABILITA_ANULACION_REC(ByVal NroREC As String) As Boolean

      Dim HabilitarAnulacion As Boolean = True
      Dim mCn As SqlConnection = Nothing

      Try

         mCn = New SqlConnection(CadenaConexionSQLWindows)
         Dim cmd As New SqlCommand

         mCn.Open()

         cmd = New SqlCommand("SELECT NRO_REC,TPE from [VISTA RECIBOS-VALORES] WHERE NRO_REC=@NroREC", mCn)
         cmd.Parameters.AddWithValue("@NroREC", If(NroREC, ""))

         Dim dr As SqlDataReader = cmd.ExecuteReader()

         Do While dr.Read()

            ' The empty Case branches only mark the allowed types. Matching one of them simply
            ' moves on to the next row.
            Select Case dr("TPE")
               Case "Efectivo"
               Case "Retención"
               Case "Cheque"
               Case "Tarjeta Crédito"
               Case "Transferencia"
               Case Else
                  Return False
            End Select

         Loop

         Return HabilitarAnulacion
      Catch
         PROCESAR_ERROR("HABILITA_ANULACION_REC", Err.Number, Err.Description, True, False)
         Err.Clear()
         Return False
      Finally
         If mCn IsNot Nothing Then mCn.Close()
      End Try

   End Function

   ''' <summary>
   ''' Sums the pending lines of one entity and one CONTROL into a signed balance. The sign
   ''' convention depends on whether the entity is a supplier. On error the result is -1.
   ''' </summary>
   Public Function DEVOLVER_SALDO_ENTIDAD_COMPROBANTE(ByVal Entidad As String, ByVal Control As String, ByVal Proveedor As Boolean) As Double
      Dim cn As SqlConnection = Nothing

      Try

         cn = New SqlConnection(CadenaConexionSQLWindows)
         Dim cmd As New SqlCommand
         Dim SaldoEntidad As Double
         Dim dr As SqlDataReader

         cn.Open()
         ' PROVEEDOR_B is joined in as the literal 1 or 0, while the two text filters go in as
         ' parameters.
         cmd = New SqlCommand("SELECT ID_CTACTE,DEBE,HABER,CONTROL,ENTIDAD from [VISTA SALDOS PENDIENTES] WHERE ENTIDAD=@Entidad and CONTROL=@Control and PROVEEDOR_B=" & IIf(Proveedor = True, 1, 0), cn)
         cmd.Parameters.AddWithValue("@Entidad", If(Entidad, ""))
         cmd.Parameters.AddWithValue("@Control", If(Control, ""))
         dr = cmd.ExecuteReader()
         ' Math.Abs ignores the signs stored in DEBE and HABER, so the direction comes only from
         ' the branch. For a supplier, with DEBE 100 and HABER 250, the result is 150. For a
         ' customer with the same rows, the result is -150.
         Do While dr.Read()
            If Proveedor = True Then
               SaldoEntidad = SaldoEntidad - Math.Abs(dr("DEBE"))
               SaldoEntidad = SaldoEntidad + Math.Abs(dr("HABER"))
            Else
               SaldoEntidad = SaldoEntidad + Math.Abs(dr("DEBE"))
               SaldoEntidad = SaldoEntidad - Math.Abs(dr("HABER"))
            End If
         Loop
         cn.Close()

         Return SaldoEntidad

      Catch
         If cn IsNot Nothing Then cn.Close()
         PROCESAR_ERROR("DEVOLVER_SALDO_ENTIDAD_COMPROBANTE", Err.Number, Err.Description, True, False)
         Err.Clear()
         Return -1
      End Try
   End Function

   ''' <summary>
   ''' Does the same as DEVOLVER_SALDO_ENTIDAD_COMPROBANTE, but without the CONTROL filter. The
   ''' balance therefore covers every pending line of the entity on that side, and an error still
   ''' yields -1.
   ''' </summary>
   Public Function DEVOLVER_SALDO_ENTIDAD(ByVal Entidad As String, ByVal Proveedor As Boolean) As Double
      Dim cn As SqlConnection = Nothing

      Try

         cn = New SqlConnection(CadenaConexionSQLWindows)
         Dim cmd As New SqlCommand
         Dim SaldoEntidad As Double
         Dim dr As SqlDataReader

         cn.Open()
         cmd = New SqlCommand("SELECT ID_CTACTE,DEBE,HABER,CONTROL,ENTIDAD from [VISTA SALDOS PENDIENTES] WHERE ENTIDAD=@Entidad and PROVEEDOR_B=" & IIf(Proveedor = True, 1, 0), cn)
         cmd.Parameters.AddWithValue("@Entidad", If(Entidad, ""))
         dr = cmd.ExecuteReader()
         Do While dr.Read()
            If Proveedor = True Then
               SaldoEntidad = SaldoEntidad - Math.Abs(dr("DEBE"))
               SaldoEntidad = SaldoEntidad + Math.Abs(dr("HABER"))
            Else
               SaldoEntidad = SaldoEntidad + Math.Abs(dr("DEBE"))
               SaldoEntidad = SaldoEntidad - Math.Abs(dr("HABER"))
            End If
         Loop
         cn.Close()

         Return SaldoEntidad

      Catch
         If cn IsNot Nothing Then cn.Close()
         PROCESAR_ERROR("DEVOLVER_SALDO_ENTIDAD", Err.Number, Err.Description, True, False)
         Err.Clear()
         Return -1
      End Try
   End Function
   ''' <summary>
   ''' Proposes the next debit notice number. It takes the row with the highest ID_DC among rows
   ''' with DEBITO_B = 1 and N_B &lt;&gt; 1, and adds one to its NRO. For example, a last NRO of 57
   ''' gives 58. If an error is reported, the result is 0.
   ''' </summary>
   Public Function DEVOLUCION_PROXIMO_AD() As Integer

      Dim cn As SqlConnection = New SqlConnection(CadenaConexionSQLWindows)
      Dim mDs As New DataSet
      Dim UltimoAvisoDebito As Integer = 0

      Try
         ' The order is by ID_DC, not by NRO, so the newest inserted row decides the number.
         Dim SqlAdapter As New SqlDataAdapter("SELECT TOP 1 ID_DC,NRO,N_B,DEBITO_B FROM [AVISOS DC] where N_B <> 1 AND DEBITO_B = 1 ORDER BY ID_DC DESC", cn)
         SqlAdapter.Fill(mDs)

         Dim mTable As DataTable = mDs.Tables(0)

         If mTable.Rows.Count > 0 Then
            UltimoAvisoDebito = mTable.Rows(0).Item("NRO")
         Else
            ' With no debit notice yet, the stored key NRO_AD becomes the first number. The minus
            ' 1 here and the plus 1 on return cancel out, so a key of 100 returns 100.
            UltimoAvisoDebito = CDbl(CONTROL_CLAVE("NRO_AD", "N")) - 1
         End If

         mTable = Nothing
         mDs = Nothing
         SqlAdapter = Nothing

         cn.Close()
         cn = Nothing

         Return UltimoAvisoDebito + 1
      Catch
         PROCESAR_ERROR("DEVOLUCION_PROXIMO_AD", Err.Number, Err.Description, True, False)
         Err.Clear()
      End Try

   End Function

   ''' <summary>
   ''' Mirrors DEVOLUCION_PROXIMO_AD for credit notices, selecting rows with DEBITO_B &lt;&gt; 1.
   ''' When there are none, it starts from the key NRO_AC.
   ''' </summary>
   Public Function DEVOLUCION_PROXIMO_AC() As Integer

      Dim cn As SqlConnection = New SqlConnection(CadenaConexionSQLWindows)
      Dim mDs As New DataSet
      Dim UltimoAvisoCredito As Integer = 0

      Try
         Dim SqlAdapter As New SqlDataAdapter("SELECT TOP 1 ID_DC,NRO,N_B,DEBITO_B FROM [AVISOS DC] where N_B <> 1 AND DEBITO_B <> 1 ORDER BY ID_DC DESC", cn)
         SqlAdapter.Fill(mDs)

         Dim mTable As DataTable = mDs.Tables(0)

         If mTable.Rows.Count > 0 Then
            UltimoAvisoCredito = mTable.Rows(0).Item("NRO")
         Else
            UltimoAvisoCredito = CDbl(CONTROL_CLAVE("NRO_AC", "N")) - 1
         End If

         mTable = Nothing
         mDs = Nothing
         SqlAdapter = Nothing

         cn.Close()
         cn = Nothing

         Return UltimoAvisoCredito + 1
      Catch
         PROCESAR_ERROR("DEVOLUCION_PROXIMO_AC", Err.Number, Err.Description, True, False)
         Err.Clear()
      End Try

   End Function

   ''' <summary>
   ''' Adds up PAÑOS over the appointments that start between the first and last day of the given
   ''' week, and rounds the sum with CInt. CInt uses banker's rounding, so 2.5 becomes 2.
   ''' </summary>
   Public Function DEVOLUCION_NRO_PAÑOS_bak(ByVal NroSemana As Integer, ByVal Año As Integer) As Integer
      Dim cn As SqlConnection = Nothing
      Try
         Dim OPFUN As New KRN_FuncionesGenerales.FuncionesGenerales
         Dim FchInicioS As Date = GetFirstDayOfWeek(NroSemana, Año)
         Dim FchFinS As Date = GetLastDayOfWeek(NroSemana, Año)
         ' Both bounds are sent as text with a midnight time. The upper bound is therefore the
         ' very start of the last day.
         Dim FchInicio As String = Format(FchInicioS.ToString, "short date") & " 00:00:00"
         Dim FchFin As String = Format(FchFinS.ToString, "short date") & " 00:00:00"

         cn = New SqlConnection(CadenaConexionSQLWindows)
         Dim cmd As New SqlCommand

         Dim TotalPaños As Double = 0

         'Abro Conexión
         cn.Open()

         Dim dr As SqlDataReader

         cmd = New SqlCommand("SELECT * FROM [Appointments] where StartDate >= @FchInicio AND StartDate <= @FchFin ORDER BY StartDate", cn)
         cmd.Parameters.AddWithValue("@FchInicio", FchInicio)
         cmd.Parameters.AddWithValue("@FchFin", FchFin)
         dr = cmd.ExecuteReader()

         Do While dr.Read()
            ' A null PAÑOS makes CDbl throw, which sends control to the Catch and returns -1.
            TotalPaños = TotalPaños + CDbl(dr("PAÑOS"))
         Loop

         cn.Close()

         OPFUN = Nothing

         Return CInt(TotalPaños)
      Catch
         If cn IsNot Nothing Then cn.Close()
         PROCESAR_ERROR("DEVOLUCION_NRO_PAÑOS", Err.Number, Err.Description, True, False)
         Err.Clear()
         Return -1
      End Try
   End Function

   ''' <summary>
   ''' Finds the Monday of the week that contains FechaAproximada. It then sums PAÑOS for
   ''' appointments that start from that Monday up to midnight of the Saturday five days later.
   ''' </summary>
   Public Function DEVOLUCION_NRO_PAÑOS2(ByVal FechaAproximada As Date) As Double
      Dim cn As SqlConnection = Nothing
      Try

         Dim OPFUN As New KRN_FuncionesGenerales.FuncionesGenerales
         Dim FchInicio As String
         Dim FchFin As String

         Dim DiaSemana As Integer = FechaAproximada.DayOfWeek
         ' DayOfWeek is 0 for Sunday, so Sunday is moved to 7 to make Monday day 1. For example, a
         ' Wednesday (3) steps back 2 days, and a Sunday steps back 6 days to the Monday before
         ' it.
         If DiaSemana < 1 Then DiaSemana = DiaSemana + 7
         Dim DiasAnteriores As Integer = DiaSemana - 1

         Dim FchInicioS As Date = FechaAproximada.AddDays(-DiasAnteriores)
         Dim FchFinS As Date = DateAdd(DateInterval.Day, 5, FchInicioS)

         FchInicio = Format(FchInicioS.ToString, "short date") & " 00:00:00"
         FchFin = Format(FchFinS.ToString, "short date") & " 00:00:00"

         cn = New SqlConnection(CadenaConexionSQLWindows)
         Dim cmd As New SqlCommand
         Dim TotalPaños As Double = 0

         'Abro Conexión
         cn.Open()

         Dim dr As SqlDataReader

         cmd = New SqlCommand("SELECT * FROM [Appointments] where StartDate >= @FchInicio AND StartDate <= @FchFin ORDER BY StartDate", cn)
         cmd.Parameters.AddWithValue("@FchInicio", FchInicio)
         cmd.Parameters.AddWithValue("@FchFin", FchFin)
         dr = cmd.ExecuteReader()

         Do While dr.Read()
            ' Unlike the week-number version, this one skips null counts instead of failing on
            ' them.
            If IsDBNull(dr("PAÑOS")) = False Then
               TotalPaños = TotalPaños + CDbl(dr("PAÑOS"))
            End If
         Loop

         cn.Close()

         OPFUN = Nothing

         Return TotalPaños
      Catch
         If cn IsNot Nothing Then cn.Close()
         PROCESAR_ERROR("DEVOLUCION_NRO_PAÑOS2", Err.Number, Err.Description, True, False)
         Err.Clear()
         Return -1
      End Try
   End Function

   ''' <summary>
   ''' Reads a stored setting by key. It returns "?" when no row matches, the last row's VALOR when
   ''' several rows share the key, and "?E" on error, so callers can tell these cases apart.
   ''' </summary>
   Public Function LEER_VARIABLE(ByVal NombreVariable As String) As String
      Dim cn As SqlConnection = Nothing

      Try

         cn = New SqlConnection(CadenaConexionSQLWindows)
         Dim cmd As New SqlCommand
         Dim Valor As String = "?"
         Dim dr As SqlDataReader

         cn.Open()

         cmd = New SqlCommand("SELECT * from [VARIABLES] WHERE ID_CLAVE=@NombreVariable", cn)
         cmd.Parameters.AddWithValue("@NombreVariable", If(NombreVariable, ""))
         dr = cmd.ExecuteReader()

         Do While dr.Read()
            Valor = dr("VALOR").ToString
         Loop

         cn.Close()

         Return Valor
      Catch
         If cn IsNot Nothing Then cn.Close()
         PROCESAR_ERROR("LEER_VARIABLE", Err.Number, Err.Description, True, False)
         Err.Clear()
         Return "?E"
      End Try

   End Function
   ''' <summary>
   ''' Overwrites the value of an existing key. It does not insert missing keys, and it returns True
   ''' even when no row matched.
   ''' </summary>
   Public Function ESCRIBIR_VARIABLE(ByVal NombreVariable As String, ByVal Valor As String) As Boolean
      Dim cn As SqlConnection = Nothing

      Try

         cn = New SqlConnection(CadenaConexionSQLWindows)
         Dim cmd As New SqlCommand
         Dim dr As SqlDataReader

         cn.Open()

         cmd = New SqlCommand("UPDATE [VARIABLES] SET VALOR=@Valor where ID_CLAVE=@NombreVariable", cn)
         cmd.Parameters.AddWithValue("@Valor", If(Valor, ""))
         cmd.Parameters.AddWithValue("@NombreVariable", If(NombreVariable, ""))
         ' The UPDATE runs through ExecuteReader. The statement takes effect when the command
         ' executes, and the empty loop only drains the reader, which returns no rows.
         dr = cmd.ExecuteReader()

         Do
         Loop While dr.Read()

         ' Closing the connection also closes the open reader.
         cn.Close()
         Return True
      Catch
         If cn IsNot Nothing Then cn.Close()
         PROCESAR_ERROR("ESCRIBIR_VARIABLE", Err.Number, Err.Description, True, False)
         Err.Clear()
         Return False
      End Try

   End Function




   ''' <summary>
   ''' Copies each service row of the work order linked to IdPRE into [PRE ITEMS]. Each row becomes
   ''' a line with 21 percent VAT, and its new ID_IC is stored in the quote grid. The function
   ''' returns False when an insert reports failure or any error occurs, and True otherwise,
   ''' including when there are no rows.
   ''' </summary>
   Public Function TRANSFERIR_ITEMS_SERVICIOS_DETALLADO(ByVal IdPRE As String) As Boolean
      Dim cn As SqlConnection = Nothing

      Try

         cn = New SqlConnection(CadenaConexionSQLWindows)
         Dim cmd As New SqlCommand

         cn.Open()

         cmd = New SqlCommand("Select ID_PRE,ID_ARTICULO,DESCRIPCION,VALOR_UNI,IMPORTE,UNI_REAL from [VISTA OT SERVICIOS] where ID_PRE=@IdPRE", cn)
         cmd.Parameters.AddWithValue("@IdPRE", If(IdPRE, ""))

         Dim dr As SqlDataReader = cmd.ExecuteReader()

         Do While dr.Read()
            Try
               ' IdPRE is re-parsed as an invariant-culture integer before it is placed in the SQL
               ' text, so only digits reach the statement. A non-numeric IdPRE throws here, but
               ' only once at least one row exists.
               Dim IdPRENumero As String = Long.Parse(IdPRE, NumberStyles.Integer, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
               ' The VAT amount is VALOR_UNI times 0.21, so a unit value of 100 stores 21. The
               ' description has its quotes doubled because it is joined straight into the SQL
               ' text.
               If EJECUTAR_SQL("insert into [PRE ITEMS] (ID_PRE,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH,FUERA_B,ID_ACCION) values (" & IdPRENumero & "," & dr("ID_ARTICULO") & ",'" & Replace(dr("DESCRIPCION").ToString, "'", "''") & "'," & FORMATO_IMPORTE(dr("VALOR_UNI")) & "," & FORMATO_IMPORTE(dr("UNI_REAL")) & ",21" & "," & FORMATO_IMPORTE(CDbl(dr("VALOR_UNI")) * 0.21) & "," & FORMATO_IMPORTE(dr("IMPORTE")) & ",0" & ",0" & "," & DEVOLUCION_PRIMARIA("ACCIONES", "ACCION", "ID_ACCION", "SEGUN OT", True) & ")") = False Then Return False
               ' The newest ID_IC of this quote and article is written to the last grid row.
               Presupuestos.GridViewITEMS.SetRowCellValue(Presupuestos.GridViewITEMS.RowCount - 1, "ID_IC", DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_IC from [PRE ITEMS] where ID_PRE=@p0 and ID_ARTICULO=@p1 ORDER BY ID_IC DESC", IdPRENumero, dr("ID_ARTICULO")))
            Catch ex As Exception
               ' The inner error is wrapped with its full text and rethrown, then reported by the
               ' outer Catch. Items inserted for earlier rows stay in place, because no
               ' transaction covers the loop.
               Throw New Exception("system row: " + ex.ToString())
            End Try
         Loop

         Return True
      Catch
         PROCESAR_ERROR("TRANSFERIR_ITEMS_SERVICIOS_DETALLADO", Err.Number, Err.Description, True, False)
         Err.Clear()
         Return False
      Finally
         ' Finally closes the connection on every path, including the early Return False inside
         ' the loop.
         If cn IsNot Nothing Then cn.Close()
      End Try

   End Function

End Module
