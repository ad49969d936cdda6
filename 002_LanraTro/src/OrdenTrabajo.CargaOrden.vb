' Loads one work order (the OT row selected by IdNexoItemLocal) into the form-level table tbl and
' fills the form's editors from it, or fills in new-order defaults when mbAddNewFlag is set. It
' also lets the user add entries to the form's lookup lists through modal dialogs. CreateDataTable
' builds tbl's columns and reads the row with a data adapter. It then either binds and copies the
' row's fields into the controls or writes server-date and default values. ADD_ITEM talks to the
' dialogs it opens only through shared fields: it sets mode flags and mRegistroSimple settings
' before ShowDialog and reads ValorNuevoSimple afterwards to reload and select the new entry.
Imports DevExpress.XtraEditors

Partial Public Class OrdenTrabajo
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables Globales"

    'VARIABLES PARA MODO MULTIPLE

    'VARIABLES PARA CONTROLAR ADD_NEW

#End Region

#Region "Funciones Complementarias Multiple"

    ''' <summary>
    ''' Returns the same form-level tbl it fills, whether or not loading succeeded; each failure is
    ''' passed to PROCESAR_ERROR instead of being thrown to the caller.
    ''' </summary>
    Function CreateDataTable() As DataTable
        'LLENAR EL DATAVIEW DE DETALLE - SI ADD_NEW O EDIT
        Dim Conexion As SqlClient.SqlConnection
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As DataSet
        Dim nMaxIndex, i As Integer
        nMaxIndex = 0

        Try
            'CREACION DE TABLAS
            tbl.Columns.Add("ID_OT", GetType(Integer))
            tbl.Columns.Add("FECHA", GetType(Date))
            tbl.Columns.Add("ID_ENTIDAD", GetType(Integer))
            tbl.Columns.Add("ID_TC", GetType(Integer))
            tbl.Columns.Add("LETRA", GetType(String))
            tbl.Columns.Add("TALONARIO", GetType(Integer))
            tbl.Columns.Add("NRO", GetType(Integer))
            tbl.Columns.Add("CONTROL", GetType(String))
            tbl.Columns.Add("FECHA_VENC", GetType(Date))
            tbl.Columns.Add("REFERENCIA", GetType(String))
            tbl.Columns.Add("CONCEPTO_B", GetType(Boolean))
            tbl.Columns.Add("PROVEEDOR_B", GetType(Boolean))
            tbl.Columns.Add("ID_VEHICULO", GetType(Integer))
            tbl.Columns.Add("TIENE_OR_B", GetType(Boolean))
            tbl.Columns.Add("ID_CAUSA", GetType(Integer))
            tbl.Columns.Add("ID_SEGURO", GetType(Integer))
            tbl.Columns.Add("ID_USUARIO", GetType(Integer))
            tbl.Columns.Add("NRO_PAÑOS", GetType(Double))
            tbl.Columns.Add("ID_CHAPISTA", GetType(Integer))
            tbl.Columns.Add("ID_PINTOR", GetType(Integer))
            tbl.Columns.Add("OBSERVACIONES", GetType(String))
            tbl.Columns.Add("ANULADA_B", GetType(Boolean))
            tbl.Columns.Add("CERRADA_B", GetType(Boolean))
            tbl.Columns.Add("REP_SEGURO_B", GetType(Boolean))
            tbl.Columns.Add("ID_EO", GetType(Integer))
            tbl.Columns.Add("DIAS_TALTEDEX", GetType(Double))
            tbl.Columns.Add("DIAS_DM", GetType(Double))
            tbl.Columns.Add("KMS", GetType(Integer))
            tbl.Columns.Add("FECHA_ENTREGA", GetType(Date))
        Catch
            Err.Clear()
        End Try

        Dim Sql As String
        ' Rows returned for IdNexoItemLocal are appended to tbl; the add-mode branch below reads
        ' none of them.
        Sql = "Select * from [OT] where ID_OT=" & IdNexoItemLocal

        Conexion = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        da = New SqlClient.SqlDataAdapter(Sql, Conexion)
        ds = New DataSet("consulta")
        Try
            Try
                ' A failed open is reported. The State check then skips both loading and defaults,
                ' and tbl is returned unchanged.
                Conexion.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            If Conexion.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    ' The connection is closed as soon as Fill has buffered the rows; everything
                    ' after this works on the in-memory DataSet and tbl.
                    Conexion.Close()
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        ' What is stored in tbl is CreateRow's result for each query row, built
                        ' with the "COMPROBANTE" tag, not the query row itself.
                        tbl.Rows.Add(CreateRow("COMPROBANTE", ds.Tables("consulta").Rows(i)))
                    Next

                    If mbAddNewFlag = True Then
                        ' New orders take their issue, due and delivery dates from
                        ' FG.DEVOLVER_FECHA_SERVER rather than from the local clock.
                        txtFechaComprobante.DateTime = FORMATO_FECHA(FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)))
                        txtFechaVencimiento.DateTime = FORMATO_FECHA(FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)))
                        txtFechaEntrega.DateTime = FORMATO_FECHA(FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)))
                        ' The TALONARIO value comes from CONTROL_CLAVE("TAL_OT", "N") through
                        ' CInt, so a non-numeric result raises an error that the Catch reports; it
                        ' is then passed to MASCARA_CEROS with 4.
                        txtNroTalonario.Text = MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_OT", "N")), 4)
                        ' The cause lookup starts on the CAUSAS entry whose CAUSA text is "N/A",
                        ' resolved through DEVOLUCION_PRIMARIA with the table, name column and id
                        ' column.
                        GridLookUpEditCAUSAS.EditValue = DEVOLUCION_PRIMARIA("CAUSAS", "CAUSA", "ID_CAUSA", "N/A", True)
                        txtAnulada.Visible = False
                        txtCerrada.Visible = False
                        GridLookUpEditUSUARIOS.EditValue = IdUsuarioActivo
                        txtObservaciones.Text = "No apto para acciones legales."
                        txtKMS.Text = "0"
                    Else
                        ' Edit mode reads only tbl.Rows(0). If the query returned no row, this
                        ' line throws, the Catch reports it, and none of the remaining controls
                        ' are filled.
                        txtFechaComprobante.DateTime = tbl.Rows(0)("FECHA")
                        GridLookUpEditEntidades.EditValue = tbl.Rows(0)("ID_ENTIDAD")
                        ' TALONARIO, NRO and OBSERVACIONES are data-bound to tbl rather than
                        ' copied, so edits in those editors write back to tbl. The bound value is
                        ' then passed through MASCARA_CEROS with 4 here and 8 for NRO. Binding the
                        ' same property a second time throws, and the Catch reports it.
                        txtNroTalonario.DataBindings.Add("EditValue", tbl, "TALONARIO")
                        txtNroTalonario.Text = MASCARA_CEROS(txtNroTalonario.Text, 4)
                        txtNroComprobante.DataBindings.Add("EditValue", tbl, "NRO")
                        txtNroComprobante.Text = MASCARA_CEROS(txtNroComprobante.Text, 8)
                        txtFechaVencimiento.DateTime = tbl.Rows(0)("FECHA_VENC")
                        txtFechaEntrega.DateTime = tbl.Rows(0)("FECHA_ENTREGA")

                        GridLookUpEditVEHICULOS.EditValue = tbl.Rows(0)("ID_VEHICULO")
                        GridLookUpEditCAUSAS.EditValue = tbl.Rows(0)("ID_CAUSA")
                        GridLookUpEditSEGUROS.EditValue = tbl.Rows(0)("ID_SEGURO")
                        GridLookUpEditUSUARIOS.EditValue = tbl.Rows(0)("ID_USUARIO")
                        ' Math.Abs makes the stored count display as positive; for example, a
                        ' stored -3.5 appears as 3.5. A DBNull here cannot convert, so it throws
                        ' and is reported by the Catch.
                        txtNroPaños.Text = Math.Abs(tbl.Rows(0)("NRO_PAÑOS"))
                        txtDiasTaltedex.Text = Math.Abs(tbl.Rows(0)("DIAS_TALTEDEX"))
                        txtDiasDM.Text = Math.Abs(tbl.Rows(0)("DIAS_DM"))

                        ' The boolean columns are used directly as conditions, so a DBNull in
                        ' TIENE_OR_B, ANULADA_B, CERRADA_B or REP_SEGURO_B throws and stops the
                        ' fill at that point.
                        If (tbl.Rows(0)("TIENE_OR_B")) Then
                            txtTieneOR.CheckState = CheckState.Checked
                        Else
                            txtTieneOR.CheckState = CheckState.Unchecked
                        End If

                        GridLookUpEditCHAPISTAS.EditValue = tbl.Rows(0)("ID_CHAPISTA")
                        GridLookUpEditPINTORES.EditValue = tbl.Rows(0)("ID_PINTOR")
                        txtObservaciones.DataBindings.Add("EditValue", tbl, "OBSERVACIONES")
                        ' A voided order shows the txtAnulada marker and hides BOTONERA button 2;
                        ' a closed order likewise shows txtCerrada and hides button 3. Both
                        ' buttons are set visible again in the other case.
                        If (tbl.Rows(0)("ANULADA_B")) Then
                            txtAnulada.Visible = True
                            BOTONERA.Properties.Buttons(2).Visible = False

                        Else
                            txtAnulada.Visible = False
                            BOTONERA.Properties.Buttons(2).Visible = True
                        End If

                        If (tbl.Rows(0)("CERRADA_B")) Then
                            txtCerrada.Visible = True
                            BOTONERA.Properties.Buttons(3).Visible = False
                        Else
                            txtCerrada.Visible = False
                            BOTONERA.Properties.Buttons(3).Visible = True
                        End If

                        If (tbl.Rows(0)("REP_SEGURO_B")) Then
                            txtRepuestosCargoSeguro.CheckState = CheckState.Checked
                        Else
                            txtRepuestosCargoSeguro.CheckState = CheckState.Unchecked
                        End If

                        GridLookUpEditEO.EditValue = tbl.Rows(0)("ID_EO")
                        ' KMS is assigned to Text through implicit conversion, mirroring the
                        ' add-mode default of "0".
                        txtKMS.Text = tbl.Rows(0)("KMS")

                    End If
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            ' Dispose runs whether or not the open or the fill failed, because the inner Catch
            ' blocks absorb those errors.
            Conexion.Dispose()
        Catch
            ' Reached only for errors the inner handlers do not catch, such as one raised by
            ' PROCESAR_ERROR itself or by Dispose.
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        CreateDataTable = tbl
    End Function

