Public Class FiltroGrillaPresupuestos
    ''' <summary>
    ''' Stays False until Load has set the default options, so the change events raised meanwhile do
    ''' not build or run a query.
    ''' </summary>
    Dim Armar As Boolean = False

    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        ARMAR_CONSULTA()
    End Sub

    Private Sub RadioGroup2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup2.SelectedIndexChanged
        ARMAR_CONSULTA()
    End Sub

    Private Sub RadioGroup3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup3.SelectedIndexChanged
        ARMAR_CONSULTA()
    End Sub

    ''' <summary>
    ''' Rebuilds VistaSQL and TituloVentana from the three radio groups, then refreshes the grid.
    ''' </summary>
    Sub ARMAR_CONSULTA()
        If Armar = False Then Exit Sub

        VistaSQL = "SELECT * FROM [VISTA PRE]"

        ' This first filter always opens the WHERE clause, so every later filter can start with
        ' AND. "Todos" uses ID_PRE <> 0 as a condition that keeps every row.
        Select Case Me.RadioGroup1.SelectedIndex
            Case 0
                TituloVentana = "Presupuestos (Sólo Abiertos)"
                VistaSQL += " WHERE CERRADO_B <> 1"
            Case 1
                TituloVentana = "Presupuestos (Sólo Cerrados)"
                VistaSQL += " WHERE CERRADO_B = 1"
            Case Else
                TituloVentana = "Presupuestos (Todos)"
                VistaSQL += " WHERE ID_PRE <> 0"
        End Select

        Select Case Me.RadioGroup2.SelectedIndex
            Case 0
                TituloVentana += ",(Sin Anular)"
                VistaSQL += " AND ANULADA_B <> 1"
            Case 1
                TituloVentana += ",(Sólo Anulados)"
                VistaSQL += " AND ANULADA_B = 1"
        End Select

        Select Case Me.RadioGroup3.SelectedIndex
            Case 0
                TituloVentana += ",(Con OT)"
                VistaSQL += " AND OT_B = 1"
            Case 1
                TituloVentana += ",(Sin OT)"
                VistaSQL += " AND OT_B <> 1"
        End Select

        ' The grid is refreshed through the button handler, even though the button is hidden.
        Me.btnBUSCAR_Click(Nothing, Nothing)
    End Sub

    Sub btnBUSCAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBUSCAR.Click
        GrillaPanel.Refrescar_Click(Nothing, Nothing)
        GrillaPanel.Text = TituloVentana
    End Sub

    ''' <summary>
    ''' Defaults are set while Armar is False, then a single query is built. They are the same
    ''' options the menu entries set when they open the list.
    ''' </summary>
    Private Sub FiltroGrillaPresupuestos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.RadioGroup1.SelectedIndex = 0
        Me.RadioGroup2.SelectedIndex = 0
        Me.RadioGroup3.SelectedIndex = 2

        Armar = True
        ARMAR_CONSULTA()
    End Sub
End Class
