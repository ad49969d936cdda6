' Builds a Crystal Reports record-selection formula and a subtitle for a report of closed work
' orders, and leaves them in txtFiltro and txtSubtitulo. On load it fills the PINTORES and
' CHAPISTAS lookups and defaults the dates to the current month by server time. It also disables
' whichever lookup the report named in USR_VariablesGlobalesProyecto.NombreReporte does not use.
' GUARDAR validates, builds the formula and clears the global mbCancelar, while CERRAR sets it;
' both set m_cancelar before closing, which FormClosing requires.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Public Class RPT_FiltroOT
    Dim tblPintores As New DataTable("PINTORES")
    Dim tblChapistas As New DataTable("CHAPISTAS")
    ''' <summary>
    ''' Set only by CERRAR and GUARDAR; while it is False, FormClosing refuses user closes.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Private Function GetFirstDayOfMonth(ByVal dtDate As DateTime) As DateTime
        Dim dtFrom As DateTime = dtDate
        ' Steps back Day-1 days and keeps the time of day, e.g. day 17 goes back 16 days to day 1.
        dtFrom = dtFrom.AddDays(-(dtFrom.Day - 1))
        Return dtFrom
    End Function

    Private Function GetLastDayOfMonth(ByVal dtDate As DateTime) As DateTime
        ' Takes day 1 at midnight, adds a month, then subtracts that result's Day (always 1), e.g.
        ' any February day in a leap year gives 1 March and then 29 February.
        Dim dtTo As DateTime = New DateTime(dtDate.Year, dtDate.Month, 1)
        dtTo = dtTo.AddMonths(1)
        dtTo = dtTo.AddDays(-(dtTo.Day))
        Return dtTo
    End Function

    ''' <summary>
    ''' A user close is refused unless CERRAR or GUARDAR set m_cancelar first; with ControlBox off, those
    ''' two are the only ways out.
    ''' </summary>
    Private Sub RPT_FiltroOT_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        ElseIf Not m_cancelar Then
            ' A non-user close, such as an application shutdown, with neither button pressed is
            ' treated as a cancel.
            USR_VariablesGlobalesProyecto.mbCancelar = True
        Else
            Exit Sub
        End If
    End Sub

    Private Sub RPT_FiltroOT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Windows.Forms.Keys.F12
                CERRAR()
            Case Windows.Forms.Keys.F11
                GUARDAR()
        End Select
    End Sub

    Private Sub RPT_FiltroOT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both lookups are filled, with Refrescar False, before their EditValue is set to 1 below.
        CreateDataTablePINTORES(False)
        CreateDataTableCHAPISTAS(False)
        Dim ClienteServ As KRN_FuncionesGenerales.FuncionesGenerales
        ClienteServ = New KRN_FuncionesGenerales.FuncionesGenerales
        ' The server date is fetched once for each bound, so the default range covers the whole
        ' current month.
        txtDesde.EditValue = GetFirstDayOfMonth(SIS_FuncionesGenerales.FORMATO_FECHA(ClienteServ.DEVOLVER_FECHA_SERVER(False)))
        txtHasta.EditValue = GetLastDayOfMonth(SIS_FuncionesGenerales.FORMATO_FECHA(ClienteServ.DEVOLVER_FECHA_SERVER(False)))
        ClienteServ = Nothing
        GridLookUpEditPINTORES.EditValue = 1
        RadioGroupPINTORES.SelectedIndex = 1

        GridLookUpEditCHAPISTAS.EditValue = 1
        RadioGroupCHAPISTAS.SelectedIndex = 1
        ' Disables the lookup that GUARDAR ignores for that report: "Dias Taltedex" filters by
        ' CHAPISTAS only, and "Paños Pintor" by PINTORES only.
        Select Case USR_VariablesGlobalesProyecto.NombreReporte
            Case "Dias Taltedex"
                RadioGroupPINTORES.Enabled = False
                GridLookUpEditPINTORES.Enabled = False
            Case "Paños Pintor"
                RadioGroupCHAPISTAS.Enabled = False
                GridLookUpEditCHAPISTAS.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Public and takes Refrescar; the load handler passes False and ignores the returned table.
    ''' </summary>
    Public Function CreateDataTablePINTORES(ByVal Refrescar As Boolean) As DataTable
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblPintores, GridLookUpEditPINTORES, "PINTORES", "ID_PINTOR", "PINTOR", "Pintor", False, Refrescar)
    End Function

    Public Function CreateDataTableCHAPISTAS(ByVal Refrescar As Boolean) As DataTable
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblChapistas, GridLookUpEditCHAPISTAS, "CHAPISTAS", "ID_CHAPISTA", "CHAPISTA", "Chapista", False, Refrescar)
    End Function

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatch matches the exact caption text, so renaming a button breaks it; the F11 and F12
        ' keys reach the same methods through KeyDown.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        ' Must be set before Close, or FormClosing cancels the close.
        m_cancelar = True
        USR_VariablesGlobalesProyecto.mbCancelar = True
        Me.Close()
    End Sub
    Private Sub GUARDAR()
        Dim anioDesde As String
        Dim anioHasta As String
        Dim diaDesde As String
        Dim diaHasta As String
        Dim mesDesde As String
        Dim mesHasta As String
        Dim AgregarAnd As Boolean = False
        ' Dates are checked only while PANEL_FECHAS is enabled; CDate throws on text that is not a
        ' date.
        If PANEL_FECHAS.Enabled = True Then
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
        End If
        ' Base condition: a positive ID_OT and CERRADA_B true.
        Dim Filtro As String = "{VISTA_OT.ID_OT} > 0 and {VISTA_OT.CERRADA_B}=TRUE"
        Dim Parametros As String
        Select Case USR_VariablesGlobalesProyecto.NombreReporte
            Case "Dias Taltedex"
                AgregarAnd = True

                ' "N/A" or blank text means no CHAPISTAS filter. Otherwise the EditValue key is
                ' appended unquoted, e.g. 3 gives " AND {VISTA_OT.ID_CHAPISTA} = 3", and the
                ' subtitle uses the displayed text.
                If GridLookUpEditCHAPISTAS.Text = "N/A" Or GridLookUpEditCHAPISTAS.Text = "" Then
                    Parametros = "Sin Filtrar Chapista;"
                Else
                    Filtro = Filtro & " AND {VISTA_OT.ID_CHAPISTA} = " & GridLookUpEditCHAPISTAS.EditValue
                    Parametros = "Chapista: " & GridLookUpEditCHAPISTAS.Text & ";"
                End If
            Case "Paños Pintor"
                AgregarAnd = True
                If GridLookUpEditPINTORES.Text = "N/A" Or GridLookUpEditPINTORES.Text = "" Then
                    Parametros = "Sin Filtrar Pintor ;"
                Else
                    Filtro = Filtro & " AND {VISTA_OT.ID_PINTOR} = " & GridLookUpEditPINTORES.EditValue
                    Parametros = "Pintor: " & GridLookUpEditPINTORES.Text & ";"
                End If
        End Select
        ' Date parts are filled only when the panel is enabled; the formula below uses them either
        ' way.
        If PANEL_FECHAS.Enabled = True Then
            anioDesde = CDate(txtDesde.Text).Year.ToString
            mesDesde = CDate(txtDesde.Text).Month.ToString
            diaDesde = CDate(txtDesde.Text).Day.ToString
            anioHasta = CDate(txtHasta.Text).Year.ToString
            mesHasta = CDate(txtHasta.Text).Month.ToString
            diaHasta = CDate(txtHasta.Text).Day.ToString
        End If

        ' Crystal's "in Date(y,m,d) to Date(y,m,d)" is an inclusive range on FECHA_ENTREGA. For
        ' the two known reports it is ANDed onto the existing filter.
        If AgregarAnd = True Then
            Filtro &= " AND {VISTA_OT.FECHA_ENTREGA} in Date(" & anioDesde & "," & _
                                                            mesDesde & "," & _
                                                            diaDesde & " ) to Date(" & _
                                                            anioHasta & "," & _
                                                            mesHasta & "," & _
                                                            diaHasta & ") "
        Else
            ' For any other report name, the base condition is discarded and the formula is only
            ' the date range.
            Filtro = "{VISTA_OT.FECHA_ENTREGA} in Date(" & anioDesde & "," & _
                                                            mesDesde & "," & _
                                                            diaDesde & " ) to Date(" & _
                                                            anioHasta & "," & _
                                                            mesHasta & "," & _
                                                            diaHasta & ") "
            AgregarAnd = True
        End If
        ' Results are handed back through these text boxes' Text.
        txtFiltro.Text = Filtro
        ' The subtitle is wrapped in parentheses, e.g. "(Pintor: name;)".
        Parametros = "(" & Parametros & ")"
        txtSubtitulo.Text = Parametros
        m_cancelar = True
        ' mbCancelar False marks the filter as accepted, and m_cancelar True lets FormClosing
        ' pass.
        USR_VariablesGlobalesProyecto.mbCancelar = False
        Me.Close()
    End Sub


End Class
