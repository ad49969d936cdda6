' Collects a date range plus an optional depot and article, and turns them into a selection
' formula over VISTA_KARDEX fields and a readable subtitle, which are left in txtFiltro and
' txtSubtitulo before the form closes. Load fills both lookups, clears every input and then sets
' both dates to the server's current date. GUARDAR validates the input, builds both strings, sets
' the global mbCancelar to False and closes. CERRAR sets mbCancelar to True and closes. Both of
' them set m_cancelar first, because the FormClosing handler refuses a user close until it is set.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid

Public Class RPT_FiltroMovStock

    Private tblDepositos As New DataTable("DEPOSITOS")
    Private tblArticulos As New DataTable("ARTICULOS")
    ''' <summary>
    ''' Stays False until CERRAR or GUARDAR sets it just before calling Close.
    ''' </summary>
    Private m_cancelar As Boolean = False

    Private Sub btnRESET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRESET.Click
        ' An empty Text means no filter for that lookup, because GUARDAR tests Text, not
        ' EditValue.
        Me.GridLookUpEditDEPOSITOS.Text = ""
        Me.GridLookUpEditARTICULOS.Text = ""

        txtDesde.Text = ""
        txtHasta.Text = ""

    End Sub

    ''' <summary>
    ''' A user close is blocked until m_cancelar is set, so the title-bar close and Alt+F4 do nothing.
    ''' Only CERRAR and GUARDAR set it before calling Close.
    ''' </summary>
    Private Sub RPT_FiltroMovStock_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        ElseIf m_cancelar = False Then
            USR_VariablesGlobalesProyecto.mbCancelar = True
        End If
    End Sub

    Private Sub RPT_FiltroMovStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F11 : GUARDAR()
            Case Keys.F12 : CERRAR()
        End Select
    End Sub

    Private Sub RPT_FiltroMovStock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateDataTableDEPOSITOS(False)
        CreateDataTableARTICULOS(False)

        ' Runs the reset before the dates are assigned, so the server date set next is what
        ' remains.
        btnRESET_Click(Nothing, Nothing)
        GridLookUpEditDEPOSITOS.Select()

        Dim [oF] As New KRN_FuncionesGenerales.FuncionesGenerales
        ' Both ends default to the same server date, which gives a one-day range that passes the
        ' Hasta-before-Desde check.
        txtDesde.DateTime = SIS_FuncionesGenerales.FORMATO_FECHA([oF].DEVOLVER_FECHA_SERVER(False))
        txtHasta.DateTime = SIS_FuncionesGenerales.FORMATO_FECHA([oF].DEVOLVER_FECHA_SERVER(False))
        [oF] = Nothing

        RadioGroupNIVEL.SelectedIndex = 1

        txtDesde.Select()
    End Sub

    ''' <summary>
    ''' Fills the lookup from the named view with its key and display fields; Refrescar is passed
    ''' through unchanged.
    ''' </summary>
    Function CreateDataTableDEPOSITOS(ByVal Refrescar As Boolean) As DataTable
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblDepositos, Me.GridLookUpEditDEPOSITOS, _
                                                     "VISTA DEPOSITOS", _
                                                     "ID_DEPOSITO", "DEPOSITO_COMPLETO", "Depósitos",
                                                     False, Refrescar)
    End Function
    Function CreateDataTableARTICULOS(ByVal Refrescar As Boolean) As DataTable
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblArticulos, Me.GridLookUpEditARTICULOS, _
                                                     "VISTA ARTICULOS", _
                                                     "ID_ARTICULO", "ARTICULO", "Artículos",
                                                     False, Refrescar)
    End Function

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim rb As String
        rb = e.Button.Caption
        Select Case rb
            ' Dispatch matches the exact caption text, so changing a button caption without
            ' changing it here stops that button from working.
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        USR_VariablesGlobalesProyecto.mbCancelar = True
        m_cancelar = True
        Me.Close()
    End Sub
    Private Sub GUARDAR()

        ' The date checks run only while PANEL_FECHAS is visible.
        If PANEL_FECHAS.Visible = True Then
            If Me.txtDesde.Text = "" Then
                XtraMessageBox.Show("Debe ingresar una fecha de inicio.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.txtDesde.Select()
                Exit Sub
            End If

            If Me.txtHasta.Text = "" Then
                XtraMessageBox.Show("Debe ingresar una fecha de finalización.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.txtHasta.Select()
                Exit Sub
            End If

            ' CDate parses the editor text with the current culture, so the order is checked on
            ' real dates rather than on strings.
            If CDate(txtHasta.Text) < CDate(txtDesde.Text) Then
                XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.txtDesde.Select()
                Exit Sub
            End If
        End If


        Dim sDesde As String
        Dim sHasta As String
        Dim sDesdeMes As String
        Dim sHastaMes As String
        Dim sDesdeDia As String
        Dim sHastaDia As String
        Dim xFiltroFechas As String
        Dim xSubtituloFechas As String = ""
        Dim bFiltrado As Boolean = False

        ' Year, month and day are taken without zero padding, so month 3 becomes "3" inside the
        ' Date(y,m,d) calls.
        sDesde = CDate(txtDesde.Text).Year.ToString : sHasta = CDate(txtHasta.Text).Year.ToString
        sDesdeMes = CDate(txtDesde.Text).Month.ToString : sHastaMes = CDate(txtHasta.Text).Month.ToString
        sDesdeDia = CDate(txtDesde.Text).Day.ToString : sHastaDia = CDate(txtHasta.Text).Day.ToString

        ' The "in ... to ..." form covers both ends of the range, so both end dates are included.
        xFiltroFechas = "{VISTA_KARDEX.FECHA} in Date(" & sDesde & "," & sDesdeMes & "," & sDesdeDia & " ) to Date(" & sHasta & "," & sHastaMes & "," & sHastaDia & ") "

        xSubtituloFechas = xSubtituloFechas & "( " & txtDesde.Text & " hasta " & txtHasta.Text & ";"

        'DEPOSITOS
        If Me.GridLookUpEditDEPOSITOS.Text <> "" Then
            bFiltrado = True
            ' EditValue is appended without quotes, so the key is treated as a number in the
            ' formula.
            xFiltroFechas = xFiltroFechas & " AND {VISTA_KARDEX.ID_DEPOSITO} = " & Me.GridLookUpEditDEPOSITOS.EditValue
            xSubtituloFechas = xSubtituloFechas & "Depósito: " & Me.GridLookUpEditDEPOSITOS.Text & ";"
        End If

        'ARTICULOS
        If Me.GridLookUpEditARTICULOS.Text <> "" Then
            bFiltrado = True
            xFiltroFechas = xFiltroFechas & " AND {VISTA_KARDEX.ID_ARTICULO} = " & Me.GridLookUpEditARTICULOS.EditValue
            xSubtituloFechas = xSubtituloFechas & "Artículo: " & Me.GridLookUpEditARTICULOS.Text & ";"
        End If


        txtFiltro.Text = xFiltroFechas
        ' The text already opens with "( ", so the result looks like "(( desde hasta
        ' hasta;Depósito: X;)".
        xSubtituloFechas = "(" & xSubtituloFechas & ")"
        txtSubtitulo.Text = xSubtituloFechas

        ' False tells the caller that the filter was accepted; CERRAR leaves the flag True.
        USR_VariablesGlobalesProyecto.mbCancelar = False
        m_cancelar = True
        Me.Close()

    End Sub

End Class
