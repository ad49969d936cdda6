''' <summary>
''' Form for checking a voucher against AFIP. On load it fills the point of sale from config.ini and
''' the CUIT from a system parameter. The button strip either validates the voucher type and number
''' and runs CONSULTA_COMPROBANTE_AFIP, or closes through CERRAR. CONSULTA_COMPROBANTE_AFIP turns
''' the voucher type text into a numeric code and calls
''' KRN_FacturacionElectronica.CONFIRMAR_CMP_AFIP up to five times while AvisoFE is shown. The
''' boolean it returns picks the message shown to the user.
''' </summary>
Public Class ConstatarAFIP
    ''' <summary>
    ''' Nothing sets this back to False, so once CERRAR has set it every later close goes through.
    ''' </summary>
    Dim m_cancelar As Boolean = False
    
    ''' <summary>
    ''' A user close is cancelled unless CERRAR set m_cancelar first, so the title-bar close button does
    ''' nothing and only F12 or the Salir button closes the form.
    ''' </summary>
    Private Sub ConstatarAFIP_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Evento que se produce al cerrar el formulario.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub
    Private Sub ConstatarAFIP_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'Evento que se produce al presionar una tecla.
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
        End Select

    End Sub

    Private Sub ConstatarAFIP_Load(sender As Object, e As EventArgs) Handles Me.Load
        '------------------------------------------------------------------------------------------------------------------------
        'Evento que se produce al cargarse el formulario.
        '------------------------------------------------------------------------------------------------------------------------
        'Obtengo las variables globales.
        Dim MyArchivoIni As Object = New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG + "config.ini")

        ' Reads key PUNTOVENTA in section FE, with "0" when the key is missing, and passes it to
        ' MASCARA_CEROS with width 4.
        txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(MyArchivoIni.GetString("FE", "PUNTOVENTA", "0"), 4)
        MyArchivoIni = Nothing

        txtCUIT.Text = USR_SQL.PARAMETRO_SISTEMA("CUIT")
    End Sub

    Private Sub CERRAR()
        '------------------------------------------------------------------------------------------------------------------------
        'Cerrar Formulario.
        '------------------------------------------------------------------------------------------------------------------------
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub BOTONERA_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' The branch is picked by matching the button's Caption text, so a caption changed in the
        ' designer must also be changed in the Case strings below.
        Dim Opcion = CType(e.Button, DevExpress.XtraEditors.Controls.EditorButton).Caption
        Select Case Opcion
            Case "Consultar Comprobante en A.F.I.P."
                '-------------------------------------------------------------------------------------------------------
                'Constatar CAE Comprobante en AFIP
                If txtTC.Text = "" Then
                    MsgBox("Seleccione un tipo de comprobante.")
                    txtTC.Focus()
                    Exit Sub
                End If

                If txtNroComprobante.Text = "" Then
                    MsgBox("Seleccione un número de comprobante.")
                    txtNroComprobante.Focus()
                    Exit Sub
                End If

                ' False covers a mismatch, five failed attempts and any exception, so all three
                ' show the same warning.
                If (CONSULTA_COMPROBANTE_AFIP() = False) Then
                    Me.Cursor = Cursors.Default
                    DevExpress.XtraEditors.XtraMessageBox.Show("El comprobante ingresado no se corresponde con la base de AFIP, si considera que es un error aguarde unos minutos e inténtelo nuevamente, de lo contrario verifique la información ingresada.", "Validación factura electrónica", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                Else
                    Me.Cursor = Cursors.Default
                    DevExpress.XtraEditors.XtraMessageBox.Show("El comprobante ingresado es CORRECTO según la base de datos de AFIP.", "Validación factura electrónica", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                End If

            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub
    Private Function CONSULTA_COMPROBANTE_AFIP() As Boolean
        Dim TC As String
        ' ToUpper makes the match ignore case. Text that matches none of the cases leaves TC as
        ' Nothing, and the call still runs with it.
        Select Case txtTC.Text.ToUpper
            Case "FACTURA A"
                TC = "1"
            Case "NOTA DE DÉBITO A"
                TC = "2"
            Case "NOTA DE CRÉDITO A"
                TC = "3"
            Case "FACTURA B"
                TC = "6"
            Case "NOTA DE DÉBITO B"
                TC = "7"
            Case "NOTA DE CRÉDITO B"
                TC = "8"
            Case "FACTURA C"
                TC = "11"
            Case "NOTA DE DÉBITO C"
                TC = "12"
            Case "NOTA DE CRÉDITO C"
                TC = "13"
            Case "FACTURA M"
                TC = "51"
            Case "NOTA DE DÉBITO M"
                TC = "52"
            Case "NOTA DE CRÉDITO M"
                TC = "53"
        End Select

        Try
            ' Lp counts failed attempts. The loop ends at five, so there are at most five calls,
            ' each failure followed by a 300 ms sleep, which adds up to 1.5 s in the worst case.
            Dim Lp As Integer = 0
            ' Lets pending window messages run before the notice form appears.
            Application.DoEvents()
            AvisoFE.Show()
            Do
                Me.Cursor = Cursors.WaitCursor
                ' Converting through Integer drops leading zeros, so "0003" is sent as "3". Text
                ' that does not convert throws and is caught below, returning False.
                If KRN_FacturacionElectronica.CONFIRMAR_CMP_AFIP(TC, txtFechaEmision.Text, CType(txtNroComprobante.Text, Integer).ToString, CType(txtNroTalonario.Text, Integer).ToString, CType(txtImporteTotal.Text, Double).ToString, txtCAE.Text) = True Then
                    ' Leaves the loop straight away and skips the failure return below it.
                    GoTo CONSULTA_OK
                Else
                    Lp = Lp + 1
                    System.Threading.Thread.Sleep(300)
                    ' The cursor flips back to default between attempts and is set to wait again
                    ' at the top of the loop.
                    Me.Cursor = Cursors.Default
                End If
            Loop Until Lp >= 5
            AvisoFE.Dispose()

            Me.Cursor = System.Windows.Forms.Cursors.Default
            Return False

CONSULTA_OK:
            AvisoFE.Dispose()
            Return True
        Catch
            Me.Cursor = System.Windows.Forms.Cursors.Default
            AvisoFE.Dispose() : Return False
        End Try
    End Function

End Class
