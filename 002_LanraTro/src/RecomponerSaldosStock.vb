' Reconciles each article's stored stock level (EXISTENCIA_REAL) with the balance reported by
' KRN_Kardex.DEVOLVER_SALDO_KARDEX. F11 or the "(F11) Aceptar y Cerrar" button leads to GUARDAR,
' which asks for confirmation, runs RECOMPONER_SALDOS, reports the outcome and closes the form.
' F12 or the "(F12) Salir" button leads to CERRAR, which closes without changes. Both paths set
' m_cancelar before calling Close, because the FormClosing handler otherwise blocks the close.
Imports System.Data.SqlClient

Public Class RecomponerSaldosStock


    ''' <summary>
    ''' FormClosing cancels every user close until this is set. Only CERRAR and GUARDAR set it, so
    ''' the user closes the window only through F11, F12 or the buttons.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    ''' <summary>
    ''' Walks the recomposition view one article at a time and overwrites EXISTENCIA_REAL with the
    ''' kardex balance wherever the two differ, showing a message box for each article it changes.
    ''' Returns True when every article is processed. Returns False after any exception, including a
    ''' failed update. Articles updated before the failure keep their new values.
    ''' </summary>
    Private Function RECOMPONER_SALDOS() As Boolean
        Try
            BOTONERA.Properties.Buttons(1).Enabled = False
            Dim cmd As SqlCommand
            Dim conn As SqlConnection
            Dim saldo As Double = 0
            Dim existencia, saldoKardex As Double
            Dim idArticulo As Integer = -1
            conn = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            cmd = New SqlCommand()
            conn.Open()
            ' The ORDER BY ID_ARTICULO keeps each article's rows together, so the change test
            ' below handles each article exactly once. Without the ordering, an article's rows
            ' could be split and that article would be recalculated and possibly updated more than
            ' once.
            cmd = New SqlCommand("Select * from [VISTA RECOMPOSICION SALDOS CS] order by ID_ARTICULO,ID", conn)
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            Me.Cursor = Cursors.WaitCursor
            While reader.Read()
                ' idArticulo starts at -1, so the first row always counts as a new article. Later
                ' rows for the same article are skipped.
                If CInt(reader("ID_ARTICULO")) <> idArticulo Then
                    idArticulo = CInt(reader("ID_ARTICULO"))
                    ' saldo begins as entries minus exits from the stock-movement view, leaving
                    ' out annulled rows and references starting with TRA. The following lines add
                    ' or subtract purchase and sale document totals, with annulled documents
                    ' getting the opposite sign. Example: entries 10 minus exits 3 gives 7, FCP 5
                    ' gives 12, and NCP 2 gives 10.
                    saldo = CDbl(USR_SQL.SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA CS ITEMS] WHERE TM_ITEM='E' and ID_ARTICULO=" & idArticulo & " and ANULADO_B <> 1 and REFERENCIA NOT LIKE ('TRA%')")) - CDbl(USR_SQL.SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA CS ITEMS] WHERE TM_ITEM='S' and ID_ARTICULO=" & idArticulo & " and ANULADO_B <> 1 and REFERENCIA NOT LIKE ('TRA%')"))
                    saldo += CDbl(USR_SQL.SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA CP ITEMS] WHERE ID_ARTICULO=" & idArticulo & " and REFERENCIA LIKE ('FCP%') and ANULADA_B <> 1"))
                    saldo -= CDbl(USR_SQL.SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA CP ITEMS] WHERE ID_ARTICULO=" & idArticulo & " and REFERENCIA LIKE ('NCP%') and ANULADA_B <> 1"))
                    saldo += CDbl(USR_SQL.SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA CP ITEMS] WHERE ID_ARTICULO=" & idArticulo & " and REFERENCIA LIKE ('NDP%') and ANULADA_B <> 1"))
                    saldo -= CDbl(USR_SQL.SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA CP ITEMS] WHERE ID_ARTICULO=" & idArticulo & " and REFERENCIA LIKE ('FCP%') and ANULADA_B = 1"))
                    saldo += CDbl(USR_SQL.SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA CP ITEMS] WHERE ID_ARTICULO=" & idArticulo & " and REFERENCIA LIKE ('NCP%') and ANULADA_B = 1"))
                    saldo -= CDbl(USR_SQL.SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA CP ITEMS] WHERE ID_ARTICULO=" & idArticulo & " and REFERENCIA LIKE ('NDP%') and ANULADA_B = 1"))
                    saldo -= CDbl(USR_SQL.SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA CP ITEMS] WHERE ID_ARTICULO=" & idArticulo & " and REFERENCIA LIKE ('FCC%') and ANULADA_B <> 1"))
                    saldo += CDbl(USR_SQL.SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA CP ITEMS] WHERE ID_ARTICULO=" & idArticulo & " and REFERENCIA LIKE ('NCC%') and ANULADA_B <> 1"))
                    saldo -= CDbl(USR_SQL.SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA CP ITEMS] WHERE ID_ARTICULO=" & idArticulo & " and REFERENCIA LIKE ('NDC%') and ANULADA_B <> 1"))
                    saldo += CDbl(USR_SQL.SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA CP ITEMS] WHERE ID_ARTICULO=" & idArticulo & " and REFERENCIA LIKE ('FCC%') and ANULADA_B = 1"))
                    saldo -= CDbl(USR_SQL.SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA CP ITEMS] WHERE ID_ARTICULO=" & idArticulo & " and REFERENCIA LIKE ('NCC%') and ANULADA_B = 1"))
                    saldo += CDbl(USR_SQL.SUMAR_SQL("SELECT SUM(CANTIDAD) from [VISTA CP ITEMS] WHERE ID_ARTICULO=" & idArticulo & " and REFERENCIA LIKE ('NDC%') and ANULADA_B = 1"))
                    ' The stored existence is compared with the kardex balance, not with saldo.
                    ' saldo appears only in the message text.
                    existencia = CDbl(USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,EXISTENCIA_REAL from [ARTICULOS] where ID_ARTICULO=" & idArticulo, "EXISTENCIA_REAL"))
                    saldoKardex = KRN_Kardex.DEVOLVER_SALDO_KARDEX(idArticulo)
                    ' Updating only on a mismatch means articles that already agree cause no write
                    ' and no message.
                    If existencia <> saldoKardex Then
                        MsgBox("Id Articulo " & idArticulo & " > " & saldo & " " & USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,ARTICULO from [ARTICULOS] WHERE ID_ARTICULO=" & idArticulo, "ARTICULO"))
                        ' FORMATO_IMPORTE formats the value before it is concatenated into the
                        ' UPDATE statement. If the update reports failure, the connection is
                        ' closed and the exception sends control to the Catch block.
                        If Not USR_SQL.EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CStr(saldoKardex)) & " where ID_ARTICULO=" & idArticulo) Then
                            conn.Close()
                            Throw New Exception("No se pudo actualizar la existencia del artículo " & idArticulo)
                        End If
                    End If
                End If
            End While
            conn.Close()
            Me.Cursor = Cursors.Default
            RECOMPONER_SALDOS = True
        Catch ex As Exception
            ' The error is reported through Err.Number and Err.Description, which the caught
            ' exception fills in. The cursor is reset here as well, so it does not stay on
            ' WaitCursor after a failure.
            KRN_ManejoDeErrores.PROCESAR_ERROR("RECOMPONER_SALDOS", CStr(Err.Number), Err.Description, True, False)
            Me.Cursor = Cursors.Default
            Err.Clear()
            RECOMPONER_SALDOS = False
        End Try
    End Function

    Private Sub RecomponerSaldosStock_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only user-initiated closes are cancelled. Closes with any other CloseReason go through
        ' whatever m_cancelar holds.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub RecomponerSaldosStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select

    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by exact caption text, so changing a caption in the designer
        ' silently disconnects that button from its action.
        Select Case e.Button.Caption
            Case "(F11) Aceptar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select

    End Sub

    Private Sub CERRAR()
        ' The flag must be set before Close, or FormClosing cancels this close as well.
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        ' Choosing No leaves the form open and unchanged. Choosing Yes closes the form after the
        ' result message, whether the recomposition succeeded or failed.
        If DevExpress.XtraEditors.XtraMessageBox.Show("Confirma recomposición de saldos de stock ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
            If Not RECOMPONER_SALDOS() Then
                DevExpress.XtraEditors.XtraMessageBox.Show("El proceso de recomposición produjo errores, contactese con el administrador.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Recomposición procesada correctamente.", "Verificación", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
            m_cancelar = True
            Me.Close()
        End If

    End Sub
End Class
