Public Class FiltroGrillaInspecciones
    ''' <summary>
    ''' Stays False until Load has set the default option, so the change event raised meanwhile
    ''' does not build or run a query.
    ''' </summary>
    Dim Armar As Boolean = False

    Public Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        ARMAR_CONSULTA()
    End Sub

    ''' <summary>
    ''' Rebuilds VistaSQL and TituloVentana from the radio group, then refreshes the grid. Index 0
    ''' (pending inspections) is also the option for which the grid refresh asks CloudConnect to
    ''' download new ones first, as for the proformas.
    ''' </summary>
    Sub ARMAR_CONSULTA()
        If Armar = False Then Exit Sub

        VistaSQL = "SELECT * FROM [INSPECCIONES]"
        Select Case RadioGroup1.SelectedIndex
            Case 0
                TituloVentana = "Inspecciones (Sólo Pendientes)"
                VistaSQL &= " WHERE PRESUPUESTADA = 0"
            Case 1
                TituloVentana = "Inspecciones (Sólo Presupuestadas)"
                VistaSQL &= " WHERE PRESUPUESTADA <> 0"
            Case Else
                TituloVentana = "Inspecciones - Todas"
        End Select
        VistaSQL &= " ORDER BY REFERENCIA DESC"

        btnBUSCAR_Click(Nothing, Nothing)
    End Sub

    Public Sub btnBUSCAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBUSCAR.Click
        GrillaPanel.Refrescar_Click(Nothing, Nothing)
        GrillaPanel.Text = TituloVentana
    End Sub

    Private Sub FiltroGrillaInspecciones_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RadioGroup1.SelectedIndex = 0
        Armar = True
        ARMAR_CONSULTA()
    End Sub
End Class
