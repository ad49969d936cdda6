Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Windows.Forms
Imports DevExpress
Imports DevExpress.Data
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Partial Public Class Remitos
    Inherits DevExpress.XtraEditors.XtraForm

    '  Subrutinas del formulario
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' para que guarde los datos que está editando en grid
        CaptionBotonera = e.Button.Caption     ' esta variable/propiedad se usa sólo para saber si se canceló o no
        ' Closes the active cell editor before any button is handled, so no cell is left in edit
        ' mode when the form closes. Cancelar and Salir drop the row being edited; the other
        ' buttons save it first, and stop if it is not valid.
        GridViewITEMS.CloseEditor()
        If e.Button.Caption = "Cancelar" OrElse e.Button.Caption = "Salir" Then
            GridViewITEMS.CancelUpdateCurrentRow()
        ElseIf Not GridViewITEMS.UpdateCurrentRow() Then
            Exit Sub
        End If
        Select Case e.Button.Caption
            Case "Generar y Cerrar"   ' para guardar el comprobante y cerrar
                m_cambios = True
                m_confirmar = False
                m_guardar = True
                Me.Close()
            Case "Cancelar", "Salir"
                m_cambios = False
                m_confirmar = False
                m_guardar = False
                Me.Close()
            ' Sets the same flags as "Generar y Cerrar"; only CaptionBotonera tells the two apart.
            Case "Imprimir Remito"   ' para guardar el comprobante y cerrar
                m_cambios = True
                m_confirmar = False
                m_guardar = True
                Me.Close()
            Case "Anular Remito"
                If DevExpress.XtraEditors.XtraMessageBox.Show("Desea anular el remito actual ?", "Anular remito", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' Voids the note in row 0 of tbl, so tbl must hold the loaded note. The form
                    ' stays open and the close flags are left unchanged.
                    If Not EJECUTAR_SQL("update [REM] set ANULADA_B=1 where ID_REM=" & tbl.Rows(0)("ID_REM")) Then
                        DevExpress.XtraEditors.XtraMessageBox.Show("No se pudo anular el remito.", "Anular remito", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    BOTONERA.Properties.Buttons(2).Visible = False
                    txtAnulada.Visible = True
                Else
                    Exit Sub
                End If
            ' Unknown captions change no flag but have already overwritten CaptionBotonera.
            Case Else    ' se escribió algo desconocido
                Exit Sub
        End Select

    End Sub

    Private Sub EMITIR_REMITO()
        Me.Cursor = Cursors.WaitCursor
        System.Threading.Thread.Sleep(1500)
        With My.Forms.Reportes            ' emito el comprobante 
            .RPT_Name = PathRPT & "RemitoInterno.rpt"
            .RPT_FiltroSQL = "{VISTA_REM.ID_REM}=" & IdNexoItemLocal
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            ' Reportes splits these on "&" and "=", so none of the values may contain "&". NRO_REM
            ' joins both numbers, e.g. "0001" and "00001234" give "0001 - 00001234".
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&NRO_REM=" & txtNroTalonario.Text & " - " & txtNroComprobante.Text & "&EMPRESA_DETALLE=" & msLinea1 & vbCrLf & msLinea2 & vbCrLf & msLinea3

            .ShowDialog()
            ' Disposing the default instance makes the next My.Forms.Reportes access build a new
            ' form, so fields set here do not carry over.
            .Dispose()
        End With
        Me.Cursor = Cursors.Default
    End Sub

    'Restringe el número máximo de items por comprobante a 14
    Private Sub GridViewITEMS_ShowingEditor(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridViewITEMS.ShowingEditor
        Dim view As GridView = TryCast(sender, GridView)
        Dim nRowCount As Integer = view.RowCount
        ' Only the new-item row is blocked, and only once RowCount exceeds 15; existing rows stay
        ' editable.
        If (nRowCount - 1) > 14 And view.IsNewItemRow(view.FocusedRowHandle) = True Then
            If DevExpress.XtraEditors.XtraMessageBox.Show("Superó los items por comprobante, emita este comprobante y genere uno nuevo.", "Carga Comprobante", MessageBoxButtons.OK, MessageBoxIcon.Information) = DialogResult.OK Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

End Class   ' del formulario
