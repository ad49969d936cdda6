''' <summary>
''' Filters open orders by due date through one radio group, and rebuilds the query when the
''' selection changes or the form loads. ARMAR_CONSULTA writes the SELECT text into VistaSQL and the
''' caption into TituloVentana, then calls btnBUSCAR_Click, which refreshes GrillaPanel and sets its
''' caption; the search button alone reuses the last values.
''' </summary>
Public Class FiltroGrillaVencOt
    ' Funciones especificas para esta Tabla

    Public Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        ARMAR_CONSULTA()
    End Sub

    Sub ARMAR_CONSULTA()
        Dim SubFUNC As New KRN_FuncionesGenerales.FuncionesGenerales

        ' Annulled and closed orders are always excluded, and the date condition is appended after
        ' this.
        VistaSQL = "SELECT * FROM [VISTA OT] WHERE ANULADA_B <> 1 AND CERRADA_B <> 1 "
        Select Case RadioGroup1.SelectedIndex
            Case 0
                TituloVentana = "Ordenes (Sólo las de hoy)"
                VistaSQL = VistaSQL & " AND FECHA_VENC = '" & FORMATO_FECHA(SubFUNC.DEVOLVER_FECHA_SERVER(False)) & "'"
            Case 1
                TituloVentana = "Ordenes (Sólo Pendientes)"
                ' Unlike the overdue case, >= keeps orders due today, so today's orders appear in
                ' both the today view and the pending view.
                VistaSQL = VistaSQL & " AND FECHA_VENC >= '" & FORMATO_FECHA(SubFUNC.DEVOLVER_FECHA_SERVER(False)) & "'"
            Case 2
                TituloVentana = "Ordenes (Sólo Vencidas)"
                VistaSQL = VistaSQL & " AND FECHA_VENC < '" & FORMATO_FECHA(SubFUNC.DEVOLVER_FECHA_SERVER(False)) & "'"
            Case Else
                TituloVentana = "Ordenes (Las de Hoy, Pendientes y Vencidas)"
        End Select
        btnBUSCAR_Click(Nothing, Nothing)
        SubFUNC = Nothing
    End Sub
    Public Sub btnBUSCAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBUSCAR.Click
        GrillaPanel.Refrescar_Click(Nothing, Nothing)
        GrillaPanel.Text = TituloVentana
    End Sub

    Private Sub FiltroGrillaVencOt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' If no option is selected, Case Else applies, so no date filter is added and TituloVentana
        ' shows the title for all orders.
        ARMAR_CONSULTA()

    End Sub

 
End Class
