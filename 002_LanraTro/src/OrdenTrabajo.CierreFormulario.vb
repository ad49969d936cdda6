' On form close, releases the "OT" control number shown in txtCONTROL, clears FG and resets the
' global EnNegro flag.
Imports System.Data.SqlClient

Partial Public Class OrdenTrabajo
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub OrdenTrabajo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every completed close, whatever triggered it.
        Sis_ControlNum.LIBERAR_NUM("OT", txtCONTROL.Text)
        FG = Nothing
        USR_VariablesGlobalesProyecto.EnNegro = False
    End Sub

End Class
