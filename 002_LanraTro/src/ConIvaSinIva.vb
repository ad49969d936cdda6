' Edits the focused item's unit price in the Presupuestos grid, either with or without a fixed 21%
' tax, and writes the with-tax value back. Load treats PUNIT as the with-tax price and derives the
' net price from it. Each textbox recomputes the other when it loses focus. GUARDAR and CERRAR set
' m_cancelar before closing so FormClosing lets the close through.
Imports DevExpress.XtraEditors.Controls
Public Class ConIvaSinIva

    ''' <summary>
    ''' Tax rate as a percentage, so the factor is 1.21: a PUNIT of 121 shows 100 without tax.
    ''' </summary>
    Dim IvaPre As Double = 21

    Dim m_cancelar As Boolean = False

    Private Sub ConIvaSinIva_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any user close not started by CERRAR or GUARDAR, including the title-bar button, is cancelled
        ' here.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub ConIvaSinIva_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                Call GUARDAR()
            Case Keys.F12
                Call CERRAR()
        End Select
    End Sub

    Private Sub ConIvaSinIva_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Double result is converted implicitly to text, and 121 / 1.21 gives "100".
        txtSinIva.Text = Presupuestos.GridViewITEMS.GetFocusedRowCellValue("PUNIT") / (1 + (IvaPre / 100))
        txtConIva.Text = Presupuestos.GridViewITEMS.GetFocusedRowCellValue("PUNIT")

        'Selecciono el texto que contiene SIN IVA para que pueda ser escrito
        txtSinIva.Focus()
        txtSinIva.SelectAll()
    End Sub


    Private Sub ACTUALIZAR_IMPORTES()
        If txtSinIva.Text <> "" And txtConIva.Text <> "" Then Exit Sub
    End Sub

    Private Sub txtSinIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSinIva.LostFocus
        ' Relies on implicit string-to-number conversion, so empty or non-numeric text throws
        ' here.
        txtConIva.Text = txtSinIva.Text * (1 + (IvaPre / 100))
    End Sub
    Private Sub txtConIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConIva.LostFocus
        txtSinIva.Text = txtConIva.Text / (1 + (IvaPre / 100))
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim Tag As String = e.Button.Caption
        Select Case Tag
            ' Buttons are matched by caption text, so changing a caption breaks this dispatch.
            Case "(F11) Confirmar y Cerrar"
                Call GUARDAR()

            Case "(F12) Salir"
                Call CERRAR()
        End Select
    End Sub
    Private Sub BOTONERA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BOTONERA.KeyDown
        Select Case e.KeyCode
            ' Key code 13 is Enter.
            Case 13
                Call GUARDAR()

        End Select
    End Sub
    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub
    Private Sub GUARDAR()
        ' The net-price box may still have focus, so its LostFocus has not fired yet. Recomputing
        ' here keeps a just-typed net price from being lost.
        If txtSinIva.ContainsFocus Then txtConIva.Text = txtSinIva.Text * (1 + (IvaPre / 100))
        ' Only the with-tax price is stored back to PUNIT.
        Presupuestos.GridViewITEMS.SetFocusedRowCellValue("PUNIT", txtConIva.Text)

        ' Must be set before Close, or FormClosing cancels the close.
        m_cancelar = True
        Me.Close()
    End Sub
End Class
