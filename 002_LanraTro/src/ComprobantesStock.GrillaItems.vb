' Keeps the item grid of a stock voucher in step with the [CS ITEMS] table. Each row the grid
' validates is written at once: the new-item row is inserted and its database ID is read back,
' while other rows are updated. The Delete key removes the database row first and then the grid
' row. Every successful change recomputes the total box. Article codes and units of measure are
' loaded from SQL Server into form-level tables bound to lookup editors, deposits load through
' CARGAR_COMBOBOX, and the first load must pass Refrescar = False before any refresh passes True.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.BandedGrid.ViewInfo
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class ComprobantesStock
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables Generales"

#End Region

#Region "Grid Items"


    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure. Setting e.Valid to False keeps
    ''' the grid row in edit mode with the error shown, and nothing is written. Only a row that
    ''' passes every check reaches the insert or update and the total refresh.
    ''' </summary>
    Private Sub GridViewITEMS_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewITEMS.ValidateRow
        Dim view As GridView = CType(sender, GridView)
        If IsNothing(e.Row) Then
            e.Valid = False
            Exit Sub
        End If

        'valido que no se inserten mas de renglones x items en un comprobante pasados por variable
        If view.RowCount > renglones Then
            ' Reached when RowCount is greater than renglones. For example, with renglones = 20 a
            ' RowCount of 21 is rejected here, and the error is pinned to the article column.
            e.ErrorText = "El límite de items en el comprobante es de " + renglones.ToString + " items."
            view.SetColumnError(view.Columns("ID_ARTICULO"), e.ErrorText)
            e.Valid = False
            Exit Sub
        End If
        ' The row is stamped with the current voucher id before the remaining checks, so both the
        ' insert and the update use IdNexoItemLocal.
        e.Row.Item("ID_CS") = IdNexoItemLocal
        ' Appending "" turns a null into an empty string, so both DBNull and blank count as "no
        ' article".
        If (e.Row.Item("ID_ARTICULO").ToString + "") = "" Then
            e.ErrorText = "Debe ingresar un item."
            view.SetColumnError(view.Columns("ID_ARTICULO"), "Debe ingresar un item.")
            e.Valid = False
            Exit Sub
        Else
            ' Clears errors on all columns, including ones left by an earlier failed attempt on
            ' this row.
            view.ClearColumnErrors()

        End If

        ' In VB, comparing a string with Nothing by = matches the empty string, so a DBNull
        ' description becomes "" before it is put into the SQL text.
        If e.Row.Item("DESCRIPCION").ToString = Nothing Then
            e.Row.Item("DESCRIPCION") = ""
        End If

        ' Uses the same empty-or-null test as the description, but here it rejects the row instead
        ' of filling in a default.
        If e.Row.Item("TM_ITEM").ToString() = Nothing Then
            e.ErrorText = "Debe ingresar el tipo de movimiento."
            view.SetColumnError(view.Columns("TM_ITEM"), e.ErrorText)
            e.Valid = False
            Exit Sub
        End If

        ' A null quantity gives "" and is rejected. Zero is not rejected here.
        If e.Row.Item("CANTIDAD").ToString + "" = "" Then
            e.ErrorText = "Debe ingresar una cantidad del item en cuestión."
            view.SetColumnError(view.Columns("CANTIDAD"), e.ErrorText)
            e.Valid = False
            Exit Sub
        End If


        ' The new-item row means a line not yet in the database, so it is inserted. Any other row
        ' already has an ID and is updated.
        If view.IsNewItemRow(e.RowHandle) Then
            'inserto el artículo en los items del comprobante
            Try

                ' Text values have their single quotes doubled, and the quantity and unit price go
                ' through FORMATO_IMPORTE before concatenation. If EJECUTAR_SQL returns False, the
                ' row stays invalid and the ID is not read back.
                If EJECUTAR_SQL("insert into [CS ITEMS] (ID_CS,ID_ARTICULO,DESCRIPCION,ID_DEPOSITO,ID_UM,CANTIDAD,PUNIT,TM) values (" & e.Row.Item("ID_CS") & "," & e.Row.Item("ID_ARTICULO") & ",'" & e.Row.Item("DESCRIPCION").ToString.Replace("'", "''") & "'," & e.Row.Item("ID_DEPOSITO") & "," & e.Row.Item("ID_UM") & "," & FORMATO_IMPORTE(e.Row.Item("CANTIDAD").ToString) & "," & FORMATO_IMPORTE(e.Row.Item("PUNIT").ToString) & ",'" & e.Row.Item("TM_ITEM").ToString.Replace("'", "''") & "')") = False Then
                    e.ErrorText = "No se pudo guardar el item."
                    e.Valid = False
                    Exit Sub
                End If

                'obtengo el ID del ultimo movimiento de este comprobante y artículo y lo asigno a la fila correspondiente
                ' Only this form adds lines to its new voucher, so the newest one is this row even
                ' when the same article is on an earlier line too.
                e.Row.Item("ID") = DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID from [CS ITEMS] where ID_CS=@p0 and ID_ARTICULO=@p1 ORDER BY ID DESC", e.Row.Item("ID_CS"), e.Row.Item("ID_ARTICULO"))

            Catch ex As Exception
                ' Exceptions are not handled here. They are rethrown with the full exception text
                ' and a prefix.
                Throw New Exception("system row: " + ex.ToString)

            End Try
        Else
            Try

                ' The WHERE clause needs both the row ID and the current voucher id, so the update
                ' can only touch a line of this voucher.
                If EJECUTAR_SQL("update [CS ITEMS] set ID_ARTICULO=" + e.Row.Item("ID_ARTICULO").ToString + ",DESCRIPCION='" + e.Row.Item("DESCRIPCION").ToString.Replace("'", "''") + "',ID_DEPOSITO=" + e.Row.Item("ID_DEPOSITO").ToString + ",ID_UM=" + e.Row.Item("ID_UM").ToString + ",CANTIDAD=" + FORMATO_IMPORTE(e.Row.Item("CANTIDAD").ToString) + ",PUNIT=" + FORMATO_IMPORTE(e.Row.Item("PUNIT").ToString) + ",TM='" + e.Row.Item("TM_ITEM").ToString.Replace("'", "''") + "' WHERE ID=" + e.Row.Item("ID").ToString + " and ID_CS=" + IdNexoItemLocal.ToString) = False Then
                    e.ErrorText = "No se pudo guardar el item."
                    e.Valid = False
                    Exit Sub
                End If

            Catch ex As Exception
                ' Like the insert path, this rethrows with the full exception text instead of
                ' marking the row invalid.
                Throw New Exception("Update error :" + ex.ToString)
            End Try
        End If

        ' Reached only after a successful insert or update, so the total reflects what was saved.
        ACTUALIZAR_IMPORTES()

    End Sub

    ''' <summary>
    ''' Handles only the Delete key. Negative handles such as the new-item row or group rows are
    ''' ignored, and nothing happens unless mbAddNewFlag is set.
    ''' </summary>
    Private Sub GridViewITEMS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewITEMS.KeyDown

        Dim vista As GridView = CType(sender, GridView)

        If vista.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        If mbAddNewFlag = False Then
            Exit Sub
        End If


        'captura que tecla se presiona
        If e.KeyCode = Keys.Delete Then
            Dim iID_MOVIMIENTO As Int32
            ' The "0" prefix turns an empty or null ID into 0. For example, an ID of 57 becomes
            ' "057", which converts to 57.
            iID_MOVIMIENTO = CInt(CInt(CStr("0" & vista.GetRowCellValue(vista.FocusedRowHandle, "ID"))).ToString())

            Dim valor As Windows.Forms.DialogResult

            ' The prompt shows the display text of the column at index 3 of the Columns
            ' collection, which follows collection order, not on-screen order.
            valor = DevExpress.XtraEditors.XtraMessageBox.Show("Desea borrar el registro ( " & vista.GetRowCellDisplayText(vista.FocusedRowHandle, GridViewITEMS.Columns.Item(3)) & " ) ?", "Validación", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question)

            If valor = Windows.Forms.DialogResult.Yes Then
                'si borro
                Try
                    ' The database row is deleted before the grid row. The grid row is removed and
                    ' the total updated only after EJECUTAR_SQL succeeds.
                    If EJECUTAR_SQL("delete from [CS ITEMS] where ID=" & iID_MOVIMIENTO) = False Then
                        ' On failure the grid row and the total are left as they were, so grid and
                        ' database still match.
                        DevExpress.XtraEditors.XtraMessageBox.Show("No se pudo borrar el registro.", "Validación", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    'quito la fila seleccionada
                    vista.DeleteRow(vista.FocusedRowHandle)
                    ACTUALIZAR_IMPORTES()
                Catch ex As Exception
                    ' As in ValidateRow, errors are rethrown with a prefix rather than handled.
                    Throw New Exception("Delete error: " + ex.ToString)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Used after every save and delete. It writes the result of CALCULO_TOTAL_ITEMS into txtTotal.
    ''' </summary>
    Private Sub ACTUALIZAR_IMPORTES()

        txtTotal.Text = CALCULO_TOTAL_ITEMS()

    End Sub

    Private Sub RepositoryItemGridLookUpEditARTICULOS_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles RepositoryItemGridLookUpEditARTICULOS.Validating
        If mbAddNewFlag = False Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' When Refrescar is False, it creates the two columns and binds the code lookup editor. A
    ''' second False call would add columns that already exist, which DataColumnCollection.Add
    ''' rejects with an exception. When Refrescar is True, it only empties and refills the same
    ''' table object, which the editor is still bound to.
    ''' </summary>
    Public Function CreateDataTableCOD_ARTICULOS(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblCodArticulos.Columns.Add("ID_ARTICULO", GetType(System.String))
            tblCodArticulos.Columns.Add("CODIGO", GetType(System.String))
        Else
            tblCodArticulos.Rows.Clear()
        End If


        ' Only articles with KARDEX_B = 1 are listed, in code order.
        Dim sql As String = "Select ID_ARTICULO,CODIGO,KARDEX_B from [ARTICULOS] WHERE KARDEX_B = 1 ORDER BY CODIGO"
        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(sql, cn)
        Dim ds As New DataSet("consulta")
        Dim i As Integer
        Try
            Try
                ' A failed open is reported. The load is then skipped and the table is returned
                ' empty.
                cn.Open()
            Catch eq As Exception
                Call PROCESAR_ERROR("CreateDataTableCOD_ARTICULOS", Err.Number, eq.Message, True, False)
            End Try

            If (cn.State = ConnectionState.Open) Then

                Try
                    da.Fill(ds, "consulta")
                    ' The connection is closed right after Fill, because the rows are copied from
                    ' the DataSet, not from the live connection.
                    cn.Close()

                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        ' Each fetched row goes through CreateRow with the "COD ARTICULOS" key
                        ' before it is added to the shared table.
                        tblCodArticulos.Rows.Add(CreateRow("COD ARTICULOS", ds.Tables("consulta").Rows(i)))

                    Next

                    ' Editor columns and binding are set up only on the first load. A refresh
                    ' relies on the existing binding to the same table.
                    If Refrescar = False Then
                        Dim id_articulo As Columns.GridColumn = RepositoryItemGridLookUpEditCODIGOS.View.Columns.AddField("ID_ARTICULO")
                        ' The ID column stays in the popup as the value member, but it is hidden
                        ' so users pick by code.
                        id_articulo.VisibleIndex = 0
                        id_articulo.Visible = False

                        Dim codigo As Columns.GridColumn = RepositoryItemGridLookUpEditCODIGOS.View.Columns.AddField("CODIGO")
                        codigo.VisibleIndex = 1
                        codigo.Caption = "Código"

                        With RepositoryItemGridLookUpEditCODIGOS
                            .DataSource = tblCodArticulos
                            .NullText = "[Elija un Item]"
                            .ValueMember = "ID_ARTICULO"
                            .DisplayMember = "CODIGO"

                            .View.BestFitColumns()
                        End With


                    End If
                Catch ew As Exception
                    Call PROCESAR_ERROR("CreateDataTableCOD_ARTICULOS", Err.Number, ew.Message, True, False)

                End Try

            End If

            cn.Dispose()
        Catch ex As Exception
            ' Errors that escape the inner handlers are reported and cleared, and the table is
            ' still returned in whatever state it reached.
            Call PROCESAR_ERROR("CreateDataTableCOD_ARTICULOS", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try
        Return tblCodArticulos

    End Function

    ''' <summary>
    ''' Same pattern as CreateDataTableCOD_ARTICULOS, for units of measure. The same rules apply:
    ''' call once with False, then with True.
    ''' </summary>
    Public Function CreateDataTableUM(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblUM.Columns.Add("ID_UM", GetType(System.String))
            tblUM.Columns.Add("UM", GetType(System.String))
        Else
            tblUM.Rows.Clear()
        End If


        Dim sql As String = "Select ID_UM,UM from [UNIDADES MEDIDA] ORDER BY UM"
        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(sql, cn)
        Dim ds As New DataSet("consulta")
        Dim i As Integer
        Try
            Try
                ' A failed open is reported, and the state check below then leaves tblUM without
                ' rows.
                cn.Open()
            Catch eq As Exception
                Call PROCESAR_ERROR("CreateDataTableUM", Err.Number, eq.Message, True, False)
            End Try

            If (cn.State = ConnectionState.Open) Then

                Try
                    da.Fill(ds, "consulta")
                    cn.Close()

                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblUM.Rows.Add(CreateRow("UNIDADES MEDIDA", ds.Tables("consulta").Rows(i)))

                    Next

                    If Refrescar = False Then
                        ' The UM id is the hidden value member, and the UM text is what the cell
                        ' displays.
                        Dim id_um As Columns.GridColumn = RepositoryItemGridLookUpEditUM.View.Columns.AddField("ID_UM")
                        id_um.VisibleIndex = 0
                        id_um.Visible = False

                        Dim um As Columns.GridColumn = RepositoryItemGridLookUpEditUM.View.Columns.AddField("UM")
                        um.VisibleIndex = 1
                        um.Caption = "Código"

                        With RepositoryItemGridLookUpEditUM
                            .DataSource = tblUM
                            .NullText = "[Elija un Item]"
                            .ValueMember = "ID_UM"
                            .DisplayMember = "UM"

                            .View.BestFitColumns()
                        End With


                    End If
                Catch ew As Exception
                    Call PROCESAR_ERROR("CreateDataTableUM", Err.Number, ew.Message, True, False)

                End Try

            End If

            cn.Dispose()
        Catch ex As Exception
            Call PROCESAR_ERROR("CreateDataTableUM", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try
        Return tblUM

    End Function
#End Region

#Region "Cargas Combos"


    ''' <summary>
    ''' The origin and destination deposit combos load the same view into separate tables. Each call
    ''' passes mbAddNewFlag and Refrescar on to CARGAR_COMBOBOX.
    ''' </summary>
    Public Function CreateDataTableDEPOSITOS(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblDepositos, GridLookUpEditDEP_ORIG, "VISTA DEPOSITOS HABILITADOS", "ID_DEPOSITO", "DEPOSITO_COMPLETO", "Depósitos", mbAddNewFlag, Refrescar)
    End Function

    Public Function CreateDataTableDEPOSITOS_DEST(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblDepositosDest, GridLookUpEditDEP_DEST, "VISTA DEPOSITOS HABILITADOS", "ID_DEPOSITO", "DEPOSITO_COMPLETO", "Depósitos", mbAddNewFlag, Refrescar)
    End Function

#End Region

#Region "Teclas acceso directo a botonera"

    ''' <summary>
    ''' F12 stores the caption of button 1 in CaptionBotonera and closes. F11 stores the caption of
    ''' button 0 and saves.
    ''' </summary>
    Private Sub ComprobantesStock_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.F12
                CaptionBotonera = Me.BOTONERA.Properties.Buttons(1).Caption
                CERRAR()

            Case System.Windows.Forms.Keys.F11
                CaptionBotonera = Me.BOTONERA.Properties.Buttons(0).Caption
                GUARDAR()

        End Select
    End Sub

#End Region

End Class
