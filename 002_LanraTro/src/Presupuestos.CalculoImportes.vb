' Manages the money totals and related controls of the quote form. ACTUALIZAR_IMPORTES walks the
' item grid to build the gross, per-category, discount, taxable, IVA and total amounts, and writes
' them into the form's text boxes. Other handlers open modal dialogs (part search, appointments,
' insurer edit, VAT choice, new action) and then refresh totals, lists or buttons. The paños count
' is kept in step with the Appointments table against a weekly limit. Shared state lives in
' globals such as ActualizarImportes, IdRegistroActual, ModoAddSimple and IdNexoItemLocal, which
' these methods set, read and restore around each dialog.
Imports USR_VariablesGlobalesProyecto
Imports USR_SQL
Imports Krn_Sucesos

Partial Public Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Closes the grid editor first so any pending cell edit is committed before the search dialog
    ''' opens. A chosen part ID is then written into the focused cell, followed by a recalculation
    ''' of totals.
    ''' </summary>
    Private Sub LLAMAR_FILTRO()
        Me.GridViewITEMS.CloseEditor()
        ' -1 is the "nothing chosen" sentinel; it is reset so a value left from an earlier search
        ' is not reused when the dialog is cancelled.
        IdRepuestoBusqueda = -1
        BusquedaRepuesto.ShowDialog()
        BusquedaRepuesto.Dispose()
        If IdRepuestoBusqueda <> -1 Then
            Me.SetEditorValue(GridViewITEMS, GridViewITEMS.FocusedRowHandle, GridViewITEMS.FocusedColumn, IdRepuestoBusqueda)
            ACTUALIZAR_IMPORTES()
        End If
    End Sub

    ''' <summary>
    ''' Appointments need at least one paño. The message box has only an OK button, so it always
    ''' returns OK and the handler always focuses the field and exits.
    ''' </summary>
    Private Sub btnGestionTurnos_Click(sender As System.Object, e As System.EventArgs) Handles btnGestionTurnos.Click
        If Me.txtNroPaños.Value < 1 Then
            If XtraMessageBox.Show("Debe ingresar al menos un paño para continuar.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                Me.txtNroPaños.Select()
                Exit Sub
            End If
        End If

        ' Global flag set before the appointments dialog opens, marking that it was reached from
        ' the quote.
        TurnosViaPre = True

        Turnos.ShowDialog()
        Turnos.Dispose()

        'REFRESCAR BOTON DE TURNOS 
        CONTROL_TURNOS()
    End Sub

    ''' <summary>
    ''' Button 0 does nothing, button 1 adds an insurer and button 2 edits the selected one under a
    ''' record lock.
    ''' </summary>
    Private Sub GridLookUpEditSEGUROS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditSEGUROS.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("SEGUROS")
            Case 2
                ' Placeholder or empty selections have no entity to edit.
                If Me.GridLookUpEditSEGUROS.Text.StartsWith("N/A") Or _
                   Me.GridLookUpEditSEGUROS.Text.StartsWith("SEGURO N/A") Or _
                   Me.GridLookUpEditSEGUROS.Text = "" Then Exit Sub
                ' The edit dialog works through the shared globals ModoAddSimple and
                ' IdRegistroActual, so their values are saved here and restored on both exit
                ' paths.
                Dim ModoAddSimpleAnterior As Boolean = ModoAddSimple
                Dim IdRegistroAnterior As Integer = IdRegistroActual
                ModoAddSimple = False
                IdRegistroActual = Me.GridLookUpEditSEGUROS.EditValue
                ' If another user holds the lock, the globals are restored before leaving;
                ' otherwise this form takes the lock for the duration of the dialog.
                If REGISTRO_BLOQUEADO("Entidades", IdRegistroActual) Then
                    XtraMessageBox.Show("El registro actual se encuentra bloqueado por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ModoAddSimple = ModoAddSimpleAnterior
                    IdRegistroActual = IdRegistroAnterior
                    Exit Sub
                Else
                    INGRESAR_BLOQUEO("Entidades", IdRegistroActual)
                End If

                AbmEntidades.ShowDialog()
                AbmEntidades.Dispose()

                ' The lock is released once the dialog closes, whatever was done inside it.
                BORRAR_BLOQUEO("Entidades", IdRegistroActual)

                ' Reloads the insurer list so edits show up, then reruns the inactive check by
                ' hand because the edit value itself has not changed.
                CreateDataTableSEGUROS(True)
                ModoAddSimple = ModoAddSimpleAnterior
                IdRegistroActual = IdRegistroAnterior
                GridLookUpEditSEGUROS_EditValueChanged(Me.GridLookUpEditSEGUROS, Nothing)
        End Select
    End Sub

    Private Sub GridLookUpEditSEGUROS_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditSEGUROS.EditValueChanged
        ' Values starting with "[S" are the placeholder item, which has no entity row to query.
        If Me.GridLookUpEditSEGUROS.EditValue.ToString.StartsWith("[S") Then Exit Sub
        Dim Activo As String = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,ACTIVO_B from [ENTIDADES] where ID_ENTIDAD=" & Me.GridLookUpEditSEGUROS.EditValue, "ACTIVO_B")
        ' ACTIVO_B arrives as text, so both the English and Spanish forms of false are accepted.
        If Activo = "False" Or Activo = "Falso" Then
            If XtraMessageBox.Show("Tenga en cuenta que el seguro seleccionado se encuenta INACTIVO.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then Exit Sub
        End If
    End Sub

    Private Sub GridLookUpEditSEGUROS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditSEGUROS.KeyDown
        ' The numeric keypad plus key is a shortcut for adding an insurer.
        If e.KeyCode = Keys.Add Then ADD_ITEM("SEGUROS")
    End Sub

    Private Sub btnEliminTurnos_Click(sender As System.Object, e As System.EventArgs) Handles btnEliminTurnos.Click
        ' After confirmation, removes the appointments and logs an event. The event uses the
        ' reference "PRC-X-talonario-comprobante", the same format ACTUALIZAR_BOTON_SUCESOS
        ' counts.
        If XtraMessageBox.Show("Esta operación elimina TODOS los turnos asociados a este Presupuesto, desea continuar ?", "Eliminación de Turnos", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            DESASIGNAR_TURNO()
            INGRESAR_SUCESO(USR_VariablesGlobalesProyecto.msUsuarioActivo, "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, " Se desasignó turno")
        End If
    End Sub

    ''' <summary>
    ''' Deletes every appointment linked to this quote and refreshes the turns button. It then
    ''' stamps the server time in the REFRESCOS row TURNOS and in config.ini under CLOCK/ULTIMO. A
    ''' failed SQL step stops the sequence, so the ini file is written only after both statements
    ''' succeed.
    ''' </summary>
    Private Sub DESASIGNAR_TURNO()
        'Elimina de la tabla Appointments ...
        If Not EJECUTAR_SQL("Delete from [Appointments] where ID_PRE=" & IdNexoItemLocal) Then Exit Sub
        CONTROL_TURNOS()

        Dim Funciones As New KRN_FuncionesGenerales.FuncionesGenerales
        Dim ini As Object = New KRN_INI.ArchivosIni(PathPRG & "config.ini")
        ' Server time is used, not the local clock, so the stamp is comparable across machines.
        Dim Ahora As Date = Funciones.DEVOLVER_FECHA_SERVER(True)
        If Not EJECUTAR_SQL("update [REFRESCOS] set ULTIMO='" & Ahora & "' where NOMBRE='TURNOS'") Then Exit Sub
        'ifNOEXISTEn  ERROR ESTO PORQUE LO USA EN CASI TODOS LADOS...
        'NO USAR MAS ESTO... EN LOS DEMAS SISTEMAS POR FAVOR!
        ini.WriteString("CLOCK", "ULTIMO", Ahora)

        Funciones = Nothing
        ini = Nothing
    End Sub

    ''' <summary>
    ''' The paños check is enabled only once the form is visible, so Validating events raised while
    ''' loading never touch appointments. The current value is stored as the baseline for detecting
    ''' changes.
    ''' </summary>
    Private Sub Presupuestos_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        'mbControlPaños controla que no sea llamado al instanciar la forma ni para PRE
        mbControlPaños = True
        PañosActual = Me.txtNroPaños.Text

    End Sub

    ''' <summary>
    ''' The parts button is always refreshed. Appointment sync runs only when the check is enabled
    ''' and the delete-turns button is visible.
    ''' </summary>
    Private Sub txtNroPaños_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNroPaños.Validating
        ACTUALIZAR_BOTON_REPUESTOS()

        If Not mbControlPaños Then Exit Sub
        If Not btnEliminTurnos.Visible Then Exit Sub

        'comprueba SI no es el 1er ingreso de turno, entonces UPDATEAR...
        If Math.Round(CDbl(Me.txtNroPaños.Text), 2) <> Math.Round(PañosActual, 2) Then

            'Ponerlo como parámetro global con trabas...
            PañosPermitidos = PARAMETRO_SISTEMA("PAÑOS")

            'Ojo que acá la fecha de la base de datos siempre llega con ConColor ! 
            Dim mFecha As String = DEVOLUCION_PRIMARIA_SQL("Select StartDate,ID_PRE from [Appointments] where ID_PRE=" & tbl.Rows(0).Item("ID_PRE"), "StartDate")
            ' The week uses Monday as first day, with week 1 being the one containing 1 January.
            ' Paños of other quotes in that week plus the new value must not exceed the limit.
            ' Example: limit 10, others 7, new 4 gives 11 > 10, so the change is rejected.
            If PañosPermitidos < DEVOLUCION_NRO_PAÑOS_SIN_PRE_ACTUAL(mFecha, DatePart(DateInterval.WeekOfYear, CDate(mFecha), FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1), tbl.Rows(0).Item("ID_PRE")) + CInt(Me.txtNroPaños.Text) Then
                XtraMessageBox.Show("El número de paños por semana es superado, cambie la cantidad de paños y reintente la operación.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Cancelling validation keeps focus in the paños field until a value within the
                ' limit is entered.
                e.Cancel = True
                Exit Sub
            End If

            'Muestro los paños en el Subject
            Dim Asunto As String
            ' Reads the appointment's current Subject and appends the paño count, e.g. " -> Paños:
            ' 3".
            Asunto = DEVOLUCION_PRIMARIA("Appointments", "ID_PRE", "Subject", tbl.Rows(0).Item("ID_PRE"), True)
            Asunto &= " -> Paños: " & CInt(Me.txtNroPaños.Text).ToString()

            ' Single quotes in the subject are doubled so the SQL string literal stays intact.
            If Not EJECUTAR_SQL("update [Appointments] set PAÑOS=" & CDbl(Me.txtNroPaños.Text) & " ,Subject='" & Asunto.Replace("'", "''") & "' where ID_PRE=" & tbl.Rows(0).Item("ID_PRE")) Then Exit Sub
            ' The baseline moves only after a successful update, so a failed update is retried on
            ' the next validation.
            PañosActual = Me.txtNroPaños.Text
        End If
    End Sub

    'SE UTILIZA ESTE EVENTO PARA CONSULTAR SI SE FACTURA C/CON IVA O S/IVA
    Private Sub RepositoryItemCalcEditPUNIT_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemCalcEditPUNIT.ButtonPressed
        'EFACTURACION
        ConIvaSinIva.ShowDialog() 'Manejo todo desde ahi....
        ' After the with/without-IVA dialog closes, the plain totals are recomputed first, then
        ' the adjusted totals with their flag switched on.
        ConIvaSinIva.Dispose()

        ACTUALIZAR_IMPORTES()

        ActualizarImportesAjustado = True
        ACTUALIZAR_IMPORTES_AJUSTADOS()

    End Sub

    Private Sub RepositoryItemCalcEditPUNIT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RepositoryItemCalcEditPUNIT.KeyDown
        If e.KeyCode = Keys.Insert Then
            ' Insert reuses the button handler, which ignores its arguments, so passing Nothing is
            ' enough.
            Me.RepositoryItemCalcEditPUNIT_ButtonPressed(Nothing, Nothing)
            e.Handled = True
        End If
    End Sub

    Private Sub ACTUALIZAR_BOTON_FACTURAS()
        ' Counts the invoice links of this quote in [PRE-CP] and shows the count on the button. A
        ' count above zero marks the quote as invoiced in [PRE]; a zero count leaves FAC_B
        ' unchanged.
        Dim CantFac As Integer = CANTIDAD_REGISTROS("Select ID_PRE from [PRE-CP] where ID_PRE=" & IdNexoItemLocal)

        btnVerFacturas.Text = "(" & CantFac & ") Ver Factura/s"

        'Actualizo el estado del servicio en la tabla [PRE]
        If CantFac > 0 Then If Not EJECUTAR_SQL("UPDATE [PRE] set FAC_B=1 where ID_PRE=" & IdNexoItemLocal) Then Exit Sub

    End Sub

    Private Sub ACTUALIZAR_BOTON_SUCESOS()

        ' The count is held as text because "..." is the value this method treats as a failed
        ' count, and it is shown as "?". More than one event turns the button gold, e.g. 3 gives a
        ' gold "(3) Sucesos".
        Dim CantidadSucesos As String = CANTIDAD_REGISTROS("Select REFERENCIA from [SUCESOS] where REFERENCIA='PRC-X-" & Me.txtNroTalonario.Text.Replace("'", "''") & "-" & Me.txtNroComprobante.Text.Replace("'", "''") & "'")

        If CantidadSucesos <> "..." Then
            If CInt(CantidadSucesos) > 1 Then
                Me.btnSucesos.Appearance.BackColor = Drawing.Color.Gold
                Me.btnSucesos.Refresh()
            End If
        Else
            CantidadSucesos = "?"
        End If
        Me.btnSucesos.Text = "(" & CantidadSucesos & ") Sucesos"

    End Sub

    'COPIAR EN ESPERAR KEYDOWN!
    Private Sub ACTUALIZAR_IMPORTES()

        ' Exits when no entity is loaded or when ActualizarImportes is off. The flag is cleared
        ' around each text box write so a handler that checks it does not start a recalculation
        ' mid-update. Errors restore the flag.
        Try
            'Si no se ha cargo el SEGURO, no permitimos actualizar los totales...
            If GridLookUpEditEntidades.Text = "" Then Exit Sub
            If Not ActualizarImportes Then Exit Sub

            'INICIALIZO VARIABLES
            Subtotal = 0
            ' Category subtotals are form-level fields, reset on every pass and rebuilt from the
            ' grid.
            SubtotalR = 0
            SubtotalS = 0
            SubtotalC = 0
            SubtotalM = 0
            SubtotalO = 0

            Dim Descuento As Double 'CALULAMOS LUEGO...
            'Con esto controlamos todos a la vez...
            If GridViewITEMS.RowCount >= 0 Then
                For Fila As Integer = 0 To GridViewITEMS.RowCount - 1

                    ' Supplier quotes sum the TOTAL column; other quotes use PUNIT × CANTIDAD,
                    ' e.g. 150 × 2 = 300.
                    If EsProveedor Then
                        Subtotal += CDbl(GridViewITEMS.GetRowCellValue(Fila, "TOTAL"))
                    Else
                        Subtotal += (CDbl(GridViewITEMS.GetRowCellValue(Fila, "PUNIT")) * CDbl(GridViewITEMS.GetRowCellValue(Fila, "CANTIDAD")))
                    End If

                    ' Only rows with a positive TOTAL feed the category subtotals. The category
                    ' comes from the first two characters of the article's display text, e.g.
                    ' "R-123" goes to SubtotalR. Other prefixes count only toward Subtotal.
                    If CDbl(GridViewITEMS.GetRowCellValue(Fila, "TOTAL")) > 0 Then
                        'Recupero el valor de manera visible para controlar si es R,S,C,O,M
                        Dim TextoArticulo As String = GridViewITEMS.GetRowCellDisplayText(Fila, "ID_ARTICULO")
                        ' Texts shorter than two characters are used whole, so Substring cannot
                        ' throw.
                        Dim TipoItem As String = If(TextoArticulo.Length >= 2, TextoArticulo.Substring(0, 2), TextoArticulo)
                        Select Case TipoItem
                            Case "R-"
                                SubtotalR = SubtotalR + CDbl(GridViewITEMS.GetRowCellValue(Fila, "TOTAL"))
                            Case "S-"
                                SubtotalS = SubtotalS + CDbl(GridViewITEMS.GetRowCellValue(Fila, "TOTAL"))
                            Case "C-"
                                SubtotalC += CDbl(GridViewITEMS.GetRowCellValue(Fila, "TOTAL"))
                            Case "M-"
                                SubtotalM += CDbl(GridViewITEMS.GetRowCellValue(Fila, "TOTAL"))
                            Case "O-"
                                SubtotalO += CDbl(GridViewITEMS.GetRowCellValue(Fila, "TOTAL"))
                        End Select

                    End If
                Next
            End If

            'IMPORTES BRUTOS
            ActualizarImportes = False
            Me.txtSubR.Text = SubtotalR
            Me.txtSubC.Text = SubtotalC
            Me.txtSubS.Text = SubtotalS
            Me.txtSubM.Text = SubtotalM
            Me.txtSubO.Text = SubtotalO

            Me.txtSubtotal.Text = Subtotal
            ' Checked means txtBonificacion is a percentage, otherwise a fixed amount. Subtotal
            ' 1000 with 10 gives 100 when checked and 10 when not.
            If Me.CheckEditDESCUENTO.Checked = True Then
                Descuento = Subtotal * Me.txtBonificacion.Text / 100
            Else
                Descuento = Me.txtBonificacion.Text
            End If

            'IMPORTES NETOS
            ActualizarImportes = False
            'Según el tipo de responsabilidad ante el IVA lo materializo.... 
            Select Case ResponsabilidadIVA
                Case "Responsable Inscripto"
                    ' Taxable base = subtotal − exempt − discount, e.g. 1000 − 0 − 100 = 900.
                    Me.txtGravado.Text = Subtotal - Me.txtExento.Text - Descuento
                Case "Monotributo", "Exento", "Consumidor Final", "N/A"
                    ' These categories carry no taxable base; any other ResponsabilidadIVA value
                    ' leaves the previous text in place.
                    Me.txtGravado.Text = "0,00"
            End Select
            'NO NECESITA IMPUESTO INTERNO.. 

            ActualizarImportes = True

            ' IVA is computed only when a rate is chosen and RowCount − 1 > 0, i.e. the grid has
            ' at least two rows. Example: 900 × 21 / 100 = 189.
            If Me.GridLookUpEditIVA.EditValue.ToString <> "[Seleccione un Item]" And Me.GridViewITEMS.RowCount - 1 > 0 And Not Me.GridLookUpEditIVA.Text = "" Then
                Iva = Me.GridLookUpEditIVA.Text
                ActualizarImportes = False
                Me.txtIVA.Text = Me.txtGravado.Text * (Me.GridLookUpEditIVA.Text / 100)
                ActualizarImportes = True
            Else
                Me.txtIVA.Text = "0,00"
            End If

            'ACTUALIZO EL TOTAL...
            ActualizarImportes = False
            Select Case ResponsabilidadIVA
                Case "Responsable Inscripto"
                    ' Adds taxable, IVA, IVA perception, IIBB perception and internal taxes, minus
                    ' provincial IIBB, converting the text values implicitly. Example: 900 + 189 +
                    ' 0 + 0 − 0 + 0 = 1089.
                    Me.txtTotal.Text = CDbl(Me.txtGravado.Text) + Me.txtIVA.Text + Me.txtPIVA.Text + Me.txtPIB.Text - Me.txtPIBPROV.Text + CDbl(Me.txtII.Text).ToString
                Case "Monotributo", "Exento", "Consumidor Final", "N/A"
                    ' Without a taxable base, the total is subtotal − discount − provincial IIBB
                    ' rounded to two decimals, e.g. 1000 − 100 − 0 = 900.
                    Me.txtTotal.Text = Math.Round(Subtotal - Descuento - Me.txtPIBPROV.Text, 2)
            End Select
            ActualizarImportes = True


        Catch
            ' After reporting the error the flag is switched back on, so later recalculations are
            ' not blocked.
            MsgBox(Err.Description)
            Err.Clear()
            ActualizarImportes = True
        End Try

    End Sub

    Private Sub RepositoryItemGridLookUpEditACCIONES_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemGridLookUpEditACCIONES.ButtonClick
        ' Button 1 configures the generic single-field dialog for the ACCIONES table and clears
        ' the globals it returns through. After it closes, the action list is reloaded and any new
        ' action is put into the active grid editor.
        If e.Button.Index = 1 Then
            'ADD
            mRegistroSimple.frmCaption = "Acciones"
            mRegistroSimple.frmLabel = "Acción"
            mRegistroSimple.frmNombreTabla = "ACCIONES"
            mRegistroSimple.frmNombreIdRegistro = "ID_ACCION"
            mRegistroSimple.frmNombreRegistro = "ACCION"
            AgregaItem = True
            IdNexoItem = 0
            ValorNuevoSimple = ""
            RegistroSimple.ShowDialog()
            RegistroSimple.Dispose()
            ' Lets the closed dialog finish repainting before the wait cursor is shown during the
            ' reload.
            Application.DoEvents()
            PantallaPrincipal.Cursor = Cursors.WaitCursor
            'RECARGO EL DATASOURCE - SINCRONICO
            CreateDataTableACCIONES(True)
            PantallaPrincipal.Cursor = Cursors.Default

            If Not String.IsNullOrEmpty(ValorNuevoSimple) Then
                If Not Me.GridViewITEMS.ActiveEditor Is Nothing Then
                    ' Looks up the ID_ACCION whose ACCION equals the newly entered name and puts
                    ' that ID into the editor.
                    Me.GridViewITEMS.ActiveEditor.EditValue = DEVOLUCION_PRIMARIA("ACCIONES", "ACCION", "ID_ACCION", ValorNuevoSimple, True)
                    Me.GridViewITEMS.ActiveEditor.Hide()
                    SelectAllInEditor(Me.GridViewITEMS, 1, Me.GridViewITEMS.RowCount - 1) '0 funciona solo para column unica...

                End If
            End If
            ' Cleared so a later dialog does not see this value as a freshly added action.
            USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
        End If
    End Sub

End Class
