Public Class FiltroGrillaArticulos
    ''' <summary>
    ''' Stays False while Load sets the default options, so their change events run no search.
    ''' </summary>
    Dim Armar As Boolean = False

    ''' <summary>
    ''' Builds VistaSQL and TituloVentana from the three radio groups and refreshes the grid. The
    ''' item type is the prefix the item screens give ARTICULO: R- labour, C- parts (KARDEX_B tells
    ''' inventory from non-inventory), M- mechanics, S- services and O- other concepts.
    ''' GrillaPanel reads the same indices to choose the screen that opens a row.
    ''' </summary>
    Public Sub btnBUSCAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBUSCAR.Click
        VistaSQL = "SELECT * FROM [VISTA ARTICULOS] WHERE ID_ARTICULO <> 0"

        Select Case RadioGroupTIPO_ITEM.SelectedIndex
            Case 1
                TituloVentana = "Items de Mano de Obra"
                VistaSQL &= " AND ARTICULO LIKE 'R-%'"
            Case 2
                VistaSQL &= " AND ARTICULO LIKE 'C-%'"
                Select Case RadioGroup_INVENTARIO.SelectedIndex
                    Case 0
                        TituloVentana = "Items de Inventario"
                        VistaSQL &= " AND KARDEX_B = 1"
                    Case 1
                        TituloVentana = "Items No de Inventario"
                        VistaSQL &= " AND KARDEX_B <> 1"
                    Case Else
                        TituloVentana = "Items de Repuestos"
                End Select
            Case 3
                TituloVentana = "Items de Mecánica"
                VistaSQL &= " AND ARTICULO LIKE 'M-%'"
            Case 4
                TituloVentana = "Items Servicios"
                VistaSQL &= " AND ARTICULO LIKE 'S-%'"
            Case 5
                TituloVentana = "Items de Otros Conceptos"
                VistaSQL &= " AND ARTICULO LIKE 'O-%'"
            Case Else
                TituloVentana = "Artículos"
        End Select

        Select Case RadioGroup_VIGENTE.SelectedIndex
            Case 1
                TituloVentana &= " (Sólo Vigentes)"
                VistaSQL &= " AND BAJA_B <> 1"
            Case 2
                TituloVentana &= " (Sólo de Baja)"
                VistaSQL &= " AND BAJA_B = 1"
            Case Else
                TituloVentana &= " - Todos"
        End Select

        VistaSQL &= " ORDER BY ARTICULO"

        GrillaPanel.Refrescar_Click(Nothing, Nothing)
        GrillaPanel.Text = TituloVentana
    End Sub

    ''' <summary>
    ''' A change searches only when the menu is not setting several options in a row
    ''' (mbBuscaGrillaRepuestos False); the menu then runs one search itself.
    ''' </summary>
    Private Sub BUSCAR_SI_CORRESPONDE()
        RadioGroup_INVENTARIO.Visible = (RadioGroupTIPO_ITEM.SelectedIndex = 2)
        If Armar And mbBuscaGrillaRepuestos Then btnBUSCAR_Click(Nothing, Nothing)
    End Sub

    Private Sub RadioGroupTIPO_ITEM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupTIPO_ITEM.SelectedIndexChanged
        BUSCAR_SI_CORRESPONDE()
    End Sub

    Private Sub RadioGroup_VIGENTE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup_VIGENTE.SelectedIndexChanged
        BUSCAR_SI_CORRESPONDE()
    End Sub

    Private Sub RadioGroup_INVENTARIO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup_INVENTARIO.SelectedIndexChanged
        BUSCAR_SI_CORRESPONDE()
    End Sub

    ''' <summary>
    ''' Options a menu entry already set before the form loaded are kept; the rest get the
    ''' defaults of the plain "Artículos - Todos" list. No search runs here: the list already holds
    ''' the query its menu entry set.
    ''' </summary>
    Private Sub FiltroGrillaArticulos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If RadioGroupTIPO_ITEM.SelectedIndex < 0 Then RadioGroupTIPO_ITEM.SelectedIndex = 0
        If RadioGroup_VIGENTE.SelectedIndex < 0 Then RadioGroup_VIGENTE.SelectedIndex = 0
        If RadioGroup_INVENTARIO.SelectedIndex < 0 Then RadioGroup_INVENTARIO.SelectedIndex = 2
        RadioGroup_INVENTARIO.Visible = (RadioGroupTIPO_ITEM.SelectedIndex = 2)
        Armar = True
    End Sub
End Class