#End Region

#Region "Metodos para modo NO Transaccional"
    'METODOS PARA MODO SIMPLE
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        'BLANQUEO DE VAR DE CONTROL
        ValorNuevoSimple = ""
        ' Each call starts with ValorNuevoSimple cleared. An empty value after a dialog closes is
        ' treated as nothing added, and the lookups are left untouched. ModoEdicionSimple is set
        ' here and is not reset in this method.
        ModoEdicionSimple = True
        ' TablaCombo is compared upper-cased, so "causas" and "CAUSAS" select the same branch; an
        ' unmatched name does nothing beyond the flags set above.
        Select Case UCase(TablaCombo)
            Case "ENTIDADES"
                ' Entity adds check CP_ADD_PROV when EsProveedor is set and VE_ADD_CLIE otherwise.
                ' A denied permission shows a message and returns before any dialog opens.
                If EsProveedor = True Then
                    If AUTORIZAR_PERMISO("CP_ADD_PROV") = False Then
                        XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                Else
                    If AUTORIZAR_PERMISO("VE_ADD_CLIE") = False Then
                        XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If
                ModoAddSimple = True
                If ValorNuevoSimple <> "" Then Exit Sub
                ValorNuevoSimple = ""
                AbmEntidades.ShowDialog()
                ' Disposing the default form instance means the next access to AbmEntidades
                ' creates a fresh form, so each add starts from a new dialog.
                AbmEntidades.Dispose()
                ' ModoAddSimple is true only around the ShowDialog call.
                ModoAddSimple = False
                If ValorNuevoSimple <> "" Then
                    ' The lookup's data is reloaded before EditValue is set, so the new entry is
                    ' already in the list when it is selected.
                    CreateDataTableENTIDADES(True)
                    If ValorNuevoSimple IsNot Nothing Then GridLookUpEditEntidades.EditValue = ValorNuevoSimple
                    ValorNuevoSimple = ""
                Else
                    Exit Sub
                End If
            ' Vehicles, like insurers further down, are added without a permission check in this
            ' method.
            Case "VEHICULOS"
                ModoAddSimple = True
                If ValorNuevoSimple <> "" Then Exit Sub
                ValorNuevoSimple = ""
                AbmVehiculos.ShowDialog()
                AbmVehiculos.Dispose()
                ModoAddSimple = False
                If ValorNuevoSimple <> "" Then
                    CreateDataTableVEHICULOS(True)
                    If ValorNuevoSimple IsNot Nothing Then GridLookUpEditVEHICULOS.EditValue = ValorNuevoSimple
                    ValorNuevoSimple = ""
                Else
                    Exit Sub
                End If
            Case "CAUSAS"
                If AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' CAUSAS, CHAPISTAS, PINTORES and ESTADOS OT share one generic RegistroSimple
                ' dialog. It is configured through mRegistroSimple with caption, label, table, id
                ' column and name column, and AgregaItem and IdNexoItem 0 are set before it opens.
                mRegistroSimple.frmCaption = "Causas Ordenes de Reparación"
                mRegistroSimple.frmLabel = "Causa Orden"
                mRegistroSimple.frmNombreTabla = "CAUSAS"
                mRegistroSimple.frmNombreIdRegistro = "ID_CAUSA"
                mRegistroSimple.frmNombreRegistro = "CAUSA"
                AgregaItem = True
                IdNexoItem = 0
                If ValorNuevoSimple <> "" Then Exit Sub
                ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()
                If ValorNuevoSimple <> "" Then
                    CreateDataTableCAUSAS(True)
                    ' Unlike the entity and vehicle cases, ValorNuevoSimple here is turned into
                    ' the lookup value through DEVOLUCION_PRIMARIA, using the same table and
                    ' columns given to the dialog.
                    If ValorNuevoSimple IsNot Nothing Then GridLookUpEditCAUSAS.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                    ValorNuevoSimple = ""
                Else
                    Exit Sub
                End If
            Case "CHAPISTAS"
                If AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                mRegistroSimple.frmCaption = "Chapistas"
                mRegistroSimple.frmLabel = "Chapista"
                mRegistroSimple.frmNombreTabla = "CHAPISTAS"
                mRegistroSimple.frmNombreIdRegistro = "ID_CHAPISTA"
                mRegistroSimple.frmNombreRegistro = "CHAPISTA"
                AgregaItem = True
                IdNexoItem = 0
                If ValorNuevoSimple <> "" Then Exit Sub
                ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()
                If ValorNuevoSimple <> "" Then
                    CreateDataTableCHAPISTAS(True)
                    If ValorNuevoSimple IsNot Nothing Then GridLookUpEditCHAPISTAS.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                    ValorNuevoSimple = ""
                Else
                    Exit Sub
                End If
            Case "PINTORES"
                If AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                mRegistroSimple.frmCaption = "Pintores"
                mRegistroSimple.frmLabel = "Pintor"
                mRegistroSimple.frmNombreTabla = "PINTORES"
                mRegistroSimple.frmNombreIdRegistro = "ID_PINTOR"
                mRegistroSimple.frmNombreRegistro = "PINTOR"
                AgregaItem = True
                IdNexoItem = 0
                If ValorNuevoSimple <> "" Then Exit Sub
                ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()
                If ValorNuevoSimple <> "" Then
                    CreateDataTablePINTORES(True)
                    If ValorNuevoSimple IsNot Nothing Then GridLookUpEditPINTORES.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                    ValorNuevoSimple = ""
                Else
                    Exit Sub
                End If
            Case "SEGUROS"
                ModoAddSimple = True
                If ValorNuevoSimple <> "" Then Exit Sub
                ValorNuevoSimple = ""
                ' Insurers are added through the entity dialog with EsProveedor forced to False
                ' and SeguroViaPre set only while it is open. EsProveedor is left False
                ' afterwards, which selects the VE_ADD_CLIE check in a later ENTIDADES add.
                EsProveedor = False
                SeguroViaPre = True
                AbmEntidades.ShowDialog()
                AbmEntidades.Dispose()
                SeguroViaPre = False
                ModoAddSimple = False
                If ValorNuevoSimple <> "" Then
                    CreateDataTableSEGUROS(True)
                    If ValorNuevoSimple IsNot Nothing Then GridLookUpEditSEGUROS.EditValue = ValorNuevoSimple
                    ValorNuevoSimple = ""
                Else
                    Exit Sub
                End If
            Case "ESTADOS OT"
                If AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                mRegistroSimple.frmCaption = "Estados Orden de Trabajo"
                mRegistroSimple.frmLabel = "Estado Orden"
                ' ID_EO and EO are the id and name columns, and ID_EO is the same column
                ' CreateDataTable loads into GridLookUpEditEO.
                mRegistroSimple.frmNombreTabla = "ESTADOS OT"
                mRegistroSimple.frmNombreIdRegistro = "ID_EO"
                mRegistroSimple.frmNombreRegistro = "EO"
                AgregaItem = True
                IdNexoItem = 0
                If ValorNuevoSimple <> "" Then Exit Sub
                ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()
                If ValorNuevoSimple <> "" Then
                    CreateDataTableEO(True)
                    If ValorNuevoSimple IsNot Nothing Then GridLookUpEditEO.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                    ValorNuevoSimple = ""
                Else
                    Exit Sub
                End If
        End Select
    End Sub

#End Region
End Class
