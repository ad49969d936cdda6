' Backs the work-order form: it fills the form's lookup editors, reacts to selections in them,
' prints the order, and decides which item-grid cells may be edited. Each lookup is backed by a
' DataTable field of the form that lives as long as the form; loaders return that same table,
' create its columns and grid columns on the first call (Refrescar False), and only clear and
' refill its rows on later calls (Refrescar True), so a False call must come before any True call.
' Selection handlers treat empty text or text starting with "[" (the "[Elija un Item]" null text)
' as no selection. Grid editing stays blocked until every header lookup holds a real value.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports System.Drawing.Text

Partial Public Class OrdenTrabajo
    Inherits DevExpress.XtraEditors.XtraForm
    Private m_confirmar As Boolean = True
    Private m_cambios As Boolean = False
    Private m_guardar As Boolean = False
    ''' <summary>
    ''' Per-form tables behind the lookup editors; the CreateDataTable loaders refill and return
    ''' these same instances rather than new ones.
    ''' </summary>
    Dim tbl As New DataTable("COMPROBANTE")
    Dim tblTC As New DataTable("TC")
    Dim tblENTIDADES As New DataTable("ENTIDADES")
    Dim tblVehiculos As New DataTable("VEHICULOS")
    Dim tblSeguros As New DataTable("SEGUROS")
    Dim tblUsuarios As New DataTable("USUARIOS")
    Dim tblCausas As New DataTable("CAUSAS")
    Dim tblPintores As New DataTable("PINTORES")
    Dim tblChapistas As New DataTable("CHAPISTAS")
    Dim tblEO As New DataTable("ESTADOS OT")
    Dim tblItems As New DataTable("CP ITEMS")
    Dim tblArticulos As New DataTable("ARTICULOS")
    Dim tblAcciones As New DataTable("ACCIONES")
    Private mbCerrar As Boolean = False

    Dim Campos() As String = New String() {"ID_OT", "FECHA", "ID_ENTIDAD", "ID_TC", "LETRA", "TALONARIO", "NRO", "CONTROL", "FECHA_VENC", "REFERENCIA", "CONCEPTO_B", "PROVEEDOR_B", "ID_VEHICULO", "TIENE_OR_B", "ID_CAUSA", "ID_SEGURO", "ID_USUARIO", "NRO_PAÑOS", "ID_CHAPISTA", "ID_PINTOR", "OBSERVACIONES", "ANULADA_B", "CERRADA_B", "REP_SEGURO_B", "ID_EO", "DIAS_TALTEDEX", "DIAS_DM", "KMS", "FECHA_ENTREGA"}
    Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub GridLookUpEditEntidades_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditEntidades.EditValueChanged
        Try

            ' The entity shown as "N/A (00-00000000-0)" and the bracketed null text both count as
            ' no real entity, so the item table is emptied and no entity data is looked up.
            If GridLookUpEditEntidades.Text = "N/A (00-00000000-0)" Or GridLookUpEditEntidades.Text.StartsWith("[") Then
                tblItems.Clear()
                Exit Sub
            End If
            ' Three separate single-value queries read NRO_ENTIDAD, PAGO_CONTADO_B and ACTIVO_B
            ' for the chosen ID; NroEntidad is set by the first one.
            NroEntidad = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,NRO_ENTIDAD from [ENTIDADES] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue, "NRO_ENTIDAD")
            Dim PagoContado As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,PAGO_CONTADO_B from [ENTIDADES] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue, "PAGO_CONTADO_B")
            lblDetalleEntidad.Text = USR_SQL.DEVOLUCION_DETALLE_ENTIDAD(GridLookUpEditEntidades.Text, False, -1)
            Dim Activo As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,ACTIVO_B from [ENTIDADES] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue, "ACTIVO_B")
            ' The flag arrives as text, so both "False" and "Falso" are accepted. The warning does
            ' not undo the selection: NroEntidad and the detail label are already set by this
            ' point.
            If Activo = "False" Or Activo = "Falso" Then
                If XtraMessageBox.Show("Tenga en cuenta que el interesado seleccionado se encuenta INACTIVO.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End If
        Catch
            ' Any failure in this handler, including a query error, ends up here as a message box,
            ' and the selection stays in place.
            MsgBox(Err.Description)
        End Try
    End Sub
    Private Sub EMITIR_OT()
        ' The OT_LEGAL system parameter picks the output: "S" opens the OrdenLegal dialog instead
        ' of the report, and any other value prints the report.
        If USR_SQL.PARAMETRO_SISTEMA("OT_LEGAL") = "S" Then
            OrdenLegal.ShowDialog()
            OrdenLegal.Dispose()
            Exit Sub
        Else
            Me.Cursor = Cursors.WaitCursor
            With Reportes
                .RPT_Name = PathRPT & "Ot.rpt"
                ' The report filter is the ID_OT of the order found by talonario and number. CInt
                ' needs numeric text in both boxes; for example "0005" becomes 5, so the query
                ' compares against '5'.
                .RPT_FiltroSQL = "{VISTA_OT.ID_OT}=" & USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_OT,TALONARIO,NRO from [OT] where TALONARIO='" & CInt(txtNroTalonario.Text) & "' and NRO='" & CInt(txtNroComprobante.Text) & "'", "ID_OT")
                .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                .RPT_CopiasImpresion = 1
                ' Parameters are name=value pairs joined by "&". EMPRESA_DETALLE joins the three
                ' company lines with CRLF.
                .RPT_Parametros = "EMPRESA=" & msEmpresa & "&NRO_OT=" & txtNroTalonario.Text & " - " & txtNroComprobante.Text & "&EMPRESA_DETALLE=" & msLinea1 & vbCrLf & msLinea2 & vbCrLf & msLinea3
                .ShowDialog()
                .Dispose()
            End With

            ' Restores the cursor only after the report dialog has closed.
            Me.Cursor = Cursors.Default
        End If

    End Sub
    ''' <summary>
    ''' Loads the vehicle lookup straight from [VISTA VEHICULOS], sorted by plate. The first call
    ''' (False) builds the table schema and grid columns; later calls (True) only clear and refill
    ''' the rows, so the view gets no duplicate columns.
    ''' </summary>
    Public Function CreateDataTableVEHICULOS(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblVehiculos.Columns.Add("ID_VEHICULO", GetType(String))
            tblVehiculos.Columns.Add("PATENTE", GetType(String))
            tblVehiculos.Columns.Add("VEHICULO", GetType(String))
        Else
            tblVehiculos.Rows.Clear()
        End If
        Dim Comm As String = "Select ID_VEHICULO,PATENTE,VEHICULO from [VISTA VEHICULOS] order by PATENTE"
        Dim myconnection As New SqlConnection(CadenaConexionSQLWindows)
        Dim MyDatasetCommand As New SqlDataAdapter(Comm, myconnection)
        Dim MyData As New DataSet("consulta")
        Try
            ' An open failure is reported. The state check then skips the fill, and the table is
            ' returned unchanged, empty on first load.
            Try
                myconnection.Open()
            Catch objException As Exception
                PROCESAR_ERROR("CreateDataTableVEHICULOS", Err.Number, objException.Message, True, False)
            End Try
            If myconnection.State = ConnectionState.Open Then
                Try
                    ' The connection is closed right after Fill because the copy loop below works
                    ' only on the in-memory DataSet.
                    MyDatasetCommand.Fill(MyData, "consulta")
                    myconnection.Close()
                    For Fila As Integer = 0 To MyData.Tables("consulta").Rows.Count - 1
                        ' Each result row is copied into tblVehiculos through CreateRow with the
                        ' "VEHICULOS" kind, not bound directly, so the editor keeps the same table
                        ' instance across refreshes.
                        tblVehiculos.Rows.Add(CreateRow("VEHICULOS", MyData.Tables("consulta").Rows(Fila)))
                    Next
                    If Refrescar = False Then
                        Dim gridColumn1 As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditVEHICULOS.Properties.View.Columns.AddField("ID_VEHICULO")
                        gridColumn1.VisibleIndex = 0
                        gridColumn1.Caption = "?"
                        ' The ID column stays in the view so it can serve as ValueMember, but it
                        ' is hidden from the user.
                        gridColumn1.Visible = False
                        Dim gridColumn2 As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditVEHICULOS.Properties.View.Columns.AddField("PATENTE")
                        gridColumn2.VisibleIndex = 1
                        gridColumn2.Caption = "Patente"
                        gridColumn2.Width = 100
                        Dim gridColumn3 As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditVEHICULOS.Properties.View.Columns.AddField("VEHICULO")
                        gridColumn3.VisibleIndex = 1
                        gridColumn3.Caption = "Vehículo"
                        gridColumn3.Width = 300
                    End If

                    With GridLookUpEditVEHICULOS.Properties
                        .DataSource = tblVehiculos
                        ' This null text is the "[" placeholder that the selection handlers and
                        ' ShowingEditor test for.
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_VEHICULO"
                        .DisplayMember = "PATENTE"
                        .View.BestFitColumns()
                    End With
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableVEHICULOS", Err.Number, ex.Message, True, False)
                End Try
            End If
            ' Reached whether or not the open succeeded; the adapter and DataSet are not disposed
            ' here.
            myconnection.Dispose()
        Catch
            ' The outer handler catches anything the inner handlers do not, reports it and clears
            ' Err, so the caller still gets tblVehiculos back.
            PROCESAR_ERROR("CreateDataTableVEHICULOS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return (tblVehiculos)
    End Function
    Private Sub GridLookUpEditVEHICULOS_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditVEHICULOS.EditValueChanged
        Try
            ' Nothing selected or the placeholder showing resets the detail label to "..." and
            ' skips the detail query.
            If GridLookUpEditVEHICULOS.Text = "" Or GridLookUpEditVEHICULOS.Text.StartsWith("[") Then
                lblDetalleVehiculos.Text = "..."
                Exit Sub
            End If
            lblDetalleVehiculos.Text = USR_SQL.DEVOLUCION_DETALLE_VEHICULO2(GridLookUpEditVEHICULOS.EditValue)
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub txtTieneOR_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTieneOR.EditValueChanged
        ' The cause lookup is shown and focused only while the checkbox is checked; unchecking
        ' just hides it and keeps any cause already chosen.
        If txtTieneOR.CheckState = CheckState.Checked Then
            lblCausa.Visible = True
            GridLookUpEditCAUSAS.Visible = True
            GridLookUpEditCAUSAS.Select()
        Else
            lblCausa.Visible = False
            GridLookUpEditCAUSAS.Visible = False
        End If
    End Sub

    Private Sub GridLookUpEditVEHICULOS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditVEHICULOS.ButtonClick
        ' Button index 0 is left to the editor's own behaviour; index 1 adds a new vehicle.
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("VEHICULOS")
        End Select
    End Sub

    Private Sub GridLookUpEditVEHICULOS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditVEHICULOS.KeyDown
        ' Keys.Add is the numeric-keypad plus key, giving a keyboard shortcut for the same add
        ' action as button 1.
        If e.KeyCode = Keys.Add Then ADD_ITEM("VEHICULOS")
    End Sub
    ''' <summary>
    ''' These loaders hand their work to CARGAR_COMBOBOX, passing the table field, its editor, the
    ''' source name, value and display columns, the column caption, mbAddNewFlag and the refresh
    ''' flag, and return what it returns.
    ''' </summary>
    Public Function CreateDataTableCAUSAS(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblCausas, GridLookUpEditCAUSAS, "CAUSAS", "ID_CAUSA", "CAUSA", "Causa", mbAddNewFlag, Refrescar)
    End Function
    Public Function CreateDataTableCHAPISTAS(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblChapistas, GridLookUpEditCHAPISTAS, "CHAPISTAS", "ID_CHAPISTA", "CHAPISTA", "Chapista", mbAddNewFlag, Refrescar)
    End Function
    Public Function CreateDataTablePINTORES(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblPintores, GridLookUpEditPINTORES, "PINTORES", "ID_PINTOR", "PINTOR", "Pintor", mbAddNewFlag, Refrescar)
    End Function
    Public Function CreateDataTableEO(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblEO, GridLookUpEditEO, "ESTADOS OT", "ID_EO", "EO", "Estado de la Orden", mbAddNewFlag, Refrescar)
    End Function
    Private Sub GridLookUpEditCAUSAS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditCAUSAS.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("CAUSAS")
        End Select
    End Sub

    Private Sub GridLookUpEditCAUSAS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditCAUSAS.KeyDown
        If e.KeyCode = Keys.Add Then ADD_ITEM("CAUSAS")
    End Sub

    ''' <summary>
    ''' Same load pattern as the vehicle loader, but limited to entities of type 'Cliente' and class
    ''' 'Seguro'. Rows are built with the "ENTIDADES" kind, and ACTIVO_B is shown so that inactive
    ''' insurers stay listed but visible as such.
    ''' </summary>
    Public Function CreateDataTableSEGUROS(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblSeguros.Columns.Add("ID_ENTIDAD", GetType(String))
            tblSeguros.Columns.Add("ENTIDAD_COMPLETA", GetType(String))
            tblSeguros.Columns.Add("ACTIVO_B", GetType(Boolean))
        Else
            tblSeguros.Rows.Clear()
        End If
        Dim Comm As String = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' and CLASE_ENTIDAD='Seguro' order by ENTIDAD_COMPLETA"
        Dim myconnection As New SqlConnection(CadenaConexionSQLWindows)
        Dim MyDatasetCommand As New SqlDataAdapter(Comm, myconnection)
        Dim MyData As New DataSet("consulta")
        Try
            Try
                myconnection.Open()
            Catch objException As Exception
                PROCESAR_ERROR("CreateDataTableSEGUROS", Err.Number, objException.Message, True, False)
            End Try
            If myconnection.State = ConnectionState.Open Then
                Try
                    MyDatasetCommand.Fill(MyData, "consulta")
                    myconnection.Close()
                    For Fila As Integer = 0 To MyData.Tables("consulta").Rows.Count - 1
                        ' CreateRow gets the "ENTIDADES" kind here because insurers are entity
                        ' rows from [VISTA ENTIDADES].
                        tblSeguros.Rows.Add(CreateRow("ENTIDADES", MyData.Tables("consulta").Rows(Fila)))
                    Next
                    If Refrescar = False Then
                        Dim gridColumn1 As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditSEGUROS.Properties.View.Columns.AddField("ID_ENTIDAD")
                        gridColumn1.VisibleIndex = 0
                        gridColumn1.Caption = "?"
                        gridColumn1.Visible = False
                        Dim gridColumn2 As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditSEGUROS.Properties.View.Columns.AddField("ENTIDAD_COMPLETA")
                        gridColumn2.VisibleIndex = 1
                        gridColumn2.Caption = "Entidad"
                        gridColumn2.Width = 250
                        Dim gridColumn3 As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditSEGUROS.Properties.View.Columns.AddField("ACTIVO_B")
                        gridColumn3.VisibleIndex = 2
                        gridColumn3.Caption = "Activo"
                        gridColumn3.Width = 50
                    End If

                    With GridLookUpEditSEGUROS.Properties
                        .DataSource = tblSeguros
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "ENTIDAD_COMPLETA"
                        .View.BestFitColumns()
                    End With


                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableSEGUROS", Err.Number, ex.Message, True, False)
                End Try
            End If
            ' Disposed on every path that gets past the open attempt, as in the vehicle loader.
            myconnection.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableSEGUROS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return (tblSeguros)
    End Function
    Public Function CreateDataTableUSUARIOS(ByVal Refrescar As Boolean) As DataTable
        ' Unlike the other CARGAR_COMBOBOX loaders, this one reads from a view, "VISTA USUARIOS",
        ' and labels the column "Preparador".
        Return CARGAR_COMBOBOX(tblUsuarios, GridLookUpEditUSUARIOS, "VISTA USUARIOS", "ID_USUARIO", "USUARIO", "Preparador", mbAddNewFlag, Refrescar)
    End Function

    Dim ComboConceptos As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Private m_cancelar As Boolean = False

    Private Sub GridViewITEMS_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridViewITEMS.ShowingEditor
        ' Editing any item cell is refused until all six header lookups hold a value. Later checks
        ' in this handler only ever set Cancel to True, so once an edit is cancelled it stays
        ' cancelled.
        If IsNothing(GridLookUpEditEntidades.EditValue) Or IsNothing(GridLookUpEditSEGUROS.EditValue) Or IsNothing(GridLookUpEditUSUARIOS.EditValue) Or IsNothing(GridLookUpEditCHAPISTAS.EditValue) Or IsNothing(GridLookUpEditPINTORES.EditValue) Or IsNothing(GridLookUpEditVEHICULOS.EditValue) Then
            e.Cancel = True
            Exit Sub
        End If
        ' A lookup that still shows its bracketed placeholder counts as empty. There is no Exit
        ' here, so the column checks below still run.
        If ("" & GridLookUpEditEntidades.EditValue.ToString).StartsWith("[") Or ("" & GridLookUpEditSEGUROS.EditValue.ToString).StartsWith("[") Or ("" & GridLookUpEditUSUARIOS.EditValue.ToString).StartsWith("[") Or ("" & GridLookUpEditCHAPISTAS.EditValue.ToString).StartsWith("[") Or ("" & GridLookUpEditPINTORES.EditValue.ToString).StartsWith("[") Or ("" & GridLookUpEditVEHICULOS.EditValue.ToString).StartsWith("[") Then
            e.Cancel = True
        End If
        Dim VIEW As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If VIEW.FocusedColumn.FieldName = "RECIBIDO_B" Then

            ' RECIBIDO_B can be edited only on rows whose displayed ID_ARTICULO begins with "C-";
            ' for example, "C-12" passes and "A-12" is refused.
            If VIEW.GetRowCellDisplayText(VIEW.FocusedRowHandle, "ID_ARTICULO").Substring(0, 2) <> "C-" Then
                e.Cancel = True
            End If
        End If
        If USR_SQL.PARAMETRO_SISTEMA("OT_SEG_AVANZ") = "S" Then
            If VIEW.FocusedColumn.FieldName = "RECIBIDO_B" Then
                If VIEW.GetRowCellDisplayText(VIEW.FocusedRowHandle, "ID_ARTICULO").Substring(0, 2) = "C-" Then
                    ' With OT_SEG_AVANZ set to "S", a True result from CONTROL_RECIBIDO also
                    ' blocks editing of the received flag on "C-" rows.
                    If CONTROL_RECIBIDO() Then e.Cancel = True
                End If
            End If
        End If
        If USR_SQL.PARAMETRO_SISTEMA("OT_SEGREP") = "S" Then
            If VIEW.FocusedColumn.FieldName = "RECIBIDO_B" Then

                ' With OT_SEGREP set to "S", the two blocks below test the displayed flag text
                ' separately. Text that starts with none of "Un", "Ch" or "No" passes both tests,
                ' so both blocks run.
                If Not VIEW.GetRowCellDisplayText(VIEW.FocusedRowHandle, "RECIBIDO_B").StartsWith("Un") And Not VIEW.GetRowCellDisplayText(VIEW.FocusedRowHandle, "RECIBIDO_B").StartsWith("No") Then
                    If VIEW.GetRowCellDisplayText(VIEW.FocusedRowHandle, "ID_ARTICULO").Substring(0, 2) = "C-" Then
                        ' The order number and article are stored in these module variables before
                        ' SeguimientoRepuesto opens, so they hold this row's values while the
                        ' dialog is shown. In-cell editing is then cancelled, and the dialog takes
                        ' its place.
                        msOtRepuestoSeg = CInt(txtNroComprobante.Text)
                        msOtRepuestoSegIdArticulo = VIEW.GetRowCellValue(VIEW.FocusedRowHandle, "ID_ARTICULO")
                        SeguimientoRepuesto.ShowDialog()
                        SeguimientoRepuesto.Dispose()
                        e.Cancel = True
                    End If
                End If

                If Not VIEW.GetRowCellDisplayText(VIEW.FocusedRowHandle, "RECIBIDO_B").StartsWith("Ch") And Not VIEW.GetRowCellDisplayText(VIEW.FocusedRowHandle, "RECIBIDO_B").StartsWith("No") Then
                    If VIEW.GetRowCellDisplayText(VIEW.FocusedRowHandle, "ID_ARTICULO").Substring(0, 2) = "C-" Then
                        ' Counts the tracking rows for this article on this order. A count of 1
                        ' still allows editing, while 2 or more shows the warning and cancels the
                        ' edit.
                        If USR_SQL.CANTIDAD_REGISTROS("Select NRO_OT,ID_ARTICULO from [VISTA OT-REPUESTOS-SEG] where ID_ARTICULO=" & VIEW.GetRowCellValue(VIEW.FocusedRowHandle, "ID_ARTICULO") & " and NRO_OT=" & CInt(txtNroComprobante.Text)) > 1 Then
                            If XtraMessageBox.Show("El repuesto no se puede editar, posee al menos un movimiento de seguimiento de repuestos.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                                e.Cancel = True
                            End If

                        End If
                    End If
                End If

            End If
        End If

    End Sub

End Class
