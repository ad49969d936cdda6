Imports System.Data.SqlClient
Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils


Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

#Region "VARIABLES PRIVADAS DEL FORMUALARIO"

#End Region

#Region "EVENTOS DE LA GRILLA"

    ''' <summary>
    ''' Paints the CANTIDAD cell by how much stock the selected deposit would keep after the entered
    ''' quantity. It acts only when the NOTESTART system parameter is "S", while a new voucher is
    ''' being added, on data rows and for customer vouchers. Example with minimum stock 5 and 10
    ''' units in the deposit: quantity 12 leaves -2 and turns dark red, quantity 6 leaves 4 and
    ''' turns gold, quantity 2 leaves 8 and stays white.
    ''' </summary>
    Private Sub GridViewITEMS_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridViewITEMS.CustomDrawCell
        Dim Resultado As String
        Dim Articulo As String
        Dim Diferencia As Double

        If PARAMETRO_SISTEMA("NOTESTART") <> "S" Then Exit Sub
        'Cambio de colores si el saldo es negativo
        If mbAddNewFlag = False Then Exit Sub

        ' Row handles below zero are not data rows, such as the new-item row or group rows, so
        ' there are no article values to read.
        If e.RowHandle < 0 Then Exit Sub

        ' Supplier vouchers are never colored.
        If USR_VariablesGlobalesProyecto.EsProveedor Then Exit Sub

        Articulo = GridViewITEMS.GetRowCellDisplayText(e.RowHandle, "ID_ARTICULO").ToUpper

        'Cambio de colores si la existencia se inferior a la solicitada para el artículo
        If e.Column.FieldName = "CANTIDAD" Then
            ' Only articles whose ARTICULO text starts with "C-" are colored; every other article
            ' keeps the cell's default look. Both lookups run again each time a cell of this
            ' column is drawn.
            Resultado = DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,ARTICULO from [ARTICULOS] where ID_ARTICULO=" & GridViewITEMS.GetRowCellValue(e.RowHandle, "ID_ARTICULO"), "ARTICULO")
            If Resultado.StartsWith("C-") = False Then Exit Sub
            Resultado = DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,EXISTENCIA_MINIMA from [ARTICULOS] where ID_ARTICULO=" & GridViewITEMS.GetRowCellValue(e.RowHandle, "ID_ARTICULO"), "EXISTENCIA_MINIMA")
            ' A "..." result is treated as no value found and becomes 0. A minimum of 0 or less
            ' then skips the coloring through the test below.
            If Resultado = "..." Then Resultado = "0"
            ExistenciaMinima = Resultado
            If ExistenciaMinima > 0 Then
                ' Stock of this article in the deposit chosen in GridLookUpEditDEPOSITOS, minus
                ' the quantity in the cell being drawn. Changing the deposit changes the colors on
                ' the next repaint.
                Diferencia = EXISTENCIA_DEPOSITO(GridViewITEMS.GetRowCellValue(e.RowHandle, "ID_ARTICULO"), GridLookUpEditDEPOSITOS.EditValue) - e.CellValue
                ' The cases are tested in order, so a shortfall wins over the gold band. A
                ' difference of exactly 0 is not below zero but is at most the positive minimum,
                ' so it shows gold.
                Select Case Diferencia
                    Case Is < 0
                        e.Appearance.BackColor = Color.FromArgb(192, 0, 0)
                        e.Appearance.ForeColor = Color.WhiteSmoke
                    Case Is <= ExistenciaMinima
                        e.Appearance.BackColor = Color.Gold
                        e.Appearance.ForeColor = Color.Black
                    Case Else
                        e.Appearance.BackColor = Color.White
                        e.Appearance.ForeColor = Color.Black
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates an item row and then writes it straight to [CP ITEMS], so each accepted row is
    ''' already in the database before the voucher itself is saved. The steps run in this order: the
    ''' 15-line fiscal limit, binding the row to the current voucher, required fields, duplicate
    ''' article, stock warnings, insert or update, and the totals refresh. Any failing check sets
    ''' e.Valid to False with a column error and returns before anything is written.
    ''' </summary>
    Private Sub GridViewITEMS_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewITEMS.ValidateRow
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = sender
        Dim CantidadRegistros As Integer

        'CONTROL DE LINEAS PERMITIDAS PARA EL COMPROBANTE
        If EsProveedor = False Then
            If mbFiscal = True Then
                ' Customer fiscal vouchers may not go past 15 lines as counted by the view's
                ' RowCount. The message is attached to the ID_ARTICULO column.
                If view.RowCount > 15 Then
                    e.ErrorText = "El límite de items en el comprobante es de 15 items."
                    view.SetColumnError(view.Columns("ID_ARTICULO"), e.ErrorText)
                    e.Valid = False
                    Exit Sub
                End If
            End If
        End If

        ' The row takes the current voucher id before any check, so the insert below and the
        ' duplicate queries both use IdNexoItemLocal.
        e.Row.Item("ID_CP") = IdNexoItemLocal

        'CONTROL DE CAMPOS REQUERIDOS
        If e.Row.Item("ID_ARTICULO").ToString & "" = "" Then
            e.ErrorText = "Debe ingresar un item."
            view.SetColumnError(view.Columns("ID_ARTICULO"), "Debe ingresar un item.")
            e.Valid = False
            Exit Sub
        Else
            ' Clears column errors left by an earlier failed attempt on this row.
            view.ClearColumnErrors()
            ' A null or empty description is stored as an empty string, so the insert and update
            ' below always write a quoted value.
            If e.Row.Item("DESCRIPCION").ToString = Nothing Then
                e.Row.Item("DESCRIPCION") = ""
            End If
            If e.Row.Item("CANTIDAD").ToString & "" = "" Then
                e.ErrorText = "Debe ingresar una cantidad del item en cuestión."
                view.SetColumnError(view.Columns("CANTIDAD"), e.ErrorText)
                e.Valid = False
                Exit Sub
            ElseIf CDbl(e.Row.Item("CANTIDAD")) < 1 Then
                e.ErrorText = "La cantidad ingresada debe ser mayor de cero."
                view.SetColumnError(view.Columns("CANTIDAD"), e.ErrorText)
                e.Valid = False
                Exit Sub
            ElseIf e.Row.Item("TOTAL").ToString & "" = "" Then
                e.ErrorText = "Debe ingresar un importe mayor de cero."
                view.SetColumnError(view.Columns("TOTAL"), e.ErrorText)
                e.Valid = False
                Exit Sub
            ElseIf CDbl(e.Row.Item("TOTAL")) <= 0 Then
                e.ErrorText = "El item ingresado debe tener un importe mayor de cero."
                view.SetColumnError(view.Columns("TOTAL"), e.ErrorText)
                e.Valid = False
                Exit Sub
            Else
                'CONTROL DE EXISTENCIAS DEL ITEM INGRESADO
                Dim ItemEncontrado As String
                ' Duplicate articles are allowed only when the FAC_DPL system parameter is "S".
                If PARAMETRO_SISTEMA("FAC_DPL") <> "S" Then
                    ' An item whose display text equals this fixed exempt entry may appear on many
                    ' lines and skips the duplicate check. The text is read from the focused row
                    ' of GridViewITEMS.
                    If GridViewITEMS.GetFocusedRowCellDisplayText("ID_ARTICULO") <> "O-EXENTO - ( EXENTO )  - ( EXENTO ) " Then
                        ItemEncontrado = "Select ID_CP,ID_ARTICULO from [CP ITEMS] where ID_CP=" & IdNexoItemLocal & " and ID_ARTICULO="
                        ' Counts the saved lines of this voucher that already hold the same
                        ' article.
                        CantidadRegistros = CANTIDAD_REGISTROS(ItemEncontrado & e.Row.Item("ID_ARTICULO"))
                        ' A new row is a duplicate as soon as any saved line holds the article.
                        If view.IsNewItemRow(e.RowHandle) Then
                            If CantidadRegistros > 0 Then
                                e.ErrorText = "El artículo ya fué ingresado en este comprobante."
                                view.SetColumnError(view.Columns("ID_ARTICULO"), "El artículo ya fué ingresado en este comprobante.")
                                e.Valid = False
                                Exit Sub
                            End If
                        Else
                            If CantidadRegistros > 0 Then
                                If e.Row.Item("ID_IC").ToString & "" <> DEVOLUCION_PRIMARIA_SQL("Select ID_IC,ID_CP,ID_ARTICULO from [CP ITEMS] where ID_CP=" & IdNexoItemLocal & " and ID_ARTICULO=" & e.Row.Item("ID_ARTICULO"), "ID_IC") Then
                                    e.ErrorText = "El artículo ya fué ingresado en este comprobante."
                                    view.SetColumnError(view.Columns("ID_ARTICULO"), "El artículo ya fué ingresado en este comprobante.")
                                    e.Valid = False
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' The stock warnings only inform. For codes 1 and 2 a message is shown, but e.Valid stays
        ' True and the row is still saved. Any other code shows nothing.
        If ((EsProveedor = False) AndAlso (PARAMETRO_SISTEMA("NOTESTART") = "S")) Then
            'Control de stock : valorizado y fisico
            Select Case SITUACION_ARTICULO(e.Row.Item("ID_ARTICULO").ToString, e.Row.Item("CANTIDAD"))
                Case 1
                    DevExpress.XtraEditors.XtraMessageBox.Show("La existencia del artículo ingresado se encuentra por debajo del punto de pedido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Case 2
                    DevExpress.XtraEditors.XtraMessageBox.Show("La existencia del artículo ingresado se encuentra en el punto de existencia mínima.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Select
        End If

        ' The new-item row is inserted; any other row already carries an ID_IC and is updated.
        If view.IsNewItemRow(e.RowHandle) Then
            'INSERT
            Try

                ' Single quotes are stripped from the description, and numbers pass through
                ' FORMATO_IMPORTE before they go into the statement. ID_PH is always written as 0.
                ' A False result refuses the row without raising an exception.
                If EJECUTAR_SQL("insert into [CP ITEMS] (ID_CP,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH) values (" _
                & e.Row.Item("ID_CP") & "," _
                & e.Row.Item("ID_ARTICULO") & ",'" _
                & Replace(e.Row.Item("DESCRIPCION").ToString, "'", "") & "'," _
                & FORMATO_IMPORTE(e.Row.Item("PUNIT").ToString) & "," _
                & FORMATO_IMPORTE(e.Row.Item("CANTIDAD").ToString) & "," _
                & FORMATO_IMPORTE(e.Row.Item("PORC_IVA").ToString) & "," _
                & FORMATO_IMPORTE(e.Row.Item("IVA").ToString) & "," _
                & FORMATO_IMPORTE(e.Row.Item("TOTAL").ToString) & ",0)") = False Then
                    e.ErrorText = "No se pudo guardar el item."
                    e.Valid = False
                    Exit Sub
                End If
                ' Reads the highest ID_IC for this voucher and article back into the row, which is
                ' the line just inserted. The update branch needs this id in its WHERE clause.
                e.Row.Item("ID_IC") = DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_IC from [CP ITEMS] where ID_CP=@p0 and ID_ARTICULO=@p1 ORDER BY ID_IC DESC", e.Row.Item("ID_CP"), e.Row.Item("ID_ARTICULO"))
            Catch ex As Exception
                ' Exceptions are rethrown with a prefix instead of marking the row invalid, so
                ' they leave the grid event.
                Throw New Exception("system row: " & ex.ToString)
            End Try
        Else
            'UPDATE
            Try
                ' The WHERE clause uses both ID_IC and the voucher id, so only a line of this
                ' voucher can change.
                If EJECUTAR_SQL("update [CP ITEMS] set ID_ARTICULO=" & e.Row.Item("ID_ARTICULO").ToString _
                                & ",DESCRIPCION='" & Replace(e.Row.Item("DESCRIPCION").ToString, "'", "") _
                                & "',PUNIT=" & FORMATO_IMPORTE(e.Row.Item("PUNIT").ToString) _
                                & ",CANTIDAD=" & FORMATO_IMPORTE(e.Row.Item("CANTIDAD").ToString) _
                                & ",PORC_IVA=" & FORMATO_IMPORTE(e.Row.Item("PORC_IVA").ToString) _
                                & ",IVA=" & FORMATO_IMPORTE(e.Row.Item("IVA").ToString) _
                                & ",TOTAL=" & FORMATO_IMPORTE(e.Row.Item("TOTAL").ToString) _
                                & " WHERE ID_IC=" & e.Row.Item("ID_IC").ToString _
                                & " and ID_CP=" & IdNexoItemLocal) = False Then
                    e.ErrorText = "No se pudo guardar el item."
                    e.Valid = False
                    Exit Sub
                End If

            Catch ex As Exception
                Throw New Exception("Update error :" & ex.ToString)
            End Try
        End If
        ' Reached only after a successful insert or update, so every saved row is followed by a
        ' totals refresh. Refused rows leave the totals untouched.
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

    End Sub

#End Region

#Region "EVENTOS DEL FORMULARIO"

#Region " COMBOS DE TIPO Y LETRAS DE COMPROBANTES "

    ''' <summary>
    ''' Reacts to a change of voucher type. It records the type in the global ComprobanteVenta and
    ''' reloads the letters for a supplier or the talonario for a customer. It then shows or hides
    ''' the associated-voucher fields by type and refreshes the header color.
    ''' </summary>
    Private Sub txtTC_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTC.SelectedValueChanged

        USR_VariablesGlobalesProyecto.ComprobanteVenta = txtTC.Text

        ' Nothing is reloaded until both type and letter are chosen; CONTROL_CAI and the
        ' visibility changes below still run.
        If txtTC.Text <> "" And txtLETRA.Text <> "" Then
            If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                'PROVEEDOR
                CARGAR_LETRAS()
                ' For a supplier's new voucher, a change of type clears the items already entered,
                ' and the totals are then recomputed.
                If mbAddNewFlag = True Then
                    BORRAR_ITEMS()
                End If
                ActualizarImportes = True
                ACTUALIZAR_IMPORTES()
            Else
                'CLIENTE
                CARGAR_TALONARIO()
                If txtLETRA.Text <> "" Then
                    If mbAddNewFlag = True Then
                        ' Numbering is set only for a new customer voucher, and only when
                        ' electronic invoicing is off.
                        If FacturacionElectronica = False Then
                            SETEAR_NUMERACION()
                        End If
                    End If
                End If
            End If
        End If
        CONTROL_CAI()

        lblFacAsoc.Text = "Comp. Asociado: " & txtLETRA.Text
        ' Both controls are hidden first and shown again below only for the types that use them.
        RadioGroupMotivoNC.Visible = False
        btnCancelaCP.Visible = False

        Select Case txtTC.Text
            ' Notes refer to another voucher, so the reference fields are shown and cleared. Their
            ' contents later build ReferenciaAsociada when a credit note is saved and closed.
            Case "Nota de Débito", "Nota de Crédito", "FCE Nota de Crédito", "FCE Nota de Débito"
                lblFacAsoc.Visible = True
                txtTalonarioRef.Visible = True
                txtNumeroRef.Visible = True
                txtTalonarioRef.Text = ""
                txtNumeroRef.Text = ""
                If txtTC.Text = "FCE Nota de Crédito" Then
                    RadioGroupMotivoNC.Visible = True
                    If mbAddNewFlag = False Then
                        ' Pauses an attached debugger when an existing FCE credit note is shown;
                        ' without a debugger nothing happens.
                        If System.Diagnostics.Debugger.IsAttached Then System.Diagnostics.Debugger.Break()
                    End If
                End If
                btnCancelaCP.Visible = True
            Case "Factura", "FCE Factura"
                lblFacAsoc.Visible = False
                txtTalonarioRef.Visible = False
                txtNumeroRef.Visible = False
                ' Invoices hide the reference fields and hold "0" in both.
                txtTalonarioRef.Text = "0"
                txtNumeroRef.Text = "0"
        End Select

        ACTUALIZAR_COLOR_CABEZERA()

    End Sub

#End Region

#End Region


End Class
