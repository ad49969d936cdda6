' A date-range filter dialog for a withholdings report. On load, both date boxes are set from the
' server date. F11 or the Guardar button validates the range, writes a report selection formula
' into txtFiltro and a subtitle into txtSubtitulo, and closes with mbCancelar False. F12 or Salir
' closes with mbCancelar True. m_cancelar tells FormClosing when one of these two routines is
' doing the closing.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Public Class RPT_FiltroRetenciones
    ''' <summary>
    ''' Set True only by CERRAR and GUARDAR just before Me.Close; while it stays False, FormClosing
    ''' cancels user closes.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Private Sub RPT_FiltroRetenciones_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is blocked until CERRAR or GUARDAR sets m_cancelar, so the window's close box
        ' and Alt+F4 do nothing.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        ElseIf m_cancelar = False Then
            mbCancelar = True
        End If
    End Sub

    Private Sub RPT_FiltroRetenciones_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11 : GUARDAR()
            Case Keys.F12 : CERRAR()
        End Select
    End Sub

    Private Sub RPT_FiltroRetenciones_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim nFECHAS As New KRN_FuncionesGenerales.FuncionesGenerales

        ' Both boxes start on the same server date, so the default range covers a single day.
        Me.txtDesde.EditValue = FORMATO_FECHA((nFECHAS.DEVOLVER_FECHA_SERVER(False)))
        Me.txtHasta.EditValue = FORMATO_FECHA((nFECHAS.DEVOLVER_FECHA_SERVER(False)))
        nFECHAS = Nothing

        Me.txtDesde.Select()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatch matches the exact caption text, so changing a caption in the designer leaves
        ' that button doing nothing.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar" : Me.GUARDAR()
            Case "(F12) Salir" : Me.CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        mbCancelar = True
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        Dim SQL_ANO_DES As String
        Dim SQL_ANO_HAS As String
        Dim SQL_MES_DES As String
        Dim SQL_MES_HAS As String
        Dim SQL_DIA_DES As String
        Dim SQL_DIA_HAS As String

        Dim sErrNG_FECHAS As Boolean = False

        ' These checks run only while PANEL_FECHAS is visible. They reject an empty box or a Hasta
        ' earlier than Desde, refocus the box and keep the form open.
        If Me.PANEL_FECHAS.Visible Then
            If Me.txtDesde.Text = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar una fecha de inicio.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.txtDesde.Select()
                Exit Sub
            End If
            If Me.txtHasta.Text = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar una fecha de finalización.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.txtHasta.Select()
                Exit Sub
            End If

            ' Equal dates pass, giving a one-day range.
            If CDate(Me.txtHasta.Text) < CDate(Me.txtDesde.Text) Then
                DevExpress.XtraEditors.XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.txtDesde.Select()
                Exit Sub
            End If
        End If
        Dim lFILTRO As String
        lFILTRO = ""

        Dim lSubtitulo As String
        lSubtitulo = ""

        SQL_ANO_DES = CDate(Me.txtDesde.Text).Year.ToString
        SQL_MES_DES = CDate(Me.txtDesde.Text).Month.ToString
        SQL_DIA_DES = CDate(Me.txtDesde.Text).Day.ToString
        SQL_ANO_HAS = CDate(Me.txtHasta.Text).Year.ToString
        SQL_MES_HAS = CDate(Me.txtHasta.Text).Month.ToString
        SQL_DIA_HAS = CDate(Me.txtHasta.Text).Day.ToString

        ' Format "yyyy,M,d" turns 5 March 2024 into Date(2024,3,5), and both bounds are inclusive.
        lFILTRO = lFILTRO & "{RETENCIONES_RECIBIDAS.FECHA_OPER}>=Date(" & Format(CDate(Me.txtDesde.Text), "yyyy,M,d") & ") AND {RETENCIONES_RECIBIDAS.FECHA_OPER}<=Date(" & Format(CDate(Me.txtHasta.Text), "yyyy,M,d") & ") "
        lSubtitulo = lSubtitulo & "Período ( " & Me.txtDesde.Text & " hasta " & Me.txtHasta.Text & ";"

        Me.txtFiltro.Text = lFILTRO
        ' With boxes showing 01/03/2024 and 05/03/2024, the subtitle becomes "(Período (
        ' 01/03/2024 hasta 05/03/2024;)".
        lSubtitulo = "(" & lSubtitulo & ")"
        Me.txtSubtitulo.Text = lSubtitulo

        ' mbCancelar False marks the filter as accepted, and m_cancelar True lets FormClosing
        ' permit this close.
        mbCancelar = False
        m_cancelar = True
        Me.Close()
    End Sub

End Class
