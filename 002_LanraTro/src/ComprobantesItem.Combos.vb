' Handles the entity, item and price-list lookups of the voucher-item form, builds the
' electronic-invoice barcode text, and recalculates totals when amount fields change. Entity add
' and edit open modal dialogs that share state through globals such as ValorNuevoSimple,
' ModoAddSimple and IdRegistroActual, so these are set before ShowDialog and reset after it. After
' a dialog closes, the matching table is reloaded and the new or edited key is pushed back into
' the lookup. Editing an entity takes a record lock before the dialog and releases it after.
' Numeric boxes select their text on focus and call ACTUALIZAR_IMPORTES when they change to a
' non-empty value.
Imports LanraTro.USR_SQL
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports LanraTro.KRN_FuncionesComboBox
Imports LanraTro.KRN_ManejoDeErrores
Imports LanraTro.KRN_CrystalReports

Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls

Imports LanraTro.KRN_BuscarRegistro
Imports LanraTro.KRN_AutoNumber
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid


Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

#Region "ADD ITEMS DE COMBOBOX"

    ''' <summary>
    ''' Only "ENTIDADES" is handled, compared case-insensitively through UCase; any other name just
    ''' clears ValorNuevoSimple and sets ModoEdicionSimple.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ValorNuevoSimple = ""
        ModoEdicionSimple = True
        Select Case UCase(TablaCombo)
            Case "ENTIDADES"
                ' The dropdown is closed before the permission check, so it closes even when the
                ' user is refused.
                GridLookUpEditEntidades.ClosePopup()
                ' Supplier mode checks CP_ADD_PROV and customer mode checks VE_ADD_CLIE; without
                ' the permission a message is shown and the dialog never opens, though
                ' ModoEdicionSimple stays True.
                If EsProveedor Then
                    If Not AUTORIZAR_PERMISO("CP_ADD_PROV") Then
                        XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                Else
                    If Not AUTORIZAR_PERMISO("VE_ADD_CLIE") Then
                        XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If
                ' ModoAddSimple is a shared flag the entity dialog reads; it is set only while
                ' that dialog is open.
                ModoAddSimple = True
                If ValorNuevoSimple <> "" Then Exit Sub
                ValorNuevoSimple = ""
                ' The dialog reports the new record's key by writing ValorNuevoSimple. With the VB
                ' default form instance, disposing after ShowDialog makes the next reference build
                ' a fresh form.
                AbmEntidades.ShowDialog()
                AbmEntidades.Dispose()
                ModoAddSimple = False
                ' An empty ValorNuevoSimple means nothing was saved, so the lookup keeps its
                ' current value.
                If ValorNuevoSimple = "" Then Exit Sub
                ' The table is reloaded before EditValue is assigned so the new key already exists
                ' among the lookup rows.
                CreateDataTableENTIDADES(True, "", "-1")
                If Not ValorNuevoSimple Is Nothing Then GridLookUpEditEntidades.EditValue = ValorNuevoSimple
                ' Cleared so a later dialog does not see a stale key.
                ValorNuevoSimple = ""


        End Select

    End Sub
    ''' <summary>
    ''' Button 0 does nothing here, 1 adds an entity, 2 opens the search and 3 edits the selected
    ''' entity.
    ''' </summary>
    Private Sub GridLookUpEditEntidades_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditEntidades.ButtonClick
        Select Case e.Button.Index
            Case 0 ' buscar

            Case 1 ' Add New
                ADD_ITEM("ENTIDADES")
            Case 2 ' buscar registro
                If EsProveedor Then
                    ' TablaBuscar is a shared global that LLAMAR_BUSQUEDA and the search dialog
                    ' read.
                    TablaBuscar = "Proveedores"
                Else
                    TablaBuscar = "Clientes"
                End If
                LLAMAR_BUSQUEDA()

            Case 3 'EDITAR
                Dim ModoAddAnterior As Boolean
                Dim IdRegistroAnterior As Integer
                ' Text starting with N/A, or an empty selection, means there is no record to edit.
                If GridLookUpEditEntidades.Text.StartsWith("N/A") Or GridLookUpEditEntidades.Text = "" Then Exit Sub

                ' The add flag and record id are saved because AbmEntidades works from these
                ' globals; both are restored on the locked path and after the dialog, so the form
                ' keeps its own record context.
                ModoAddAnterior = ModoAddSimple
                IdRegistroAnterior = IdRegistroActual
                ModoAddSimple = False
                IdRegistroActual = GridLookUpEditEntidades.EditValue
                ' If another user holds the lock, the saved context is restored and the dialog is
                ' not opened; otherwise this session takes the lock first.
                If REGISTRO_BLOQUEADO("Entidades", IdRegistroActual) Then
                    XtraMessageBox.Show("El registro actual se encuentra bloqueado por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ModoAddSimple = ModoAddAnterior
                    IdRegistroActual = IdRegistroAnterior
                    Exit Sub
                Else
                    INGRESAR_BLOQUEO("Entidades", IdRegistroActual)
                End If

                AbmEntidades.ShowDialog()
                AbmEntidades.Dispose()
                ' The lock is released only after the dialog is closed and disposed, then the
                ' table is reloaded to pick up the edits.
                BORRAR_BLOQUEO("Entidades", IdRegistroActual)
                CreateDataTableENTIDADES(True, "", "-1")
                ModoAddSimple = ModoAddAnterior
                IdRegistroActual = IdRegistroAnterior
                ' The handler is called directly with Nothing as arguments so dependent fields
                ' refresh even though the key itself did not change and the event would not fire.
                GridLookUpEditEntidades_EditValueChanged(GridLookUpEditEntidades, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Opens the search dialog only when system parameter SISBUS is "S" and the form is in customer
    ''' mode; otherwise the call does nothing.
    ''' </summary>
    Private Sub LLAMAR_BUSQUEDA()
        If PARAMETRO_SISTEMA("SISBUS") = "S" And Not EsProveedor Then
            ' CadenaBuscar and TablaBuscar are handed to BuscarRegistro through globals; IdBuscar
            ' comes back the same way.
            CadenaBuscar = "?"
            Select Case TablaBuscar
                Case "Clientes", "Proveedores"
                    BuscarRegistro.ShowDialog()
                    BuscarRegistro.Dispose()
                    ' IdBuscar -1 means no record was picked, leaving the lookup unchanged.
                    If IdBuscar = -1 Then
                    Else
                        ' The table is reloaded with IdBuscar as its third argument before
                        ' EditValue is set, so the found row is present in the lookup.
                        CreateDataTableENTIDADES(True, "", IdBuscar)
                        Me.GridLookUpEditEntidades.EditValue = IdBuscar

                        ' The detail label is built from the lookup's display text, so it must run
                        ' after EditValue is set.
                        Me.lblDetalleEntidad.Text = DEVOLUCION_DETALLE_ENTIDAD(Me.GridLookUpEditEntidades.Text, False, -1)

                    End If
                    Exit Sub
            End Select
        End If
    End Sub

    Private Sub GridLookUpEditEntidades_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditEntidades.KeyDown
        ' The numeric keypad plus key works as a shortcut for the Add New button.
        If e.KeyCode = Keys.Add Then ADD_ITEM("ENTIDADES") : Exit Sub

    End Sub
#End Region

#Region "COMBO ARTICULOS"
    ''' <summary>
    ''' Refrescar False is the first load: it defines the two string columns and configures the grid
    ''' editor once. True only empties and refills rows, keeping columns and binding. Calling with
    ''' False a second time would add column names the DataTable already has, which it rejects.
    ''' </summary>
    Public Function CreateDataTableARTICULOS(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblArticulos.Columns.Add("ID_ARTICULO", GetType(System.String)) 'ID
            tblArticulos.Columns.Add("ARTICULO", GetType(System.String))

        Else
            tblArticulos.Rows.Clear()

        End If

        Dim sql As String = "Select * from [VISTA COMBOBOX ARTICULOS] ORDER BY ARTICULO"
        Dim dc As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlClient.SqlDataAdapter(sql, dc)
        Dim ds As New DataSet("consulta")
        Try
            Try
                ' An open failure is reported but not rethrown; the State check below then skips
                ' the fill, and the table is returned without new rows.
                dc.Open()

            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, ex.Message, True, False)
            End Try

            If dc.State = ConnectionState.Open Then

                Try
                    da.Fill(ds, "consulta")
                    ' The connection is closed right after Fill; rows are then copied from the
                    ' DataSet into tblArticulos through CreateRow.
                    dc.Close()
                    Dim i As Integer = 0
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblArticulos.Rows.Add(CreateRow("ARTICULOS", ds.Tables("consulta").Rows(i)))

                    Next
                    If Refrescar = False Then
                        Dim col As GridColumn
                        ' ID_ARTICULO is added but hidden so it can serve as the value member
                        ' while only the description column, captioned Items, shows.
                        col = RepositoryItemGridLookUpEditARTICULOS.View.Columns.AddField("ID_ARTICULO")
                        col.VisibleIndex = 0
                        col.Visible = False
                        col = RepositoryItemGridLookUpEditARTICULOS.View.Columns.AddField("ARTICULO")
                        col.VisibleIndex = 1
                        col.Caption = "Items"

                        With Me.RepositoryItemGridLookUpEditARTICULOS
                            ' The editor is bound to tblArticulos itself, so a later refresh that
                            ' refills the same table updates the dropdown without rebinding.
                            .DataSource = tblArticulos
                            .NullText = "[Elija un Item]"
                            .ValueMember = "ID_ARTICULO"
                            .DisplayMember = "ARTICULO"
                            .View.BestFitColumns()
                        End With
                    End If

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, ex.Message, True, False)
                End Try
            End If
            ' Reached also when Open failed or Fill threw, because both are caught by the inner
            ' handlers.
            dc.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        ' Returns the form's own tblArticulos instance, the same one bound to the editor.
        Return tblArticulos
    End Function
