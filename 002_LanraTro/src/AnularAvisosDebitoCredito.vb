Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Public Class AnularAvisosDebitoCredito
    ''' <summary>
    ''' Holds the reference that COMPONER_REFERENCIA builds from the type, talonario and comprobante
    ''' fields, for example "ADC-X-0001-00000025", or "?" when any of them is empty.
    ''' ANULAR_COMPROBANTE declares its own local Referencia, so it neither reads nor changes this
    ''' field.
    ''' </summary>
    Dim Referencia As String
    ''' <summary>
    ''' Supplier list bound to GridLookUpEditEntidades. Its two columns are added only on the first
    ''' fill, when Refrescar is False; later refreshes only clear and reload the rows.
    ''' </summary>
    Dim tblENTIDADES As New DataTable("ENTIDADES")
    ''' <summary>
    ''' Set to True only by CERRAR. Until then FormClosing cancels closes started by the user, so
    ''' the form closes only through F12, the Salir button or a successful annulment.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Private Sub txtNroTalonario_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNroTalonario.LostFocus
        ' The talonario number goes through MASCARA_CEROS with length 4 before the reference is
        ' rebuilt, so the lookup in ACTUALIZAR_DETALLE uses the same text the user sees.
        txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(txtNroTalonario.Text, 4)
        ACTUALIZAR_DETALLE()
    End Sub
    Private Sub txtNroComprobante_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNroComprobante.LostFocus
        ' Same as the talonario field, but with length 8 for the comprobante number.
        txtNroComprobante.Text = USR_SQL.MASCARA_CEROS(txtNroComprobante.Text, 8)
        ACTUALIZAR_DETALLE()
    End Sub

    Private Sub AnularAvisosDebitoCredito_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only closes with reason UserClosing are blocked; closes with any other reason go through
        ' whatever m_cancelar holds.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub
    Private Sub AnularAvisosDebitoCredito_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12 : CERRAR()
            Case Keys.F11 : GUARDAR()
        End Select
    End Sub
    Private Sub AnularAvisosDebitoCredito_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        EnNegro = False

        ' The circuit comes from ValorNuevoSimple. Only "Compras" switches to supplier mode and
        ' loads and shows the entity lookup; any other value, such as "Ventas", leaves it hidden.
        txtCircuito.Text = ValorNuevoSimple

        If txtCircuito.Text = "Compras" Then
            EsProveedor = True
            ' Called with False because this is the first build, which adds the table and grid
            ' columns. Calling it again with False would try to add the same columns a second
            ' time.
            CreateDataTableENTIDADES(False)
            lblEntidad.Visible = True
            GridLookUpEditEntidades.Visible = True
        Else
            EsProveedor = False
        End If
    End Sub
    ''' <summary>
    ''' Turns a query row into an object array in the same column order as tblENTIDADES, so Rows.Add
    ''' can take it directly.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "ENTIDADES"
                Dim arrRow(1) As Object
                arrRow(0) = dr.Item("ID_ENTIDAD")
                arrRow(1) = dr.Item("ENTIDAD_COMPLETA")
                Return arrRow
            Case Else
                Return Nothing
        End Select
    End Function
    ''' <summary>
    ''' Refrescar False builds the table columns and grid columns. Refrescar True clears the
    ''' existing rows and reloads them. Errors are reported through PROCESAR_ERROR and not thrown,
    ''' so the caller gets the table as it stands, and that table may be empty.
    ''' </summary>
    Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As DataTable
        'LIMPIO LA TABLA
        If Refrescar = False Then
            tblENTIDADES.Columns.Add("ID_ENTIDAD", GetType(System.String))
            tblENTIDADES.Columns.Add("ENTIDAD_COMPLETA", GetType(System.String))
        Else
            tblENTIDADES.Rows.Clear()
        End If
        'LLENAR CON SELECCION DE LOS DATOS SQL
        Dim Str_Sql As String = "Select ID_ENTIDAD,ENTIDAD_COMPLETA from [VISTA ENTIDADES] where TIPO_ENTIDAD='Proveedor' ORDER BY ENTIDAD_COMPLETA"
        Dim Sql_cn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim sql_dataAdapter As New SqlClient.SqlDataAdapter(Str_Sql, Sql_cn)
        Dim objdataSet As New DataSet("consulta")
        Try
            'ABRIR CONEXION
            Try
                ' A failure to open is reported and then swallowed. The state check below then
                ' skips the fill, leaving the table without rows.
                Sql_cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False)
            End Try
            If Sql_cn.State = ConnectionState.Open Then
                Try
                    sql_dataAdapter.Fill(objdataSet, "consulta")
                    ' The connection is closed right after Fill because the rows are then copied
                    ' from the DataSet, not read from the connection.
                    Sql_cn.Close()
                    For i As Integer = 0 To objdataSet.Tables("consulta").Rows.Count - 1
                        tblENTIDADES.Rows.Add(CreateRow("ENTIDADES", objdataSet.Tables("consulta").Rows(i)))
                    Next
                    ' Grid columns are added only on the first build. A refresh reuses the columns
                    ' already in the view.
                    If Refrescar = False Then
                        'Agrego columnas con ajuste automatico
                        Dim Col0 As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditEntidades.Properties.View.Columns.AddField("ID_ENTIDAD")
                        With Col0
                            .VisibleIndex = 0
                            .Caption = "?"
                            ' The ID column stays out of sight but still backs ValueMember, so the
                            ' editor's value is ID_ENTIDAD while the user sees the full name.
                            .Visible = False
                        End With
                        Dim Col1 As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditEntidades.Properties.View.Columns.AddField("ENTIDAD_COMPLETA")
                        With Col1
                            .VisibleIndex = 1
                            .Caption = "Entidad"
                            .Width = 250
                        End With
                    End If

                    ' The binding is set on every call, so after a refresh the lookup shows the
                    ' reloaded rows.
                    With GridLookUpEditEntidades.Properties
                        .DataSource = tblENTIDADES
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "ENTIDAD_COMPLETA"
                        .View.BestFitColumns()
                    End With
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False)
                End Try
            End If
            Sql_cn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblENTIDADES
    End Function

    Private Sub btnVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVer.Click
        ' Recomputes the reference and IdRegistroActual first, so the check below uses the current
        ' fields. "..." means no matching aviso was found.
        ModoAddSimple = False
        ACTUALIZAR_DETALLE()
        If IdRegistroActual <> "..." Then
            If txtCircuito.Text = "Ventas" Then
                ' Ventas avisos are looked up in CP by the same reference. IdRegistroActual is
                ' then replaced with that ID_CP before ComprobantesItem opens.
                If CANTIDAD_REGISTROS("Select REFERENCIA from [CP] where REFERENCIA='" & Referencia.Replace("'", "''") & "'") > 0 Then
                    IdRegistroActual = DEVOLUCION_PRIMARIA("CP", "REFERENCIA", "ID_CP", Referencia, True)
                    EsProveedor = False
                    ComprobantesItem.ShowDialog()
                    ComprobantesItem.Dispose()
                Else
                    XtraMessageBox.Show("El comprobante que desea consultar no existe en el sistema.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            Else
                If CANTIDAD_REGISTROS("Select REFERENCIA from [CP] where REFERENCIA='" & Referencia.Replace("'", "''") & "'") > 0 Then
                    IdRegistroActual = DEVOLUCION_PRIMARIA("CP", "REFERENCIA", "ID_CP", Referencia, True)
                    EsProveedor = True
                    ' In Compras, a comprobante that has rows in CP ITEMS CONCEPTO opens
                    ' ComprobantesConcepto. Otherwise it opens ComprobantesItem.
                    If CANTIDAD_REGISTROS("Select ID_CP from [CP ITEMS CONCEPTO] where ID_CP=" & IdRegistroActual) > 0 Then
                        ComprobantesConcepto.ShowDialog()
                        ComprobantesConcepto.Dispose()
                    Else
                        ComprobantesItem.ShowDialog()
                        ComprobantesItem.Dispose()
                    End If
                Else
                    XtraMessageBox.Show("El comprobante que desea consultar no existe en el sistema.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            End If
        End If
    End Sub

    Private Sub txtTC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTC.LostFocus
        ACTUALIZAR_DETALLE()
    End Sub

    ''' <summary>
    ''' Runs on every field LostFocus and on btnVer. It keeps IdRegistroActual and the detail label
    ''' in step with the current fields, and shows "..." when DEVOLUCION_PRIMARIA finds no aviso.
    ''' </summary>
    Private Sub ACTUALIZAR_DETALLE()
        COMPONER_REFERENCIA()
        IdRegistroActual = DEVOLUCION_PRIMARIA("AVISOS DC", "REFERENCIA", "ID_DC", Referencia, True)
        If IdRegistroActual <> "..." Then
            lblDetalleEntidad.Text = DEVOLUCION_DETALLE_DETALLE_AVISOS_DC(IdRegistroActual)
        Else
            lblDetalleEntidad.Text = "..."
        End If
        lblDetalleEntidad.Refresh()
    End Sub

    Private Sub COMPONER_REFERENCIA()
        ' If any of the three fields is empty, the reference is "?". That text is not a valid
        ' reference, so the lookup finds no aviso.
        If txtTC.Text = "" Or txtNroTalonario.Text = "" Or txtNroComprobante.Text = "" Then
            Referencia = "?"
        Else

            ' The prefix joins the type (AD or AC) with C for Ventas or P for any other circuit.
            ' For example, Aviso de Crédito in Compras with talonario 0002 and comprobante
            ' 00000010 gives "ACP-X-0002-00000010".
            Select Case txtTC.Text
                Case "Aviso de Débito"
                    If txtCircuito.Text = "Ventas" Then
                        Referencia = "ADC-X-"
                    Else
                        Referencia = "ADP-X-"
                    End If
                Case "Aviso de Crédito"
                    If txtCircuito.Text = "Ventas" Then
                        Referencia = "ACC-X-"
                    Else
                        Referencia = "ACP-X-"
                    End If
            End Select
            Referencia += txtNroTalonario.Text & "-" & txtNroComprobante.Text
        End If
    End Sub
     
    ''' <summary>
    ''' The checks run in a fixed order: permission, required fields, existence, already annulled,
    ''' HABILITA_ANULACION_AVISOS_DC, confirmation and typed code. Only then are rows deleted. It
    ''' returns True only after both deletes succeed.
    ''' </summary>
    Private Function ANULAR_COMPROBANTE() As Boolean
        Dim letra As String
        Dim tipo_comp As String = ""
        Dim estadevolver As Boolean = False

        'Permisos
        If txtCircuito.Text = "Ventas" Then
            If Not (AUTORIZAR_PERMISO("VE_ANUL_COMP")) Then
                XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Else
            If Not (AUTORIZAR_PERMISO("CP_ANUL_COMP")) Then
                XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

        'Consistencia
        If txtCircuito.Text = "Ventas" Then
            letra = "C"
        Else
            letra = "P"
        End If

        Select Case txtTC.Text
            Case "Aviso de Débito" : tipo_comp = "AD"
            Case "Aviso de Crédito" : tipo_comp = "AC"
        End Select

        ' For each missing field, the message is shown, focus moves to that field and the method
        ' returns False.
        If txtCircuito.Text = "" Then
            If (XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK) Then
                txtCircuito.Select() : Return False
            End If
        End If

        If txtTC.Text = "" Then
            If (XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK) Then
                txtTC.Select() : Return False
            End If
        End If

        If txtNroTalonario.Text = "" Then
            If (XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK) Then
                txtNroTalonario.Select() : Return False
            End If
        End If
        If txtNroComprobante.Text = "" Then
            If (XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK) Then
                txtNroComprobante.Select() : Return False
            End If
        End If

        ' This local reference is built straight from the current fields. It does not use the
        ' Referencia field from ACTUALIZAR_DETALLE.
        Dim Referencia As String = tipo_comp & letra & "-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
        Dim Id_Reg_Doc As String = DEVOLUCION_PRIMARIA_SQL("Select ID_DC,REFERENCIA from [AVISOS DC] where REFERENCIA='" & Referencia.Replace("'", "''") & "'", "ID_DC")
        If Id_Reg_Doc = "..." Then
            If XtraMessageBox.Show("El comprobante solicitado no existe en el sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then
                txtCircuito.Select() : Return False
            End If
        End If
        Dim anulado_b As String = DEVOLUCION_PRIMARIA_SQL("Select ANULADO_B,REFERENCIA from [AVISOS DC] where REFERENCIA='" & Referencia.Replace("'", "''") & "'", "ANULADO_B")
        ' ANULADO_B is compared as text. Both "True" and "Verdadero" count as already annulled.
        If anulado_b = "True" Or anulado_b = "Verdadero" Then
            If XtraMessageBox.Show("El comprobante solicitado ya se encuentra anulado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then
                txtCircuito.Select() : Return False
            End If
        End If

        'Habilita o Pasa (Anulacion)
        If Not (HABILITA_ANULACION_AVISOS_DC(Referencia)) Then
            XtraMessageBox.Show("No se puede anular este comprobante, posee valores asociados que no se pueden revertir.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If XtraMessageBox.Show("Confirma ANULAR el comprobante ?, este proceso NO se puede revertir.", _
                   "Anulación Comprobante", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            ' A code between 1000 and 9999 is shown in parentheses, and the user must type it back
            ' before anything is deleted.
            Dim numrandom As String = SIS_FuncionesGenerales.GetRandom(1000, 9999)
            Dim nrotiene As String = InputBox("Ingrese el Número que figura entre paréntesis" & vbCrLf & "( " & numrandom.ToString & " ):", "Validación", "0", -1, -1)
            ' Each Exit Function returns the default False with no message. This covers
            ' non-numeric text (including the empty string InputBox gives on Cancel), the default
            ' "0", and a code that does not match.
            If Not IsNumeric(nrotiene) Then Exit Function
            If nrotiene = 0 Then Exit Function
            If numrandom <> nrotiene Then Exit Function

            ' The CTACTE rows for the reference are deleted before the AVISOS DC row by its ID. A
            ' failed delete returns False at that step, and the steps after it do not run.
            If Not (EJECUTAR_SQL("delete from [CTACTE] where REFERENCIA='" & Referencia.Replace("'", "''") & "'")) Then Return False
            If Not (EJECUTAR_SQL("delete from [AVISOS DC] where ID_DC=" & Id_Reg_Doc)) Then Return False

            XtraMessageBox.Show("Anulación realizada correctamente.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return True
        Else
            Return estadevolver
        End If
    End Function


    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' The captions must match the button texts exactly. Any other button does nothing.
        Select Case e.Button.Caption
            Case "(F11) Anular Comprobante" : GUARDAR()
            Case "(F12) Salir" : CERRAR()
        End Select
    End Sub
    Private Sub CERRAR()
        ' The flag is set before Close so that FormClosing lets the close through.
        m_cancelar = True
        Me.Close()
    End Sub
    Private Sub GUARDAR()
        ' The form closes only when the annulment succeeds. Any refusal or failure leaves it open
        ' for another attempt.
        If ANULAR_COMPROBANTE() Then
            CERRAR()
        End If
    End Sub
End Class
