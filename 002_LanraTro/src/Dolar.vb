' Lets the user view and record the dollar exchange rate. On load, USR_SQL.LEER_COT_DOLAR runs and
' the text box is filled from cdValorDolar. Nothing is saved until the form closes. The Guardar y
' Cerrar button sets the flags and calls Close, and the FormClosing handler reads them to decide
' whether ACTUALIZAR_REGISTRO inserts a new DOLAR row.
Imports DevExpress.XtraEditors

Public Class Dolar
    ''' <summary>
    ''' The button handler sets these flags and FormClosing reads them: m_cambios enables the save
    ''' path, m_confirmar selects prompting and m_guardar holds the decision.
    ''' </summary>
    Private m_confirmar As Boolean = True
    Private m_cambios As Boolean = False
    Private m_guardar As Boolean = False
    Private tbl As New DataTable("TABLA")

    Private Sub Dolar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        USR_SQL.LEER_COT_DOLAR()
        txtCotDolar.Text = cdValorDolar.ToString()
        txtCotDolar.Select()

    End Sub

    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            ' On empty text, Exit Try skips every Return, so the function yields its default False
            ' and the closing handler cancels the close.
            If txtCotDolar.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtCotDolar.Select()
                    Exit Try
                End If
            End If

            'Obtengo la fecha y hora del SERVER
            Dim objHora As New KRN_FuncionesGenerales.FuncionesGenerales
            cdFecha = SIS_FuncionesGenerales.FORMATO_FECHA(objHora.DEVOLVER_FECHA_SERVER(False))
            ' Gives 12-hour text, e.g. a server time of 14:05 becomes 02:05 PM. Date and time come
            ' from two separate server calls.
            cdHora = Format(objHora.DEVOLVER_FECHA_SERVER(True), "hh:mm tt")
            objHora = Nothing

            ' Each save inserts a new row rather than updating an existing one.
            cdValorDolar = txtCotDolar.Text

            'INSERTO EL NUEVO VALOR DEL DOLAR
            If Not EJECUTAR_SQL("insert into [DOLAR] (FECHA,HORA,VALOR) values ('" & cdFecha & "','" & cdHora & "'," & _
                                SIS_FuncionesGenerales.FORMATO_IMPORTE(cdValorDolar) & ")") Then Return False


            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    Private Sub Dolar_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        ' A Me.Close call from code also reports UserClosing, so the button path reaches this
        ' check.
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                If m_confirmar Then
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Asterisk)
                        Case DialogResult.Yes
                            m_guardar = True
                        Case DialogResult.No
                            m_guardar = False
                        Case DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    m_guardar = True
                End If
                If m_guardar Then
                    If Not ACTUALIZAR_REGISTRO() Then
                        XtraMessageBox.Show("Hubo errores al guardar el registro, comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        ' The close is cancelled with the flags still set, so the next close
                        ' attempt retries the save without asking.
                        e.Cancel = True
                    End If
                End If

            End If
        End If
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim nombre_boton As String = e.Button.Caption
        Select Case nombre_boton
            Case "Guardar y Cerrar"
                m_cambios = True
                m_confirmar = False
                m_guardar = True
                Me.Close()


        End Select
    End Sub
End Class
