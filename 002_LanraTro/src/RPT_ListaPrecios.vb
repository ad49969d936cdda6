' A form that sets up and launches the price-list report. On load it fills the list and category
' lookups through CARGAR_COMBOBOX and picks default radio choices. F11 or F12, and the matching
' button-bar buttons, call GENERAR or CERRAR. GENERAR chooses the report file and list number from
' RadioGroupTIPO, and builds a selection formula and subtitle from RadioGroupTP and the category
' lookup. It then hands the parameters to Reportes and shows it modally. CERRAR and FormClosing
' share m_cancelar, so a user close only succeeds through CERRAR.
Imports LanraTro.KRN_FuncionesComboBox

Public Class RPT_ListaPrecios

    Dim tbl As New DataTable("LISTA PRECIOS")
    Dim tblRubros As New DataTable("RUBROS")
    ''' <summary>
    ''' Stays False until CERRAR sets it, so closing with the window's close box is refused.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Private Sub RPT_ListaPrecios_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only user closes are cancelled; closes for any other CloseReason go through regardless
        ' of the flag.
        If e.CloseReason = CloseReason.UserClosing And Not m_cancelar Then e.Cancel = True
    End Sub
    Function CreateDataTableRubros(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblRubros, Me.GridLookUpEditRUBROS, "RUBROS", "ID_RUBRO", "RUBRO", "Rubros", False, Refrescar)
    End Function

    Private Sub RPT_ListaPrecios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateDataTableLISTAS(False)
        CreateDataTableRubros(False)
        ' Defaults are the category with ID 1, a single list (TIPO index 0) and C- inventory items
        ' only (TP index 2).
        Me.GridLookUpEditRUBROS.EditValue = 1
        Me.RadioGroupTIPO.SelectedIndex = 0
        Me.RadioGroupTP.SelectedIndex = 2
    End Sub
    Function CreateDataTableLISTAS(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(Me.tbl, Me.GridLookUpEditLISTAS, "VISTA LISTA PRECIOS", "ID_LP", "LISTA", "Lista", False, Refrescar)
    End Function

    ''' <summary>
    ''' Gives the same two actions as the button bar, so keyboard and buttons stay in step.
    ''' </summary>
    Private Sub RPT_ListaPrecios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F11 : GENERAR()
            Case Keys.F12 : CERRAR()
        End Select
    End Sub
    Private Sub CERRAR()
        m_cancelar = True : Me.Close()
    End Sub

    Private Sub GENERAR()
        Dim lnEmpresa As Integer
        Dim lsCriterio As String
        Me.Cursor = Cursors.WaitCursor

        ' Every report property is reset on each run before the dialog is shown.
        With Reportes
            If Me.RadioGroupTIPO.SelectedIndex = 0 Then
                lsCriterio = GridLookUpEditLISTAS.Text
                .RPT_Name = PathRPT & "ListaPreciosUnica.rpt"
                ' The list number is the leading number of the shown list text turned into an
                ' Integer, so a text like "3 - Taller" gives 3.
                lnEmpresa = CInt(Val(GridLookUpEditLISTAS.Text))
            Else
                lsCriterio = "(Las primeras 5 Listas de Descuento)"
                .RPT_Name = PathRPT & "ListaPrecios.rpt"
                ' When all lists are printed, this fixed value is sent as NRO_LISTA instead of a
                ' list number.
                lnEmpresa = 99
            End If

            ' Index 0 leaves the filter empty, and the other indexes use a '*' wildcard on the
            ' article prefix. For example, index 2 with category 4 ends as
            ' "{VISTA_ARTICULOS.ARTICULO} like 'C-*' AND {VISTA_ARTICULOS.KARDEX_B}=TRUE AND
            ' {VISTA_ARTICULOS.ID_RUBRO} = 4".
            Select Case Me.RadioGroupTP.SelectedIndex
                Case 0 : .RPT_FiltroSQL = ""
                Case 1 : .RPT_FiltroSQL = "{VISTA_ARTICULOS.ARTICULO} like 'R-*'" : lsCriterio &= " , Sólo items R- (Reparar o Mano de Obra)"
                Case 2 : .RPT_FiltroSQL = "{VISTA_ARTICULOS.ARTICULO} like 'C-*' AND {VISTA_ARTICULOS.KARDEX_B}=TRUE" : lsCriterio &= " , Sólo items C- (De Inventario)"
                Case 3 : .RPT_FiltroSQL = "{VISTA_ARTICULOS.ARTICULO} like 'M-*'" : lsCriterio &= " , Sólo items M- (Mecánica y Electricidad)"
                Case 4 : .RPT_FiltroSQL = "{VISTA_ARTICULOS.ARTICULO} like 'S-*'" : lsCriterio &= " , Sólo items S- (Servicios Varios)"
                Case 5 : .RPT_FiltroSQL = "{VISTA_ARTICULOS.ARTICULO} like 'O-*'" : lsCriterio &= " , Sólo items O- (Otros conceptos)"
            End Select

            ' The "N/A" display text means no category condition is added.
            If GridLookUpEditRUBROS.Text = "N/A" Then
                lsCriterio &= ", Todos los Rubros"
            Else
                ' AND is only prepended when a type condition already exists, so index 0 with
                ' category 4 yields just "{VISTA_ARTICULOS.ID_RUBRO} = 4".
                If .RPT_FiltroSQL = "" Then
                    .RPT_FiltroSQL = "{VISTA_ARTICULOS.ID_RUBRO} = " & GridLookUpEditRUBROS.EditValue
                Else
                    .RPT_FiltroSQL &= " AND {VISTA_ARTICULOS.ID_RUBRO} = " & GridLookUpEditRUBROS.EditValue
                End If
                lsCriterio &= " , Rubro: " & GridLookUpEditRUBROS.Text & ";"
            End If

            ' Parameters are one string of name=value pairs joined by '&'. PL1 to PL5 pair each
            ' list's LP value with its DESCUENTO for NRO 1 to 5, and CO1 to CO9 carry DESCUENTO
            ' for NRO 1 to 9. Each DEVOLUCION_PRIMARIA call is a separate lookup, 19 in all per
            ' run.
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&TITULO_EMPRESA=" & msTituloEmpresa & "&TITULO=Lista de Precios&SUBTITULO=" & lsCriterio & "" & _
                                "&PL1=" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "LP", "1", True) & " (" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "DESCUENTO", "1", True) & " %)" & _
                                "&PL2=" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "LP", "2", True) & " (" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "DESCUENTO", "2", True) & " %)" & _
                                "&PL3=" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "LP", "3", True) & " (" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "DESCUENTO", "3", True) & " %)" & _
                                "&PL4=" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "LP", "4", True) & " (" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "DESCUENTO", "4", True) & " %)" & _
                                "&PL5=" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "LP", "5", True) & " (" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "DESCUENTO", "5", True) & " %)" & _
                                "&CO1=" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "DESCUENTO", "1", True) & _
                                "&CO2=" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "DESCUENTO", "2", True) & _
                                "&CO3=" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "DESCUENTO", "3", True) & _
                                "&CO4=" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "DESCUENTO", "4", True) & _
                                "&CO5=" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "DESCUENTO", "5", True) & _
                                "&CO6=" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "DESCUENTO", "6", True) & _
                                "&CO7=" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "DESCUENTO", "7", True) & _
                                "&CO8=" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "DESCUENTO", "8", True) & _
                                "&CO9=" & DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "DESCUENTO", "9", True) & _
                                "&NRO_LISTA=" & lnEmpresa

            ' The report opens in dialog print mode with one copy.
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            .ShowDialog()
            ' Closing and disposing happen only after the modal dialog returns, and the cursor is
            ' restored after that.
            .Close() : .Dispose()
        End With
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatch matches the exact caption text, so changing a button's caption stops that
        ' button from working.
        Select Case e.Button.Caption
            Case "(F11) Generar Listado" : GENERAR()
            Case "(F12) Salir" : CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' The list lookup is only relevant for a single list. It is hidden when all lists are printed
    ''' and focused again when switching back.
    ''' </summary>
    Private Sub RadioGroupTIPO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupTIPO.SelectedIndexChanged
        If Me.RadioGroupTIPO.SelectedIndex = 0 Then
            Me.lblLista.Visible = True : Me.GridLookUpEditLISTAS.Visible = True : Me.GridLookUpEditLISTAS.Select()
        Else
            Me.lblLista.Visible = False : Me.GridLookUpEditLISTAS.Visible = False
        End If
    End Sub
End Class
