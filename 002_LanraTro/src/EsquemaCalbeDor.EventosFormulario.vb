' Form showing schematic tab pages of check boxes, each tagged with an item code. On load, every
' check box found directly on a tab page gets click, value-change and hover handlers, and then
' CARGAR_ITEMS_DEL_PRESUPUESTO is called. Ticking a box passes its tag and checked state to
' SELECCION_ITEM, and hovering builds a description tooltip looked up by that tag. Picture clicks
' switch tab pages, and the button bar either runs ASIGNAR_ITEMS and closes or just closes.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing

Partial Public Class EsquemaCalbeDor
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each picture selects the tab page at a fixed index, so reordering the pages changes which
    ''' picture opens which page.
    ''' </summary>
    Private Sub PictureEdit1_Click(sender As System.Object, e As System.EventArgs) Handles PictureEdit1.Click
        SOLAPAS_ESQUEMA.SelectedTabPage = SOLAPAS_ESQUEMA.TabPages(0)
    End Sub

    Private Sub PictureEdit2_Click(sender As System.Object, e As System.EventArgs) Handles PictureEdit2.Click
        SOLAPAS_ESQUEMA.SelectedTabPage = SOLAPAS_ESQUEMA.TabPages(1)
    End Sub

    Private Sub PictureEdit3_Click(sender As System.Object, e As System.EventArgs) Handles PictureEdit3.Click
        SOLAPAS_ESQUEMA.SelectedTabPage = SOLAPAS_ESQUEMA.TabPages(2)
    End Sub

    Private Sub PictureEdit4_Click(sender As System.Object, e As System.EventArgs) Handles PictureEdit4.Click
        SOLAPAS_ESQUEMA.SelectedTabPage = SOLAPAS_ESQUEMA.TabPages(3)
    End Sub

    Private Sub BOTONERA_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim Boton As String = e.Button.Caption

        ' Buttons are told apart by caption text, so renaming a caption silently disables its
        ' action.
        Select Case Boton
            Case "Asignar Items"
                Call ASIGNAR_ITEMS()
                Call CERRAR()
            Case "(F12) Salir"
                Call CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        Me.Close()
    End Sub

    Private Sub EsquemaCalbeDor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ch As CheckEdit

        For Each pag As DevExpress.XtraTab.XtraTabPage In SOLAPAS_ESQUEMA.TabPages
            ' Only direct children of each page are scanned, so check boxes nested inside panels
            ' or group boxes get no handlers.
            For Each miControl In pag.Controls
                If TypeOf miControl Is DevExpress.XtraEditors.CheckEdit Then
                    ch = TryCast(miControl, DevExpress.XtraEditors.CheckEdit)
                    AddHandler ch.MouseClick, AddressOf myClickHandler
                    AddHandler ch.EditValueChanged, AddressOf myEditValueChangedHandler
                    AddHandler ch.MouseHover, AddressOf myMouseHoverHandler
                End If
            Next
        Next
        Call CARGAR_ITEMS_DEL_PRESUPUESTO()
    End Sub

    Private Sub myMouseHoverHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ch As CheckEdit = CType(sender, CheckEdit)
        ' The description is looked up from CARGA RAPIDA, matching the check box tag against the
        ' CODIGO column.
        Dim Descr As String = USR_SQL.DEVOLUCION_PRIMARIA("CARGA RAPIDA", "CODIGO", "ITEM", CStr(ch.Tag), True)

        Dim itm As New ToolTipItem()
        itm.Image = My.Resources.Lupa32

        ' Index 3 keeps the magnifier image and the plain description. Indexes 4, 5 and 6 each
        ' prefix an action label and swap the image, and any other index behaves like 3.
        Select Case ch.Properties.ImageIndexChecked
            Case 3
            Case 4
                Descr = "REPARAR -> " & Descr
                itm.Image = My.Resources.R32
            Case 5
                Descr = "CAMBIAR -> " & Descr
                itm.Image = My.Resources.C32
            Case 6
                Descr = "CAMBIAR Y REPARAR -> " & Descr
                itm.Image = My.Resources.CYR32
        End Select
        lblDescripcionParte.Text = Descr

        Dim superTip As New SuperToolTip()
        Dim superTipTitleItem As New ToolTipTitleItem()
        superTipTitleItem.Text = "Descripción"
        itm.Text = Descr

        superTip.Items.Add(superTipTitleItem)
        superTip.Items.Add(itm)

        ' The previous tooltip is disposed only after the new one is assigned, so repeated hovers
        ' don't leave old tooltips undisposed.
        Dim oldTip As SuperToolTip = ch.SuperTip
        ch.SuperTip = superTip
        If oldTip IsNot Nothing Then oldTip.Dispose()
    End Sub

    Private Sub myEditValueChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ch As CheckEdit = CType(sender, CheckEdit)
        Call SELECCION_ITEM(CStr(ch.Tag), ch.Checked)
    End Sub

    Private Sub PictureEdit7_Click(sender As System.Object, e As System.EventArgs) Handles PictureEdit7.Click
        SOLAPAS_ESQUEMA.SelectedTabPage = SOLAPAS_ESQUEMA.TabPages(4)
    End Sub

    ''' <summary>
    ''' Returns True when at least one row links IdArticuloSeleccionado to IdPreRepuestos. The
    ''' package items table is queried while AbmPaquetes is open, and the budget items table
    ''' otherwise.
    ''' </summary>
    Private Function EXISTE_ITEM_PRESUPUESTO() As Boolean
        If EstaAbierto(AbmPaquetes) Then
            If USR_SQL.CANTIDAD_REGISTROS("Select ID_PAQ,ID_ARTICULO from [PAQ ITEMS] WHERE ID_PAQ=" & IdPreRepuestos & " AND ID_ARTICULO=" & IdArticuloSeleccionado) > 0 Then
                Return True
            Else
                Return False
            End If
        Else
            If USR_SQL.CANTIDAD_REGISTROS("Select ID_PRE,ID_ARTICULO from [PRE ITEMS] WHERE ID_PRE=" & IdPreRepuestos & " AND ID_ARTICULO=" & IdArticuloSeleccionado) > 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function
End Class
