' Lets the user pick one of six item types from a radio group, shows a matching icon, and then
' opens the editing form for that type as a dialog. The user confirms with F11 or the button bar,
' and leaves with F12. Closing through the window's own close box is blocked, because only CERRAR
' and GUARDAR set m_cancelar, the flag FormClosing checks before allowing the close. GUARDAR waits
' for the chosen editor dialog to return before closing this form.
Imports DevExpress.XtraEditors.Controls
Public Class AbmSelectorItem
    ''' <summary>
    ''' Stays False until CERRAR or GUARDAR sets it, so user-initiated closes are cancelled until
    ''' then.
    ''' </summary>
    Private m_cancelar As Boolean = False
    Private Sub AbmSelectorItem_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'anula el cierre de la ventana (si se presiono el boton de la VENTANA)
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True '<-- anula el cierre de la ventana
        End If
    End Sub

    Private Sub AbmSelectorItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'invoca a los metodos que recubren la funcionalidad de un boton
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub

    Private Sub RadioGroupTIPO_ITEM_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroupTIPO_ITEM.SelectedIndexChanged
        ' The radio order differs from the image list order: index 1 shows image 3 and index 5
        ' shows image 1. An index of -1 matches no case and leaves the picture unchanged.
        Select Case RadioGroupTIPO_ITEM.SelectedIndex
            Case 0
                PictureBox1.Image = ImageListITEMS32x32.Images.Item(0)
            Case 1
                PictureBox1.Image = ImageListITEMS32x32.Images.Item(3)
            Case 2
                PictureBox1.Image = ImageListITEMS32x32.Images.Item(2)
            Case 3
                PictureBox1.Image = ImageListITEMS32x32.Images.Item(4)
            Case 4
                PictureBox1.Image = ImageListITEMS32x32.Images.Item(5)
            Case 5
                PictureBox1.Image = ImageListITEMS32x32.Images.Item(1)
        End Select
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        'a traves del caption va llamando a los metodos correspondientes a cada boton
        Select Case e.Button.Caption
            Case "(F11) Seleccionar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub
    Private Sub CERRAR()
        'cierra el formulario: cancela los cambios hechos
        m_cancelar = True
        Me.Close()
    End Sub
    Private Sub GUARDAR()
        Dim indice As Integer = RadioGroupTIPO_ITEM.SelectedIndex
        ' With nothing selected, a warning is shown and the method exits before reaching Me.Close,
        ' so the form stays open for another choice.
        If indice < 0 Then
            If DevExpress.XtraEditors.XtraMessageBox.Show("Debe seleccionar un tipo de item para poder continuar.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
        ElseIf indice = 0 Then
            ' Each branch shows the editor modally and disposes it afterwards, so the next use
            ' starts from a fresh default instance.
            AbmItemsManoDeObra.ShowDialog()
            AbmItemsManoDeObra.Dispose()
        ElseIf indice = 1 Then
            AbmItemsNoInventario.ShowDialog()
            AbmItemsNoInventario.Dispose()
        ElseIf indice = 2 Then
            AbmItemsInventario.ShowDialog()
            AbmItemsInventario.Dispose()
        ElseIf indice = 3 Then
            AbmItemsMecanica.ShowDialog()
            AbmItemsMecanica.Dispose()
        ElseIf indice = 4 Then
            AbmItemsServicios.ShowDialog()
            AbmItemsServicios.Dispose()
        ElseIf indice = 5 Then
            AbmItemsOtrosCoceptos.ShowDialog()
            AbmItemsOtrosCoceptos.Dispose()
        End If
        ' This is reached after any editor dialog closes, whatever that dialog returned.
        m_cancelar = True
        Me.Close()
    End Sub
    Private Sub AbmSelectorItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form starts with no selection, so GUARDAR's check forces an explicit choice.
        RadioGroupTIPO_ITEM.SelectedIndex = -1
    End Sub
End Class
