''' <summary>
''' Collects a date range for the earnings report and turns it into a selection formula and a
''' subtitle, left in txtFiltro and txtSubtitulo for the caller. F11 or the Guardar button runs
''' GUARDAR, and F12 or Salir runs CERRAR. Both set m_cancelar before Close so FormClosing lets the
''' form go. mbCancelar ends False only after a validated GUARDAR, which tells the caller whether to
''' use the filter.
''' </summary>
Public Class RPT_FiltroGanancias
    ''' <summary>
    ''' Stays False until CERRAR or GUARDAR runs, and FormClosing blocks user closes while it is
    ''' False.
    ''' </summary>
    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' Every user close is cancelled until CERRAR or GUARDAR sets m_cancelar, so the title-bar close
    ''' button and Alt+F4 do nothing on their own.
    ''' </summary>
    Private Sub RPT_FiltroGanancias_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Exit Sub
        ElseIf m_cancelar = False Then
            mbCancelar = True
        End If
    End Sub
    Private Sub RPT_FiltroGanancias_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Windows.Forms.Keys.F11
                GUARDAR()
            Case Windows.Forms.Keys.F12
                CERRAR()
        End Select
    End Sub
    Private Sub RPT_FiltroGanancias_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lFechas As New KRN_FuncionesGenerales.FuncionesGenerales
        ' Both ends default to the server's current date, so saving without edits covers that
        ' single day.
        Me.txtDesde.EditValue = lFechas.DEVOLVER_FECHA_SERVER(False)
        Me.txtHasta.EditValue = lFechas.DEVOLVER_FECHA_SERVER(False)
        lFechas = Nothing
        Me.txtDesde.Select()
    End Sub
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim _textoBotonPresionado As String = e.Button.Caption
        ' Dispatch compares the exact caption text, so changing a button caption stops that button
        ' from acting.
        Select Case _textoBotonPresionado
            Case "(F11) Guardar y Cerrar"
                Me.GUARDAR()
            Case "(F12) Salir"
                Me.CERRAR()
        End Select
    End Sub
    Private Sub CERRAR()
        mbCancelar = True
        m_cancelar = True
        Me.Close()
    End Sub
    Private Sub GUARDAR()
        'VALIDACION DEL FILTRO INGRESADO
        If Me.PANEL_FECHAS.Visible = True Then
            If Me.txtDesde.Text = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar una fecha de inicio.", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                Me.txtDesde.Select()
                Exit Sub
            End If
            If Me.txtHasta.Text = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar una fecha de finalización.", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                Me.txtHasta.Select()
                Exit Sub
            End If
            ' Compares parsed dates rather than strings, so the end must not precede the start;
            ' equal dates pass.
            If CDate(Me.txtHasta.Text) < CDate(Me.txtDesde.Text) Then
                DevExpress.XtraEditors.XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                Me.txtDesde.Select()
                Exit Sub
            End If
        End If
        'ARMO EL FILTRO PARA EL INFORME DE GANANCIAS
        Dim _MESDESDE As String
        Dim _MESHASTA As String
        Dim _DIADESDE As String
        Dim _DIAHASTA As String
        Dim _filtro As String = ""
        Dim _subtitulo As String = ""
        Dim _AÑODESDE As String = CDate(txtDesde.Text).Year.ToString
        Dim _AÑOHASTA As String = CDate(txtHasta.Text).Year.ToString
        _MESDESDE = CDate(txtDesde.Text).Month.ToString
        _MESHASTA = CDate(txtHasta.Text).Month.ToString
        _DIADESDE = CDate(txtDesde.Text).Day.ToString
        _DIAHASTA = CDate(txtHasta.Text).Day.ToString

        ' Format "yyyy,M,d" gives unpadded month and day (month 3, day 5 ends in ",3,5"), matching
        ' Date(y,m,d) arguments; both bounds are inclusive.
        _filtro = _filtro & "{RPT_CTACTE.FECHA_COMPROBANTE}>=Date(" & Format(CDate(txtDesde.Text), "yyyy,M,d") & ") AND {RPT_CTACTE.FECHA_COMPROBANTE}<=Date(" & Format(CDate(txtHasta.Text), "yyyy,M,d") & ") "

        _subtitulo = _subtitulo & "Período ( " & txtDesde.Text & " hasta " & txtHasta.Text & ";"

        Me.txtFiltro.Text = _filtro
        ' With texts A and B the subtitle becomes "(Período ( A hasta B;)", keeping the dates
        ' exactly as typed.
        _subtitulo = "(" & _subtitulo & ")"
        Me.txtSubtitulo.Text = _subtitulo

        ' mbCancelar False marks the filter as valid for the caller, and m_cancelar True lets
        ' FormClosing allow this close.
        mbCancelar = False
        m_cancelar = True
        Me.Close()
    End Sub

End Class
