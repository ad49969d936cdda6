Public Class FiltroGrillaEntidades
    ''' <summary>
    ''' Stays False until Load has set the default option, so the change event raised meanwhile
    ''' does not build or run a query.
    ''' </summary>
    Dim Armar As Boolean = False

    Public Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        ARMAR_CONSULTA()
    End Sub

    ''' <summary>
    ''' Rebuilds VistaSQL and TituloVentana for the suppliers or the customers list, as EsProveedor
    ''' says, then refreshes the grid.
    ''' </summary>
    Sub ARMAR_CONSULTA()
        If Armar = False Then Exit Sub

        ' Clientes and Proveedores share the grid "Entidades"; only EsProveedor tells them apart.
        If EsProveedor Then
            TituloVentana = "Proveedores"
            VistaSQL = "SELECT * FROM [VISTA ENTIDADES] WHERE TIPO_ENTIDAD='Proveedor'"
        Else
            TituloVentana = "Clientes"
            VistaSQL = "SELECT * FROM [VISTA ENTIDADES] WHERE TIPO_ENTIDAD='Cliente'"
        End If

        Select Case RadioGroup1.SelectedIndex
            Case 0
                TituloVentana &= " (Sólo Activos)"
                VistaSQL &= " AND ACTIVO_B = 1"
            Case 1
                TituloVentana &= " (Sólo Inactivos)"
                VistaSQL &= " AND ACTIVO_B <> 1"
            Case 2
                TituloVentana &= " - Todos"
        End Select

        VistaSQL &= " ORDER BY ENTIDAD"

        btnBUSCAR_Click(Nothing, Nothing)
    End Sub

    Public Sub btnBUSCAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBUSCAR.Click
        GrillaPanel.Refrescar_Click(Nothing, Nothing)
        GrillaPanel.Text = TituloVentana
    End Sub

    ''' <summary>
    ''' The list opens with every entity, as the menu entries that load it say ("- Todos").
    ''' </summary>
    Private Sub FiltroGrillaEntidades_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RadioGroup1.SelectedIndex = 2
        Armar = True
        ARMAR_CONSULTA()
    End Sub
End Class
