''' <summary>
''' Collects a date range for the report named in USR_VariablesGlobalesProyecto.NombreReporte and
''' turns it into a Crystal-style record selection formula in txtFiltro and a caption in
''' txtSubtitulo. On load, the form takes its title and default dates from the server date. For the
''' two "[txt]" reports it locks the date editors and derives the range from month and year spinners
''' plus a monthly/fortnight radio group, through ACTUALIZAR_RANGO_FECHAS. GUARDAR validates the
''' range, writes the outputs and clears mbCancelar, while CERRAR sets mbCancelar. Both set
''' m_cancelar before closing, because FormClosing refuses any close while it is still False.
''' </summary>
Public Class RPT_FiltroFechas
    ''' <summary>
    ''' Becomes True only inside GUARDAR or CERRAR, just before Me.Close, so FormClosing can tell a
    ''' button or key close from any other close.
    ''' </summary>
    Private m_cancelar As Boolean = False

#Region "Enventos"

    ''' <summary>
    ''' Each time the form becomes active, the spinners are redrawn so they show their current month
    ''' and year values.
    ''' </summary>
    Private Sub RPT_FiltroFechas_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        SpinEditMES.Refresh()
        SpinEditAÑO.Refresh()
    End Sub

    ''' <summary>
    ''' Every user close attempt is refused until m_cancelar is True, so the title-bar close button does
    ''' nothing and the form ends only through GUARDAR or CERRAR.
    ''' </summary>
    Private Sub RPT_FiltroFechas_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Form.Close called from code also reports UserClosing, so GUARDAR and CERRAR must set
        ' m_cancelar first, or their own close would be cancelled here.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        ElseIf m_cancelar = False Then
            ' Closes that are not user closes, such as application exit or shutdown, are let
            ' through but recorded as a cancellation, the same as CERRAR.
            USR_VariablesGlobalesProyecto.mbCancelar = True
        End If
    End Sub

    ''' <summary>
    ''' F11 and F12 follow the same paths as the two buttons, so validation and the cancel flag
    ''' behave identically for keys and clicks.
    ''' </summary>
    Private Sub RPT_FiltroFechas_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode

            Case Keys.F11
                GUARDAR()

            Case Keys.F12
                CERRAR()

        End Select
    End Sub

    Private Sub RPT_FiltroFechas_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim l_SERVER As New KRN_FuncionesGenerales.FuncionesGenerales

        ' Both editors start on the server's current date, passed through FORMATO_FECHA and parsed
        ' back with CDate; the cases below may replace these defaults.
        txtDesde.DateTime = CDate(SIS_FuncionesGenerales.FORMATO_FECHA(CStr(l_SERVER.DEVOLVER_FECHA_SERVER(False))))
        txtHasta.DateTime = CDate(SIS_FuncionesGenerales.FORMATO_FECHA(CStr(l_SERVER.DEVOLVER_FECHA_SERVER(False))))

        ' Spinners stay hidden for every report except the two "[txt]" cases, which show them
        ' again.
        SpinEditMES.Visible = False
        SpinEditAÑO.Visible = False

        txtDesde.Select()

#Region "Setear título"

        ' Matching is on the exact report text; a name not listed keeps the designer caption and
        ' today's date in both editors.
        Select Case USR_VariablesGlobalesProyecto.NombreReporte

            Case "Rechazados"
                Me.Text = "Fecha Rechazo"

            Case "Acreditar"
                Me.Text = "Fecha Depósito"

            Case "Acreditados"
                Me.Text = "Fecha Acreditación"

            Case "Endosados"
                Me.Text = "Fecha Egreso"

            Case "Canjeados"
                Me.Text = "Fecha Movimiento"

            Case "Canje Valores"
                Me.Text = "Fecha Movimiento"

            Case "Rechazados Propios"
                Me.Text = "Fecha Rechazo"

            Case "Emitidos Propios"
                Me.Text = "Fecha Emisión"

            Case "Retenciones IB Emitidas"
                Me.Text = "Fecha Emisión"

            Case "Percepciones por Compras"
                Me.Text = "Fecha Emisión"

            Case "Retenciones Sufridas"
                Me.Text = "Fecha Recepción"

            Case "Percepciones por Ventas"
                Me.Text = "Fecha Emisión"

            Case "Retenciones IB Emitidas [txt]"
                Me.Text = "Fecha Emisión"
                ' Disabling the panel stops the dates from being typed, while leaving it visible,
                ' so GUARDAR still validates it. The explicit ACTUALIZAR_RANGO_FECHAS call
                ' afterwards makes the range agree with the spinners and the radio choice,
                ' whatever change events the assignments raised.
                PANEL_FECHAS.Enabled = False
                RadioGroupRANGOARBA.Visible = True
                SpinEditMES.Text = Month(l_SERVER.DEVOLVER_FECHA_SERVER(False)).ToString
                SpinEditAÑO.Text = Year(l_SERVER.DEVOLVER_FECHA_SERVER(False)).ToString
                SpinEditMES.Visible = True
                SpinEditAÑO.Visible = True

                ACTUALIZAR_RANGO_FECHAS()

            Case "Percepciones IB Percibidas [txt]"
                Me.Text = "Fecha Percepción"
                PANEL_FECHAS.Enabled = False
                RadioGroupRANGOARBA.Visible = True
                SpinEditMES.Text = Month(l_SERVER.DEVOLVER_FECHA_SERVER(False)).ToString
                SpinEditAÑO.Text = Year(l_SERVER.DEVOLVER_FECHA_SERVER(False)).ToString
                SpinEditMES.Visible = True
                SpinEditAÑO.Visible = True

                ACTUALIZAR_RANGO_FECHAS()

            Case "ventasrepserv"
                Me.Text = "Fecha Venta"

            Case "Turnos"
                Me.Text = "Agenda de Turnos"

            Case "OrdenesPendientes"
                Me.Text = "Ordenes Pendientes"

            Case "Ordenes Cerradas x Seguro", "Ordenes Cerradas x Estado"
                Me.Text = "Fecha Cierre OT"
                ' Month and year go through MASCARA_CEROS with widths 2 and 4 and are joined after
                ' "01/", so the text is day-first; CDate parses it with the current culture's date
                ' order, which must also be day-first to give the first of the month.
                txtDesde.DateTime = CDate("01/" & USR_SQL.MASCARA_CEROS(CStr(Month(l_SERVER.DEVOLVER_FECHA_SERVER(False))), 2) & _
                                          "/" & USR_SQL.MASCARA_CEROS(CStr(Year(l_SERVER.DEVOLVER_FECHA_SERVER(False))), 4))
                ' The end date is derived from txtDesde.Text, the editor's displayed text, not
                ' from the DateTime just assigned, so it depends on the editor's display format
                ' being parseable by CDate.
                txtHasta.DateTime = SIS_FuncionesGenerales.UltimoDiaDelMes(CDate(txtDesde.Text))

            Case "Presupuestos agrupados x Estado"
                Me.Text = "Fecha Cierre PRE"
                txtDesde.DateTime = CDate("01/" & USR_SQL.MASCARA_CEROS(CStr(Month(l_SERVER.DEVOLVER_FECHA_SERVER(False))), 2) & _
                                          "/" & USR_SQL.MASCARA_CEROS(CStr(Year(l_SERVER.DEVOLVER_FECHA_SERVER(False))), 4))
                txtHasta.DateTime = SIS_FuncionesGenerales.UltimoDiaDelMes(CDate(txtDesde.Text))

            Case "Presupuestos agrupados x Fecha Entrega OT"
                Me.Text = "Fecha Entrega OT"
                txtDesde.DateTime = CDate("01/" & USR_SQL.MASCARA_CEROS(CStr(Month(l_SERVER.DEVOLVER_FECHA_SERVER(False))), 2) & _
                                          "/" & USR_SQL.MASCARA_CEROS(CStr(Year(l_SERVER.DEVOLVER_FECHA_SERVER(False))), 4))
                txtHasta.DateTime = SIS_FuncionesGenerales.UltimoDiaDelMes(CDate(txtDesde.Text))

            Case "Facturación por Items (Excel)"
                Me.Text = "Fecha Facturación"

                txtDesde.DateTime = CDate("01/" & USR_SQL.MASCARA_CEROS(CStr(Month(l_SERVER.DEVOLVER_FECHA_SERVER(False))), 2) & _
                                          "/" & USR_SQL.MASCARA_CEROS(CStr(Year(l_SERVER.DEVOLVER_FECHA_SERVER(False))), 4))
                txtHasta.DateTime = SIS_FuncionesGenerales.UltimoDiaDelMes(CDate(txtDesde.Text))

        End Select

#End Region

        l_SERVER = Nothing
    End Sub

#End Region

#Region "Botonera"

    ''' <summary>
    ''' Buttons are told apart by their Caption text, so changing a caption in the designer
    ''' disconnects that button from GUARDAR or CERRAR without any error.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim l_BOTON As String = e.Button.Caption

        Select Case l_BOTON

            Case "(F11) Guardar y Cerrar"
                GUARDAR()

            Case "(F12) Salir"
                CERRAR()

        End Select
    End Sub

    ''' <summary>
    ''' Order matters: m_cancelar must be True before Close, or FormClosing would cancel this close.
    ''' </summary>
    Private Sub CERRAR()
        m_cancelar = True
        USR_VariablesGlobalesProyecto.mbCancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates the range, splits both dates into numeric parts, picks the filtered field by
    ''' report name, then publishes the filter and legend and closes with mbCancelar False.
    ''' </summary>
    Private Sub GUARDAR()
        Dim l_FSA, l_FSM, l_FSD, l_FHA, l_FHM, l_FHD, l_FILTRO, l_LEYENDA As String
        l_LEYENDA = ""

        Dim l_PASA As Boolean = False

        ' Checks run only while the panel is visible, whether or not it is enabled. Each failure
        ' shows a warning, focuses the offending editor and returns with the form still open.
        ' Equal dates pass, while an end day 5 against a start day 10 of the same month is
        ' rejected.
        If PANEL_FECHAS.Visible Then
            If txtDesde.Text = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar una fecha de inicio.",
                                        "Validación",
                                         MessageBoxButtons.OK,
                                         MessageBoxIcon.Warning)

                txtDesde.Select()
                Exit Sub
            End If
            If txtHasta.Text = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar una fecha de finalización.",
                                        "Validación",
                                         MessageBoxButtons.OK,
                                         MessageBoxIcon.Warning)
                txtHasta.Select()
                Exit Sub
            End If
            If CDate(txtHasta.Text) < CDate(txtDesde.Text) Then
                DevExpress.XtraEditors.XtraMessageBox.Show("El rango de fechas es incorrecto.",
                                        "Validación",
                                         MessageBoxButtons.OK,
                                         MessageBoxIcon.Warning)
                txtDesde.Select()

                Exit Sub
            End If
        End If

#Region "Setear Fechas"

        ' The parts are unpadded integers, so month 3 becomes "3"; they feed Date(year, month,
        ' day) in the formula, where they are read as numbers.
        l_FSA = CDate(txtDesde.Text).Year.ToString

        l_FSM = CDate(txtDesde.Text).Month.ToString

        l_FSD = CDate(txtDesde.Text).Day.ToString

        l_FHA = CDate(txtHasta.Text).Year.ToString

        l_FHM = CDate(txtHasta.Text).Month.ToString

        l_FHD = CDate(txtHasta.Text).Day.ToString

#End Region

        ' Each report filters a different view field with an "in Date(...) to Date(...)" range,
        ' which includes both ends. Several order reports handled here have no title case in Load.
        Select Case USR_VariablesGlobalesProyecto.NombreReporte

            Case "Rechazados"
                l_FILTRO = "{VDT.FECHA_RECHAZO} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ") "

            Case "Acreditar"
                ' The fixed placeholder date marks an empty date field, so this keeps only rows
                ' that have a deposit date but no credit date yet.
                l_FILTRO = "{VDT.FECHA_DEPOSITO} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ") AND {VDT.FECHA_DEPOSITO} <> #01/01/1900# AND {VDT.FECHA_ACREDITACION} = #01/01/1900#"

            Case "Acreditados"
                l_FILTRO = "{VDT.FECHA_ACREDITACION} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ") AND {VDT.FECHA_ACREDITACION} <> #01/01/1900#"

            Case "Endosados"
                ' Only rows with a non-empty ENTREGADOA value count as endorsed.
                l_FILTRO = "{VDT.FECHA_EGRESO} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ") AND {VDT.ENTREGADOA} <> ''"

            Case "Canjeados"
                l_FILTRO = "{VISTA_CHEQUES_CANJEADOS.FECHA} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ")"

            Case "Canje Valores"
                l_FILTRO = "{VISTA_CANJE_VALORES.FECHA} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ")"

            Case "Rechazados Propios"
                l_FILTRO = "{VISTA_VP.FECHA_RECHAZO} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ") "

            Case "Emitidos Propios"
                l_FILTRO = "{VISTA_VP.FECHA_EMISION} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ") "

            Case "Retenciones IB Emitidas"
                l_FILTRO = "{VISTA_RETENCIONES_EMITIDAS.FECHA} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ") "

            Case "Percepciones por Compras"
                ' Purchases and sales share VISTA_CP and are separated only by PROVEEDOR_B being
                ' TRUE here and FALSE for sales.
                l_FILTRO = "{VISTA_CP.FECHA} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ") and {VISTA_CP.PROVEEDOR_B} = TRUE "

            Case "Retenciones Sufridas"
                l_FILTRO = "{RETENCIONES_RECIBIDAS.RET_FEC_OPERACION} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ") "

            Case "Percepciones por Ventas"
                l_FILTRO = "{VISTA_CP.FECHA} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ") and {VISTA_CP.PROVEEDOR_B} = FALSE "

            Case "ventasrepserv"
                l_FILTRO = "{VISTA_RPT_VENTAS_SER_REP.FECHA} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ") "

            Case "Turnos"
                l_FILTRO = "{VISTA_TURNOS.TURNO} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ") "

            Case "OrdenesPendientes"
                l_FILTRO = "{VISTA_RPT_OT.FECHA_ENTREGA} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ") "

            ' Five order report names all filter on the OT delivery date.
            Case "Ordenes agrupadas x Estado", "Ordenes Cerradas", "Ordenes Cerradas x Seguro", "Ordenes Cerradas x Estado", "Ordenes agrupadas x Seguro"
                l_FILTRO = "{VISTA_OT.FECHA_ENTREGA} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ") "

            Case "Presupuestos agrupados x Estado"
                l_FILTRO = "{VISTA_PRE.FECHA} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ") "

            Case "Presupuestos agrupados x Fecha Entrega OT"
                l_FILTRO = "{OT.FECHA_ENTREGA} in Date(" & l_FSA & "," & l_FSM & "," & l_FSD & " ) to Date(" & l_FHA & "," & l_FHM & "," & l_FHD & ") "

            Case Else
                ' An unknown report still closes successfully with an empty filter, the legend set
                ' and mbCancelar False.
                l_FILTRO = ""
        End Select

        txtFiltro.Text = l_FILTRO

        ' The legend repeats both editors' displayed text in parentheses, for example "( start
        ' hasta end)".
        l_LEYENDA = "( " & txtDesde.Text & " hasta " & txtHasta.Text & ")"

        txtSubtitulo.Text = l_LEYENDA

        ' Success clears mbCancelar, and m_cancelar is set before Close so FormClosing lets it
        ' through.
        USR_VariablesGlobalesProyecto.mbCancelar = False
        m_cancelar = True
        Me.Close()
    End Sub

#End Region

#Region "Función Mensual o Quincenal"

    Private Sub RadioGroupRANGOARBA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RadioGroupRANGOARBA.SelectedIndexChanged
        ACTUALIZAR_RANGO_FECHAS()
    End Sub

    ''' <summary>
    ''' Rebuilds both dates from the spinners. Index 0 covers the whole month; index 1 runs from day
    ''' 1 to the date CalcQuincenas(1, …) returns; index 2 starts the day after that date and ends
    ''' at the month's end, so the two halves meet with no gap or overlap. Any call overwrites
    ''' whatever range is in the editors.
    ''' </summary>
    Private Sub ACTUALIZAR_RANGO_FECHAS()
        Dim l_diaMesAño As String

        ' Same day-first "01/month/year" text as in Load, so it also relies on the culture parsing
        ' day first.
        l_diaMesAño = "01/" & USR_SQL.MASCARA_CEROS(SpinEditMES.EditValue.ToString, 2) & _
                              "/" & USR_SQL.MASCARA_CEROS(SpinEditAÑO.EditValue.ToString, 4)

        Select Case RadioGroupRANGOARBA.SelectedIndex

            Case 0 'MENSUAL
                txtDesde.DateTime = CDate(l_diaMesAño)
                txtHasta.DateTime = SIS_FuncionesGenerales.UltimoDiaDelMes(CDate(txtDesde.Text))

            Case 1 'QUINCENA 1
                txtDesde.DateTime = CDate(l_diaMesAño)
                txtHasta.DateTime = CDate(SIS_FuncionesGenerales.CalcQuincenas(1, CDate(txtDesde.Text)))

            Case 2 'QUINCENA 2
                ' The second-half start is computed from l_diaMesAño, not txtDesde, because
                ' txtDesde still holds the previous range at this point; the next line then reads
                ' the new start back to find that month's end.
                txtDesde.DateTime = DateAdd(DateInterval.Day, 1, CDate(SIS_FuncionesGenerales.CalcQuincenas(1, CDate(l_diaMesAño))))
                txtHasta.DateTime = SIS_FuncionesGenerales.UltimoDiaDelMes(CDate(txtDesde.Text))

        End Select

    End Sub

    ''' <summary>
    ''' A spinner change recomputes the range in the current mode; moving the month from 3 to 4 in
    ''' mode 0 shifts both dates to cover month 4.
    ''' </summary>
    Private Sub SpinEditMES_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEditMES.EditValueChanged
        ACTUALIZAR_RANGO_FECHAS()
    End Sub

    ''' <summary>
    ''' Year changes follow the same path as month changes, keeping the selected half or whole
    ''' month.
    ''' </summary>
    Private Sub SpinEditAÑO_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEditAÑO.EditValueChanged
        ACTUALIZAR_RANGO_FECHAS()
    End Sub

#End Region

End Class
