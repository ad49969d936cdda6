Imports DevExpress.XtraEditors

Public Class AnularComprobante
    
    Private tblEntidades As New DataTable("ENTIDADES")
    Dim m_cancelar As Boolean = False

    ''' <summary>
    ''' Runs when the field loses focus and rewrites the talonario text through MASCARA_CEROS with
    ''' width 4, so the value is already normalised when ANULAR_COMPROBANTE puts it into the
    ''' reference.
    ''' </summary>
    Private Sub txtNroTalonario_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNroTalonario.LostFocus
        txtNroTalonario.Text = MASCARA_CEROS(txtNroTalonario.Text, 4)
    End Sub

    ''' <summary>
    ''' Same normalisation for the comprobante number, with width 8, before it becomes the last
    ''' segment of the reference.
    ''' </summary>
    Private Sub txtNroComprobante_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNroComprobante.LostFocus
        txtNroComprobante.Text = MASCARA_CEROS(txtNroComprobante.Text, 8)
    End Sub

    ''' <summary>
    ''' Returns True only after an annulment completes; every failed check, cancelled prompt or
    ''' failed statement leaves the function with the default False, which GUARDAR uses to keep the
    ''' form open. Checks run in this order: permission, required fields, existence, already
    ''' annulled, approved electronic document, IVA period, references, then a typed confirmation.
    ''' </summary>
    Private Function ANULAR_COMPROBANTE() As Boolean

        Dim Ejercicio As String
        Dim MesFiscal As String
        Dim TC As String = ""
        Dim TCceros As String = ""
        Dim SUB_MODULO As String = ""
        Dim NroCP As String

        'validaciones
        If txtCircuito.Text = "Ventas" Then
            If AUTORIZAR_PERMISO("VE_ANUL_COMP") = False Then
                XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If
        Else
            If AUTORIZAR_PERMISO("CP_ANUL_COMP") = False Then
                XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If
        End If

        ' SUB_MODULO becomes part of the reference and also decides, further down, whether the
        ' document is flagged as annulled ("C") or deleted ("P").
        If txtCircuito.Text = "Ventas" Then SUB_MODULO = "C" Else SUB_MODULO = "P"

       ''verificar tipo de comprobante 27/12/2016
        Select Case txtTC.Text
            Case "Factura"
                If USR_VariablesGlobalesProyecto.EnNegro Then
                    TC = "DI"
                Else
                    TC = "FC"
                End If
            Case "Nota de Crédito"
                If USR_VariablesGlobalesProyecto.EnNegro Then
                    TC = "CI"
                Else
                    TC = "NC"
                End If
            Case "Nota de Débito"
                If USR_VariablesGlobalesProyecto.EnNegro Then
                    TC = "NI"
                Else
                    TC = "ND"
                End If
        End Select

        ' Each message box has only an OK button, so the condition holds whenever it is shown:
        ' focus moves to the empty field and the function exits with False.
        If txtCircuito.Text = "" Then
            If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                txtCircuito.Select() : Exit Function
            End If
        End If
        If txtTC.Text = "" Then
            If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                txtTC.Select() : Exit Function
            End If
        End If
        If txtNroTalonario.Text = "" Then
            If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                txtNroTalonario.Select() : Exit Function
            End If
        End If
        If txtNroComprobante.Text = "" Then
            If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                txtNroComprobante.Select() : Exit Function
            End If
        End If

        ' Reference layout is TC+SUB_MODULO-LETRA-talonario-number. For example, Factura in Ventas
        ' with letter "A", talonario "0001" and number "00000123" gives "FCC-A-0001-00000123".
        ' Single quotes are doubled because the values are placed inside SQL string literals.
        TCceros = TC & SUB_MODULO & "-" & txtLETRA.Text.Replace("'", "''") & "-" & txtNroTalonario.Text.Replace("'", "''") & "-" & txtNroComprobante.Text.Replace("'", "''")

        ' The document is matched by reference plus the entity chosen in the lookup, and EditValue
        ' is concatenated as a number, so the query needs an entity selected. A result of "..."
        ' from DEVOLUCION_PRIMARIA_SQL is treated as not found.
        NroCP = DEVOLUCION_PRIMARIA_SQL("Select ID_CP,REFERENCIA from [CP] where REFERENCIA='" & TCceros & "' AND ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue, "ID_CP")

        If NroCP = "..." Then
            If XtraMessageBox.Show("El comprobante solicitado no existe en el sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                txtCircuito.Select() : Exit Function
            End If
        End If

        ' Ejercicio is reused here to hold the ANULADA_B flag as text. Both the English and the
        ' Spanish spelling of true count as already annulled.
        Ejercicio = DEVOLUCION_PRIMARIA_SQL("Select ANULADA_B,REFERENCIA from [CP] where REFERENCIA='" & TCceros & "' AND ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue, "ANULADA_B")

        If Ejercicio = "True" Or Ejercicio = "Verdadero" Then
            If XtraMessageBox.Show("El comprobante solicitado ya se encuentra anulado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                txtCircuito.Select() : Exit Function
            End If
        End If

        '06/12/2016 COMPROBANTE ELECTRONICO APROBADO POR AFIP
        If USR_VariablesGlobalesProyecto.EsProveedor = False Then
            ' Applies only when EsProveedor is False: any row for this reference with
            ' ERROR_FE='Aprobado' stops the annulment before the period check.
            If CANTIDAD_REGISTROS("Select REFERENCIA,ERROR_FE from [CP] where REFERENCIA='" & TCceros & "' AND ERROR_FE='Aprobado' AND ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue) > 0 Then
                XtraMessageBox.Show("No se puede anular un comprobante electrónico aprobado por AFIP, este proceso NO se puede realizar.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If
        End If

        'período de IVA
        MesFiscal = DEVOLUCION_PRIMARIA_SQL("Select MES_FISCAL,REFERENCIA from [CP] where REFERENCIA='" & TCceros & "' AND ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue, "MES_FISCAL")
        Ejercicio = DEVOLUCION_PRIMARIA_SQL("Select AÑO_FISCAL,REFERENCIA from [CP] where REFERENCIA='" & TCceros & "' AND ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue, "AÑO_FISCAL")
        Dim FechaCP As Date = "01/" & MASCARA_CEROS(MesFiscal, 2) & "/" & MASCARA_CEROS(Ejercicio, 4)

        ' Called before MesIvaCompra and AñoIvaCompra are read, so the cutoff date uses the values
        ' those globals hold after it runs.
        ULTIMO_PERIODO_IVA_ABIERTO()

        Dim FechaIVACOMPRAS As Date = "01/" & MASCARA_CEROS(USR_VariablesGlobalesProyecto.MesIvaCompra, 2) & "/" & MASCARA_CEROS(USR_VariablesGlobalesProyecto.AñoIvaCompra, 4)
        ' Both dates are parsed, formatted as dd/MM/yyyy and converted back, so the comparison
        ' below is by calendar day. A period equal to or later than the open IVA period may be
        ' annulled; an earlier one goes to the closed-period message.
        Dim fechax As Date = DateTime.Parse(FechaCP)
        Dim FechaIVACOMPRASx As Date = DateTime.Parse(FechaIVACOMPRAS)
        Dim FechaCPS As String = fechax.ToString("dd/MM/yyyy")
        Dim FechaIVACOMPRASS As String = FechaIVACOMPRASx.ToString("dd/MM/yyyy")

        If CDate(FechaCPS) >= CDate(FechaIVACOMPRASS) Then
            'controlar referencias
            If CANTIDAD_REGISTROS("Select CONTROL from [VISTA OP-SALDOS] where CONTROL='" & TCceros & "' AND ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & " AND ANULADO_B <> 1") > 0 Then
                XtraMessageBox.Show("No se puede anular este comprobante, el mismo posee referencias a otros comprobantes, este proceso NO se puede realizar.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If
            'bloqueos ok
            If XtraMessageBox.Show("Confirma ANULAR el comprobante ?, este proceso NO se puede revertir.", "Anulación Comprobante", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Second confirmation: the user must type the number shown in brackets. Input that
                ' is not numeric, is zero or does not match exits with False, and nothing has been
                ' changed at that point.
                Dim nro As String = GetRandom(1000, 9999)
                Dim validar As String = InputBox("Ingrese el Número que figura entre paréntesis" & vbCrLf & "( " & nro.ToString & " ):", "Validación", "0")
                If IsNumeric(validar) = False Then Exit Function
                If validar = 0 Then Exit Function
                If nro <> validar Then Exit Function

                ' Stock is reversed for both circuits, and only when the document has item rows.
                ' This happens before any account or document change.
                If CANTIDAD_REGISTROS("Select ID_CP from [CP ITEMS] where ID_CP=" & NroCP) > 0 Then
                    AJUSTAR_STOCK_POR_ANULACION(NroCP)
                End If

                ' "C" branch keeps the records: it adjusts the current account, marks the CTACTE
                ' rows for this reference as settled, then sets ANULADA_B on the CP row. A failure
                ' in the first two steps does not stop the sequence; only a failed CP update
                ' reports an error.
                If SUB_MODULO = "C" Then
                    If AJUSTAR_CTACTE_POR_ANULACION(TCceros) = False Then
                        Diagnostics.Debugger.Break()
                    End If
                    If EJECUTAR_SQL("update [CTACTE] SET SALDADO_B=1 where REFERENCIA='" & TCceros & "' AND ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue) = False Then
                        Diagnostics.Debugger.Break()
                    End If
                    If nro = validar Then
                        If EJECUTAR_SQL("update [CP] SET ANULADA_B=1 where ID_CP=" & NroCP) = False Then
                            Diagnostics.Debugger.Break()
                            XtraMessageBox.Show("No se pudo anular el comprobante " & TCceros & ".", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Function
                        Else
                            XtraMessageBox.Show("El comprobante " & TCceros & " se anuló con éxito.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return True
                        End If
                    End If
                Else
                    ' "P" branch deletes instead, in this order: CTACTE rows by REF_CTACTE, item
                    ' rows, item concept rows, and the CP header last. A failure shows an error
                    ' and stops, and deletions already done are not undone here.
                    If EJECUTAR_SQL("delete from [CTACTE] where REF_CTACTE='" & TCceros & "' AND ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue) = False Then
                        Diagnostics.Debugger.Break()
                        XtraMessageBox.Show("No se pudo anular el comprobante " & TCceros & ".", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If
                    If EJECUTAR_SQL("delete from [CP ITEMS] where ID_CP=" & NroCP) = False Then
                        Diagnostics.Debugger.Break()
                        XtraMessageBox.Show("No se pudo anular el comprobante " & TCceros & ".", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If
                    If EJECUTAR_SQL("delete from [CP ITEMS CONCEPTO] where ID_CP=" & NroCP) = False Then
                        Diagnostics.Debugger.Break()
                        XtraMessageBox.Show("No se pudo anular el comprobante " & TCceros & ".", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If
                    If EJECUTAR_SQL("delete from [CP] where ID_CP=" & NroCP) = False Then
                        Diagnostics.Debugger.Break()
                        XtraMessageBox.Show("No se pudo anular el comprobante " & TCceros & ".", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If
                End If

                ' Reached only from the deleting branch, since the "C" branch returns from inside
                ' its own block.
                XtraMessageBox.Show("Anulación realizada correctamente.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return True

            End If
        Else
            ' The document's fiscal period is earlier than the open IVA period, so nothing is
            ' changed.
            XtraMessageBox.Show("No se puede anular este comprobante, el mismo se encuentra en un período de IVA cerrado, este proceso NO se puede realizar.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If
    End Function

    Private Sub txtLETRA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLETRA.MouseDown
    End Sub

    ''' <summary>
    ''' User-initiated closes (title bar, Alt+F4) are cancelled until CERRAR sets m_cancelar, so the
    ''' form is left only through F12, the Salir button or a successful annulment.
    ''' </summary>
    Private Sub AnularComprobante_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Shortcuts mirror the two BOTONERA buttons. Form-level KeyDown receives keys pressed inside
    ''' child controls only when the form's KeyPreview is enabled.
    ''' </summary>
    Private Sub AnularComprobante_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode

            Case Keys.F12
                CERRAR()

            Case Keys.F11
                GUARDAR()

        End Select
    End Sub

    ''' <summary>
    ''' Resets EnNegro so the normal type codes are used, then builds the entity table with its
    ''' columns. When SISBUS is "S", the first build matched only ID_ENTIDAD=0, and the refresh then
    ''' loads the 'N/A' provider so the lookup starts with that single row.
    ''' </summary>
    Private Sub AnularComprobante_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        USR_VariablesGlobalesProyecto.EnNegro = False
        txtCircuito.Text = ValorNuevoSimple
        CreateDataTableENTIDADES(False)
        If PARAMETRO_SISTEMA("SISBUS") = "S" Then
            CreateDataTableENTIDADES(True, DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,TIPO_ENTIDAD,ENTIDAD from [VISTA ENTIDADES] where ENTIDAD='N/A' AND TIPO_ENTIDAD='Proveedor'", "ID_ENTIDAD"))
        End If
    End Sub

    ''' <summary>
    ''' Alternative loader that fills the same table and lookup through CARGAR_COMBOBOX from VISTA
    ''' ENTIDADES PROVEEDOR, showing ENTIDAD_PAGO.
    ''' </summary>
    Public Function CreateDataTableENTIDADES_bak(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblEntidades, GridLookUpEditENTIDADES, "VISTA ENTIDADES PROVEEDOR", "ID_ENTIDAD", "ENTIDAD_PAGO", "Entidades Disponibles", False, Refrescar)
    End Function
    ''' <summary>
    ''' Refrescar=False adds the table columns and grid columns, so it must be the first call: a
    ''' second such call would add duplicate column names and throw. Refrescar=True clears the rows
    ''' and reloads them. The same table is returned even when loading failed.
    ''' </summary>
    Public Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean, Optional ByVal IdTabla As String = "-1") As DataTable
        If Refrescar = False Then
            tblEntidades.Columns.Add("ID_ENTIDAD", GetType(String))         'titulares clientes/proveedores
            tblEntidades.Columns.Add("ENTIDAD_COMPLETA", GetType(String))   'titulares clientes/proveedores
            tblEntidades.Columns.Add("CLASE_ENTIDAD", GetType(String))
            tblEntidades.Columns.Add("ACTIVO_B", GetType(Boolean))
        Else
            tblEntidades.Rows.Clear()
        End If

        Dim cn As SqlClient.SqlConnection
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As DataSet
        Dim SQLModo As String

        ' With SISBUS "S", a refresh loads only the provider IdTabla and the first build loads
        ' only ID_ENTIDAD=0; searching is then done through LLAMAR_BUSQUEDA. Otherwise every
        ' provider is loaded.
        If PARAMETRO_SISTEMA("SISBUS") = "S" Then 'entro a la búsqueda
            If Refrescar Then
                SQLModo = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Proveedor' AND ID_ENTIDAD=@IdTabla order by ENTIDAD_COMPLETA"
            Else
                SQLModo = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Proveedor' AND ID_ENTIDAD=0 order by ENTIDAD_COMPLETA"
            End If
        Else
            SQLModo = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Proveedor' order by ENTIDAD_COMPLETA"
        End If

        cn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        da = New SqlClient.SqlDataAdapter(SQLModo, cn)
        ' The parameter exists only in the refresh query, and IdTabla is passed as a string. The
        ' default "-1" is only meant to match nothing.
        If SQLModo.Contains("@IdTabla") Then
            da.SelectCommand.Parameters.AddWithValue("@IdTabla", IdTabla)
        End If
        ds = New DataSet("consulta")

        Try

            ' An open failure is reported and swallowed. The state check then skips filling, so
            ' the table stays empty after a refresh.
            Try : cn.Open() : Catch ex As Exception : PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False) : End Try
            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    cn.Close()

                    Dim n As Integer
                    For n = 0 To ds.Tables("consulta").Rows.Count - 1
                        ' CreateRow returns the four values in the same order as the columns added
                        ' above; any change to either side must be made to both.
                        tblEntidades.Rows.Add(CreateRow("ENTIDADES", ds.Tables("consulta").Rows(n)))
                    Next

                    ' Grid columns are added only on the first build, because refreshes reuse the
                    ' same view.
                    If Refrescar = False Then
                        Dim Columna0 As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditENTIDADES.Properties.View.Columns.AddField("ID_ENTIDAD")
                        Columna0.VisibleIndex = 0
                        Columna0.Caption = "?"
                        Columna0.Visible = False
                        Dim Columna1 As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditENTIDADES.Properties.View.Columns.AddField("ENTIDAD_COMPLETA")
                        Columna1.VisibleIndex = 1
                        Columna1.Caption = "Entidad"
                        Columna1.Width = 250
                        Dim Columna4 As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditENTIDADES.Properties.View.Columns.AddField("ACTIVO_B")
                        Columna4.VisibleIndex = 2
                        Columna4.Caption = "Activo"
                        Columna4.Width = 50
                    End If

                    ' ValueMember is ID_ENTIDAD, so EditValue is the entity id that
                    ' ANULAR_COMPROBANTE puts into its queries.
                    With GridLookUpEditENTIDADES.Properties
                        .DataSource = tblEntidades
                        .NullText = "[Elija un Item]"

                        .ValueMember = "ID_ENTIDAD"

                        .DisplayMember = "ENTIDAD_COMPLETA"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False)
                End Try
            End If
            cn.Dispose()

        Catch exc As Exception
            PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblEntidades
    End Function

    ''' <summary>
    ''' Dispatch is by caption text, so renaming a button caption silently disables it.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Anular Comprobante" : GUARDAR()
            Case "(F12) Salir" : CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form closes only when the annulment returns True; on any failure it stays open with the
    ''' data entered.
    ''' </summary>
    Private Sub GUARDAR()
        If ANULAR_COMPROBANTE() Then
            CERRAR()
        End If
    End Sub

    ''' <summary>
    ''' Only "ENTIDADES" is handled; any other name returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As Data.DataRow) As Object()
        Select Case Tabla
            Case "ENTIDADES"
                Return New Object() {dr("ID_ENTIDAD"), dr("ENTIDAD_COMPLETA"), dr("CLASE_ENTIDAD"), dr("ACTIVO_B")}
            Case Else : Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Button 0 does nothing here; button 1 opens the provider search.
    ''' </summary>
    Private Sub GridLookUpEditENTIDADES_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditENTIDADES.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                KRN_BuscarRegistro.TablaBuscar = "Proveedores"
                LLAMAR_BUSQUEDA()
        End Select
    End Sub

    ''' <summary>
    ''' Works only when SISBUS is "S". The search dialog leaves IdBuscar at -1 when nothing is
    ''' chosen. Otherwise the table is reloaded with that single provider before EditValue is set,
    ''' so the value exists in the lookup's data source.
    ''' </summary>
    Private Sub LLAMAR_BUSQUEDA()
        If PARAMETRO_SISTEMA("SISBUS") = "S" Then 'creo form busqueda
            KRN_BuscarRegistro.CadenaBuscar = "?" 'obligo a mostrar
            Select Case KRN_BuscarRegistro.TablaBuscar
                Case "Proveedores"
                    BuscarRegistro.ShowDialog() : BuscarRegistro.Dispose() 'TERMINA CON EL BusID = -1
                    If KRN_BuscarRegistro.IdBuscar <> -1 Then
                        '2016-04-21 ENTIDADES (REXISTENTE)
                        CreateDataTableENTIDADES(True, KRN_BuscarRegistro.IdBuscar)
                        GridLookUpEditENTIDADES.EditValue = KRN_BuscarRegistro.IdBuscar
                    End If
            End Select
        End If
    End Sub

End Class
