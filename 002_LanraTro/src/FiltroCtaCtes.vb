' Collects a date range and entity choice for the current-account statement, fills the [RPT
' CTACTE] table with one row per movement of each selected entity, and opens the report on those
' rows. Load fills the entity lookup and fixes the customer/supplier type from EsProveedor. F11 or
' the save button run PROCESAR_CTACTES, which validates, clears this user's old report rows,
' writes new ones and configures Reportes. Only if it returns True is mbCancelar set to False. F12
' or the exit button set mbCancelar to True, so the caller can tell a cancelled form from a
' completed one.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Public Class FiltroCtaCtes
    Dim mbAND As Boolean = True
    Dim Filtro As String = ""

    Private Sub FiltroCtaCtes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Windows.Forms.Keys.F12
                CERRAR()
            Case Windows.Forms.Keys.F11
                GUARDAR()
        End Select
    End Sub

    Private Sub FiltroCtaCtes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CreateDataTableENTIDADES(False)
        Cursor.Current = Cursors.WaitCursor
        CreateDataTableENTIDADES(True)
        Cursor.Current = Cursors.Default
        ' The lookup's value member is ID_ENTIDAD, so this preselects the entity whose key is 1.
        GridLookUpEditENTIDAD.EditValue = 1
        GridLookUpEditENTIDAD.Select()
        ' The type radio mirrors EsProveedor and is then locked, so PROCESAR_CTACTES always sees
        ' index 0 for suppliers and 1 for customers.
        If EsProveedor = True Then RadioGroupTIPO.SelectedIndex = 0 Else RadioGroupTIPO.SelectedIndex = 1
        RadioGroupTIPO.Enabled = False
    End Sub

    ''' <summary>
    ''' The same table instance is passed to CARGAR_COMBOBOX on every reload, whether from Load or
    ''' from the scope radio.
    ''' </summary>
    Dim tbl As New DataTable("ENTIDADES")
    ''' <summary>
    ''' Picks the supplier or customer entity view from EsProveedor and binds it to the lookup with
    ''' ID_ENTIDAD as value and ENTIDAD_COMPLETA as display.
    ''' </summary>
    Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As DataTable

        If EsProveedor Then
            Return CARGAR_COMBOBOX(tbl, Me.GridLookUpEditENTIDAD, "VISTA ENTIDADES PROVEEDOR", "ID_ENTIDAD", "ENTIDAD_COMPLETA", "Entidad", False, Refrescar)
        Else
            Return CARGAR_COMBOBOX(tbl, Me.GridLookUpEditENTIDAD, "VISTA ENTIDADES CLIENTE", "ID_ENTIDAD", "ENTIDAD_COMPLETA", "Entidad", False, Refrescar)
        End If

    End Function

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        mbCancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        If PROCESAR_CTACTES() = False Then Exit Sub
        mbCancelar = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Index 0 means all entities, so the lookup is hidden. Index 1 reloads it with a refresh
    ''' before showing it again.
    ''' </summary>
    Private Sub RadioGroupENTIDAD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupENTIDAD.SelectedIndexChanged
        Select Case RadioGroupENTIDAD.SelectedIndex
            Case 0
                GridLookUpEditENTIDAD.Visible = False
            Case 1
                Cursor.Current = Cursors.WaitCursor
                CreateDataTableENTIDADES(True)
                Cursor.Current = Cursors.Default
                GridLookUpEditENTIDAD.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Leaving through Exit Function returns the Boolean default False, so GUARDAR keeps the form
    ''' open after any failed validation.
    ''' </summary>
    Private Function PROCESAR_CTACTES() As Boolean

        If txtDesde.Text = "" Or txtHasta.Text = "" Then
            XtraMessageBox.Show("Ingrese la fecha que falta.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If txtDesde.Text = "" Then
                txtDesde.Select()
                Exit Function
            Else
                txtHasta.Select()
                Exit Function
            End If
        End If
        If CDate(txtDesde.Text) > CDate(txtHasta.Text) Then
            XtraMessageBox.Show("La fecha inicial no puede ser mayor que la fecha final.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtDesde.Select()
            Exit Function
        End If

        Dim sEntidades As String
        ' Besides choosing a label, this resets EsProveedor and mEntidad.TipoEntidad, which the
        ' per-entity loop and the report parameters read later.
        Select Case Me.RadioGroupTIPO.SelectedIndex
            Case 0
                EsProveedor = True
                mEntidad.TipoEntidad = "Proveedor"
                sEntidades = "Entidades Proveedores ;"
            Case 1
                EsProveedor = False
                mEntidad.TipoEntidad = "Cliente"
                sEntidades = "Entidades Clientes ;"
            Case 2
                sEntidades = "Entidades Clientes y Proveedores ;"
        End Select

        ' The user ID is concatenated unquoted into the delete, every insert and the report
        ' filter. Clearing only this user's rows lets others keep their own report data.
        Dim msUsuario As String = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)
        If EJECUTAR_SQL("Delete from [RPT CTACTE] where ID_USUARIO=" & msUsuario) = False Then Exit Function
        Dim msEntidad As String = CStr(GridLookUpEditENTIDAD.EditValue)
        ' When all entities are chosen, "0" replaces the lookup value for the final balance
        ' lookups.
        If RadioGroupENTIDAD.SelectedIndex = 0 Then msEntidad = "0"
        Dim lectordar As SqlDataReader
        Dim lectordar2 As SqlDataReader
        ' Two connections are needed because the entity reader on cn2 stays open while each
        ' entity's movements are read. One SqlConnection without MARS can hold only one open
        ' reader.
        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Dim dar As New SqlCommand
        Dim cn2 As New SqlConnection(CadenaConexionSQLWindows)
        Dim dar2 As New SqlCommand
        Dim sWhere As String = ""
        cn2.Open()
        ' The entity query is chosen by type and scope. Any type index other than 0 takes the
        ' customer branch, and a single entity is bound through a parameter.
        If RadioGroupTIPO.SelectedIndex = 0 Then
            If RadioGroupENTIDAD.SelectedIndex = 0 Then
                '<TODOS LOS PROVEEDORES>
                dar2 = New SqlCommand("Select * from [ENTIDADES] where TIPO_ENTIDAD='Proveedor' ORDER BY ID_ENTIDAD", cn2)
                '</TODOS LOS PROVEEDORES>
            Else
                '<SOLO UN PROVEEDOR>
                'Paso-1) Busco los datos del Provedor en la Tabla Entidades:
                dar2 = New SqlCommand("Select * from [ENTIDADES] where TIPO_ENTIDAD='Proveedor' AND ID_ENTIDAD=@ID_ENTIDAD", cn2)
                dar2.Parameters.AddWithValue("@ID_ENTIDAD", GridLookUpEditENTIDAD.EditValue)
                '</SOLO UN PROVEEDOR>
            End If
        Else
            If RadioGroupENTIDAD.SelectedIndex = 0 Then
                '<TODOS LOS CLIENTES>
                dar2 = New SqlCommand("Select * from [ENTIDADES] where TIPO_ENTIDAD='Cliente' ORDER BY ID_ENTIDAD", cn2)
                '</TODOS LOS CLIENTES>
            Else
                '<SOLO UN CLIENTE>
                'Paso-1) Busco los datos del Cliente en la Tabla Entidades:
                dar2 = New SqlCommand("Select * from [ENTIDADES] where TIPO_ENTIDAD='Cliente' AND ID_ENTIDAD=@ID_ENTIDAD", cn2)
                dar2.Parameters.AddWithValue("@ID_ENTIDAD", GridLookUpEditENTIDAD.EditValue)
                '</SOLO UN CLIENTE>
            End If
        End If
        'msEntidad: Es el proveedor a Imprimir
        lectordar2 = dar2.ExecuteReader

        Dim Contador As Integer
        Dim dAcumulador As Double
        Dim dSaldoInicial As Double
        Dim dSaldoInicial2 As Double
        Dim msSQL As String
        Dim sLeyenda As String

        ' Each entity row fills mEntidad with name, address and tax data, and restarts the running
        ' balance at zero.
        While lectordar2.Read
            'Bucle-01
            dAcumulador = 0.0
            'Paso-2) Busco todos los comprobantes del Provedor en la Tabla CtaCte:
            If EsProveedor = True Then
                DEVOLUCION_DETALLE_ENTIDAD_PROVEEDOR(lectordar2("ID_ENTIDAD").ToString)
                mEntidad.TipoEntidad = "Proveedor"
            Else
                DEVOLUCION_DETALLE_ENTIDAD_CLIENTE(lectordar2("ID_ENTIDAD").ToString)
                mEntidad.TipoEntidad = "Cliente"
            End If
            '***Cargar columna "SALDO_INICIAL":
            dSaldoInicial = DEVOLVER_SALDO_INICIAL(lectordar2("ID_ENTIDAD").ToString, CStr(DateAdd(DateInterval.Day, -1, CDate(txtDesde.Text))))
            dSaldoInicial2 = DEVOLVER_SALDO_INICIAL(lectordar2("ID_ENTIDAD").ToString, CStr(DateAdd(DateInterval.Day, 0, CDate(txtHasta.Text))))
            '***Cargar columna "SALDO_TOTAL":
            'Paso-3) Grabo en la tabla de Reportes:
            msSQL = "Select * from [VISTA CTACTE] where ID_ENTIDAD=@ID_ENTIDAD ORDER BY ID_ENTIDAD,ID_CTACTE"
            Try
                ' cn is reopened for every entity and closed after its movements. Inserts go
                ' through EJECUTAR_SQL, not this connection.
                cn.Open()
                dar = New SqlCommand(msSQL, cn)
                dar.Parameters.AddWithValue("@ID_ENTIDAD", lectordar2("ID_ENTIDAD"))
                lectordar = dar.ExecuteReader
                While lectordar.Read
                    ' Cash-advance sales are flagged as cash and never enter the running balance,
                    ' because accumulation happens only in the Else branch.
                    If lectordar("CONCEPTO").ToString.Contains("Por venta Contado RC-X-") = True Then
                        Contador = 1 'Es un pago contado.
                        sLeyenda = "[Contado Anticipo] "
                    Else
                        ' An empty PAGO_CONTADO_B or one starting with "F" marks a credit
                        ' movement. Any other value marks a cash payment.
                        If lectordar("PAGO_CONTADO_B").ToString.StartsWith("F") = True Or lectordar("PAGO_CONTADO_B").ToString = "" Then
                            sLeyenda = ""
                            Contador = 0
                        Else
                            sLeyenda = "[Contado] "
                            Contador = 1 'Es un pago contado.
                        End If
                        ' Example: DEBE 100 gives a running balance of 100, then HABER 40 gives
                        ' 60. A later cash row with DEBE 50 and HABER 50 is still inserted, but
                        ' with balance 60 unchanged.
                        If Contador <> 1 Then
                            dAcumulador += lectordar("DEBE").ToString
                            dAcumulador -= lectordar("HABER").ToString
                        End If
                    End If
                    ' Text fields have single quotes doubled, dates and amounts pass through
                    ' FORMATO_FECHA and FORMATO_IMPORTE, and CONTADO_B receives the 0/1 cash flag.
                    msSQL = "insert into [RPT CTACTE] (FECHA_COMPROBANTE,FECHA_VENCIMIENTO,REFERENCIA,CONCEPTO,DEBE,HABER,SALDO,ENTIDAD,DIRECCION,LOCALIDAD,CAT_IVA,CUIT,ID_USUARIO,SALDO_INICIAL,SALDO_TOTAL,CONTADO_B) values (" _
                    & "'" & FORMATO_FECHA(lectordar("FECHA_COMPROBANTE").ToString) & "','" & FORMATO_FECHA(lectordar("FECHA_VENCIMIENTO").ToString) & "','" & Replace(lectordar("REF_CTACTE").ToString, "'", "''") & "','" & sLeyenda & Replace(lectordar("CONCEPTO").ToString, "'", "''") & "'," _
                    & FORMATO_IMPORTE(lectordar("DEBE").ToString) & "," & FORMATO_IMPORTE(lectordar("HABER").ToString) & "," & FORMATO_IMPORTE(CStr(dAcumulador)) & ",'" _
                    & Replace(mEntidad.NombreEntidad, "'", "''") & "','" & Replace(mEntidad.Direccion, "'", "''") & "','" & Replace(mEntidad.Localidad, "'", "''") & "','" & Replace(mEntidad.CatIva, "'", "''") & "','" & Replace(mEntidad.Cuit, "'", "''") & "'," & msUsuario & "," & FORMATO_IMPORTE(CStr(dSaldoInicial)) & "," & FORMATO_IMPORTE(CStr(dSaldoInicial2)) & "," & Contador & ")"
                    ' Throwing here sends a failed insert to the same Catch as database errors.
                    If EJECUTAR_SQL(msSQL) = False Then Throw New Exception("No se pudo grabar el reporte.")
                End While
                cn.Close()
            Catch ex As Exception
                ' On failure both connections are disposed and False keeps the form open. Rows
                ' already inserted stay until the next run's delete for this user.
                PROCESAR_ERROR("PROCESAR_CTACTES", Err.Number, Err.Description, True, False)
                Err.Clear()
                cn.Dispose()
                cn2.Dispose()
                Return False
            End Try
        End While
        cn2.Close()
        cn.Dispose()
        cn2.Dispose()

        Dim msFechaHasta As String
        Dim msDiaHasta As String
        Dim msMesHasta As String
        Dim msFechaDesde As String
        Dim msDiaDesde As String
        Dim msMesDesde As String
        Dim sWhere2 As Object
        ' The year, month and day are split out without leading zeros to build the report's
        ' Date(year,month,day) range on FECHA_COMPROBANTE.
        msFechaDesde = CDate(txtDesde.Text).Year.ToString
        msMesDesde = CDate(txtDesde.Text).Month.ToString
        msDiaDesde = CDate(txtDesde.Text).Day.ToString
        msFechaHasta = CDate(txtHasta.Text).Year.ToString
        msMesHasta = CDate(txtHasta.Text).Month.ToString
        msDiaHasta = CDate(txtHasta.Text).Day.ToString
        sWhere2 = "{RPT_CTACTE.FECHA_COMPROBANTE} in Date(" & msFechaDesde & "," & msMesDesde & "," & msDiaDesde & " ) to Date(" & msFechaHasta & "," & msMesHasta & "," & msDiaHasta & ") "

        Cursor = Cursors.WaitCursor
        ' msEntidad is the lookup value, or 0 when all entities are selected, which gives the
        ' balances of every entity of the type.
        dSaldoInicial = DEVOLVER_SALDO_INICIAL(msEntidad, CStr(DateAdd(DateInterval.Day, -1, CDate(txtDesde.Text))))
        Cursor = Cursors.Default

        ' The report is limited to this user's rows within the date range. The two parameter
        ' strings differ only in DETALLADO, which is F for detail index 0 and V otherwise.
        With Reportes
            .RPT_Name = PathRPT & "CtaCteEntidad3.rpt"
            .RPT_FiltroSQL = "{RPT_CTACTE.ID_USUARIO}=" & msUsuario & " and " & sWhere2
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            If Me.RadioGroupDETALLE.SelectedIndex = 0 Then
                ' ESPROVEEDOR is V or F. TOTAL_SALDO is formatted with the current culture's
                ' currency format, while SALDO_INICIAL is plain CStr text.
                .RPT_Parametros = "ESPROVEEDOR=" & IIf(EsProveedor, "V", "F").ToString & "&DETALLADO=" & "F" & "&EMPRESA=" & msEmpresa & "&TITULO_EMPRESA=" & msTituloEmpresa & "&TITULO=" & "Resumen de Cuenta" & "&SUBTITULO=" & "(Fecha de pago desde el " & txtDesde.Text & " al " & txtHasta.Text & ")" & "&SALDO_INICIAL=" & CStr(dSaldoInicial) & "&TOTAL_SALDO=" & DEVOLVER_SALDO_INICIAL(msEntidad, CStr(DateAdd(DateInterval.Day, 0, CDate(txtHasta.Text)))).ToString("C2")
            Else
                .RPT_Parametros = "ESPROVEEDOR=" & IIf(EsProveedor, "V", "F").ToString & "&DETALLADO=" & "V" & "&EMPRESA=" & msEmpresa & "&TITULO_EMPRESA=" & msTituloEmpresa & "&TITULO=" & "Resumen de Cuenta" & "&SUBTITULO=" & "(Fecha de pago desde el " & txtDesde.Text & " al " & txtHasta.Text & ")" & "&SALDO_INICIAL=" & CStr(dSaldoInicial) & "&TOTAL_SALDO=" & DEVOLVER_SALDO_INICIAL(msEntidad, CStr(DateAdd(DateInterval.Day, 0, CDate(txtHasta.Text)))).ToString("C2")
            End If
            .ShowDialog()
        End With

        ' True is returned only after the report dialog closes, and only then does GUARDAR mark
        ' the form as not cancelled.
        Return True

    End Function

End Class
