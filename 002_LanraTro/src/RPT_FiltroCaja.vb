' Collects a date range for a cash-movement report and, on accept, computes opening balances per
' payment type into KRN_Cajas and leaves a selection formula in txtFiltro and a readable subtitle
' in txtSubtitulo. Load and Reset seed the dates through INICIO_FILTROS. F11 or the Guardar button
' run GUARDAR; F12 or Salir run CERRAR. Both set m_cancelar before Close so FormClosing lets the
' close through, and they tell the caller the outcome through the shared mbCancelar flag: False on
' accept, True on exit.
Imports DevExpress.XtraEditors.Controls

Public Class RPT_FiltroCaja
    ''' <summary>
    ''' Backing table handed to CARGAR_COMBOBOX on every CreateDataTableCC call; as a field it lives
    ''' as long as the form.
    ''' </summary>
    Private tblCajas As New DataTable("CAJAS")
    ''' <summary>
    ''' Never set back to False in this class, so once set, any later close of this instance is
    ''' allowed.
    ''' </summary>
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' Fills GridLookUpEditCAJA from the view "VISTA CAJAS", using ID_CAJA as the value and
    ''' CAJA_COMPLETA as the display text; Refrescar is passed straight through.
    ''' </summary>
    Public Function CreateDataTableCC(ByVal Refrescar As Boolean) As DataTable
        Dim TABLA As DataTable = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCajas, Me.GridLookUpEditCAJA, "VISTA CAJAS", "ID_CAJA", "CAJA_COMPLETA", "Caja", False, Refrescar)
        Return TABLA
    End Function
    ''' <summary>
    ''' A user close is vetoed unless m_cancelar is True, so Alt+F4 or the title-bar X leave the dialog
    ''' open. Only CERRAR and GUARDAR set the flag before calling Close.
    ''' </summary>
    Private Sub RPT_FiltroCaja_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        ElseIf Me.m_cancelar = False Then
            mbCancelar = True
        End If
    End Sub

    ''' <summary>
    ''' Shortcuts match the captions in BOTONERA. Keys typed in child controls reach this handler
    ''' only while the form's KeyPreview is on.
    ''' </summary>
    Private Sub RPT_FiltroCaja_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                Call GUARDAR()
            Case Keys.F12
                Call CERRAR()
        End Select
    End Sub

    Private Sub RPT_FiltroCaja_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call INICIO_FILTROS()
    End Sub

    ''' <summary>
    ''' Runs the same validation, balance and formula steps as GUARDAR, but adds no concept filter
    ''' and does not set m_cancelar before Close.
    ''' </summary>
    Private Sub aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim MES_INICIO As String
        Dim MES_FIN As String
        Dim DIA_INICIO As String
        Dim DIA_FIN As String
        Dim ANIO_INICIO As String
        Dim ANIO_FIN As String
        Dim CHKEstadoTodos As Boolean = False
        Dim SELECT_TODOS As String
        Dim OBSERVACION_TODOS As String

        ' The checks run only while the date panel is visible; the parsing below reads txtDesde
        ' and txtHasta either way.
        If Me.PANEL_FECHAS.Visible = True Then
            If txtDesde.Text = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar una fecha de inicio.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDesde.Select()
                Exit Sub
            End If

            If txtHasta.Text = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar una fecha de finalización.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtHasta.Select()
                Exit Sub
            End If

            ' CDate parses with the current culture; equal dates pass, which gives a single-day
            ' range.
            If CDate(txtHasta.Text) < CDate(txtDesde.Text) Then
                DevExpress.XtraEditors.XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDesde.Select()
                Exit Sub
            End If

            Dim FUNCIONES_GENERALES2 As New KRN_FuncionesGenerales.FuncionesGenerales
            FUNCIONES_GENERALES2 = Nothing
        End If




        ANIO_INICIO = CDate(txtDesde.Text).Year.ToString
        MES_INICIO = CDate(txtDesde.Text).Month.ToString
        DIA_INICIO = CDate(txtDesde.Text).Day.ToString

        ANIO_FIN = CDate(txtHasta.Text).Year.ToString
        MES_FIN = CDate(txtHasta.Text).Month.ToString
        DIA_FIN = CDate(txtHasta.Text).Day.ToString

        ' Short date string in the current culture, placed inside the SQL literal below.
        Dim FECHA_DESDE As String = CDate(txtDesde.Text).ToShortDateString()

        ' Opening balance is the sum of INGRESO minus the sum of EGRESO strictly before the start
        ' date. For example, 500 in and 120 out before that day gives 380. Movements on the start
        ' date itself are left out.
        KRN_Cajas.SaldoInicialEF = SUMAR_SQL("Select sum(INGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FECHA_DESDE & "' AND TP='EFECTIVO'") - SUMAR_SQL("Select sum(EGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FECHA_DESDE & "' AND TP='EFECTIVO'")
        KRN_Cajas.SaldoInicialCH = SUMAR_SQL("Select sum(INGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FECHA_DESDE & "' AND TP='CHEQUE'") - SUMAR_SQL("Select sum(EGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FECHA_DESDE & "' AND TP='CHEQUE'")
        KRN_Cajas.SaldoInicialTR = SUMAR_SQL("Select sum(INGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FECHA_DESDE & "' AND TP='TARJETA'") - SUMAR_SQL("Select sum(EGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FECHA_DESDE & "' AND TP='TARJETA'")



        ' Month and day are not zero-padded. A range from day 5 to day 31 of month 3 in year Y
        ' gives Date(Y,3,5 ) to Date(Y,3,31).
        SELECT_TODOS = "{VISTA_MOV_CAJAS.FECHA} in Date(" & ANIO_INICIO & ","
        SELECT_TODOS += MES_INICIO & "," & DIA_INICIO & " ) to Date(" & ANIO_FIN & ","
        SELECT_TODOS += MES_FIN & "," & DIA_FIN & ") "

        CHKEstadoTodos = True

        OBSERVACION_TODOS = ""
        ' OBSERVACION_TODOS is empty here, so the self-concatenation adds nothing; the result is
        ' "Fecha desde ( d1 hasta d2;".
        OBSERVACION_TODOS += "" + OBSERVACION_TODOS + "Fecha desde ( " & txtDesde.Text & " hasta " & txtHasta.Text & ";"


        Me.txtFiltro.Text = SELECT_TODOS
        ' Wrapping gives "(Fecha desde ( d1 hasta d2;)".
        OBSERVACION_TODOS = "(" & OBSERVACION_TODOS & ")"
        Me.txtSubtitulo.Text = OBSERVACION_TODOS
        mbCancelar = False
        Me.Close()
    End Sub

    Private Sub btnRESET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRESET.Click
        Call INICIO_FILTROS()
    End Sub
    ''' <summary>
    ''' Shared by Load and Reset, so Reset goes back to the same starting values.
    ''' </summary>
    Private Sub INICIO_FILTROS()
        Dim FUNCIONES_GENERALES As New KRN_FuncionesGenerales.FuncionesGenerales
        ' While MovCajas is open (per EstaAbierto), its range is copied so the report matches it;
        ' otherwise both ends default to the server's current date.
        If EstaAbierto(MovCajas) Then
            txtDesde.DateTime = MovCajas.txtDesde.EditValue
            txtHasta.DateTime = MovCajas.txtHasta.EditValue
        Else
            txtDesde.DateTime = FORMATO_FECHA(FUNCIONES_GENERALES.DEVOLVER_FECHA_SERVER(False))
            txtHasta.DateTime = FORMATO_FECHA(FUNCIONES_GENERALES.DEVOLVER_FECHA_SERVER(False))
        End If
        FUNCIONES_GENERALES = Nothing
        ' Focus moves to the caja picker, even when RadioGroupCAJAS has it hidden.
        GridLookUpEditCAJA.Select()
    End Sub

    Private Sub RadioGroupCAJAS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupCAJAS.SelectedIndexChanged
        ' Only index 1 shows the caja picker and its label; every other index hides both.
        If RadioGroupCAJAS.SelectedIndex = 1 Then
            Me.GridLookUpEditCAJA.Visible = True
            Me.lblCaja.Visible = True
        Else
            Me.GridLookUpEditCAJA.Visible = False
            Me.lblCaja.Visible = False
        End If
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatch compares caption text, so renaming a button's caption silently disconnects it.
        Dim seleccion = e.Button.Caption
        Select Case seleccion
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub
    ''' <summary>
    ''' Setting m_cancelar first is what stops FormClosing from vetoing this Close.
    ''' </summary>
    Private Sub CERRAR()
        mbCancelar = True
        Me.m_cancelar = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Each validation failure shows a message, focuses the offending field and returns with the
    ''' form still open and nothing written.
    ''' </summary>
    Private Sub GUARDAR()
        Dim MES_INICIO As String
        Dim MES_FIN As String
        Dim DIA_INICIO As String
        Dim DIA_FIN As String
        Dim ANIO_INICIO As String
        Dim ANIO_FIN As String
        Dim CHKEstadoTodos As Boolean = False
        Dim SELECT_TODOS As String
        Dim OBSERVACION_TODOS As String

        If Me.PANEL_FECHAS.Visible = True Then
            If txtDesde.Text = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar una fecha de inicio.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDesde.Select()
                Exit Sub
            End If

            If txtHasta.Text = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar una fecha de finalización.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtHasta.Select()
                Exit Sub
            End If

            If CDate(txtHasta.Text) < CDate(txtDesde.Text) Then
                DevExpress.XtraEditors.XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDesde.Select()
                Exit Sub
            End If

            Dim FUNCIONES_GENERALES2 As New KRN_FuncionesGenerales.FuncionesGenerales
            FUNCIONES_GENERALES2 = Nothing
        End If




        ANIO_INICIO = CDate(txtDesde.Text).Year.ToString
        MES_INICIO = CDate(txtDesde.Text).Month.ToString
        DIA_INICIO = CDate(txtDesde.Text).Day.ToString

        ANIO_FIN = CDate(txtHasta.Text).Year.ToString
        MES_FIN = CDate(txtHasta.Text).Month.ToString
        DIA_FIN = CDate(txtHasta.Text).Day.ToString

        Dim FECHA_DESDE As String = CDate(txtDesde.Text).ToShortDateString()

        ' Six queries, an in-sum and an out-sum for each of EFECTIVO, CHEQUE and TARJETA, each
        ' compared strictly before FECHA_DESDE.
        KRN_Cajas.SaldoInicialEF = SUMAR_SQL("Select sum(INGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FECHA_DESDE & "' AND TP='EFECTIVO'") - SUMAR_SQL("Select sum(EGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FECHA_DESDE & "' AND TP='EFECTIVO'")
        KRN_Cajas.SaldoInicialCH = SUMAR_SQL("Select sum(INGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FECHA_DESDE & "' AND TP='CHEQUE'") - SUMAR_SQL("Select sum(EGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FECHA_DESDE & "' AND TP='CHEQUE'")
        KRN_Cajas.SaldoInicialTR = SUMAR_SQL("Select sum(INGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FECHA_DESDE & "' AND TP='TARJETA'") - SUMAR_SQL("Select sum(EGRESO) from [VISTA MOV CAJAS] where FECHA < '" & FECHA_DESDE & "' AND TP='TARJETA'")



        ' Builds the same date-range formula as in aceptar_Click, with the same unpadded
        ' Date(y,m,d) parts.
        SELECT_TODOS = "{VISTA_MOV_CAJAS.FECHA} in Date(" & ANIO_INICIO & ","
        SELECT_TODOS += MES_INICIO & "," & DIA_INICIO & " ) to Date(" & ANIO_FIN & ","
        SELECT_TODOS += MES_FIN & "," & DIA_FIN & ") "

        CHKEstadoTodos = True

        OBSERVACION_TODOS = ""

        ' The concept filter is added only when MovCajas is open and its concept box is not empty.
        If EstaAbierto(MovCajas) AndAlso MovCajas.txtFiltroConcepto.Text <> "" Then
            ' Embedded double quotes are doubled so the text stays inside the quoted literal, and
            ' the * wildcards make it a contains match. For example, ab"c becomes LIKE "*ab""c*".
            SELECT_TODOS += " AND {VISTA_MOV_CAJAS.CONCEPTO} LIKE ""*" & MovCajas.txtFiltroConcepto.Text.Replace("""", """""") & "*"""
        End If

        ' OBSERVACION_TODOS is still empty, so only the date text is added. The concept filter
        ' never appears in the subtitle.
        OBSERVACION_TODOS += "" + OBSERVACION_TODOS + "Fecha desde ( " & txtDesde.Text & " hasta " & txtHasta.Text & ";"

        Me.txtFiltro.Text = SELECT_TODOS
        OBSERVACION_TODOS = "(" & OBSERVACION_TODOS & ")"
        Me.txtSubtitulo.Text = OBSERVACION_TODOS

        ' Setting m_cancelar lets the close pass FormClosing; mbCancelar = False marks the dialog
        ' as accepted.
        Me.m_cancelar = True
        mbCancelar = False
        Me.Close()
    End Sub
End Class
