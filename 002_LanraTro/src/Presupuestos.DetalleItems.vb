' Validates and saves each line item of a quote edited in GridViewITEMS straight to the [PRE
' ITEMS] table, and handles deleting lines. ValidateRow checks the required fields and the
' quantity, fills in the tax values and rejects an article already on the quote. It then inserts
' or updates the record and recalculates the amounts. The Delete key, in the grid or in the
' article editor, removes the record and then the grid row. Every statement is keyed by the shared
' IdNexoItemLocal, and two helpers read an article's stock figures and enable or disable the
' amount boxes as a group.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns

Partial Public Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm


#Region "DETALLE DE ITEMS"



#Region "ITEM FUERA DE BASE"
    ''' <summary>
    ''' Runs when the user leaves an edited or new row, and setting e.Valid to False keeps the user
    ''' on that row with e.ErrorText shown. The checks run in order and the first failure exits, so
    ''' nothing is written to the database until every check passes. A failed insert or update also
    ''' exits before the totals are recomputed.
    ''' </summary>
    Private Sub GridViewITEMS_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewITEMS.ValidateRow
        Dim VIEW As DevExpress.XtraGrid.Views.Grid.GridView = sender
        ' Declared As Object, so each row.Item call is resolved at run time.
        Dim row As Object = e.Row
        '*******************************************************************
        row.Item("ID_PRE") = IdNexoItemLocal
        '*******************************************************************
        If "" & row.Item("ID_ARTICULO").ToString = "" Then
            ' Prefixing an empty string makes a missing value compare as empty text.
            e.ErrorText = "Debe ingresar un item."
            VIEW.SetColumnError(VIEW.Columns("ID_ARTICULO"), "Debe ingresar un item.")
            e.Valid = False
            Exit Sub
        End If
        '*******************************************************************
        If "" & row.Item("ID_ACCION").ToString = "" Then
            e.ErrorText = "Debe ingresar un item."
            VIEW.SetColumnError(VIEW.Columns("ID_ACCION"), "Debe ingresar un item.")
            e.Valid = False
            Exit Sub
        End If
        ' This is reached only when both ids are present, so errors left by an earlier failed
        ' attempt are cleared before the remaining checks.
        VIEW.ClearColumnErrors()
        '*******************************************************************
        If row.Item("DESCRIPCION").ToString = Nothing Then
            ' A string compared with Nothing through = is equal when it is empty, so an empty
            ' description is stored as an explicit empty string before it is quoted into SQL.
            row.Item("DESCRIPCION") = ""
        End If
        '*******************************************************************
        If row.Item("RUBRO").ToString = Nothing Then
            row.Item("RUBRO") = ""
        End If
        '*******************************************************************
        If "" & row.Item("CANTIDAD").ToString = "" Then
            e.ErrorText = "Debe ingresar una cantidad del item en cuestión."
            VIEW.SetColumnError(VIEW.Columns("CANTIDAD"), e.ErrorText)
            e.Valid = False
            Exit Sub
        Else
            ' A quantity of zero or below is refused: -1 fails here, while 2 passes.
            If CDbl(row.Item("CANTIDAD")) <= 0 Then
                e.ErrorText = "La cantidad ingresada debe ser mayor de cero."
                VIEW.SetColumnError(VIEW.Columns("CANTIDAD"), e.ErrorText)
                e.Valid = False
                Exit Sub
            End If
        End If
        '*******************************************************************
        DEVOLUCION_DETALLE_ITEM_COMPROBANTES(GridLookUpEditEntidades.EditValue, row.Item("ID_ARTICULO").ToString, False)
        '*******************************************************************
        row.Item("PORC_IVA") = CDbl(mItemVenta.PorcIva)
        ' IVA is the tax on one unit price and is not multiplied by the quantity. For example,
        ' PUNIT 200 with PorcIva 21 gives 200 * 0.21 = 42. PorcIva is read from mItemVenta as it
        ' stands after the call above.
        row.Item("IVA") = (CDbl(row.Item("PUNIT")) * (mItemVenta.PorcIva / 100))
        '*******************************************************************
        If "" & row.Item("TOTAL").ToString = "" Then
            ' Keeps an empty TOTAL from reaching FORMATO_IMPORTE, and the comma in the text is the
            ' decimal separator.
            row.Item("TOTAL") = "0,00"
        End If
        '*******************************************************************
        Dim ExisteArticulo As Integer = CANTIDAD_REGISTROS("Select ID_PRE,ID_ARTICULO from [PRE ITEMS] where ID_PRE=" & IdNexoItemLocal & _
                   " and ID_ARTICULO=" & CLng(row.Item("ID_ARTICULO")))
        ' ExisteArticulo counts the lines already saved for this quote with the same article. A
        ' new row is refused if there is any such line.
        If VIEW.IsNewItemRow(e.RowHandle) Then
            If ExisteArticulo > 0 Then
                e.ErrorText = "El artículo ya fué ingresado en este comprobante."
                VIEW.SetColumnError(VIEW.Columns("ID_ARTICULO"), "El artículo ya fué ingresado en este comprobante.")
                e.Valid = False
                Exit Sub
            End If
        Else
            '-----------> REEMPLAZOS
            If ExisteArticulo > 0 Then
                ' An edited row may keep its own article, so it is refused only when the saved
                ' line holding that article has a different ID_IC, which means another line of the
                ' quote. The two ids are compared as text.
                If row.Item("ID_IC").ToString & "" <> _
                    DEVOLUCION_PRIMARIA_SQL("Select ID_IC,ID_PRE,ID_ARTICULO from [PRE ITEMS] where ID_PRE=" & IdNexoItemLocal & _
                   " and ID_ARTICULO=" & CLng(row.Item("ID_ARTICULO")), "ID_IC") Then
                    e.ErrorText = "El artículo ya fué ingresado en este comprobante."
                    VIEW.SetColumnError(VIEW.Columns("ID_ARTICULO"), "El artículo ya fué ingresado en este comprobante.")
                    e.Valid = False
                    Exit Sub
                End If
            End If
        End If

        '*******************************************************************
        '*******************************************************************
        '*******************************************************************
        Dim FueraBase As Integer
        ' Accepts the Boolean's text in English or Spanish, because its ToString follows the
        ' culture. Any other value, including an empty one, stores 0.
        If row.item("FUERA_B").ToString = "True" Or row.item("FUERA_B").ToString = "Verdadero" Then
            FueraBase = 1
        Else
            FueraBase = 0
        End If
        '*******************************************************************
        If VIEW.IsNewItemRow(e.RowHandle) Then

            ' After the insert, ID_IC is read back from the line of this quote holding this article,
            ' so later edits and deletes of this grid row address that record.
            Try
                '*******************************************************************
                If Not EJECUTAR_SQL("insert into [PRE ITEMS] " & _
                    "(ID_PRE,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH,FUERA_B,ID_ACCION) values (" & _
                    CLng(row.Item("ID_PRE")) & "," & _
                    CLng(row.Item("ID_ARTICULO")) & ",'" & _
                    Replace(row.Item("DESCRIPCION").ToString, "'", "''") & "'," & _
                    FORMATO_IMPORTE(row.Item("PUNIT").ToString) & "," & _
                    FORMATO_IMPORTE(row.Item("CANTIDAD").ToString) & "," & _
                    FORMATO_IMPORTE(row.Item("PORC_IVA").ToString) & "," & _
                    FORMATO_IMPORTE(row.Item("IVA").ToString) & "," & _
                    FORMATO_IMPORTE(row.Item("TOTAL").ToString) & ",0," & FueraBase & "," & CLng(row.Item("ID_ACCION")) & ")") Then e.Valid = False : Exit Sub

                '*******************************************************************
                row.Item("ID_IC") = DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_IC from [PRE ITEMS] where ID_PRE=@p0 and ID_ARTICULO=@p1 ORDER BY ID_IC DESC", CLng(row.Item("ID_PRE")), CLng(row.Item("ID_ARTICULO")))

            Catch ex As Exception
                ' Wraps the full text of the original exception and rethrows, so the original
                ' exception type is lost to callers.
                Throw New Exception("system row: " & ex.ToString)
            End Try
        Else
            '*******************************************************************
            '*******************************************************************
            Try
                ' The WHERE clause needs both ID_IC and the current quote id, so a row whose ID_IC
                ' belongs to another quote updates nothing.
                If Not EJECUTAR_SQL("update [PRE ITEMS] set " & _
                   "ID_ARTICULO=" & CLng(row.Item("ID_ARTICULO")).ToString & "" & _
                   ",DESCRIPCION='" & Replace(row.Item("DESCRIPCION").ToString, "'", "''") & "'" & _
                   ",PUNIT=" & FORMATO_IMPORTE(row.Item("PUNIT").ToString) & "" & _
                   ",CANTIDAD=" & FORMATO_IMPORTE(row.Item("CANTIDAD").ToString) & "" & _
                   ",PORC_IVA=" & FORMATO_IMPORTE(row.Item("PORC_IVA").ToString) & "" & _
                   ",IVA=" & FORMATO_IMPORTE(row.Item("IVA").ToString) & "" & _
                   ",TOTAL=" & FORMATO_IMPORTE(row.Item("TOTAL").ToString) & "" & _
                   ",FUERA_B=" & FueraBase & "" & _
                   ",ID_ACCION=" & CLng(row.Item("ID_ACCION")).ToString & "" & _
                   " WHERE ID_IC=" & CLng(row.Item("ID_IC")).ToString & " and " & _
                   "ID_PRE=" & IdNexoItemLocal) Then e.Valid = False : Exit Sub

            Catch ex As Exception
                Throw New Exception("Update error :" & ex.ToString)
            End Try
        End If
        '*******************************************************************
        ActualizarImportes = True
        ' This is reached only after a successful insert or update, and the flag is raised before
        ' the totals are recomputed.
        ACTUALIZAR_IMPORTES()
    End Sub


    ''' <summary>
    ''' Handles the Delete key on the focused line. Negative handles, such as the new-item row, are
    ''' ignored, and so is any key while the grid is read-only.
    ''' </summary>
    Private Sub GridViewITEMS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewITEMS.KeyDown
        Dim VIEW As DevExpress.XtraGrid.Views.Grid.GridView = sender
        If VIEW.FocusedRowHandle < 0 Then Exit Sub
        If GridViewITEMS.Editable = False Then Exit Sub

        If e.KeyCode = Keys.Delete Then

            ' Prefixing "0" turns an empty ID_IC into 0 and leaves a real one unchanged: 15
            ' becomes "015" and then 15.
            Dim IdItem As Integer = CInt("0" & VIEW.GetRowCellValue(VIEW.FocusedRowHandle, "ID_IC"))
            If XtraMessageBox.Show("Desea borrar el registro ( " & CStr(VIEW.GetRowCellValue(VIEW.FocusedRowHandle, "DESCRIPCION")) & " ) ?", _
                                "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
                = Windows.Forms.DialogResult.Yes Then

                Try
                    ' The database record is deleted first. If that statement fails, the grid row
                    ' stays and the totals are left untouched.
                    If Not EJECUTAR_SQL("delete from [PRE ITEMS] where ID_IC=" & IdItem) Then Exit Sub
                    VIEW.DeleteRow((VIEW.FocusedRowHandle))
                    '*******************************************************************
                    ActualizarImportes = True
                    ACTUALIZAR_IMPORTES()

                Catch ex As Exception
                    Throw New Exception("Delete error: " & ex.ToString)
                End Try

            End If
        End If

    End Sub

    ''' <summary>
    ''' While the item's editor is open the view gets no keys, so Delete there removes the line as
    ''' it does in the grid.
    ''' </summary>
    Private Sub RepositoryItemGridLookUpEditARTICULOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RepositoryItemGridLookUpEditARTICULOS.KeyDown
        ' GridViewITEMS is passed as the sender because the handler casts its sender to a
        ' GridView.
        GridViewITEMS_KeyDown(GridViewITEMS, e)
    End Sub


    ''' <summary>
    ''' Loads the stock level, minimum stock and reorder point of the given row's article into form
    ''' fields, with one query for each value. A negative handle or an article id of 0 leaves those
    ''' fields as they were.
    ''' </summary>
    Private Sub LEER_STOCK(ByVal RowHandle As Integer)
        Dim ID As Double
        If RowHandle >= 0 Then
            ID = CDbl(GridViewITEMS.GetRowCellValue(RowHandle, GridViewITEMS.Columns("ID_ARTICULO")))
        End If
        If ID = 0 Then Exit Sub
        ExistenciaReal = CDbl(DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,EXISTENCIA_REAL from [ARTICULOS] where ID_ARTICULO=" & ID, "EXISTENCIA_REAL"))
        ExistenciaMinima = CDbl(DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,EXISTENCIA_MINIMA from [ARTICULOS] where ID_ARTICULO=" & ID, "EXISTENCIA_MINIMA"))
        PuntoPedido = CDbl(DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,PUNTO_PEDIDO from [ARTICULOS] where ID_ARTICULO=" & ID, "PUNTO_PEDIDO"))
    End Sub
    ''' <summary>
    ''' Enables or disables the seven amount boxes together.
    ''' </summary>
    Private Sub HABILITAR_IMPORTES(ByVal Habilitar As Boolean)
        txtExento.Enabled = Habilitar
        txtGravado.Enabled = Habilitar
        txtIVA.Enabled = Habilitar
        txtPIVA.Enabled = Habilitar
        txtPIB.Enabled = Habilitar
        txtPIBPROV.Enabled = Habilitar
        txtII.Enabled = Habilitar
    End Sub

#End Region



#End Region



End Class
