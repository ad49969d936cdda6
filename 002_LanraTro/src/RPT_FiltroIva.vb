Imports DevExpress.XtraEditors

''' <summary>
''' Filter dialog for a VAT report. The user picks an entity and either a date range or a fiscal
''' month and year. On saving, the form writes a record-selection formula to txtFiltro, a readable
''' summary to txtSubtitulo, twelve sums into USR_VariablesGlobalesProyecto.S(1) to S(12), and a
''' flag into USR_VariablesGlobalesProyecto.mbCancelar, then closes itself.
''' </summary>
Public Class RPT_FiltroIva
    ''' <summary>
    ''' Backing table handed to CARGAR_COMBOBOX on every load of the entity list; the same instance
    ''' is used whether the list shows supplier or client entities.
    ''' </summary>
    Dim tbl As New DataTable("PROVEEDORES")
    ''' <summary>
    ''' Set to True by CERRAR and GUARDAR just before they call Close, so FormClosing can tell the
    ''' exit was already handled and leaves mbCancelar as they set it.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    ''' <summary>
    ''' Loads the entity lookup from the supplier or the client view depending on EsProveedor, with
    ''' ID_ENTIDAD as key and ENTIDAD_COMPLETA as shown text; Refrescar is passed through unchanged
    ''' and the call's result is returned as is.
    ''' </summary>
    Public Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As DataTable
        'Refrescar es TRUE, si se carga por 1° vez vacío. Cuano hay que actualizar y ya se ha cargado anteriormente, se pone TRUE.

        If USR_VariablesGlobalesProyecto.EsProveedor Then
            Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tbl, GridLookUpEditENTIDAD, "VISTA ENTIDADES PROVEEDOR", "ID_ENTIDAD", "ENTIDAD_COMPLETA", "Entidad", False, Refrescar)
        Else
            Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tbl, GridLookUpEditENTIDAD, "VISTA ENTIDADES CLIENTE", "ID_ENTIDAD", "ENTIDAD_COMPLETA", "Entidad", False, Refrescar)
        End If
    End Function

    ''' <summary>
    ''' Runs on every close, including the ones started by CERRAR and GUARDAR themselves, which is
    ''' why it checks m_cancelar first.
    ''' </summary>
    Private Sub RPT_FiltroIva_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The title bar's close (a window manager shows one though ControlBox is False) leaves as "(F12) Salir" does;
        ' a close that is not the user's (exit, shutdown, main window) goes through, reporting a cancel.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then CERRAR()
        ' Without this guard a close started by GUARDAR, which leaves mbCancelar False to report
        ' success, would have that value overwritten with True.
        If m_cancelar = False Then
            USR_VariablesGlobalesProyecto.mbCancelar = True
        End If
    End Sub

    Private Sub RPT_FiltroIva_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F11 and F12 run the same routines as the two BOTONERA buttons whose captions name those
        ' keys.
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Fills the entity list, seeds both filter panels from the server's date rather than the local
    ''' clock, then switches to the fiscal-period mode.
    ''' </summary>
    Private Sub RPT_FiltroIva_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' False goes through to CARGAR_COMBOBOX as its Refrescar argument on this first load.
        CreateDataTableENTIDADES(False)
        Dim fg As New KRN_FuncionesGenerales.FuncionesGenerales

        ' Date-range defaults span the server's current month: a server date on day 17 of a 30-day
        ' month gives day 1 to day 30 of that month.
        txtDesde.EditValue = GetFirstDayOfMonth(SIS_FuncionesGenerales.FORMATO_FECHA(fg.DEVOLVER_FECHA_SERVER(False)))
        txtHasta.EditValue = GetLastDayOfMonth(SIS_FuncionesGenerales.FORMATO_FECHA(fg.DEVOLVER_FECHA_SERVER(False)))
        ' Month and Year return integers, so the period boxes start with values such as 3 and the
        ' four-digit year.
        txtMesFiscal.EditValue = Month(SIS_FuncionesGenerales.FORMATO_FECHA(fg.DEVOLVER_FECHA_SERVER(False)))
        txtAñoFiscal.EditValue = Year(SIS_FuncionesGenerales.FORMATO_FECHA(fg.DEVOLVER_FECHA_SERVER(False)))

        fg = Nothing

        ' Key 1 is preselected; GUARDAR drops the entity filter only when the shown text is "N/A
        ' (00-00000000-0)" or empty, so this default filters by entity 1 unless its text is one of
        ' those.
        GridLookUpEditENTIDAD.EditValue = 1
        ' Any index other than 0 makes GRUPO_SelectedIndexChanged enable PANEL_PERIODOS and
        ' disable PANEL_FECHAS.
        GRUPO.SelectedIndex = 1
        GridLookUpEditENTIDAD.Select()

    End Sub

    ''' <summary>
    ''' Restores the entity to key 1 and the period boxes to the server's current month and year;
    ''' the date-range boxes and the GRUPO selection are left as they are.
    ''' </summary>
    Private Sub btnRESET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRESET.Click
        GridLookUpEditENTIDAD.EditValue = 1
        GridLookUpEditENTIDAD.Select()
        Dim fg As New KRN_FuncionesGenerales.FuncionesGenerales
        txtMesFiscal.EditValue = Month(SIS_FuncionesGenerales.FORMATO_FECHA(fg.DEVOLVER_FECHA_SERVER(False)))
        txtAñoFiscal.EditValue = Year(SIS_FuncionesGenerales.FORMATO_FECHA(fg.DEVOLVER_FECHA_SERVER(False)))
        fg = Nothing
    End Sub

    ''' <summary>
    ''' Steps back Day - 1 days, so day 17 becomes day 1 of the same month (AddDays(-16)); the time
    ''' part of dtDate is kept.
    ''' </summary>
    Private Function GetFirstDayOfMonth(ByVal dtDate As Date) As Date
        Dim dtTo As Date

        dtTo = dtDate

        ' Set day to the 1st
        dtTo = dtTo.AddDays(-(dtTo.Day - 1))

        ' Return date.
        Return dtTo
    End Function

    ''' <summary>
    ''' Builds day 1 of dtDate's month with no time part, moves to day 1 of the next month, then
    ''' steps back to the month's last day. For month 12, AddMonths(1) crosses into January of the
    ''' next year and the step back returns the last day of December.
    ''' </summary>
    Private Function GetLastDayOfMonth(ByVal dtDate As Date) As Date
        Dim dtTo As Date

        dtTo = (New Date(dtDate.Year, dtDate.Month, 1))

        ' Add a month to it and subtract a day.
        dtTo = dtTo.AddMonths(1)
        ' dtTo.Day is always 1 here, so this subtracts exactly one day; from day 1 of March it
        ' gives the last day of February, 28 or 29 by year.
        dtTo = dtTo.AddDays(-dtTo.Day)

        ' Return date.
        Return dtTo
    End Function

    ''' <summary>
    ''' Index 0 means the free date range; every other index means fiscal month/year. GUARDAR
    ''' validates and parses dates by PANEL_FECHAS.Enabled but builds its filters by
    ''' GRUPO.SelectedIndex, so this handler is what keeps the two in step.
    ''' </summary>
    Private Sub GRUPO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GRUPO.SelectedIndexChanged
        If GRUPO.SelectedIndex = 0 Then
            PANEL_FECHAS.Enabled = True
            PANEL_PERIODOS.Enabled = False
        Else
            PANEL_FECHAS.Enabled = False
            PANEL_PERIODOS.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Parses "01/month/year" through an implicit String-to-Date conversion, which follows the
    ''' current culture's date order; an unreadable text raises an exception.
    ''' </summary>
    Function UltimoDiaDelMes() As Date
        Dim Fecha As Date = "01/" & txtMesFiscal.Text & "/" & txtAñoFiscal.Text
        ' Day 0 of the following month resolves to the last day of the entered one. Month 4 gives
        ' DateSerial(year, 5, 0), day 30; month 12 gives month 13, which DateSerial rolls into the
        ' next year, so the result is still the last day of December.
        Dim lastDayOfMonth As Date = DateSerial(Year(Fecha), Month(Fecha) + 1, 0)
        Return lastDayOfMonth
    End Function

    ''' <summary>
    ''' Dispatch is by caption text, so editing a caption in the designer disconnects that button
    ''' from its action without any error.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Marks the exit as handled before Close so FormClosing does not call back here, and reports a
    ''' cancel through mbCancelar.
    ''' </summary>
    Private Sub CERRAR()
        m_cancelar = True
        USR_VariablesGlobalesProyecto.mbCancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates the inputs and builds the selection formula and the subtitle. It then computes
    ''' twelve sums in threes (GRAVADO, the IVA figure, TOTAL) for 'Responsable Inscripto',
    ''' 'Consumidor Final', 'Monotributo' and 'Exento' rows, then reports success and closes. Every
    ''' sum adds FC and ND rows and subtracts NC rows: date-range mode uses three SUMAR_SQL calls
    ''' per figure, period mode one call whose CASE negates NC rows.
    ''' </summary>
    Private Sub GUARDAR()
        Dim where As String
        Dim filtro As String
        Dim SQLPagos As String

        Dim AnioDesde As String
        Dim AnioHasta As String
        Dim MesDesde As String
        Dim MesHasta As String
        Dim DiaDesde As String
        Dim DiaHasta As String

        Dim ExisteSolo As Boolean = False
        Dim IdEntidad As Object = Nothing

        ' Only date-range mode is validated here; in period mode the month and year texts reach
        ' CDate and the queries as typed, and a text CDate cannot read raises an exception there.
        If PANEL_FECHAS.Enabled = True Then

            If txtDesde.Text = "" Then
                XtraMessageBox.Show("Debe ingresar una fecha de inicio.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDesde.Select()
                Exit Sub
            End If
            If txtHasta.Text = "" Then
                XtraMessageBox.Show("Debe ingresar una fecha de finalización.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtHasta.Select()
                Exit Sub
            End If

            ' CDate raises InvalidCastException when a text is not a date in the current culture;
            ' equal dates pass, giving a one-day range.
            If CDate(txtHasta.Text) < CDate(txtDesde.Text) Then
                XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDesde.Select()
                Exit Sub
            End If

        End If

        ' The formula's first clause picks supplier or client rows of VISTA_CP, matching the view
        ' the entity list was loaded from.
        If USR_VariablesGlobalesProyecto.EsProveedor Then
            where = "{VISTA_CP.PROVEEDOR_B} = TRUE"
        Else
            where = "{VISTA_CP.PROVEEDOR_B} = FALSE"
        End If

        ' CI and DI rows are excluded from the formula only; the SQL sums below name their own TC
        ' values, so they need no such clause.
        where = where & " AND {VISTA_CP.TC} <> 'CI' AND {VISTA_CP.TC} <> 'DI'"
        ExisteSolo = True

        ' Either text means no entity; IdEntidad then stays Nothing, which keeps the @p0 clause
        ' out of SQLPagos.
        If GridLookUpEditENTIDAD.Text = "N/A (00-00000000-0)" Or GridLookUpEditENTIDAD.Text = "" Then
            ' The period text is appended straight after this semicolon further down.
            filtro = "Sin Filtrar Entidad ;"
        Else
            ' The key is concatenated into the formula as it stands, without quotes, so the
            ' formula compares it as a number.
            where = where & " AND {VISTA_CP.ID_ENTIDAD} = " & GridLookUpEditENTIDAD.EditValue
            ' Kept as Object and handed to every SUMAR_SQL call as the value for @p0.
            IdEntidad = GridLookUpEditENTIDAD.EditValue
            filtro = "Entidad: " & GridLookUpEditENTIDAD.Text & ";"
        End If

        ' Splits each bound into year, month and day strings for the formula's Date(y,m,d) syntax;
        ' the values are not zero-padded, so day 5 of month 3 gives "5" and "3".
        If PANEL_FECHAS.Enabled = True Then

            Dim fecha_desde As Date
            ' Each assignment converts the text to Date again through the current culture; the
            ' three conversions give the same value.
            fecha_desde = txtDesde.Text
            AnioDesde = fecha_desde.Year.ToString
            fecha_desde = txtDesde.Text
            MesDesde = fecha_desde.Month.ToString
            fecha_desde = txtDesde.Text
            DiaDesde = fecha_desde.Day.ToString

            Dim fecha_hasta As Date
            fecha_hasta = txtHasta.Text
            AnioHasta = fecha_hasta.Year.ToString
            fecha_hasta = txtHasta.Text
            MesHasta = fecha_hasta.Month.ToString
            fecha_hasta = txtHasta.Text
            DiaHasta = fecha_hasta.Day.ToString

        Else

            ' Period mode builds day 1 of the entered month, and FechaHasta its last day through
            ' GetLastDayOfMonth. Month 2 yields day parts 1 and 28 or 29.
            Dim FechaDesde As String = SIS_FuncionesGenerales.FORMATO_FECHA(CDate("01" & "/" & txtMesFiscal.Text & "/" & txtAñoFiscal.Text))
            ' The Date returned by GetLastDayOfMonth is stored as a String and turned back into a
            ' Date by the assignments below, both conversions using the current culture.
            Dim FechaHasta As String = GetLastDayOfMonth(SIS_FuncionesGenerales.FORMATO_FECHA("01" & "/" & txtMesFiscal.Text & "/" & txtAñoFiscal.Text))

            Dim fecha_desde As Date
            fecha_desde = FechaDesde
            AnioDesde = fecha_desde.Year.ToString
            fecha_desde = FechaDesde
            MesDesde = fecha_desde.Month.ToString
            fecha_desde = FechaDesde
            DiaDesde = fecha_desde.Day.ToString

            Dim fecha_hasta As Date
            fecha_hasta = FechaHasta
            AnioHasta = fecha_hasta.Year.ToString
            fecha_hasta = FechaHasta
            MesHasta = fecha_hasta.Month.ToString
            fecha_hasta = FechaHasta
            DiaHasta = fecha_hasta.Day.ToString

        End If

        ' The date clause follows GRUPO rather than the panels. A range from day 5 of month 3 to
        ' day 20 of month 4 in year Y gives " AND {VISTA_CP.FECHA} in Date(Y,3,5 ) to Date(Y,4,20)
        ' ".
        If GRUPO.SelectedIndex = 0 Then
            where = where & " AND {VISTA_CP.FECHA} in Date(" & AnioDesde & "," & MesDesde & "," & DiaDesde & " ) to Date(" & AnioHasta & "," & MesHasta & "," & DiaHasta & ") "
        Else
            ' Month and year text go in unquoted, so they are compared as numbers against
            ' MES_FISCAL and ANO_FISCAL.
            where = where & " AND {VISTA_CP.MES_FISCAL} = " & txtMesFiscal.Text & " AND {VISTA_CP.ANO_FISCAL} = " & txtAñoFiscal.Text
        End If

        ' Subtitle text for period mode without an entity reads "Sin Filtrar Entidad ;Período 3 /
        ' Y" before the parentheses are added.
        If PANEL_FECHAS.Enabled = True Then
            filtro = filtro & "Período " & txtDesde.Text & " hasta " & txtHasta.Text
        Else
            filtro = filtro & "Período " & txtMesFiscal.Text & " / " & txtAñoFiscal.Text
        End If


        ' Same supplier/client split as the formula, written for the SQL view [VISTA CP]: flag 1
        ' for suppliers, any other value for clients.
        If Not USR_VariablesGlobalesProyecto.EsProveedor Then
            SQLPagos = "PROVEEDOR_B <> 1"
        Else
            SQLPagos = "PROVEEDOR_B = 1"
        End If
        ' The placeholder is added only when an entity was chosen; with IdEntidad Nothing the SQL
        ' text carries no @p0.
        If IdEntidad IsNot Nothing Then SQLPagos = SQLPagos & " AND ID_ENTIDAD = @p0"

        'Facturas
        If GRUPO.SelectedIndex = 0 Then
            'Monto Gravado
            USR_VariablesGlobalesProyecto.S(1) = USR_SQL.SUMAR_SQL("SELECT SUM(GRAVADO) from [VISTA CP] WHERE TC='FC' AND (LETRA='A' OR LETRA='M') AND COND_IVA='Responsable Inscripto' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Monto Gravado ND
            USR_VariablesGlobalesProyecto.S(1) += USR_SQL.SUMAR_SQL("SELECT SUM(GRAVADO) from [VISTA CP] WHERE TC='ND' AND (LETRA='A' OR LETRA='M') AND COND_IVA='Responsable Inscripto' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Monto Gravado NC
            USR_VariablesGlobalesProyecto.S(1) -= USR_SQL.SUMAR_SQL("SELECT SUM(GRAVADO) from [VISTA CP] WHERE TC='NC' AND (LETRA='A' OR LETRA='M') AND COND_IVA='Responsable Inscripto' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
        Else
            ' Period mode folds the three date-mode queries into one, with NC rows negated: FC
            ' GRAVADO 1000, ND 200 and NC 150 give 1000 + 200 - 150 = 1050 on both paths. Date
            ' mode passes its bounds as quoted text taken directly from txtDesde and txtHasta.
            USR_VariablesGlobalesProyecto.S(1) = USR_SQL.SUMAR_SQL("SELECT SUM(CASE WHEN TC='NC' THEN -GRAVADO ELSE GRAVADO END) from [VISTA CP] WHERE TC IN ('FC','ND','NC') AND (LETRA='A' OR LETRA='M') AND COND_IVA='Responsable Inscripto' AND " & SQLPagos & " AND MES_FISCAL= " & txtMesFiscal.Text & " AND ANO_FISCAL = " & txtAñoFiscal.Text & " AND REFERENCIA <> ''", IdEntidad)
        End If


        'iva
        If GRUPO.SelectedIndex = 0 Then
            'Iva
            USR_VariablesGlobalesProyecto.S(2) = USR_SQL.SUMAR_SQL("SELECT SUM(IVA) from [VISTA CP] WHERE TC='FC' AND (LETRA='A' OR LETRA='M') AND COND_IVA='Responsable Inscripto' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Iva
            USR_VariablesGlobalesProyecto.S(2) += USR_SQL.SUMAR_SQL("SELECT SUM(IVA) from [VISTA CP] WHERE TC='ND' AND (LETRA='A' OR LETRA='M') AND COND_IVA='Responsable Inscripto' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Iva
            USR_VariablesGlobalesProyecto.S(2) -= USR_SQL.SUMAR_SQL("SELECT SUM(IVA) from [VISTA CP] WHERE TC='NC' AND (LETRA='A' OR LETRA='M') AND COND_IVA='Responsable Inscripto' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
        Else
            ' Here the tax figure is IVA21+IVA27+IVA105 per row rather than the IVA column used in
            ' date mode; an NC row holding 21, 0 and 5 in those columns subtracts 26.
            USR_VariablesGlobalesProyecto.S(2) = USR_SQL.SUMAR_SQL("SELECT SUM(CASE WHEN TC='NC' THEN -(IVA21+IVA27+IVA105) ELSE IVA21+IVA27+IVA105 END) from [VISTA CP] WHERE TC IN ('FC','ND','NC') AND (LETRA='A' OR LETRA='M') AND COND_IVA='Responsable Inscripto' AND " & SQLPagos & " AND MES_FISCAL= " & txtMesFiscal.Text & " AND ANO_FISCAL = " & txtAñoFiscal.Text & " AND REFERENCIA <> ''", IdEntidad)
        End If


        'total
        If GRUPO.SelectedIndex = 0 Then
            'Total
            USR_VariablesGlobalesProyecto.S(3) = USR_SQL.SUMAR_SQL("SELECT SUM(TOTAL) from [VISTA CP] WHERE TC='FC' AND (LETRA='A' OR LETRA='M') AND COND_IVA='Responsable Inscripto' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Total
            USR_VariablesGlobalesProyecto.S(3) += USR_SQL.SUMAR_SQL("SELECT SUM(TOTAL) from [VISTA CP] WHERE TC='ND' AND (LETRA='A' OR LETRA='M') AND COND_IVA='Responsable Inscripto' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Total
            USR_VariablesGlobalesProyecto.S(3) -= USR_SQL.SUMAR_SQL("SELECT SUM(TOTAL) from [VISTA CP] WHERE TC='NC' AND (LETRA='A' OR LETRA='M') AND COND_IVA='Responsable Inscripto' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
        Else
            ' Net TOTAL for 'Responsable Inscripto' rows of letters A and M in the chosen fiscal
            ' month, stored at index 3.
            USR_VariablesGlobalesProyecto.S(3) = USR_SQL.SUMAR_SQL("SELECT SUM(CASE WHEN TC='NC' THEN -TOTAL ELSE TOTAL END) from [VISTA CP] WHERE TC IN ('FC','ND','NC') AND (LETRA='A' OR LETRA='M') AND COND_IVA='Responsable Inscripto' AND " & SQLPagos & " AND MES_FISCAL= " & txtMesFiscal.Text & " AND ANO_FISCAL = " & txtAñoFiscal.Text & " AND REFERENCIA <> ''", IdEntidad)
        End If


        ''FACTURA B
        If GRUPO.SelectedIndex = 0 Then
            'Monto Gravado
            USR_VariablesGlobalesProyecto.S(4) = USR_SQL.SUMAR_SQL("SELECT SUM(GRAVADO) from [VISTA CP] WHERE TC='FC' AND LETRA='B' AND COND_IVA='Consumidor Final' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Monto Gravado
            USR_VariablesGlobalesProyecto.S(4) += USR_SQL.SUMAR_SQL("SELECT SUM(GRAVADO) from [VISTA CP] WHERE TC='ND' AND LETRA='B' AND COND_IVA='Consumidor Final' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Monto Gravado
            USR_VariablesGlobalesProyecto.S(4) -= USR_SQL.SUMAR_SQL("SELECT SUM(GRAVADO) from [VISTA CP] WHERE TC='NC' AND LETRA='B' AND COND_IVA='Consumidor Final' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
        Else
            ' Indexes 4 to 6 repeat the three-figure pattern for 'Consumidor Final' rows.
            USR_VariablesGlobalesProyecto.S(4) = USR_SQL.SUMAR_SQL("SELECT SUM(CASE WHEN TC='NC' THEN -GRAVADO ELSE GRAVADO END) from [VISTA CP] WHERE TC IN ('FC','ND','NC') AND COND_IVA='Consumidor Final' AND " & SQLPagos & " AND MES_FISCAL= " & txtMesFiscal.Text & " AND ANO_FISCAL = " & txtAñoFiscal.Text & " AND REFERENCIA <> ''", IdEntidad)
        End If


        'iva
        If GRUPO.SelectedIndex = 0 Then
            'Iva
            USR_VariablesGlobalesProyecto.S(5) = USR_SQL.SUMAR_SQL("SELECT SUM(IVA) from [VISTA CP] WHERE TC='FC' AND LETRA='B' AND COND_IVA='Consumidor Final' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Iva
            USR_VariablesGlobalesProyecto.S(5) += USR_SQL.SUMAR_SQL("SELECT SUM(IVA) from [VISTA CP] WHERE TC='ND' AND LETRA='B' AND COND_IVA='Consumidor Final' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Iva
            USR_VariablesGlobalesProyecto.S(5) -= USR_SQL.SUMAR_SQL("SELECT SUM(IVA) from [VISTA CP] WHERE TC='NC' AND LETRA='B' AND COND_IVA='Consumidor Final' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
        Else
            ' Same three-column tax sum as for index 2, with NC rows negated.
            USR_VariablesGlobalesProyecto.S(5) = USR_SQL.SUMAR_SQL("SELECT SUM(CASE WHEN TC='NC' THEN -(IVA21+IVA27+IVA105) ELSE IVA21+IVA27+IVA105 END) from [VISTA CP] WHERE TC IN ('FC','ND','NC') AND LETRA='B' AND COND_IVA='Consumidor Final' AND " & SQLPagos & " AND MES_FISCAL= " & txtMesFiscal.Text & " AND ANO_FISCAL = " & txtAñoFiscal.Text & " AND REFERENCIA <> ''", IdEntidad)
        End If


        'total
        If GRUPO.SelectedIndex = 0 Then
            'Total Total
            USR_VariablesGlobalesProyecto.S(6) = USR_SQL.SUMAR_SQL("SELECT SUM(TOTAL) from [VISTA CP] WHERE TC='FC' AND LETRA='B' AND COND_IVA='Consumidor Final' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Total Total
            USR_VariablesGlobalesProyecto.S(6) += USR_SQL.SUMAR_SQL("SELECT SUM(TOTAL) from [VISTA CP] WHERE TC='ND' AND LETRA='B' AND COND_IVA='Consumidor Final' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Total Total
            USR_VariablesGlobalesProyecto.S(6) -= USR_SQL.SUMAR_SQL("SELECT SUM(TOTAL) from [VISTA CP] WHERE TC='NC' AND LETRA='B' AND COND_IVA='Consumidor Final' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
        Else
            ' Net TOTAL for 'Consumidor Final' rows, stored at index 6.
            USR_VariablesGlobalesProyecto.S(6) = USR_SQL.SUMAR_SQL("SELECT SUM(CASE WHEN TC='NC' THEN -TOTAL ELSE TOTAL END) from [VISTA CP] WHERE TC IN ('FC','ND','NC') AND LETRA='B' AND COND_IVA='Consumidor Final' AND " & SQLPagos & " AND MES_FISCAL= " & txtMesFiscal.Text & " AND ANO_FISCAL = " & txtAñoFiscal.Text & " AND REFERENCIA <> ''", IdEntidad)
        End If


        ''FACTURA J MONOTRIBUTO
        If GRUPO.SelectedIndex = 0 Then
            ' FAC_MON equal to "S" switches the 'Monotributo' rows counted from letter B to letter
            ' A. The parameter is fetched again in each of the three 'Monotributo' blocks, in both
            ' modes.
            If USR_SQL.PARAMETRO_SISTEMA("FAC_MON") = "S" Then
                'Monto Gravado
                USR_VariablesGlobalesProyecto.S(7) = USR_SQL.SUMAR_SQL("SELECT SUM(GRAVADO) from [VISTA CP] WHERE TC='FC' AND LETRA='A' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
                'Monto Gravado
                USR_VariablesGlobalesProyecto.S(7) += USR_SQL.SUMAR_SQL("SELECT SUM(GRAVADO) from [VISTA CP] WHERE TC='ND' AND LETRA='A' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
                'Monto Gravado
                USR_VariablesGlobalesProyecto.S(7) -= USR_SQL.SUMAR_SQL("SELECT SUM(GRAVADO) from [VISTA CP] WHERE TC='NC' AND LETRA='A' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            Else
                'Monto Gravado
                USR_VariablesGlobalesProyecto.S(7) = USR_SQL.SUMAR_SQL("SELECT SUM(GRAVADO) from [VISTA CP] WHERE TC='FC' AND LETRA='B' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
                'Monto Gravado
                USR_VariablesGlobalesProyecto.S(7) += USR_SQL.SUMAR_SQL("SELECT SUM(GRAVADO) from [VISTA CP] WHERE TC='ND' AND LETRA='B' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
                'Monto Gravado
                USR_VariablesGlobalesProyecto.S(7) -= USR_SQL.SUMAR_SQL("SELECT SUM(GRAVADO) from [VISTA CP] WHERE TC='NC' AND LETRA='B' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            End If
        Else
            ' Same letter switch as in date mode, applied to the single CASE query.
            If USR_SQL.PARAMETRO_SISTEMA("FAC_MON") = "S" Then
                USR_VariablesGlobalesProyecto.S(7) = USR_SQL.SUMAR_SQL("SELECT SUM(CASE WHEN TC='NC' THEN -GRAVADO ELSE GRAVADO END) from [VISTA CP] WHERE TC IN ('FC','ND','NC') AND LETRA='A' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND MES_FISCAL= " & txtMesFiscal.Text & " AND ANO_FISCAL = " & txtAñoFiscal.Text & " AND REFERENCIA <> ''", IdEntidad)
            Else
                USR_VariablesGlobalesProyecto.S(7) = USR_SQL.SUMAR_SQL("SELECT SUM(CASE WHEN TC='NC' THEN -GRAVADO ELSE GRAVADO END) from [VISTA CP] WHERE TC IN ('FC','ND','NC') AND LETRA='B' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND MES_FISCAL= " & txtMesFiscal.Text & " AND ANO_FISCAL = " & txtAñoFiscal.Text & " AND REFERENCIA <> ''", IdEntidad)
            End If
        End If

        'iva
        If GRUPO.SelectedIndex = 0 Then
            If USR_SQL.PARAMETRO_SISTEMA("FAC_MON") = "S" Then
                'Iva
                USR_VariablesGlobalesProyecto.S(8) = USR_SQL.SUMAR_SQL("SELECT SUM(IVA) from [VISTA CP] WHERE TC='FC' AND LETRA='A' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
                'Iva
                USR_VariablesGlobalesProyecto.S(8) += USR_SQL.SUMAR_SQL("SELECT SUM(IVA) from [VISTA CP] WHERE TC='ND' AND LETRA='A' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
                'Iva
                USR_VariablesGlobalesProyecto.S(8) -= USR_SQL.SUMAR_SQL("SELECT SUM(IVA) from [VISTA CP] WHERE TC='NC' AND LETRA='A' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            Else
                'Iva
                USR_VariablesGlobalesProyecto.S(8) = USR_SQL.SUMAR_SQL("SELECT SUM(IVA) from [VISTA CP] WHERE TC='FC' AND LETRA='B' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
                'Iva
                USR_VariablesGlobalesProyecto.S(8) += USR_SQL.SUMAR_SQL("SELECT SUM(IVA) from [VISTA CP] WHERE TC='ND' AND LETRA='B' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
                'Iva
                USR_VariablesGlobalesProyecto.S(8) -= USR_SQL.SUMAR_SQL("SELECT SUM(IVA) from [VISTA CP] WHERE TC='NC' AND LETRA='B' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            End If
        Else
            ' Tax figure for 'Monotributo' rows, again the three-column sum with NC rows negated.
            If USR_SQL.PARAMETRO_SISTEMA("FAC_MON") = "S" Then
                USR_VariablesGlobalesProyecto.S(8) = USR_SQL.SUMAR_SQL("SELECT SUM(CASE WHEN TC='NC' THEN -(IVA21+IVA27+IVA105) ELSE IVA21+IVA27+IVA105 END) from [VISTA CP] WHERE TC IN ('FC','ND','NC') AND LETRA='A' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND MES_FISCAL= " & txtMesFiscal.Text & " AND ANO_FISCAL = " & txtAñoFiscal.Text & " AND REFERENCIA <> ''", IdEntidad)
            Else
                USR_VariablesGlobalesProyecto.S(8) = USR_SQL.SUMAR_SQL("SELECT SUM(CASE WHEN TC='NC' THEN -(IVA21+IVA27+IVA105) ELSE IVA21+IVA27+IVA105 END) from [VISTA CP] WHERE TC IN ('FC','ND','NC') AND LETRA='B' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND MES_FISCAL= " & txtMesFiscal.Text & " AND ANO_FISCAL = " & txtAñoFiscal.Text & " AND REFERENCIA <> ''", IdEntidad)
            End If
        End If

        'total
        If GRUPO.SelectedIndex = 0 Then
            If USR_SQL.PARAMETRO_SISTEMA("FAC_MON") = "S" Then
                'Total Total
                USR_VariablesGlobalesProyecto.S(9) = USR_SQL.SUMAR_SQL("SELECT SUM(TOTAL) from [VISTA CP] WHERE TC='FC' AND LETRA='A' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
                'Total Total
                USR_VariablesGlobalesProyecto.S(9) += USR_SQL.SUMAR_SQL("SELECT SUM(TOTAL) from [VISTA CP] WHERE TC='ND' AND LETRA='A' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
                'Total Total
                USR_VariablesGlobalesProyecto.S(9) -= USR_SQL.SUMAR_SQL("SELECT SUM(TOTAL) from [VISTA CP] WHERE TC='NC' AND LETRA='A' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            Else
                'Total Total
                USR_VariablesGlobalesProyecto.S(9) = USR_SQL.SUMAR_SQL("SELECT SUM(TOTAL) from [VISTA CP] WHERE TC='FC' AND LETRA='B' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
                'Total Total
                USR_VariablesGlobalesProyecto.S(9) += USR_SQL.SUMAR_SQL("SELECT SUM(TOTAL) from [VISTA CP] WHERE TC='ND' AND LETRA='B' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
                'Total Total
                USR_VariablesGlobalesProyecto.S(9) -= USR_SQL.SUMAR_SQL("SELECT SUM(TOTAL) from [VISTA CP] WHERE TC='NC' AND LETRA='B' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            End If
        Else
            ' Net TOTAL for 'Monotributo' rows, stored at index 9, with the letter chosen by
            ' FAC_MON.
            If USR_SQL.PARAMETRO_SISTEMA("FAC_MON") = "S" Then
                USR_VariablesGlobalesProyecto.S(9) = USR_SQL.SUMAR_SQL("SELECT SUM(CASE WHEN TC='NC' THEN -TOTAL ELSE TOTAL END) from [VISTA CP] WHERE TC IN ('FC','ND','NC') AND LETRA='A' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND MES_FISCAL= " & txtMesFiscal.Text & " AND ANO_FISCAL = " & txtAñoFiscal.Text & " AND REFERENCIA <> ''", IdEntidad)
            Else
                USR_VariablesGlobalesProyecto.S(9) = USR_SQL.SUMAR_SQL("SELECT SUM(CASE WHEN TC='NC' THEN -TOTAL ELSE TOTAL END) from [VISTA CP] WHERE TC IN ('FC','ND','NC') AND LETRA='B' AND COND_IVA='Monotributo' AND " & SQLPagos & " AND MES_FISCAL= " & txtMesFiscal.Text & " AND ANO_FISCAL = " & txtAñoFiscal.Text & " AND REFERENCIA <> ''", IdEntidad)
            End If
        End If


        ''FACTURA B
        If GRUPO.SelectedIndex = 0 Then
            'Monto Gravado
            USR_VariablesGlobalesProyecto.S(10) = USR_SQL.SUMAR_SQL("SELECT SUM(GRAVADO) from [VISTA CP] WHERE TC='FC' AND LETRA='B' AND COND_IVA='Exento' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Monto Gravado
            USR_VariablesGlobalesProyecto.S(10) += USR_SQL.SUMAR_SQL("SELECT SUM(GRAVADO) from [VISTA CP] WHERE TC='ND' AND LETRA='B' AND COND_IVA='Exento' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Monto Gravado
            USR_VariablesGlobalesProyecto.S(10) -= USR_SQL.SUMAR_SQL("SELECT SUM(GRAVADO) from [VISTA CP] WHERE TC='NC' AND LETRA='B' AND COND_IVA='Exento' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
        Else
            ' Indexes 10 to 12 cover 'Exento' rows of letter B, in both modes.
            USR_VariablesGlobalesProyecto.S(10) = USR_SQL.SUMAR_SQL("SELECT SUM(CASE WHEN TC='NC' THEN -GRAVADO ELSE GRAVADO END) from [VISTA CP] WHERE TC IN ('FC','ND','NC') AND LETRA='B' AND COND_IVA='Exento' AND " & SQLPagos & " AND MES_FISCAL= " & txtMesFiscal.Text & " AND ANO_FISCAL = " & txtAñoFiscal.Text & " AND REFERENCIA <> ''", IdEntidad)
        End If

        'iva
        If GRUPO.SelectedIndex = 0 Then
            'Iva
            USR_VariablesGlobalesProyecto.S(11) = USR_SQL.SUMAR_SQL("SELECT SUM(IVA) from [VISTA CP] WHERE TC='FC' AND LETRA='B' AND COND_IVA='Exento' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Iva
            USR_VariablesGlobalesProyecto.S(11) += USR_SQL.SUMAR_SQL("SELECT SUM(IVA) from [VISTA CP] WHERE TC='ND' AND LETRA='B' AND COND_IVA='Exento' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Iva
            USR_VariablesGlobalesProyecto.S(11) -= USR_SQL.SUMAR_SQL("SELECT SUM(IVA) from [VISTA CP] WHERE TC='NC' AND LETRA='B' AND COND_IVA='Exento' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
        Else
            ' Three-column tax sum for 'Exento' rows, NC rows negated.
            USR_VariablesGlobalesProyecto.S(11) = USR_SQL.SUMAR_SQL("SELECT SUM(CASE WHEN TC='NC' THEN -(IVA21+IVA27+IVA105) ELSE IVA21+IVA27+IVA105 END) from [VISTA CP] WHERE TC IN ('FC','ND','NC') AND LETRA='B' AND COND_IVA='Exento' AND " & SQLPagos & " AND MES_FISCAL= " & txtMesFiscal.Text & " AND ANO_FISCAL = " & txtAñoFiscal.Text & " AND REFERENCIA <> ''", IdEntidad)
        End If

        'total
        If GRUPO.SelectedIndex = 0 Then
            'Total Total
            USR_VariablesGlobalesProyecto.S(12) = USR_SQL.SUMAR_SQL("SELECT SUM(TOTAL) from [VISTA CP] WHERE TC='FC' AND LETRA='B' AND COND_IVA='Exento' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Total Total
            USR_VariablesGlobalesProyecto.S(12) += USR_SQL.SUMAR_SQL("SELECT SUM(TOTAL) from [VISTA CP] WHERE TC='ND' AND LETRA='B' AND COND_IVA='Exento' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
            'Total Total
            USR_VariablesGlobalesProyecto.S(12) -= USR_SQL.SUMAR_SQL("SELECT SUM(TOTAL) from [VISTA CP] WHERE TC='NC' AND LETRA='B' AND COND_IVA='Exento' AND " & SQLPagos & " AND FECHA >= '" & txtDesde.Text & "' AND FECHA <= '" & txtHasta.Text & "' AND REFERENCIA <> ''", IdEntidad)
        Else
            ' Last of the twelve sums; index 12 holds the net TOTAL for 'Exento' rows.
            USR_VariablesGlobalesProyecto.S(12) = USR_SQL.SUMAR_SQL("SELECT SUM(CASE WHEN TC='NC' THEN -TOTAL ELSE TOTAL END) from [VISTA CP] WHERE TC IN ('FC','ND','NC') AND LETRA='B' AND COND_IVA='Exento' AND " & SQLPagos & " AND MES_FISCAL= " & txtMesFiscal.Text & " AND ANO_FISCAL = " & txtAñoFiscal.Text & " AND REFERENCIA <> ''", IdEntidad)
        End If

        ' The formula leaves the form through txtFiltro's text; it names the source VISTA_CP with
        ' braces, while the SQL sums read [VISTA CP].
        txtFiltro.Text = where

        filtro = "(" & filtro & ")"

        ' Subtitle goes to txtSubtitulo, for example "(Entidad: <entity text>;Período 3 / Y)".
        txtSubtitulo.Text = filtro

        ' m_cancelar is set first so FormClosing leaves the False below untouched. mbCancelar
        ' False is what sets this exit apart from CERRAR and from every other close, all of which
        ' leave True.
        m_cancelar = True
        USR_VariablesGlobalesProyecto.mbCancelar = False
        Me.Close()

    End Sub

End Class