#End Region

#Region "LISTA DE PRECIOS"
    Public Function CreateDataTableLP(ByVal Refrescar As Boolean) As DataTable
        ' Delegates to CARGAR_COMBOBOX with the price-list view, key column ID_LP and display
        ' column LISTA, passing mbAddNewFlag and Refrescar through.
        Return CARGAR_COMBOBOX(tblLP, GridLookUpEditLP, "VISTA LISTA PRECIOS", "ID_LP", "LISTA", "Listas Disponibles", mbAddNewFlag, Refrescar)
    End Function

#End Region


    ''' <summary>
    ''' Inserts a CP row whose NRO is a minus sign followed by the control number, then reads back
    ''' its ID_CP by that same NRO. Example: txtCONTROL "123" stores NRO "-123" and looks up
    ''' NRO='-123'. The lookup text doubles single quotes, while the insert uses a parameter.
    ''' </summary>
    Private Function GENERAR_ID_ACTUAL() As Integer

        Dim dc As New SqlConnection(CadenaConexionSQLWindows)
        Dim cmd As New SqlCommand
        Dim SQL1 As String

        SQL1 = "insert into [CP] (NRO) values (@NRO)"

        ' Open sits outside the Try, so a connection failure reaches the caller; the Finally
        ' closes the connection once the insert has run.
        dc.Open()
        Try
            cmd = New SqlCommand(SQL1, dc)
            cmd.Parameters.AddWithValue("@NRO", "-" + txtCONTROL.Text)
            Dim dr As SqlDataReader = cmd.ExecuteReader()
        Finally
            dc.Close()
        End Try
        Return DEVOLUCION_PRIMARIA_SQL("Select ID_CP,NRO from [CP] where NRO='-" + Replace(txtCONTROL.Text, "'", "''") + "'", "ID_CP")
    End Function

    ''' <summary>
    ''' Handles the Add New button of the item editor inside the grid; buttons 2 and 3 do nothing.
    ''' </summary>
    Private Sub RepositoryItemGridLookUpEditARTICULOS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemGridLookUpEditARTICULOS.ButtonClick
        Select Case e.Button.Index
            Case 1 ' Add New
                ' These globals are set before AbmArticulos opens; ModoAddSimple is cleared again
                ' once it closes.
                AgregaItem = True
                IdNexoItem = 0
                ValorNuevoSimple = ""
                ModoAddSimple = True
                AbmArticulos.ShowDialog()
                AbmArticulos.Dispose()
                ModoAddSimple = False
                If ValorNuevoSimple = "" Then Exit Sub
                ' Both the description and code lookups are refilled so the new article appears in
                ' either column.
                CreateDataTableARTICULOS(True)
                CreateDataTableCOD_ARTICULOS(True)
                ' The new key is written into the active cell editor, not the data row, so it only
                ' takes effect while an editor is open.
                If Not ValorNuevoSimple Is Nothing Then If Not GridViewITEMS.ActiveEditor Is Nothing Then GridViewITEMS.ActiveEditor.EditValue = ValorNuevoSimple
                ValorNuevoSimple = ""

            Case 2
            Case 3
        End Select
    End Sub

    ''' <summary>
    ''' Builds COD_BARRAS_FE by joining the CUIT parameter without dashes, the voucher code through
    ''' MASCARA_CEROS width 3, txtNroTalonario through width 5, the CAE and its date as yyyyMMdd,
    ''' then appends COMPONER_DIGITO_VERIFICADOR_CAE of that text. The Cuit, TipoComprobante and
    ''' PuntoVenta arguments are not read; the values come from the form and system parameters.
    ''' </summary>
    Public Sub OBTENER_CODIGO_BARRAS(ByVal Cuit As Double, ByVal TipoComprobante As Integer, ByVal PuntoVenta As Integer)

        COD_BARRAS_FE = ""

        Dim CodTipoComprobante As String = ""

        ' The code is chosen by exact match on txtTC and txtLETRA; for example "Factura" with
        ' letter "B" selects "06". An unmatched pair leaves CodTipoComprobante empty when it
        ' reaches MASCARA_CEROS.
        Select Case txtTC.Text

            ' FCE types accept only letters A, B and C; the plain types also accept E and M.
            Case "FCE Factura"
                Select Case txtLETRA.Text
                    Case "A"
                        CodTipoComprobante = "201"
                    Case "B"
                        CodTipoComprobante = "206"
                    Case "C"
                        CodTipoComprobante = "211"
                End Select
            Case "FCE Nota de Débito"
                Select Case txtLETRA.Text
                    Case "A"
                        CodTipoComprobante = "202"
                    Case "B"
                        CodTipoComprobante = "207"
                    Case "C"
                        CodTipoComprobante = "212"
                End Select
            Case "FCE Nota de Crédito"
                Select Case txtLETRA.Text
                    Case "A"
                        CodTipoComprobante = "203"
                    Case "B"
                        CodTipoComprobante = "208"
                    Case "C"
                        CodTipoComprobante = "213"
                End Select
            Case "Factura"
                Select Case txtLETRA.Text
                    Case "A"
                        CodTipoComprobante = "01"
                    Case "B"
                        CodTipoComprobante = "06"
                    Case "C"
                        CodTipoComprobante = "11"
                    Case "E"
                        CodTipoComprobante = "19"
                    Case "M"
                        CodTipoComprobante = "51"
                End Select
            Case "Nota de Débito"
                Select Case txtLETRA.Text
                    Case "A"
                        CodTipoComprobante = "02"
                    Case "B"
                        CodTipoComprobante = "07"
                    Case "C"
                        CodTipoComprobante = "12"
                    Case "E"
                        CodTipoComprobante = "20"
                    Case "M"
                        CodTipoComprobante = "52"
                End Select
            Case "Nota de Crédito"
                Select Case txtLETRA.Text
                    Case "A"
                        CodTipoComprobante = "03"
                    Case "B"
                        CodTipoComprobante = "08"
                    Case "C"
                        CodTipoComprobante = "13"
                    Case "E"
                        CodTipoComprobante = "21"
                    Case "M"
                        CodTipoComprobante = "53"
                End Select

        End Select
        ' With stored rows, CAE and its date come from the first row of tbl; a blank FECHA_CAE
        ' leaves the barcode empty.
        If tbl.Rows.Count > 0 Then
            If tbl.Rows(0)("FECHA_CAE").ToString = "" Then

                COD_BARRAS_FE = ""
                Exit Sub
            Else
                ' CDate parses the stored date text under the current culture before it is
                ' formatted as yyyyMMdd.
                COD_BARRAS_FE = Replace(PARAMETRO_SISTEMA("CUIT"), "-", "") + _
                                          MASCARA_CEROS(CodTipoComprobante, 3) + _
                                          MASCARA_CEROS(txtNroTalonario.Text, 5) + _
                                          tbl.Rows(0)("CAE").ToString + _
                                          Format(CDate(tbl.Rows(0)("FECHA_CAE").ToString), "yyyyMMdd")
                COD_BARRAS_FE = COD_BARRAS_FE & COMPONER_DIGITO_VERIFICADOR_CAE(COD_BARRAS_FE)
            End If
        Else
            ' Without stored rows, feCAE and feVencimientoCAE are appended as they stand, with no
            ' date reformatting as in the branch above.
            COD_BARRAS_FE = Replace(PARAMETRO_SISTEMA("CUIT"), "-", "") + _
                                          MASCARA_CEROS(CodTipoComprobante, 3) + _
                                          MASCARA_CEROS(txtNroTalonario.Text, 5) + _
                                          feCAE + _
                                          feVencimientoCAE
            COD_BARRAS_FE = COD_BARRAS_FE & COMPONER_DIGITO_VERIFICADOR_CAE(COD_BARRAS_FE)
        End If


        ' Integer division against real division detects an odd length; for example length 41
        ' gives 20 against 20.5.
        If Len(COD_BARRAS_FE) \ 2 <> Len(COD_BARRAS_FE) / 2 Then
            Exit Sub
        End If

    End Sub


    Private Sub RepositoryItemGridLookUpEditARTICULOS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RepositoryItemGridLookUpEditARTICULOS.KeyDown
        CONTROL_TECLADO(sender, e)
    End Sub

    ''' <summary>
    ''' Only Delete is handled; every other key falls through unchanged.
    ''' </summary>
    Private Sub CONTROL_TECLADO(ByVal sender As Object, ByVal e As KeyEventArgs)
        Select Case e.KeyCode

            Case Keys.Delete

                DEL_ROW()

            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Deletion is allowed only while mbAddNewFlag is set, with at least one row and a focused data
    ''' row; negative handles in the grid denote special rows such as group or new-item rows.
    ''' </summary>
    Private Sub DEL_ROW()
        If Not mbAddNewFlag Then Exit Sub
        If GridViewITEMS.RowCount < 1 Then Exit Sub
        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub
        If XtraMessageBox.Show("Desea eliminar el registro ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        GridViewITEMS.DeleteRow(GridViewITEMS.FocusedRowHandle)
        ' LayoutChanged makes the view redraw after the removal.
        GridViewITEMS.LayoutChanged()
    End Sub


    ''' <summary>
    ''' Adds the TOTAL cell for row handles 0 to RowCount-1; for example totals 100 and 50.5 return
    ''' 150.5. CDbl throws on a blank or DBNull cell, so each row needs a total.
    ''' </summary>
    Private Function CALCULO_SUBTOTAL() As Double
        Dim i As Integer
        Dim acum As Double = 0.0
        For i = 0 To Me.GridViewITEMS.RowCount - 1
            acum = acum + CDbl(Me.GridViewITEMS.GetRowCellValue(i, "TOTAL"))
        Next
        Return acum
    End Function


    Private Sub txtNroTalonario_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNroTalonario.LostFocus
        ' The number goes through MASCARA_CEROS with width 4 before CONTROL_CAI runs, so the check
        ' sees the formatted value.
        txtNroTalonario.Text = MASCARA_CEROS(txtNroTalonario.Text, 4)
        CONTROL_CAI()
    End Sub

    Private Sub txtNroComprobante_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNroComprobante.LostFocus
        ' Same as the talonario box, but with width 8 before CONTROL_CAI.
        txtNroComprobante.Text = MASCARA_CEROS(txtNroComprobante.Text, 8)
        CONTROL_CAI()
    End Sub

    Private Sub txtCotMoneda_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCotMoneda.GotFocus

        txtCotMoneda.SelectAll()

    End Sub
    ''' <summary>
    ''' Switches the quote label, rate and date controls and the total caption between U$S and $;
    ''' both modes refresh the rate and date text, so hidden fields still hold the current quote.
    ''' </summary>
    Private Sub MOSTRAR_DOLARES(ByVal Mostrar As Boolean)

        ' Both branches read cdValorDolar and cdFecha (the voucher keeps COT_FECHA in pesos too).
        LEER_COT_DOLAR()

        If Mostrar Then

            ' mostrar las cotizaciones
            Me.LabelControl14.Visible = True

            ' With "#.00" a value under 1 loses its leading zero, and the decimal separator
            ' follows the current culture.
            txtCotMoneda.Text = Format(cdValorDolar, "#.00")
            txtCotMoneda.Visible = True

            Me.LabelControl21.Visible = True
            txtFechaCot.Text = cdFecha
            txtFechaCot.Visible = True

            Me.lblTotal.Text = "TOTAL U$S"
        Else
            ' ocultar las cotizaciones
            Me.LabelControl14.Visible = False
            txtCotMoneda.Text = Format(cdValorDolar, "#.00")
            txtCotMoneda.Visible = False

            Me.LabelControl21.Visible = False
            txtFechaCot.Text = cdFecha
            txtFechaCot.Visible = False

            Me.lblTotal.Text = "TOTAL $"
        End If

    End Sub
    Private Sub GridLookUpEditMONEDAS_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridLookUpEditMONEDAS.EditValueChanged

        ' Matches on display text, so the names must read exactly "1-Pesos" and "2-Dólares". For
        ' pesos, the rate text "1,00" is written after MOSTRAR_DOLARES, replacing the quote it
        ' set.
        Select Case GridLookUpEditMONEDAS.Text

            Case "1-Pesos"
                MOSTRAR_DOLARES(False)
                Me.txtCotMoneda.Text = "1,00"
            Case "2-Dólares"
                MOSTRAR_DOLARES(True)
            Case Else
                MOSTRAR_DOLARES(False)
        End Select

    End Sub

    ''' <summary>
    ''' Selecting all on focus lets typing replace the whole value; the handlers below do the same
    ''' for the other amount boxes.
    ''' </summary>
    Private Sub txtBonificacion_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBonificacion.GotFocus
        txtBonificacion.SelectAll()
    End Sub

    Private Sub txtGravado_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGravado.GotFocus
        txtGravado.SelectAll()
    End Sub

    Private Sub txtExento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExento.GotFocus
        txtExento.SelectAll()
    End Sub


    Private Sub txtPIVA_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPIVA.GotFocus
        txtPIVA.SelectAll()
    End Sub

    Private Sub txtPIB_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPIB.GotFocus
        txtPIB.SelectAll()
    End Sub
    Private Sub txtPIBPROV_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPIBPROV.GotFocus
        txtPIBPROV.SelectAll()
    End Sub
    Private Sub txtII_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtII.GotFocus
        txtII.SelectAll()
    End Sub
    ''' <summary>
    ''' Empty text is skipped so clearing the box while typing does not trigger a recalculation
    ''' without a value.
    ''' </summary>
    Private Sub txtBonificacion_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBonificacion.EditValueChanged
        If txtBonificacion.Text = "" Then Exit Sub
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub txtPIVA_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPIVA.EditValueChanged
        If txtPIVA.Text = "" Then Exit Sub
        ACTUALIZAR_IMPORTES()
    End Sub
    Private Sub txtPIB_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPIB.EditValueChanged
        If txtPIB.Text = "" Then Exit Sub
        ACTUALIZAR_IMPORTES()
    End Sub
    Private Sub txtPIBPROV_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPIBPROV.EditValueChanged
        If txtPIBPROV.Text = "" Then Exit Sub
        ' ActualizarImportes is True only for the duration of this call and is reset right after
        ' it.
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
        ActualizarImportes = False
    End Sub
    Private Sub txtII_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtII.EditValueChanged
        If txtII.Text = "" Then Exit Sub
        ACTUALIZAR_IMPORTES()
    End Sub


    Private Sub GridLookUpEditEntidades_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditEntidades.LostFocus
        ' Totals are recalculated before the empty check, so they refresh even when no entity is
        ' chosen; ActualizarImportes is set True here and not reset.
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
        ' Bracketed placeholder text or an empty selection means no entity, so the due date is not
        ' set.
        If GridLookUpEditEntidades.Text.StartsWith("[") Or GridLookUpEditEntidades.Text = ("") Then Exit Sub


        SETEAR_FECHA_VENCIMIENTO()

        If Not EsProveedor Then

        End If

    End Sub

End Class
