Partial Public Class OrdenTrabajo
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each items line is written to the database from here: the line is checked, duplicates of the
    ''' same item in this order are rejected, and then a new row is inserted or an existing one is
    ''' updated by its ID_IC. Setting e.Valid to False keeps the row in edit mode, and the grid
    ''' shows e.ErrorText.
    ''' </summary>
    Private Sub GridViewITEMS_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewITEMS.ValidateRow

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim j, Reserva, fuera As Integer

        ' The line is tagged with the current order id before any check, so the insert below uses
        ' IdNexoItemLocal.
        e.Row.Item("ID_OT") = IdNexoItemLocal

        ' A DBNull item gives an empty string here, so a line with no item is rejected before any
        ' database work.
        If ((e.Row.Item("ID_ARTICULO").ToString & "") = "") Then
            e.ErrorText = "Debe ingresar un item."
            View.SetColumnError(View.Columns("ID_ARTICULO"), "Debe ingresar un item.")
            e.Valid = False
            Exit Sub
        Else
            View.ClearColumnErrors()
            ' In VB a string compared with Nothing equals "", so an empty or DBNull description is
            ' stored as an empty string.
            If (e.Row.Item("DESCRIPCION").ToString = Nothing) Then
                e.Row.Item("DESCRIPCION") = ""
            End If
        End If

        If ((e.Row.Item("CANTIDAD").ToString & "") = "") Then
            e.ErrorText = "Debe ingresar una cantidad del item en cuestión."
            View.SetColumnError(View.Columns("CANTIDAD"), e.ErrorText)
            e.Valid = False
            Exit Sub
        Else
            ' CDbl accepts fractions, so a quantity of 0.5 passes, while 0 or -2 is rejected.
            If CDbl(e.Row.Item("CANTIDAD")) <= 0 Then
                e.ErrorText = "La cantidad ingresada debe ser mayor de cero."
                View.SetColumnError(View.Columns("CANTIDAD"), e.ErrorText)
                e.Valid = False
                Exit Sub
            End If
        End If

        ' j counts the stored lines of this order that already hold the same item.
        j = USR_SQL.CANTIDAD_REGISTROS("Select ID_OT,ID_ARTICULO from [OT ITEMS] where ID_OT=" & IdNexoItemLocal & " and ID_ARTICULO=" & e.Row.Item("ID_ARTICULO"))

        ' For a new row, any stored line with this item is a duplicate.
        If View.IsNewItemRow(e.RowHandle) Then
            If j > 0 Then
                e.ErrorText = "El artículo ya fué ingresado en este comprobante."
                View.SetColumnError(View.Columns("ID_ARTICULO"), "El artículo ya fué ingresado en este comprobante.")
                e.Valid = False
                Exit Sub
            End If
        Else
            If j > 0 Then
                ' For an existing row, a match is allowed only when it is the row itself. For
                ' example, a row with ID_IC 12 changed to an item stored under ID_IC 15 compares
                ' "12" with "15" and is rejected.
                If (e.Row.Item("ID_IC").ToString & "") <> USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_IC,ID_OT,ID_ARTICULO from [OT ITEMS] where ID_OT=" & IdNexoItemLocal & " and ID_ARTICULO=" & e.Row.Item("ID_ARTICULO"), "ID_IC") Then
                    e.ErrorText = "El artículo ya fué ingresado en este comprobante."
                    View.SetColumnError(View.Columns("ID_ARTICULO"), "El artículo ya fué ingresado en este comprobante.")
                    e.Valid = False
                    Exit Sub
                End If
            End If
        End If

        ' Both the text "True" and the text "Verdadero" count as checked. The result becomes the 1
        ' or 0 written to RECIBIDO_B, and FUERA_B below is handled the same way.
        If e.Row.item("RECIBIDO_B").ToString = "True" Or e.Row.item("RECIBIDO_B").ToString = "Verdadero" Then
            Reserva = 1
        Else
            Reserva = 0
        End If
        If e.Row.item("FUERA_B").ToString = "True" Or e.Row.item("FUERA_B").ToString = "Verdadero" Then
            fuera = 1
        Else
            fuera = 0
        End If
        If View.IsNewItemRow(e.RowHandle) Then
            Try
                If USR_SQL.EJECUTAR_SQL("insert into [OT ITEMS] (ID_OT,ID_ARTICULO,DESCRIPCION,CANTIDAD,ASIGNADOA,FUERA_B,ID_ACCION,RECIBIDO_B) values (" & e.Row.Item("ID_OT") & "," & e.Row.Item("ID_ARTICULO") & ",'" & e.Row.Item("DESCRIPCION").ToString.Replace("'", "''") & "'," & SIS_FuncionesGenerales.FORMATO_IMPORTE(e.Row.Item("CANTIDAD").ToString) & ",'" & e.Row.Item("ASIGNADOA").ToString.Replace("'", "''") & "'," & fuera & "," & e.Row.Item("ID_ACCION") & "," & Reserva & ")") = False Then
                    e.ErrorText = "No se pudo guardar el item."
                    e.Valid = False
                    Exit Sub
                End If
                ' The new ID_IC is read back as the highest ID_IC for this order and item. The
                ' update branch later uses it to find this row.
                e.Row.Item("ID_IC") = USR_SQL.DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_IC from [OT ITEMS] where ID_OT=@p0 and ID_ARTICULO=@p1 ORDER BY ID_IC DESC", e.Row.Item("ID_OT"), e.Row.Item("ID_ARTICULO"))

                ' With OT2PRE set to "S", the item is also copied into the budget linked to the
                ' order. This happens only when the order's ID_PRE is not "..." and that budget
                ' does not already hold the item.
                If USR_SQL.PARAMETRO_SISTEMA("OT2PRE") = "S" Then
                    Dim ID_PRE As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_OT,ID_PRE from [OT] where ID_OT=" & IdNexoItemLocal, "ID_PRE")
                    Dim ValorPesos As Double

                    If ID_PRE <> "..." Then
                        USR_SQL.DEVOLUCION_DETALLE_ARTICULO(e.Row.Item("ID_ARTICULO"))
                        If USR_SQL.CANTIDAD_REGISTROS("Select ID_PRE,ID_ARTICULO from [PRE ITEMS] where ID_PRE=" & ID_PRE & " and ID_ARTICULO=" & e.Row.Item("ID_ARTICULO")) < 1 Then 'hacemos la consulta si no existe el articulo en el presupuesto par ainsertarlo completo.
                            ' ValorPesos is the tax amount for one unit. For example, Precio 100
                            ' and Piva 21 give ValorPesos 21 and ValorIva 121. A CANTIDAD of 3
                            ' then gives ValorTotal 363, and PUNIT is stored as 121.
                            ValorPesos = USR_VariablesGlobalesProyecto.mArticulo.Precio * (USR_VariablesGlobalesProyecto.mArticulo.Piva / 100)
                            Dim ValorIva As Double = ValorPesos + USR_VariablesGlobalesProyecto.mArticulo.Precio
                            Dim ValorTotal As Double = ValorIva * e.Row.Item("CANTIDAD").ToString

                            ' A failed insert is reported by EJECUTAR_SQL; the OT item stays saved.
                            USR_SQL.EJECUTAR_SQL("insert into [PRE ITEMS] (ID_PRE,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH,FUERA_B,ID_ACCION) values (" & ID_PRE & "," & e.Row.Item("ID_ARTICULO") & ",'" & e.Row.Item("DESCRIPCION").ToString.Replace("'", "''") & "'," & SIS_FuncionesGenerales.FORMATO_IMPORTE(USR_VariablesGlobalesProyecto.mArticulo.Precio * (1 + (USR_VariablesGlobalesProyecto.mArticulo.Piva / 100))) & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(e.Row.Item("CANTIDAD").ToString) & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(USR_VariablesGlobalesProyecto.mArticulo.Piva) & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(ValorPesos) & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(ValorTotal) & ",0" & ",1" & "," & e.Row.Item("ID_ACCION") & ")")
                            ' An open budget form reloads its items so the copied line appears
                            ' there.
                            If EstaAbierto(Presupuestos) Then
                                Presupuestos.CreateDataTableCC_ITEMS(True)
                            End If
                        End If

                    End If
                End If
            Catch ex As Exception
                ' Any failure in the insert block is rethrown with its full text, so the
                ' registrations below do not run.
                Throw New Exception("system row: " & ex.ToString)
            End Try
            ' With OT_SEG_AVANZ set to "S", items whose name starts with "C-" are added to the
            ' daily order note under the reference "OTC-X-" plus talonario and comprobante
            ' numbers. A failure only shows a warning, and the line stays saved.
            If USR_SQL.PARAMETRO_SISTEMA("OT_SEG_AVANZ") = "S" Then
                If USR_SQL.DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "ARTICULO", e.Row.Item("ID_ARTICULO"), False).Substring(0, 2) = "C-" Then
                    If USR_SQL.INGRESAR_NPD(e.Row.Item("ID_ARTICULO"), e.Row.Item("CANTIDAD").ToString, "OTC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, Me.GridLookUpEditEntidades.EditValue) = False Then
                        DevExpress.XtraEditors.XtraMessageBox.Show("Hubo un error al ingresar un artículo a la nota de pedido diario de la orden.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If
            End If
            ' With OT_SEGREP set to "S", "C-" items are also recorded as pending spare parts
            ' against GridLookUpEditSEGUROS's value. On failure a warning is shown and the handler
            ' exits.
            If USR_SQL.PARAMETRO_SISTEMA("OT_SEGREP") = "S" Then
                If USR_SQL.DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "ARTICULO", e.Row.Item("ID_ARTICULO"), False).Substring(0, 2) = "C-" Then
                    If USR_SQL.INGRESAR_SEG_REPUESTO(IdNexoItemLocal, e.Row.Item("ID_ARTICULO"), Me.GridLookUpEditSEGUROS.EditValue, e.Row.Item("CANTIDAD").ToString) = False Then
                        DevExpress.XtraEditors.XtraMessageBox.Show("Hubo un error al ingresar un artículo a repuestos pendientes de la orden.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
                    End If
                End If
            End If
        Else
            Dim sql As String
            Try
                ' The update matches both ID_IC and the current order, so only this order's line
                ' changes. The quantity goes through FORMATO_IMPORTE, the same as in the insert.
                sql = "update [OT ITEMS] set ID_ARTICULO=" & e.Row.Item("ID_ARTICULO").ToString & ",DESCRIPCION='" & e.Row.Item("DESCRIPCION").ToString.Replace("'", "''") & "',CANTIDAD=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(e.Row.Item("CANTIDAD").ToString) & ",ASIGNADOA='" & e.Row.Item("ASIGNADOA").ToString.Replace("'", "''") & "',FUERA_B=" & fuera & ",ID_ACCION=" & e.Row.Item("ID_ACCION").ToString & ",RECIBIDO_B=" & Reserva & " WHERE ID_IC=" & e.Row.Item("ID_IC").ToString & " and ID_OT=" & IdNexoItemLocal

                If USR_SQL.EJECUTAR_SQL(sql) = False Then
                    e.ErrorText = "No se pudo actualizar el item."
                    e.Valid = False
                    Exit Sub
                End If
            Catch ex As Exception
                ' Update exceptions are rethrown with their full text, not turned into a row
                ' error.
                Throw New Exception("Update error :" & ex.ToString)
            End Try
        End If
    End Sub
End Class
