Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Partial Public Class ComprobantesStock
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Keeps Valorizado in step with the checkbox. ACTUALIZAR_REGISTRO also recomputes it before
    ''' its stock loop.
    ''' </summary>
    Private Sub CheckBoxVALORIZADO_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBoxVALORIZADO.CheckedChanged
        Valorizado = CheckBoxVALORIZADO.Checked
    End Sub

    ''' <summary>
    ''' The pressed caption is stored in CaptionBotonera before acting. "Guardar y Cerrar" and
    ''' "Imprimir Comprobante" both call GUARDAR, so the stored caption is the only thing that
    ''' differs between them.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        CaptionBotonera = e.Button.Caption
        ' CloseEditor commits any cell still being edited, so the grid values are current before
        ' the form closes.
        GridViewITEMS.CloseEditor()
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                '''''''''''Guardar y Cerrar''''''''''''
                GUARDAR()
            Case "(F12) Salir", "(F12) Cancelar"
                CERRAR()
            Case "Imprimir Comprobante"
                '''''''''''Guardar y Cerrar e Imprimir''''''''''''
                GUARDAR()
        End Select
    End Sub


    ''' <summary>
    ''' Opens ComprobanteStock.rpt for the current header, filtered on VISTA_CS.ID_CS equal to
    ''' IdNexoItemLocal, in dialog print mode with one copy.
    ''' </summary>
    Private Sub EMITIR_COMPROBANTE()
        Me.Cursor = Cursors.WaitCursor
        Threading.Thread.Sleep(1500)
        Dim frmR As Reportes = My.Forms.Reportes
        frmR.RPT_Name = PathRPT & "ComprobanteStock.rpt"
        frmR.RPT_FiltroSQL = "{VISTA_CS.ID_CS}=" & IdNexoItemLocal
        frmR.RPT_ModoImpresion = ModoDeImpresion.Dialogo  'Impresora
        frmR.RPT_CopiasImpresion = 1
        ' Parameters are name=value pairs joined by "&". NRO_REM is the label text, the talonario,
        ' " - " and the number; for example, talonario 0001 and number 00000012 give the label
        ' followed by 0001 - 00000012. EMPRESA_DETALLE joins the three company lines with CRLF.
        frmR.RPT_Parametros = "EMPRESA=" & msEmpresa & "&NRO_REM=" & lblEtiqueta.Text & " " & txtNroTalonario.Text & " - " & txtNroComprobante.Text & "&EMPRESA_DETALLE=" & msLinea1 & vbCrLf & msLinea2 & vbCrLf & msLinea3
        ' ShowDialog blocks until the report window closes. The form is then disposed and the
        ' reference dropped.
        frmR.ShowDialog()
        frmR.Dispose()
        frmR = Nothing

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sets the flags for a cancel: no changes, no save, cancel True. They are assigned before
    ''' Me.Close so anything that runs while the form closes sees them.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False : m_confirmar = False
        m_guardar = False : m_cancelar = True
        Me.Close()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Marks the form as changed and to be saved before Me.Close, so anything that runs while the
    ''' form closes sees these values. m_cancelar is not touched here.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True : m_confirmar = False
        m_guardar = True
        Me.Close()
        Exit Sub
    End Sub

    Private Sub RepositoryItemGridLookUpEditCODIGOS_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemGridLookUpEditCODIGOS.EditValueChanged
        ' The cast assumes sender is a GridLookUpEdit and throws InvalidCastException otherwise.
        Dim edit As DevExpress.XtraEditors.GridLookUpEdit = CType(sender, DevExpress.XtraEditors.GridLookUpEdit)
        Dim vista As DevExpress.XtraGrid.Views.Grid.GridView = edit.Properties.View
        If PARAMETRO_SISTEMA("CODBARRAS") = "S" Then
        End If
    End Sub
    Private Sub RepositoryItemGridLookUpEditCODIGOS_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemGridLookUpEditCODIGOS.Enter
        ' Each time the code cell is entered, the scanned-code buffer starts empty.
        CodBarras = ""
    End Sub
    Private Sub RepositoryItemGridLookUpEditCODIGOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RepositoryItemGridLookUpEditCODIGOS.KeyDown
        If PARAMETRO_SISTEMA("CODBARRAS") = "S" Then
            ' Only key codes 48 to 57, the main-row digit keys, are appended through Chr, so
            ' pressing 7, 8 and 9 builds "789". Keypad digits and letters are not collected.
            If e.KeyCode >= 48 And e.KeyCode <= 57 Then
                CodBarras = CodBarras & Chr(e.KeyCode)
            End If
            If e.KeyCode = Keys.Enter Then
                ' On Enter, a code that matches no ARTICULOS.CODIGO opens the article form in
                ' quick-add mode. The value left in ValorNuevoSimple after the dialog decides what
                ' follows.
                If 1 > CANTIDAD_REGISTROS("Select CODIGO from [ARTICULOS] where CODIGO='" & CodBarras & "'") Then
                    '----------------New Item Rapido Lookup Bar ----------------------
                    AgregaItem = True : IdNexoItem = 0
                    ' Preset before the dialog opens. An empty value after it closes is treated as
                    ' a cancel.
                    ValorNuevoSimple = "+#2"
                    ModoAddSimple = True
                    AbmArticulos.ShowDialog()
                    AbmArticulos.Dispose()
                    '----------------------------------------------------------
                    ModoAddSimple = False
                    If ValorNuevoSimple = "" Then
                        Exit Sub
                    End If
                    PantallaPrincipal.Cursor = Cursors.WaitCursor
                    ' Both article tables are reloaded so the lookup can resolve the newly added
                    ' article before it is placed in the active editor.
                    CreateDataTableARTICULOS(True)
                    CreateDataTableCOD_ARTICULOS(True)
                    PantallaPrincipal.Cursor = Cursors.Default
                    If Not ValorNuevoSimple Is Nothing Then
                        If Not GridViewITEMS.ActiveEditor Is Nothing Then
                            GridViewITEMS.ActiveEditor.EditValue = ValorNuevoSimple
                        End If
                    End If
                    ' Cleared so a later add starts from an empty shared value. The CodBarras
                    ' buffer is not cleared here.
                    ValorNuevoSimple = ""
                End If
            End If
        End If
    End Sub
    Private Sub RepositoryItemGridLookUpEditCODIGOS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemGridLookUpEditCODIGOS.Leave
        ' Runs only with barcode mode on and at least one digit collected. A code that already
        ' exists needs no action.
        If PARAMETRO_SISTEMA("CODBARRAS") = "S" And Not CodBarras = "" Then
            If 1 > CANTIDAD_REGISTROS("Select CODIGO from [ARTICULOS] where CODIGO='" & CodBarras & "'") Then
                ' With ADD_AUTO set to "S", an unknown code leads to creating the article.
                ' Otherwise the focused row is deleted and focus returns to CODIGO.
                If PARAMETRO_SISTEMA("ADD_AUTO") = "S" Then
                    If EsProveedor = False Then
                        ' For non-supplier vouchers, the user needs the VE_ING_INS permission.
                        ' Without it the editor is hidden and nothing is added.
                        If AUTORIZAR_PERMISO("VE_ING_INS") = False Then
                            GridViewITEMS.ActiveEditor.Hide()
                            Exit Sub
                        End If
                    End If
                    AgregaItem = True : IdNexoItem = 0
                    ValorNuevoSimple = ""
                    ModoAddSimple = True
                    AbmArticulos.ShowDialog()
                    AbmArticulos.Dispose()

                    ModoAddSimple = False
                    ' Empty after the dialog means the add was cancelled. The row's pending edits
                    ' are discarded and a fresh row is started on CODIGO.
                    If ValorNuevoSimple = "" Then
                        ' Quedo Cancel '
                        GridViewITEMS.CancelUpdateCurrentRow()
                        GridViewITEMS.AddNewRow()
                        GridViewITEMS.FocusedColumn = GridViewITEMS.Columns("CODIGO")
                        Exit Sub
                    Else
                        'Cargo Articulo :
                        CreateDataTableARTICULOS(True)
                        CreateDataTableCOD_ARTICULOS(True)
                    End If

                    If Not ValorNuevoSimple Is Nothing Then
                        ' The new article id goes into ID_ARTICULO. PUNIT then takes mItemVenta's
                        ' cost price for suppliers or its unit price otherwise, CANTIDAD is set to
                        ' 1, and focus moves to the fourth visible column.
                        GridViewITEMS.SetRowCellValue(GridViewITEMS.FocusedRowHandle, "ID_ARTICULO", ValorNuevoSimple)
                        Threading.Thread.Sleep(100)
                        If EsProveedor Then
                            GridViewITEMS.SetRowCellValue(GridViewITEMS.FocusedRowHandle, "PUNIT", mItemVenta.PCosto)
                        Else
                            GridViewITEMS.SetRowCellValue(GridViewITEMS.FocusedRowHandle, "PUNIT", mItemVenta.PUnitario)
                        End If
                        GridViewITEMS.SetRowCellValue(GridViewITEMS.FocusedRowHandle, "CANTIDAD", 1)
                        GridViewITEMS.FocusedColumn = GridViewITEMS.VisibleColumns(3)
                    End If
                    ValorNuevoSimple = ""
                Else
                    GridViewITEMS.DeleteRow(GridViewITEMS.FocusedRowHandle)
                    GridViewITEMS.FocusedColumn = GridViewITEMS.Columns("CODIGO")
                End If
                ' The buffer is cleared only after an unknown code has been handled.
                CodBarras = ""
            End If
        End If
    End Sub


    ''' <summary>
    ''' Loads client entities into tblENTIDADES and binds them to the client lookup. The first call
    ''' must pass Refrescar False to create the table and grid columns. A second False call would
    ''' add duplicate column names, which DataTable rejects before the Try is reached. Later calls
    ''' pass True and only clear the rows.
    ''' </summary>
    Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean, Optional ByVal IdTabla As String = "-1") As DataTable
        If Not Refrescar Then
            tblENTIDADES.Columns.Add("ID_ENTIDAD", GetType(String))
            tblENTIDADES.Columns.Add("ENTIDAD_COMPLETA", GetType(String))
            tblENTIDADES.Columns.Add("CLASE_ENTIDAD", GetType(String))
            tblENTIDADES.Columns.Add("ACTIVO_B", GetType(Boolean))
        Else
            tblENTIDADES.Rows.Clear()
        End If
        Dim cCommand As String, SQLENTID As System.Data.SqlClient.SqlConnection
        Dim adaptadorENTID As System.Data.SqlClient.SqlDataAdapter, dsENTID As DataSet
        Dim filtrarId As Boolean = False
        ' With SISBUS set to "S", a refresh loads only the entity given in IdTabla and the first
        ' load filters on ID_ENTIDAD=0. Otherwise every client is loaded.
        If PARAMETRO_SISTEMA("SISBUS") = "S" Then
            If Refrescar Then
                cCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' AND ID_ENTIDAD=@ID_ENTIDAD order by ENTIDAD_COMPLETA"
                filtrarId = True
            Else
                cCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' AND ID_ENTIDAD=0 order by ENTIDAD_COMPLETA"
            End If
        Else
            cCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' order by ENTIDAD_COMPLETA"
        End If

        SQLENTID = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        adaptadorENTID = New System.Data.SqlClient.SqlDataAdapter(cCommand, SQLENTID)
        ' IdTabla is sent as a parameter only when the query contains @ID_ENTIDAD.
        If filtrarId Then adaptadorENTID.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", IdTabla)
        dsENTID = New DataSet("consulta")
        Try
            ' Open connection.
            Try : SQLENTID.Open() : Catch ex As Exception : PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False) : End Try
            ' Execute query.
            If SQLENTID.State = ConnectionState.Open Then
                Try
                    adaptadorENTID.Fill(dsENTID, "consulta")
                    ' Close connection.
                    SQLENTID.Close()
                    Dim i As Integer
                    For i = 0 To dsENTID.Tables("consulta").Rows.Count - 1
                        ' Rows are copied one by one through CreateRow into tblENTIDADES, the
                        ' table the lookup is bound to.
                        tblENTIDADES.Rows.Add(CreateRow("ENTIDADES", dsENTID.Tables("consulta").Rows(i)))
                    Next
                    If Refrescar = False Then
                        Dim gridVIEW01 As GridColumn = GridLookUpEditEntidades.Properties.View.Columns.AddField("ID_ENTIDAD") : gridVIEW01.VisibleIndex = 0 : gridVIEW01.Caption = "?" : gridVIEW01.Visible = False
                        Dim gridVIEW02 As GridColumn = GridLookUpEditEntidades.Properties.View.Columns.AddField("ENTIDAD_COMPLETA") : gridVIEW02.VisibleIndex = 1 : gridVIEW02.Caption = "Entidad" : gridVIEW02.Width = 250
                        Dim gridVIEW03 As GridColumn = GridLookUpEditEntidades.Properties.View.Columns.AddField("CLASE_ENTIDAD") : gridVIEW03.VisibleIndex = 2 : gridVIEW03.Caption = "Clase" : gridVIEW03.Width = 100
                    End If
                    With GridLookUpEditEntidades.Properties
                        .DataSource = tblENTIDADES
                        .NullText = "[Elija un Item]"
                        ' Selecting an entry stores ID_ENTIDAD while the text shows
                        ' ENTIDAD_COMPLETA, so EditValue is the id that the SQL in this class
                        ' uses.
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "ENTIDAD_COMPLETA"
                        .View.BestFitColumns()
                    End With
                Catch sqlEx As Exception
                    PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, sqlEx.Message, True, False)
                End Try
            End If
            ' Dispose connection.
            SQLENTID.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, Err.Description, True, False) : Err.Clear()
        End Try
        Return tblENTIDADES
    End Function

    Private Sub GridLookUpEditEntidades_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditEntidades.ButtonClick
        ' Button 0 does nothing here; button 1 creates a client and button 2 opens the search.
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("ENTIDADES")
            Case 2
                TablaBuscar = "Clientes"
                LLAMAR_BUSQUEDA()
        End Select
    End Sub
    ''' <summary>
    ''' Creates a client through AbmEntidades and selects it. The dialog returns the new id through
    ''' ValorNuevoSimple, and an empty value means it was cancelled.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ValorNuevoSimple = ""
        ModoEdicionSimple = True
        Select Case UCase(TablaCombo)
            Case "ENTIDADES"
                ' Without the VE_ADD_CLIE permission, a warning is shown and nothing opens.
                If AUTORIZAR_PERMISO("VE_ADD_CLIE") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                ModoAddSimple = True
                If Not ValorNuevoSimple = "" Then
                    Exit Sub
                End If
                ValorNuevoSimple = ""
                EsProveedor = False
                AbmEntidades.ShowDialog()
                AbmEntidades.Dispose()
                ModoAddSimple = False
                If ValorNuevoSimple = "" Then
                    ' Quedo Cancel '
                    Exit Sub
                Else
                    'Cargo Entidad :
                    CreateDataTableENTIDADES(True, ValorNuevoSimple)
                    ' The table was reloaded for the new id just before, so the lookup holds a
                    ' matching ID_ENTIDAD row when EditValue is set.
                    GridLookUpEditEntidades.EditValue = ValorNuevoSimple
                End If
                If Not ValorNuevoSimple Is Nothing Then
                    Me.GridLookUpEditEntidades.EditValue = ValorNuevoSimple
                End If
                ValorNuevoSimple = ""
        End Select
    End Sub

    ''' <summary>
    ''' Opens BuscarRegistro only when SISBUS is "S". An IdBuscar of -1 means nothing was chosen;
    ''' otherwise the table is reloaded for that id and it becomes the selected client.
    ''' </summary>
    Private Sub LLAMAR_BUSQUEDA()
        If PARAMETRO_SISTEMA("SISBUS") = "S" Then
            CadenaBuscar = "?"
            Select Case TablaBuscar
                Case "Clientes"
                    BuscarRegistro.ShowDialog()
                    BuscarRegistro.Dispose()
                    If Not IdBuscar = -1 Then
                        'Cargamos el codigo nuevo :
                        CreateDataTableENTIDADES(True, IdBuscar)
                        GridLookUpEditEntidades.EditValue = IdBuscar
                    End If
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Inserts one CTACTE record for the selected client with the voucher total. mbAvisoDebito
    ''' chooses between debit and credit: talonario key TAL_AD or TAL_AC, the matching next
    ''' sequence, and a reference prefixed ADC or ACC. Talonario, NroMOV and Referencia are class
    ''' fields that AgregarComprobanteDC reads afterwards.
    ''' </summary>
    Public Sub AgregarComprobanteCtaCte()
        Dim Debe As String, Haber As String, CUIT As String, i_SQL As String = ""
        Try
            CUIT = DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "CUIT", GridLookUpEditEntidades.EditValue, False)
            If mbAvisoDebito = True Then
                Talonario = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_AD", "N")), 4)
                NroMOV = MASCARA_CEROS(DEVOLUCION_PROXIMO_AD, 8)
            Else
                Talonario = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_AC", "N")), 4)
                NroMOV = MASCARA_CEROS(DEVOLUCION_PROXIMO_AC, 8)
            End If
            If mbAvisoDebito = True Then
                ' The reference is the prefix, "-X-", the talonario, "-" and the number. It is
                ' written into REFERENCIA, CONTROL and REF_CTACTE alike.
                Referencia = "ADC-X-" & Talonario & "-" & NroMOV
            Else
                Referencia = "ACC-X-" & Talonario & "-" & NroMOV
            End If
            ' A debit puts the total in DEBE and 0 in HABER, and a credit does the reverse. The
            ' amount comes from txtTotalComprobante.
            If mbAvisoDebito = True Then
                Haber = 0
                Debe = FORMATO_IMPORTE(txtTotalComprobante.Text)
            Else
                Haber = FORMATO_IMPORTE(txtTotalComprobante.Text)
                Debe = 0
            End If
            ' The column order must match the values appended below. CONCEPTO holds the stock
            ' voucher key, PROVEEDOR_B and SALDADO_B are 0, and all three dates are the server
            ' date.
            i_SQL = "insert into [CTACTE] (NRO_CUIT,FECHA_PAGO,FECHA_COMPROBANTE,CONCEPTO,DEBE,HABER,REFERENCIA,CONTROL,PROVEEDOR_B,ID_ENTIDAD,SALDADO_B,FECHA_VENCIMIENTO,REF_CTACTE) values ('" & CUIT & "',"
            i_SQL = i_SQL & "'" & FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(True)) & "',"
            i_SQL = i_SQL & "'" & FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(True)) & "','"
            'Referencia :
            i_SQL = i_SQL & Replace(ComprobanteStock & "-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, "'", "''") & "',"
            ' Debe+Haber
            i_SQL = i_SQL & Debe & ","
            i_SQL = i_SQL & Haber & ","
            ' Referencia Cliente
            i_SQL = i_SQL & "'" & Referencia & "',"
            i_SQL = i_SQL & "'" & Referencia & "',"
            ' Codigo
            i_SQL = i_SQL & "0,"
            i_SQL = i_SQL & GridLookUpEditEntidades.EditValue & ","
            i_SQL = i_SQL & "0,"
            i_SQL = i_SQL & "'" & FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(True)) & "',"
            i_SQL = i_SQL & "'" & Referencia & "'"
            i_SQL = i_SQL & ")"
            If EJECUTAR_SQL(i_SQL) = False Then Throw New Exception("EJECUTAR_SQL returned False")
        Catch ex As Exception
            ' Any failure is rethrown with the full original text wrapped inside. In
            ' ACTUALIZAR_REGISTRO this reaches its Catch after the header update has already run.
            Throw New Exception("AgregarComprobanteCtaCte Insert error: " & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts the matching AVISOS DC notice from the Talonario, NroMOV, Referencia and
    ''' mbAvisoDebito values set by AgregarComprobanteCtaCte, so it must run after that method. CInt
    ''' turns the padded talonario and number back into integers.
    ''' </summary>
    Public Sub AgregarComprobanteDC()
        Dim SQLDC As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim adaptadorDC As New SqlClient.SqlCommand
        Dim SQL_DC As String = "insert into [AVISOS DC] ("
        SQL_DC = SQL_DC & "FECHA,"
        SQL_DC = SQL_DC & "TALONARIO,"
        SQL_DC = SQL_DC & "NRO,"
        SQL_DC = SQL_DC & "ID_ENTIDAD,"
        SQL_DC = SQL_DC & "IMPORTE,"
        SQL_DC = SQL_DC & "REFERENCIA,"
        SQL_DC = SQL_DC & "N_B,"
        SQL_DC = SQL_DC & "DEBITO_B"
        SQL_DC = SQL_DC & ") values ("
        SQL_DC = SQL_DC & "'" & FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(True)) & "',"
        SQL_DC = SQL_DC & CInt(Talonario) & ","
        SQL_DC = SQL_DC & CInt(NroMOV) & ","
        ' The entity and the amount are sent as parameters, not placed in the SQL text.
        SQL_DC = SQL_DC & "@ID_ENTIDAD,"
        SQL_DC = SQL_DC & "@IMPORTE,"
        SQL_DC = SQL_DC & "'" & Referencia & "',"
        SQL_DC = SQL_DC & "0,"
        If mbAvisoDebito Then
            SQL_DC = SQL_DC & "1"
        Else
            SQL_DC = SQL_DC & "0"
        End If
        SQL_DC = SQL_DC & ")"
        ' Open is outside the Try, so a failed open throws before there is anything to close. Once
        ' the connection is open, Finally closes it even if the insert fails.
        SQLDC.Open()
        Try
            adaptadorDC = New SqlClient.SqlCommand(SQL_DC, SQLDC)
            adaptadorDC.Parameters.AddWithValue("@ID_ENTIDAD", GridLookUpEditEntidades.EditValue)
            adaptadorDC.Parameters.AddWithValue("@IMPORTE", FORMATO_IMPORTE(txtTotalComprobante.Text))
            Dim dsDC As SqlClient.SqlDataReader = adaptadorDC.ExecuteReader()
        Finally
            SQLDC.Close()
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------
End Class
