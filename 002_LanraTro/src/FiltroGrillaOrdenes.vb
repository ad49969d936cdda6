' Builds the order-list query from the filter radio groups and the date range, then refreshes the
' grid panel with it. Each filter or date change calls ARMAR_CONSULTA, which checks the dates,
' writes the SQL into VistaSQL and the caption into TituloVentana, and then calls btnBUSCAR_Click
' to refresh GrillaPanel and set its text. The Armar flag keeps these calls inert until the load
' handler has set every group's starting index.
Imports KRN_FuncionesGenerales
Public Class FiltroGrillaOrdenes
    ''' <summary>
    ''' Stays False until the load handler finishes. While it is False, ARMAR_CONSULTA returns at
    ''' once, so the SelectedIndexChanged events raised by setting the initial indexes do not each
    ''' run a query.
    ''' </summary>
    Dim Armar As Boolean = False

    Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        ARMAR_CONSULTA()
    End Sub

    Sub ARMAR_CONSULTA()

        If Armar = False Then Exit Sub
        Dim FuncGenerales As New FuncionesGenerales()
        ' An empty date box is filled with the server's date, so the CDate comparison below and
        ' the date clauses always have a value.
        If txtDesde.Text = "" Then txtDesde.DateTime = FuncGenerales.DEVOLVER_FECHA_SERVER(False)
        If txtHasta.Text = "" Then txtHasta.DateTime = FuncGenerales.DEVOLVER_FECHA_SERVER(False)

        ' Index 3 of RadioGroupFECHAS means no date filter, so the order check is skipped in that
        ' case. With a reversed range the method returns after the warning, leaving VistaSQL and
        ' the grid unchanged.
        If Me.RadioGroupFECHAS.SelectedIndex <> 3 AndAlso CDate(txtDesde.Text) > CDate(txtHasta.Text) Then
            If DevExpress.XtraEditors.XtraMessageBox.Show("La fecha inicial no puede ser superior a la final.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                txtDesde.Focus()
                Exit Sub
            End If
        End If

        ' The query is rebuilt from scratch on each call, and each group below appends to both the
        ' SQL and the window title.
        VistaSQL = "SELECT * FROM [VISTA OT]"

        Select Case Me.RadioGroup1.SelectedIndex
            Case 0
                TituloVentana = "Ordenes (Sólo Abiertas)"
                VistaSQL += " WHERE CERRADA_B <> 1"
            Case 1
                TituloVentana = "Ordenes (Sólo Cerradas)"
                VistaSQL += " WHERE CERRADA_B = 1"
            Case 2
                TituloVentana = "Ordenes (Todas)"
                ' ID_OT <> 0 gives the "all" choice a WHERE clause as well, so the later groups
                ' can always start with AND.
                VistaSQL += " WHERE ID_OT <> 0"
        End Select

        Select Case Me.RadioGroup2.SelectedIndex
            Case 0
                TituloVentana += ",(Sin Anular)"
                VistaSQL += " AND ANULADA_B <> 1"
            Case 1
                TituloVentana += ",(Sólo Anuladas)"
                VistaSQL += " AND ANULADA_B = 1"
            Case 2
                ' The "all" choice adds only the same ID_OT condition and nothing to the title.
                VistaSQL += " AND ID_OT <> 0"
        End Select

        ' The load handler sets index 3, which matches no case here, so at first no OR condition
        ' is added.
        Select Case Me.RadioGroup4.SelectedIndex
            Case 0
                TituloVentana += ",(Con OR)"
                VistaSQL += " AND TIENE_OR_B = 1"
            Case 1
                TituloVentana += ",(Sin OR)"
                VistaSQL += " AND TIENE_OR_B <> 1"
            Case 2
                VistaSQL += " AND ID_OT <> 0"
        End Select

        ' Example: with the groups at 0, 0, 3 and 3, the query is SELECT * FROM [VISTA OT] WHERE
        ' CERRADA_B <> 1 AND ANULADA_B <> 1, and the title is Ordenes (Sólo Abiertas),(Sin
        ' Anular).
        Select Case Me.RadioGroupFECHAS.SelectedIndex
            Case 0
                TituloVentana += ",(Alta desde " & txtDesde.Text & " hasta " & txtHasta.Text & " )"
                ' Both bounds are inclusive, and the dates go into the query as FORMATO_FECHA
                ' writes them, independent of the client's regional format.
                VistaSQL += " AND (FECHA >= '" & FORMATO_FECHA(txtDesde.DateTime) & "' AND FECHA <= '" & FORMATO_FECHA(txtHasta.DateTime) & "') "
            Case 1
                TituloVentana += ",(Entrega desde " & txtDesde.Text & " hasta " & txtHasta.Text & " )"
                VistaSQL += " AND (FECHA_ENTREGA >= '" & FORMATO_FECHA(txtDesde.DateTime) & "' AND FECHA_ENTREGA <= '" & FORMATO_FECHA(txtHasta.DateTime) & "') "
            Case 2
                TituloVentana += ",(Vencimiento desde " & txtDesde.Text & " hasta " & txtHasta.Text & " )"
                VistaSQL += " AND (FECHA_VENC >= '" & FORMATO_FECHA(txtDesde.DateTime) & "' AND FECHA_VENC <= '" & FORMATO_FECHA(txtHasta.DateTime) & "') "
            Case 3
        End Select

        ' Runs the search right away, so each filter change updates the grid without pressing the
        ' button.
        Me.btnBUSCAR_Click(Nothing, Nothing)

        FuncGenerales = Nothing
    End Sub

    Sub btnBUSCAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBUSCAR.Click
        ' Refreshes the panel first, then replaces its caption with the title built by
        ' ARMAR_CONSULTA.
        GrillaPanel.Refrescar_Click(Nothing, Nothing)
        GrillaPanel.Text = TituloVentana
    End Sub

    Private Sub RadioGroup2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup2.SelectedIndexChanged
        ARMAR_CONSULTA()
    End Sub

    Private Sub RadioGroup3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ARMAR_CONSULTA()
    End Sub

    Private Sub FiltroGrillaOrdenes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.RadioGroup1.SelectedIndex = 0
        Me.RadioGroup2.SelectedIndex = 0
        Me.RadioGroup4.SelectedIndex = 3
        Me.RadioGroupFECHAS.SelectedIndex = 3

        ' Enabled only after all four indexes are set, so the single call below builds the first
        ' query from the complete starting state.
        Armar = True
        ARMAR_CONSULTA()

    End Sub

    Private Sub RadioGroup4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup4.SelectedIndexChanged
        ARMAR_CONSULTA()
    End Sub

    Private Sub RadioGroupFECHAS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupFECHAS.SelectedIndexChanged
        ' The date boxes are hidden when no date filter is chosen. Their values stay, but the
        ' query does not use them.
        If Me.RadioGroupFECHAS.SelectedIndex = 3 Then
            Me.PANEL_FECHAS.Visible = False
        Else
            Me.PANEL_FECHAS.Visible = True
        End If
        ARMAR_CONSULTA()
    End Sub

    ''' <summary>
    ''' Each date edit rebuilds the query too, so a new range applies as soon as it is entered.
    ''' </summary>
    Private Sub txtDesde_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDesde.EditValueChanged
        ARMAR_CONSULTA()
    End Sub

    Private Sub txtHasta_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHasta.EditValueChanged
        ARMAR_CONSULTA()
    End Sub
End Class
