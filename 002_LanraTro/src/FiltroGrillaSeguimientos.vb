''' <summary>
''' Lets the user filter follow-up records by date range and by attending user through two radio
''' groups, and rebuilds the query whenever either selection changes or the form loads.
''' ARMAR_CONSULTA writes the SELECT text into VistaSQL and the caption into TituloVentana, then
''' calls btnBUSCAR_Click, which refreshes GrillaPanel and gives it that caption. Pressing the
''' search button on its own reuses whatever VistaSQL and TituloVentana the last rebuild left.
''' </summary>
Public Class FiltroGrillaSeguimientos

    Public Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        ARMAR_CONSULTA()
    End Sub

    Sub ARMAR_CONSULTA()
        Dim SubFUNC As New KRN_FuncionesGenerales.FuncionesGenerales

        ' Rows already concretized or suspended are excluded in every case, and each date or user
        ' filter below is appended with AND.
        VistaSQL = "SELECT * FROM [VISTA SEGUIMIENTOS] " _
        & "WHERE CONCRETADO_B <> 1 AND SUSPENDIDO_B <> 1 "
        Select Case RadioGroup1.SelectedIndex
            Case 0 'Seguimientos de Hoy
                TituloVentana = "Seguimientos (Sólo los de hoy)"
                VistaSQL = VistaSQL & " AND FECHA_SEG = '" & FORMATO_FECHA(SubFUNC.DEVOLVER_FECHA_SERVER(False)) & "'"
            Case 1 'Seguimientos de proximos 5 dias
                TituloVentana = "Seguimientos (Próx.5 días)"
                ' Both bounds are inclusive, so with a server date of the 10th, rows dated the
                ' 10th through the 15th match, which is six calendar days.
                VistaSQL = VistaSQL & " AND FECHA_SEG >= '" & FORMATO_FECHA(SubFUNC.DEVOLVER_FECHA_SERVER(False)) & "'" _
                                    & " AND FECHA_SEG <= '" & FORMATO_FECHA(DateAdd(DateInterval.Day, 5, SubFUNC.DEVOLVER_FECHA_SERVER(False))) & "'"
            Case 2 'Seguimientos Pendientes
                TituloVentana = "Seguimientos (Sólo Pendientes)"
                ' Pending uses <= so today is included, while the overdue case below uses < and
                ' leaves today out.
                VistaSQL = VistaSQL & " AND FECHA_SEG <= '" & FORMATO_FECHA(SubFUNC.DEVOLVER_FECHA_SERVER(False)) & "'"
            Case 3
                TituloVentana = "Seguimientos (Sólo Vencidos)"
                VistaSQL = VistaSQL & " AND FECHA_SEG < '" & FORMATO_FECHA(SubFUNC.DEVOLVER_FECHA_SERVER(False)) & "'"
            Case 4 'Todas las Seguimientos
                ' No date condition is added, so only the concretized and suspended exclusions
                ' apply.
                TituloVentana = "Seguimientos (Los de Hoy, Pendientes y Vencidos)"
        End Select

        'Filtro de Usuario
        Select Case RadioGroup2.SelectedIndex
            ' Restricts rows to those whose ID_ATIENDE equals the active user's id; any index
            ' other than 0 or 1 adds neither a filter nor a title suffix.
            Case 0
                TituloVentana = TituloVentana & ", Sólo seguimientos de " & msUsuarioActivo.ToUpper
                VistaSQL &= " AND ID_ATIENDE=" & IdUsuarioActivo
            Case 1
                TituloVentana = TituloVentana & ", Seguimientos de todos los Usuarios"
        End Select

        btnBUSCAR_Click(Nothing, Nothing)
        SubFUNC = Nothing
    End Sub


  
    Public Sub btnBUSCAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBUSCAR.Click
        GrillaPanel.Refrescar_Click(Nothing, Nothing)
        GrillaPanel.Text = TituloVentana
    End Sub

    Private Sub FiltroGrillaSeguimientos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the index fires RadioGroup1_SelectedIndexChanged when it differs, which already
        ' rebuilds the query; the explicit call below still builds it when the index was already
        ' 1.
        RadioGroup1.SelectedIndex = 1

        ARMAR_CONSULTA()
    End Sub

    Private Sub RadioGroup2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup2.SelectedIndexChanged
        ARMAR_CONSULTA()
    End Sub
End Class
