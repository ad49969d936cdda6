' Bank statement report filter dialog: the user picks one of their own bank accounts and a date
' range, and GUARDAR checks the input, looks up opening and closing balances, deletes and
' regenerates this user's rows in the report table, then writes a selection formula into txtFiltro
' and a subtitle into txtSubtitulo before closing. The m_cancelar flag is shared with FormClosing,
' so every close must go through CERRAR or GUARDAR.
Imports DevExpress.XtraEditors

Public Class RPT_FiltroBancos

    ''' <summary>
    ''' Backing table for the bank lookup, filled by CreateDataTableBANCOS; the lookup's EditValue
    ''' is later used as an ID_BC key in GUARDAR.
    ''' </summary>
    Dim tblBANCOS As New DataTable("CONCEPTOS CAJA")
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' A user close is blocked unless m_cancelar was set first, so the window's close box does nothing
    ''' and only CERRAR or GUARDAR can close the form.
    ''' </summary>
    Private Sub RPT_FiltroBancos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' F11 and F12 run the same routines as the two BOTONERA buttons.
    ''' </summary>
    Private Sub RPT_FiltroBancos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub RPT_FiltroBancos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateDataTableBANCOS(False)
        GridLookUpEditBANCOS.Select()
    End Sub

    Public Function CreateDataTableBANCOS(ByVal Refrescar As Boolean) As DataTable
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblBANCOS, GridLookUpEditBANCOS, "VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "BANCO_COMPLETO", "Bancos Propios", False, Refrescar)
    End Function

    Private Sub btnRESET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRESET.Click
        GridLookUpEditBANCOS.Text = "" : txtDesde.Text = ""
        txtHasta.Text = ""
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatches on the exact caption text, so renaming a button caption stops it from
        ' working.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        ' The flag must be set before Close, or FormClosing cancels the close.
        m_cancelar = True : Me.Close()
    End Sub

    Private Sub GUARDAR()
        If GridLookUpEditBANCOS.Text = "" Then
            XtraMessageBox.Show("Debe ingresar un banco propio.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GridLookUpEditBANCOS.Select() : Exit Sub
        End If

        If PANEL_FECHAS.Visible = True Then
            If txtDesde.Text = "" Then
                XtraMessageBox.Show("Debe ingresar una fecha de inicio.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDesde.Select() : Exit Sub
            End If
            If txtHasta.Text = "" Then
                XtraMessageBox.Show("Debe ingresar una fecha de finalización.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtHasta.Select() : Exit Sub
            End If
            ' Only a strictly earlier end date is rejected, so a one-day range with equal dates
            ' passes.
            If CDate(txtHasta.Text) < CDate(txtDesde.Text) Then
                XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDesde.Select() : Exit Sub
            End If
        End If
        NroCbu = DEVOLUCION_PRIMARIA("BANCO-CUENTA", "ID_BC", "NRO_CBU", CStr(GridLookUpEditBANCOS.EditValue), False)
        ' The opening balance is taken at the day before the start, so a start on the 1st uses the
        ' previous month's last day.
        mdSaldoAnterior = DEVOLVER_SALDO_ACTUAL_A_FECHA_BANCOS(NroCbu, CStr(DateAdd(DateInterval.Day, -1, CDate(txtDesde.Text))))
        mdSaldoActual = DEVOLVER_SALDO_ACTUAL_A_FECHA_BANCOS(NroCbu, CStr(CDate(txtHasta.Text)))

        Dim Usuario As String = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", USR_VariablesGlobalesProyecto.msUsuarioActivo, True)
        ' Clears this user's earlier rows so the regenerated report holds only this run; if the
        ' delete fails, the form stays open with no filter written.
        If EJECUTAR_SQL("Delete from [RPT CTACTE BANCOS] where ID_USUARIO=" & Usuario) = False Then Exit Sub
        GENERAR_RPT_CTACTE_BANCOS(NroCbu, txtDesde.Text, txtHasta.Text)

        Dim msConsultaSQL As String = ""
        Dim mbVerificarUsuario As Boolean = False
        Dim msFechaD As String
        Dim msFechaH As String
        ' Despite their names, these six variables hold start year, month, day, then end year,
        ' month, day, in the order the formula's Date(y,m,d) expects; a 5 March start gives
        ' Date(year,3,5).
        msFechaD = CDate(txtDesde.Text).Year.ToString
        msFechaH = CDate(txtDesde.Text).Month.ToString
        Dim msMesD As String = CDate(txtDesde.Text).Day.ToString
        Dim msDiaD As String = CDate(txtHasta.Text).Year.ToString
        Dim msDiaH As String = CDate(txtHasta.Text).Month.ToString
        Dim msMesH As String = CDate(txtHasta.Text).Day.ToString
        Dim msFiltro As String
        msFiltro = "{RPT_CTACTE_BANCOS.FECHA_MOV} in Date(" & msFechaD & "," & msFechaH & "," & msMesD & " ) to Date(" & msDiaD & "," & msDiaH & "," & msMesH & ") "
        msConsultaSQL = msConsultaSQL & "( " & txtDesde.Text & " hasta " & txtHasta.Text & ";"
        mbVerificarUsuario = True

        ' The formula filters by the ID_BANCO behind the chosen ID_BC and by the current user's
        ' ID, which matches the rows regenerated above.
        msFiltro = msFiltro & "AND {RPT_CTACTE_BANCOS.ID_BANCO} = " & DEVOLUCION_PRIMARIA("BANCO-CUENTA", "ID_BC", "ID_BANCO", CStr(GridLookUpEditBANCOS.EditValue), False)
        msFiltro = msFiltro & " AND {RPT_CTACTE_BANCOS.ID_USUARIO} = " & Usuario
        msConsultaSQL = msConsultaSQL & "Banco Propio: " & GridLookUpEditBANCOS.Text & ";"

        txtFiltro.Text = msFiltro
        ' The final subtitle reads "(( start hasta end;Banco Propio: name;)".
        msConsultaSQL = "(" & msConsultaSQL & ")"
        txtSubtitulo.Text = msConsultaSQL
        m_cancelar = True
        Me.Close()
    End Sub
End Class
