' Reloads and maintains the rows of a DevExpress grid whose contents depend on
' NombreTablaGrillaPanel. Refrescar_Click saves the grid layout, runs an external sync tool for
' two panels, clears tbl and refills it from VistaSQL, then restores the layout and refocuses the
' row whose key it kept in IDActual. REFRESCA_FILA_ACTUAL instead rereads only the focused row
' with a per-panel query and copies its values into tbl in place. The shared flag mbCargandoGrilla
' keeps both from running during a full reload. The add, delete, key and double-click handlers
' lead into ADD_ROW, DEL_ROW or GESTIONAR_REGISTRO, and the double-click path then reloads the
' whole grid.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraEditors
Imports System.Data

Partial Public Class GrillaPanel
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Full reload of the grid. It exits at once if a load is already running or no panel name is
    ''' set. The double-click handler also calls it directly, passing Nothing for both arguments.
    ''' </summary>
    Public Sub Refrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Refrescar.Click
        If (mbCargandoGrilla) Then
            Exit Sub
        End If
        If (NombreTablaGrillaPanel = "") Then
            Exit Sub
        End If

        mbCargandoGrilla = True ' Para que no se pueda seleccionar otra opcion del menu mientras carga la grilla.
        ' The Finally block re-enables Refrescar and BUSCAR, restores the cursor and clears
        ' mbCargandoGrilla whatever happens inside, so an exception cannot leave the panel locked.
        Try
        Me.Refrescar.Enabled = False
        BUSCAR.Enabled = False
        PantallaPrincipal.Cursor = Cursors.WaitCursor
        SETEAR_PATH_REGISTRO(NombreTablaGrillaPanel)
        ' The layout is saved before tbl is cleared so the column order, sorting and grouping can
        ' be put back by RestoreLayoutFromRegistry after the reload. PathRegistro is set from the
        ' panel name just before this.
        GridView1.SaveLayoutToRegistry(PathRegistro)
        ' This is the key of the focused row, taken from the first field in Campos. FOCALIZAR_FILA
        ' uses it after the reload to select the same record again.
        IDActual = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(0))  'variable global para saber que dato tenia cargado en pantant

        '
        ' Proformas y Pedidos Pendientes
        '
        If NombreTablaGrillaPanel = "PROFORMAS" Then
            ' The sync tool runs only when the first option of the filter is selected. Any other
            ' option reloads straight from the database.
            If FiltroGrillaProformas.RadioGroup1.SelectedIndex = 0 Then
                With AvisoWebService ' Dice que actualice
                    .Show()
                End With

                ' The variable is written before the external process starts, so it is already set
                ' for the whole run.
                ESCRIBIR_VARIABLE("WS_PRO", "1")

                Dim i = New ProcessStartInfo
                i.UseShellExecute = True
                i.FileName = "C:\SistemasObrinia\LanraTro\CloudConnect\CloudConnect.exe"
                i.FileName = RUTA_LOCAL(i.FileName)
                ' The tool is waited for, so the notice stays up while it syncs and the list is
                ' read after it has finished.
                Process.Start(i).WaitForExit()
                i = Nothing

                With AvisoWebService
                    ' The notice is disposed once the tool has exited, which removes the window
                    ' shown above.
                    .Dispose()
                End With

            End If
        End If

        '
        ' Inspecciones
        '
        If NombreTablaGrillaPanel = "Inspecciones" Then
            ' This follows the same sequence as the PROFORMAS branch, with its own filter form and
            ' the WS_INS variable.
            If FiltroGrillaInspecciones.RadioGroup1.SelectedIndex = 0 Then
                With AvisoWebService ' Dice que actualice
                    .Show()
                End With

                ESCRIBIR_VARIABLE("WS_INS", "1")

                Dim i = New ProcessStartInfo
                i.UseShellExecute = True
                i.FileName = "C:\SistemasObrinia\LanraTro\CloudConnect\CloudConnect.exe"
                i.FileName = RUTA_LOCAL(i.FileName)
                Process.Start(i).WaitForExit()
                i = Nothing

                With AvisoWebService
                    .Dispose()
                End With

            End If
        End If

        ' Resets the elapsed-seconds counter, as the grid key handler also does.
        SegundosTranscurridosSU = 0

        SINCRONIZAR_DATOS()
        ' tbl is emptied before the query runs, so if the connection or the fill fails the grid
        ' shows no rows.
        tbl.Clear()

        ' VistaSQL holds the list query for the current panel. REFRESCA_FILA_ACTUAL swaps it
        ' temporarily and always sets it back.
        Dim SqlSel As String = VistaSQL

        Dim DbConnection As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim DbDataAdapter As New SqlClient.SqlDataAdapter(SqlSel, DbConnection)
        Dim DS As New DataSet("consulta")

        Try
            ' An open failure is reported; the state check then skips the fill, and the grid is
            ' left empty because tbl was already cleared.
            Try
                DbConnection.Open()
            Catch ex As Exception
                PROCESAR_ERROR("Refrescar_Click", Err.Number, ex.Message, True, False)
            End Try
            If DbConnection.State = ConnectionState.Open Then
                Dim i As Integer
                Try
                    ' Rows are filled into a separate DataSet and copied one at a time through
                    ' CreateRow, so each row added to tbl is built by CreateRow. The connection is
                    ' closed before the copy loop.
                    DbDataAdapter.Fill(DS, "consulta")
                    DbConnection.Close()

                    For i = 0 To DS.Tables("consulta").Rows.Count - 1
                        Me.tbl.Rows.Add(CreateRow(DS.Tables("consulta").Rows(i)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("Refrescar_Click", Err.Number, ex.Message, True, False)
                End Try
            End If
            DS.Dispose()
            DbDataAdapter.Dispose()
            DbConnection.Dispose()
        Catch
            ' This catch-all reports the error and clears Err, so the layout restore, refocus and
            ' record count below still run.
            PROCESAR_ERROR("Refrescar_Click", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' The layout is restored only after the rows are loaded. FOCALIZAR_FILA then reselects
        ' IDActual, and the record count is updated last.
        GridView1.RestoreLayoutFromRegistry(PathRegistro)
        GridView1.Focus()
        FOCALIZAR_FILA()
        ACTUALIZA_CONTADOR_REGISTROS()
        ' ACA RECIEN TERMINO'
        Finally
        Me.Refrescar.Enabled = True
        BUSCAR.Enabled = True
        PantallaPrincipal.Cursor = Cursors.Default
        mbCargandoGrilla = False
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes only the focused record instead of reloading the whole table, and does nothing
    ''' during a full reload. For Repuestos Pendientes the key comes from column ID_IC; every other
    ''' panel uses the first field in Campos.
    ''' </summary>
    Public Sub REFRESCA_FILA_ACTUAL()
        If (mbCargandoGrilla) Then
            Exit Sub
        End If
        Dim i As Integer
        Dim SQL_VAR As String = ""
        Dim NomCampos() As String = CreateCampos()
        If NombreTablaGrillaPanel = "Repuestos Pendientes" Then
            IDActual = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "ID_IC")
        Else
            IDActual = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(0))
        End If


        PantallaPrincipal.Cursor = Cursors.WaitCursor

        Try
            Dim tblFila As New DataTable("FILA")
            ' VistaSQL is overwritten with a one-row query for the CreateDataTable call and set
            ' back from SQL_VAR right after it, so the next full reload uses the list query again.
            SQL_VAR = VistaSQL
            SQLFILA = ""
            ' Each case puts the key field and IDActual into a WHERE clause. For example, if
            ' Campos(0) were ID and IDActual 12, Monedas would give SELECT * FROM [MONEDAS] WHERE
            ' ID=12. Paquetes reads three columns only.
            Select Case NombreTablaGrillaPanel
                Case "Depósitos"
                    VistaSQL = "SELECT * FROM [VISTA DEPOSITOS] WHERE " & Campos(0) & "=" & IDActual
                Case "Sucursales"
                    VistaSQL = "SELECT * FROM [VISTA SUCURSALES] WHERE " & Campos(0) & "=" & IDActual
                Case "Localidades"
                    VistaSQL = "SELECT * FROM [VISTA LOCALIDADES] WHERE " & Campos(0) & "=" & IDActual
                Case "Tarjetas de Crédito"
                    VistaSQL = "SELECT * FROM [VISTA TARJETAS CREDITO] WHERE " & Campos(0) & "=" & IDActual
                Case "Monedas"
                    VistaSQL = "SELECT * FROM [MONEDAS] WHERE " & Campos(0) & "=" & IDActual
                Case "Contactos"
                    VistaSQL = "SELECT * FROM [VISTA CONTACTOS] WHERE " & Campos(0) & "=" & IDActual
                Case "Usuarios"
                    VistaSQL = "SELECT * FROM [VISTA USUARIOS] WHERE " & Campos(0) & "=" & IDActual
                Case "Proveedores"
                    VistaSQL = "SELECT * FROM [VISTA PROVEEDORES] WHERE " & Campos(0) & "=" & IDActual
                Case "Clientes"
                    VistaSQL = "SELECT * FROM [VISTA CLIENTES] WHERE " & Campos(0) & "=" & IDActual
                Case "Bancos"
                    VistaSQL = "SELECT * FROM [VISTA BANCOS] WHERE " & Campos(0) & "=" & IDActual
                Case "Articulos"
                    VistaSQL = "SELECT * FROM [VISTA ARTICULOS] WHERE " & Campos(0) & "=" & IDActual
                Case "Operarios"
                    VistaSQL = "SELECT * FROM [VISTA OPERARIOS] WHERE " & Campos(0) & "=" & IDActual
                Case "Alquileres"
                    VistaSQL = "SELECT * FROM [VISTA PA] WHERE " & Campos(0) & "=" & IDActual
                Case "Entidades"
                    VistaSQL = "SELECT * FROM [VISTA ENTIDADES] WHERE " & Campos(0) & "=" & IDActual
                Case "Vehículos Estructura"
                    VistaSQL = "SELECT * FROM [VISTA VEHICULOS-ESTRUCTURA] WHERE " & Campos(0) & "=" & IDActual
                Case "Vehículos", "Vehiculos"
                    VistaSQL = "SELECT * FROM [VISTA VEHICULOS] WHERE " & Campos(0) & "=" & IDActual
                Case "Presupuestos"
                    VistaSQL = "SELECT * FROM [VISTA PRE] WHERE " & Campos(0) & "=" & IDActual
                Case "Ot"
                    VistaSQL = "SELECT * FROM [VISTA OT] WHERE " & Campos(0) & "=" & IDActual

                Case "Paquetes"
                    VistaSQL = "SELECT ID_PAQ,PAQ,VIGENTE_B FROM [PAQ] WHERE " & Campos(0) & "=" & IDActual & " AND PAQ IS NOT NULL"
                Case "Repuestos Pendientes"
                    VistaSQL = "SELECT * FROM [VISTA REPUESTOS PENDIENTES] WHERE ID_IC=" & IDActual
                Case "Vencimientos OT"
                    ' This case only matches closed or cancelled orders. For any other order the
                    ' query returns no row, reading Rows(0) below throws, and the catch leaves the
                    ' grid row unchanged.
                    VistaSQL = "SELECT * FROM [VISTA OT] WHERE (CERRADA_B=1 OR ANULADA_B=1) AND " & Campos(0) & "=" & IDActual

                Case "Movimientos"
                    VistaSQL = "SELECT * FROM [VISTA CS] WHERE " & Campos(0) & "=" & IDActual

                Case "Seguimientos"
                    VistaSQL = "SELECT * FROM [VISTA SEGUIMIENTOS] WHERE " & Campos(0) & "=" & IDActual

                Case "Recibos"
                    VistaSQL = "SELECT * FROM [VISTA REC] WHERE " & Campos(0) & "=" & IDActual
                Case "OP"
                    VistaSQL = "SELECT * FROM [VISTA OP] WHERE " & Campos(0) & "=" & IDActual
                Case "PROFORMAS"
                    VistaSQL = "SELECT * FROM [PROFORMAS] WHERE " & Campos(0) & "=" & IDActual & " ORDER BY REFERENCIA DESC"
                Case "Inspecciones"
                    VistaSQL = "SELECT * FROM [INSPECCIONES] WHERE " & Campos(0) & "=" & IDActual & " ORDER BY REFERENCIA DESC"
                Case "EP"
                    VistaSQL = "SELECT * FROM [ESTADOS PRE] WHERE " & Campos(0) & "=" & IDActual

                Case Else
                    Stop
            End Select
            tblFila = CreateDataTable(tblFila)
            SQLFILA = ""

            VistaSQL = SQL_VAR

            ' The grid focus is moved by looking the key up with tbl.Rows.Find, which needs tbl to
            ' have a primary key.
            GridView1.FocusedRowHandle = GridView1.GetRowHandle(tbl.Rows.IndexOf(tbl.Rows.Find(IDActual)))
            GridView1.Focus()

            Dim n As Integer
            ' n is the position in tbl, found by scanning column 0. It does not depend on how the
            ' grid is sorted or grouped.
            n = Me.FindRowHandleByDataRow()

            ' Copying starts at column 1, so the key in column 0 is never rewritten. The copy
            ' relies on tblFila and tbl having the same column order.
            Dim inicio As Integer = 1

            For i = inicio To tblFila.Columns.Count - 1
                Me.tbl.Rows(n).Item(i) = tblFila.Rows(0).Item(i)
            Next
            tblFila.Clear()
            tblFila.Dispose()
            GridView1.MakeRowVisible(GridView1.GetRowHandle(n))
        Catch
            Err.Clear()
        End Try
        PantallaPrincipal.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Scans tbl for the row whose first column equals IDActual and returns its index in tbl. If no
    ''' row matches, it returns Integer.MinValue.
    ''' </summary>
    Private Function FindRowHandleByDataRow() As Integer
        Dim i As Integer
        For i = 0 To Me.tbl.Rows.Count - 1
            If Me.tbl.Rows(i).Item(0) = Me.IDActual Then
                Return i
            End If
        Next
        Return Integer.MinValue
    End Function

    Private Sub GridView1_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        ' Group rows have negative handles and are excluded. Only the focused data row gets the
        ' fixed light blue, and both colours are the same so no gradient shows.
        If e.RowHandle >= 0 And e.RowHandle = GridView1.FocusedRowHandle Then
            e.Appearance.BackColor = ColorTranslator.FromHtml("#a7cdf0")
            e.Appearance.BackColor2 = ColorTranslator.FromHtml("#a7cdf0")
        End If
    End Sub

    '
    ' Activa los botones para agregar/borrar registros.
    '
    Private Sub ADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ADD.Click
        ' Adding is blocked while the grid is in search mode.
        If (ModoBusquedaGrilla) Then
            Exit Sub
        End If
        ' EsProveedor is set only for these two panels. On any other panel it keeps whatever value
        ' it had before.
        If NombreTablaGrillaPanel = "Clientes" Then
            EsProveedor = False
        End If
        If NombreTablaGrillaPanel = "Proveedores" Then
            EsProveedor = True
        End If

        ADD_ROW()
    End Sub
    '
    ' Activa los botones para agregar/borrar registros.
    '
    Private Sub DEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DEL.Click
        If (ModoBusquedaGrilla) Then
            Exit Sub
        End If

        If NombreTablaGrillaPanel = "Clientes" Then
            EsProveedor = False
        End If
        If NombreTablaGrillaPanel = "Proveedores" Then
            EsProveedor = True
        End If
        DEL_ROW()
    End Sub


    Private Sub GridControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl1.KeyDown
        ' Keys act only on data rows. Group rows and invalid handles are ignored.
        If GridView1.IsGroupRow(GridView1.FocusedRowHandle) Then Exit Sub
        If GridView1.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        SegundosTranscurridosSU = 0

        ModoAddSimple = False ' Indica que se está trabajando en un registro existente

        Select Case e.KeyCode
            Case Keys.Insert
                If (ModoBusquedaGrilla) Then
                    Exit Sub
                End If
                ADD_ROW()
            Case Keys.Enter
                GESTIONAR_REGISTRO()
            Case Keys.Delete
                If (ModoBusquedaGrilla) Then
                    Exit Sub
                End If
                DEL_ROW()
        End Select
    End Sub

    '
    ' Alta Simple
    '
    Private Sub ADD_ROW()
        ' ModoAddSimple is true only while the editor opened by VISUALIZAR_ABM is showing.
        ' IdRegistroActual is zeroed before the editor opens.
        ModoAddSimple = True

        IdRegistroActual = 0
        VISUALIZAR_ABM()
        ModoAddSimple = False ' Indica que se está trabajando en un registro existente

        ' After the editor closes, PantallaPrincipal refreshes this panel. The new record is then
        ' focused by the key in ValorNuevoSimple, unless that value is empty or "...".
        PantallaPrincipal.ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)

        If Not ValorNuevoSimple = "" And Not ValorNuevoSimple = "..." Then
            GridView1.FocusedRowHandle = GridView1.GetRowHandle(tbl.Rows.IndexOf(tbl.Rows.Find(ValorNuevoSimple)))
        End If

    End Sub
    '
    ' Baja Simple
    '
    Private Sub DEL_ROW()
        ' Only Presupuestos and Ot ask for a permission check before deleting. Every other panel
        ' goes straight to ELIMINAR_FILA_ACTIVA.
        If NombreTablaGrillaPanel = "Presupuestos" Then
            If Not (AUTORIZAR_PERMISO("VE_DEL_PRE")) Then
                XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        If NombreTablaGrillaPanel = "Ot" Then
            If Not (AUTORIZAR_PERMISO("VE_DEL_OT")) Then
                XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        ELIMINAR_FILA_ACTIVA()
    End Sub

    Private Sub GrillaPanel_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Every move puts the form back at the top-left corner, so it cannot be dragged away.
        Me.Location = New Point(0, 0)
    End Sub

    Private Sub ExportarAExcelToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportarAExcelToolStripMenuItem.Click
        ' The export runs only if the user confirms the save dialog. It writes the grid as it is
        ' currently shown.
        If (SaveFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            GridControl1.ExportToXls(SaveFileDialog1.FileName)
        End If

    End Sub

    Private Sub ExportarAPDFToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportarAPDFToolStripMenuItem.Click
        If (SaveFileDialog2.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            GridControl1.ExportToPdf(SaveFileDialog2.FileName)
        End If
    End Sub

    Private Sub GridControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl1.DoubleClick

        ' Hit-testing the mouse position makes a double-click on a header or an empty area, which
        ' gives a negative handle, do nothing.
        Dim hitInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = GridView1.CalcHitInfo(GridControl1.PointToClient(MousePosition))
        If hitInfo.RowHandle < 0 Then
            Exit Sub
        End If
        If GridView1.IsGroupRow(GridView1.FocusedRowHandle) Then Exit Sub
        If GridView1.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        ' Para no permitir la modificacion de algunos tipos de articulos
        If NombreTablaGrillaPanel = "Articulos" Then
            ' The second field is compared in upper case, so a value such as "oaj" is blocked as
            ' well.
            Select Case GridView1.GetDataRow(GridView1.FocusedRowHandle).Item(Campos(1)).ToString.ToUpper
                Case "OAJ", "MAJ", "CAJ", "RAJ", "CHQRECH", "EXENTO"
                    XtraMessageBox.Show("El registro no se puede editar, se encuentra reservado por el sistema.", "Eliminación", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
            End Select
        End If


        ModoAddSimple = False ' Indica que se está trabajando en un registro existente

        Dim IdRegActivo As Integer
        Dim POSGRID As Integer

        ' The key, the parent group handle and the top visible row are saved before editing,
        ' because Refrescar_Click rebuilds every row. FOCALIZAR_FILA also reads groupRowHandle
        ' during that reload.
        IdRegActivo = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(0))
        groupRowHandle = GridView1.GetParentRowHandle(GridView1.FocusedRowHandle)
        POSGRID = GridView1.TopRowIndex

        GESTIONAR_REGISTRO()

        Refrescar_Click(Nothing, Nothing)
        ' The group handle is focused first, then the row whose first-column text equals the saved
        ' key. Restoring TopRowIndex afterwards returns the scroll position to where it was.
        GridView1.FocusedRowHandle = groupRowHandle
        GridView1.FocusedRowHandle = GridView1.LocateByDisplayText(0, GridView1.Columns(0), IdRegActivo)
        GridView1.TopRowIndex = POSGRID

    End Sub

    ''' <summary>
    ''' Collapses every group, expands only the group in groupRowHandle, and focuses the row whose
    ''' key is IDActual, found with tbl.Rows.Find.
    ''' </summary>
    Public Sub FOCALIZAR_FILA()
        Dim fila As Integer
        fila = tbl.Rows.IndexOf(tbl.Rows.Find(IDActual))

        GridView1.CollapseAllGroups()
        GridView1.ExpandGroupRow(groupRowHandle)

        GridView1.FocusedRowHandle = GridView1.GetRowHandle(fila)
    End Sub

End Class
