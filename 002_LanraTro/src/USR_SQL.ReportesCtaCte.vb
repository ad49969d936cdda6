Imports System.Data.SqlClient
Imports System.Math
Partial Module USR_SQL

    ''' <summary>
    ''' Fills [RPT CTACTE] with one row per current-account movement of the entity, in
    ''' FECHA_COMPROBANTE then ID_CTACTE order, each carrying the running balance. The return value
    ''' comes from DEVOLVER_SALDO_RPT_CTACTE, which re-reads every row stored for the user, not only
    ''' the ones inserted here. It returns 0, the Double default, when an insert fails or an
    ''' exception is caught.
    ''' </summary>
    Public Function DEVOLVER_SALDO_ENTIDAD_CONTROL_RPT_CTACTE(ByVal IdEntidad As Integer, ByVal EsProveedor As Boolean) As Double
        Dim mConexion As SqlConnection = Nothing
        Try
            Dim Usuario As String
            ' The ALIAS looked up for msUsuarioActivo is joined unquoted into each INSERT as
            ' ID_USUARIO and is later passed to an Integer parameter, so it has to be numeric
            ' text. Otherwise the conversion throws and the function returns 0.
            Usuario = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)
            mConexion = New SqlConnection(CadenaConexionSQLWindows)
            Dim mComando As New SqlCommand
            Dim mDrDatos As SqlDataReader
            Dim Saldo As Double = 0, Debe As Double = 0, Haber As Double = 0, SentenciaSQL As String
            Dim EsContado As Integer, Contado As String
            ' These calls run before any row is read. The INSERTs below take ENTIDAD, DIRECCION,
            ' LOCALIDAD, CAT_IVA and CUIT from USR_VariablesGlobalesProyecto.mEntidad.
            DEVOLUCION_DETALLE_ENTIDAD_CTACTE(IdEntidad)
            If EsProveedor Then
                DEVOLUCION_DETALLE_ENTIDAD_PROVEEDOR(IdEntidad)
                Contado = ""
                mConexion.Open()
                mComando = New SqlCommand("Select * from [VISTA CTACTE] where ID_ENTIDAD=" & IdEntidad.ToString & " ORDER BY FECHA_COMPROBANTE,ID_CTACTE", mConexion)
                mDrDatos = mComando.ExecuteReader
                While mDrDatos.Read
                    ' The checks run in order. A REF_CTACTE2 that starts with "OP-X-" is cash
                    ' regardless of the flag. Next, a PAGO_CONTADO_B whose text is empty (null) or
                    ' starts with "F", as "False" does, is not cash. Any other text, such as
                    ' "True", is labelled "[Contado] ".
                    If mDrDatos.Item("REF_CTACTE2").ToString.StartsWith("OP-X-") Then
                        EsContado = 1
                        Contado = "[Contado op] "
                    ElseIf mDrDatos.Item("PAGO_CONTADO_B").ToString.StartsWith("F") Or mDrDatos.Item("PAGO_CONTADO_B").ToString = "" Then
                        Contado = ""
                        EsContado = 0
                    Else
                        Contado = "[Contado] "
                        EsContado = 1
                    End If
                    ' Saldo is signed DEBE minus HABER, accumulated in query order. Each stored
                    ' row holds the balance after that movement. Example: DEBE 100 and then HABER
                    ' 30 give SALDO 100 and then 70. Unlike DEVOLVER_SALDO_RPT_CTACTE, no absolute
                    ' value is taken here.
                    Haber = CDbl(mDrDatos.Item("HABER").ToString)
                    Debe = CDbl(mDrDatos.Item("DEBE").ToString)
                    Saldo -= CDbl(mDrDatos.Item("HABER").ToString)
                    Saldo += CDbl(mDrDatos.Item("DEBE").ToString)
                    ' The Contado label sits inside the same quoted string as CONCEPTO, so it
                    ' becomes a prefix of the concept text. Text columns have their quotes
                    ' doubled, while ID_USUARIO and CONTADO_B are written unquoted.
                    SentenciaSQL = "insert into [RPT CTACTE] (FECHA_COMPROBANTE,FECHA_VENCIMIENTO,REFERENCIA,CONCEPTO,DEBE,HABER,SALDO,ENTIDAD,DIRECCION,LOCALIDAD,CAT_IVA,CUIT,ID_USUARIO,CONTADO_B) values ('" & _
                    FORMATO_FECHA(mDrDatos.Item("FECHA_COMPROBANTE").ToString) & _
                    "','" & FORMATO_FECHA(mDrDatos.Item("FECHA_VENCIMIENTO").ToString) & _
                    "','" & mDrDatos.Item("REF_CTACTE").ToString.Replace("'", "''") & _
                    "','" & Contado & _
                    mDrDatos.Item("CONCEPTO").ToString.Replace("'", "''") & _
                    "'," & FORMATO_IMPORTE(CStr(Debe)) & _
                    "," & FORMATO_IMPORTE(CStr(Haber)) & _
                    "," & FORMATO_IMPORTE(CStr(Saldo)) & _
                    ",'" & Replace(USR_VariablesGlobalesProyecto.mEntidad.NombreEntidad, "'", "''") & _
                    "','" & Replace(USR_VariablesGlobalesProyecto.mEntidad.Direccion, "'", "''") & _
                    "','" & Replace(USR_VariablesGlobalesProyecto.mEntidad.Localidad, "'", "''") & _
                    "','" & Replace(USR_VariablesGlobalesProyecto.mEntidad.CatIva, "'", "''") & _
                    "','" & Replace(USR_VariablesGlobalesProyecto.mEntidad.Cuit, "'", "''") & _
                    "'," & Usuario & _
                    "," & EsContado & _
                    ")"
                    ' Exit Function returns 0 and keeps the rows already inserted in this run.
                    If Not EJECUTAR_SQL(SentenciaSQL) Then Exit Function
                End While
            Else
                ' The customer branch matches the supplier branch, except that the early cash test
                ' looks for the "RC-X-" prefix and uses the "[Contado Anticipo] " label.
                DEVOLUCION_DETALLE_ENTIDAD_CLIENTE(IdEntidad)
                Contado = ""
                mConexion.Open()
                mComando = New SqlCommand("Select * from [VISTA CTACTE] where ID_ENTIDAD=" & IdEntidad.ToString & " ORDER BY FECHA_COMPROBANTE,ID_CTACTE", mConexion)
                mDrDatos = mComando.ExecuteReader
                While mDrDatos.Read
                    If mDrDatos.Item("REF_CTACTE2").ToString.StartsWith("RC-X-") Then
                        EsContado = 1
                        Contado = "[Contado Anticipo] "
                    ElseIf mDrDatos.Item("PAGO_CONTADO_B").ToString.StartsWith("F") Or mDrDatos.Item("PAGO_CONTADO_B").ToString = "" Then
                        Contado = ""
                        EsContado = 0
                    Else
                        Contado = "[Contado] "
                        EsContado = 1
                    End If
                    Haber = CDbl(mDrDatos.Item("HABER").ToString)
                    Debe = CDbl(mDrDatos.Item("DEBE").ToString)
                    Saldo -= CDbl(mDrDatos.Item("HABER").ToString)
                    Saldo += CDbl(mDrDatos.Item("DEBE").ToString)
                    SentenciaSQL = "insert into [RPT CTACTE] (FECHA_COMPROBANTE,FECHA_VENCIMIENTO,REFERENCIA,CONCEPTO,DEBE,HABER,SALDO,ENTIDAD,DIRECCION,LOCALIDAD,CAT_IVA,CUIT,ID_USUARIO,CONTADO_B) values ('" & _
                    FORMATO_FECHA(mDrDatos.Item("FECHA_COMPROBANTE").ToString) & _
                    "','" & FORMATO_FECHA(mDrDatos.Item("FECHA_VENCIMIENTO").ToString) & _
                    "','" & mDrDatos.Item("REF_CTACTE").ToString.Replace("'", "''") & _
                    "','" & Contado & _
                    mDrDatos.Item("CONCEPTO").ToString.Replace("'", "''") & _
                    "'," & FORMATO_IMPORTE(CStr(Debe)) & _
                    "," & FORMATO_IMPORTE(CStr(Haber)) & _
                    "," & FORMATO_IMPORTE(CStr(Saldo)) & _
                    ",'" & Replace(USR_VariablesGlobalesProyecto.mEntidad.NombreEntidad, "'", "''") & _
                    "','" & Replace(USR_VariablesGlobalesProyecto.mEntidad.Direccion, "'", "''") & _
                    "','" & Replace(USR_VariablesGlobalesProyecto.mEntidad.Localidad, "'", "''") & _
                    "','" & Replace(USR_VariablesGlobalesProyecto.mEntidad.CatIva, "'", "''") & _
                    "','" & Replace(USR_VariablesGlobalesProyecto.mEntidad.Cuit, "'", "''") & _
                    "'," & Usuario & _
                    "," & EsContado & _
                    ")"
                    If Not EJECUTAR_SQL(SentenciaSQL) Then Exit Function
                End While
            End If
            ' The result is recomputed from the table rather than taken from Saldo. The two can
            ' differ when the table already held rows for this user or when DEBE or HABER values
            ' are negative.
            DEVOLVER_SALDO_ENTIDAD_CONTROL_RPT_CTACTE = DEVOLVER_SALDO_RPT_CTACTE(Usuario)
        Catch ex As Exception
            ' No Return here, so an exception yields 0.
            PROCESAR_ERROR("DEVOLVER_SALDO_ENTIDAD_CONTROL_RPT_CTACTE", Err.Number, Err.Description, True, False)
            Err.Clear()
        Finally
            If mConexion IsNot Nothing Then mConexion.Close()
        End Try
    End Function

    ''' <summary>
    ''' Sums the absolute DEBE and HABER of every [RPT CTACTE] row for the user and returns their
    ''' difference, so stored signs are ignored. Example: rows with DEBE -50 and HABER 20 give 50 -
    ''' 20 = 30. It returns -1 on error.
    ''' </summary>
    Public Function DEVOLVER_SALDO_RPT_CTACTE(ByVal IdUsuario As Integer) As Double
        Dim mConexion As SqlConnection = Nothing
        Try
            mConexion = New SqlConnection(CadenaConexionSQLWindows)
            Dim mComando As New SqlCommand
            Dim Debe As Double = 0, Haber As Double = 0
            Dim mDrDatos As SqlDataReader
            Dim SaldoFinal As Double = 0
            mConexion.Open()
            mComando = New SqlCommand("SELECT * from [RPT CTACTE] WHERE ID_USUARIO=" & IdUsuario, mConexion)
            mDrDatos = mComando.ExecuteReader
            While mDrDatos.Read
                Debe += Abs(mDrDatos.Item("DEBE"))
                Haber += Abs(mDrDatos.Item("HABER"))
            End While
            mConexion.Close()
            SaldoFinal = Debe - Haber
            DEVOLVER_SALDO_RPT_CTACTE = SaldoFinal
        Catch
            PROCESAR_ERROR("DEVOLVER_SALDO_RPT_CTACTE", Err.Number, Err.Description, True, False)
            If mConexion IsNot Nothing Then mConexion.Close()
            Err.Clear()
            Return -1
        End Try
    End Function


    ''' <summary>
    ''' Inserts the parameter only when PARAMETRO_SISTEMA returns "?" or "?E". These are the same
    ''' sentinels LEER_VARIABLE uses for a missing key and an error, so an existing parameter is
    ''' never overwritten.
    ''' </summary>
    Public Sub EXISTE_PARAMETRO_CREAR(ByVal Codigo As String, ByVal Sistema As String, ByVal Descripcion As String, _
      ByVal Tipo As String, ByVal Valor As String, ByVal Lista As String)

        Dim ValorActual As String = PARAMETRO_SISTEMA(Codigo)
        If ValorActual = "?E" Or ValorActual = "?" Then
            ' Descripcion fills the PARAMETRO column and Codigo fills CODIGO, so the argument
            ' order differs from the column order.
            Dim Troncal As String = "insert into [PARAMETROS SISTEMA] (SISTEMA,PARAMETRO,CODIGO,TIPO,VALOR,LISTA)" & _
                                    " values ('" & Sistema & _
                                    "','" & Descripcion & _
                                    "','" & Codigo & _
                                    "','" & Tipo & _
                                    "','" & Valor & _
                                    "','" & Lista & "')"

            ' Being a Sub, it cannot report failure to the caller, so a failed insert only breaks
            ' into the debugger.
            If Not EJECUTAR_SQL(Troncal) Then System.Diagnostics.Debugger.Break()
        End If
    End Sub

    ''' <summary>
    ''' Copies the [VISTA RPT05] rows for the entity type and the FECHA range, in ID_IC order, into
    ''' [RPT_05] tagged with IdUsuario. Desde and Hasta are passed as strings, so the server
    ''' converts them for the comparison. It returns True when nothing matches.
    ''' </summary>
    Public Function GENERAR_RPT05(ByVal IdUsuario As String, ByVal Desde As String, ByVal Hasta As String, ByVal TipoEntidad As String) As Boolean

        Dim SentenciaSQL As String
        Dim mConexion As SqlConnection = Nothing
        Try
            mConexion = New SqlConnection(CadenaConexionSQLWindows)
            Dim mComando As New SqlCommand
            Dim mDrDatos As SqlDataReader
            mConexion.Open()
            mComando = New SqlCommand("Select * from [VISTA RPT05] where TIPO_ENTIDAD=@TipoEntidad and FECHA >=@Desde AND FECHA <= @Hasta order by ID_IC", mConexion)
            mComando.Parameters.AddWithValue("@TipoEntidad", If(TipoEntidad, ""))
            mComando.Parameters.AddWithValue("@Desde", If(Desde, ""))
            mComando.Parameters.AddWithValue("@Hasta", If(Hasta, ""))
            mDrDatos = mComando.ExecuteReader
            If mDrDatos.HasRows = False Then
                'todos los campos vacios
            Else
                While mDrDatos.Read
                    Dim Cotnroller As String, CVenta As String
                    ' For suppliers, SINIESTRO and NROPRE are always written as 0. For customers
                    ' they are copied, and a null becomes "0".
                    If USR_VariablesGlobalesProyecto.EsProveedor Then
                        Cotnroller = "0"
                        CVenta = "0"
                    Else
                        If IsDBNull(mDrDatos.Item("SINIESTRO")) Then
                            CVenta = "0"
                        Else
                            CVenta = CStr(mDrDatos.Item("SINIESTRO"))
                        End If
                        If IsDBNull(mDrDatos.Item("NROPRE")) Then
                            Cotnroller = "0"
                        Else
                            ' NROPRE later goes through CInt, so non-numeric text throws there and
                            ' the function returns False.
                            Cotnroller = CStr(mDrDatos.Item("NROPRE"))
                        End If
                    End If
                    ' TALONARIO, NRO and NROPRE pass through CInt, and amounts pass through
                    ' FORMATO_IMPORTE. ENTIDAD, SINIESTRO, CODIGO, DETALLE and CC have their
                    ' quotes doubled, while FECHA, TC and LETRA are joined as they come.
                    SentenciaSQL = "insert into [RPT_05] " & _
                    "(ID_USUARIO,FECHA,TIPO,LETRA,TALONARIO,NRO,ENTIDAD,SINIESTRO,NROPRE,CODIGO,COSTO,DETALLE,CANTIDAD,PRECIVA,PRESIVA,CC) " & _
                    "values (" & IdUsuario & "," & _
                    "'" & mDrDatos.Item("FECHA") & "'," & _
                    "'" & mDrDatos.Item("TC") & "'," & _
                    "'" & mDrDatos.Item("LETRA") & "'," & CInt(mDrDatos.Item("TALONARIO")) & "," & CInt(mDrDatos.Item("NRO")) & "," & _
                    "'" & mDrDatos.Item("ENTIDAD").ToString.Replace("'", "''") & "'," & _
                    "'" & CVenta.Replace("'", "''") & "'," & CInt(Cotnroller) & "," & _
                    "'" & mDrDatos.Item("CODIGO").ToString.Replace("'", "''") & "'," & FORMATO_IMPORTE(CStr(mDrDatos.Item("COSTO"))) & "," & _
                    "'" & mDrDatos.Item("DETALLE").ToString.Replace("'", "''") & "'," & FORMATO_IMPORTE(CStr(mDrDatos.Item("CANTIDAD"))) & "," & _
                    FORMATO_IMPORTE(CStr(mDrDatos.Item("PRECIVA"))) & "," & FORMATO_IMPORTE(CStr(mDrDatos.Item("PRESIVA"))) & "," & "'" & mDrDatos.Item("CC").ToString.Replace("'", "''") & "'" & ")"

                    ' Stops at the first failed insert and returns False, leaving the rows already
                    ' written in [RPT_05].
                    If Not EJECUTAR_SQL(SentenciaSQL) Then Return False
                End While
            End If
            Return True
        Catch
            PROCESAR_ERROR("GENERAR_RPT05", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        Finally
            If mConexion IsNot Nothing Then mConexion.Close()
        End Try
    End Function

End Module
