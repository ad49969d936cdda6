Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraCharts
Imports DevExpress.XtraScheduler
Partial Public Class Remitos
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' FormClosed fires however the form is closed, so the number is released and the shared state
    ''' is reset whether the note was saved or dropped.
    ''' </summary>
    Private Sub Remitos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The release runs before the resets below. If this call throws, FG and EnNegro are left
        ' as they were.
        Sis_ControlNum.LIBERAR_NUM("REM", txtCONTROL.Text)
        ' si habia pedido que me salvara de cosas raras en mi creacion lo limpio
        FG = Nothing
        'y despues me aseguro
        USR_VariablesGlobalesProyecto.EnNegro = False
    End Sub

End Class
