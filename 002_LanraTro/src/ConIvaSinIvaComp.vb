' Lets the user edit the unit price of the row focused in ComprobantesItem's ITEMS grid, shown
' both without and with that row's VAT rate. On load, letters A, X and M treat PUNIT as the net
' price and B and C as the gross price, and the other box is derived. Leaving either box
' recomputes the other. Saving writes the matching box back to PUNIT and then closes through
' CERRAR, which sets the flag that the FormClosing handler checks.
Imports DevExpress.XtraEditors.Controls

Public Class ConIvaSinIvaComp
    ''' <summary>
    ''' VAT rate as a percentage, read from PORC_IVA; 21 gives a factor of 1.21.
    ''' </summary>
    Private IvaItem As Double
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' Any user close not started by CERRAR is cancelled, so the title-bar close button and Alt+F4 leave
    ''' the dialog open; only F11, F12 or the buttons close it.
    ''' </summary>
    Private Sub ConIvaSinIvaComp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub ConIvaSinIvaComp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        IvaItem = ComprobantesItem.GridViewITEMS.GetFocusedRowCellValue("PORC_IVA")
        Select Case ComprobantesItem.txtLETRA.Text
            Case "A", "X", "M"
                txtSinIva.Text = ComprobantesItem.GridViewITEMS.GetFocusedRowCellValue("PUNIT")
                ' With PUNIT 100 and a rate of 21, the with-VAT box shows 121.
                txtConIva.Text = ComprobantesItem.GridViewITEMS.GetFocusedRowCellValue("PUNIT") * (1 + IvaItem / 100)
                txtSinIva.SelectAll()
            Case "B", "C"
                ' With PUNIT 121 and a rate of 21, the without-VAT box shows 100.
                txtSinIva.Text = ComprobantesItem.GridViewITEMS.GetFocusedRowCellValue("PUNIT") / (1 + IvaItem / 100)
                txtConIva.Text = ComprobantesItem.GridViewITEMS.GetFocusedRowCellValue("PUNIT")
                txtConIva.SelectAll()
        End Select
        Me.Text = Me.Text & " Iva (" & IvaItem & " %)"
    End Sub

    Private Sub ConIvaSinIvaComp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub ACTUALIZAR_IMPORTES()
        If Not txtSinIva.Text = "" And Not txtConIva.Text = "" Then
            Exit Sub
        End If

    End Sub

    Private Sub txtSinIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSinIva.LostFocus
        ' Keeps the with-VAT box consistent after the net price is edited.
        txtConIva.Text = txtSinIva.Text * (1 + IvaItem / 100)
    End Sub

    Private Sub txtConIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConIva.LostFocus
        txtSinIva.Text = txtConIva.Text / (1 + IvaItem / 100)
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim Text As String = e.Button.Caption
        ' Dispatch matches the button captions exactly, so renaming a caption stops that button
        ' from acting.
        Select Case Text
            Case "(F11) Confirmar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub BOTONERA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BOTONERA.KeyDown
        Select Case e.KeyCode
            ' Enter on the button bar saves, whichever button is focused.
            Case Keys.Enter
                GUARDAR()
        End Select
    End Sub

    Private Sub CERRAR()
        ' Must be set before Close, or FormClosing cancels the close.
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        ' An edit in the focused box has not fired LostFocus yet, so its handler is called
        ' directly to sync both boxes before writing back.
        If txtSinIva.ContainsFocus Then
            txtSinIva_LostFocus(txtSinIva, EventArgs.Empty)
        ElseIf txtConIva.ContainsFocus Then
            txtConIva_LostFocus(txtConIva, EventArgs.Empty)
        End If
        ' Uses the same letter mapping as Load, so PUNIT keeps its net or gross meaning.
        Select Case ComprobantesItem.txtLETRA.Text
            Case "A", "X", "M"
                ComprobantesItem.GridViewITEMS.SetFocusedRowCellValue("PUNIT", txtSinIva.Text)
            Case "B", "C"
                ComprobantesItem.GridViewITEMS.SetFocusedRowCellValue("PUNIT", txtConIva.Text)
        End Select
        CERRAR()
    End Sub
End Class
