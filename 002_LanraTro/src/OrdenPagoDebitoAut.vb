' Records or edits an automatic-debit value line of a payment order in the OP-VALORES table. On
' load, add mode pre-fills the amount from the balance left on the OrdenDePago form, along with
' the server date and number 0. Edit mode instead reads the row identified by IdRegistroActual.
' The F11/F12 keys and the button bar both go through GUARDAR or CERRAR, which set the four flags
' and close the form. FormClosing reads those flags to either save through ACTUALIZAR_REGISTRO or
' block the close, and a failed save keeps the form open.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports System.Windows.Forms.SendKeys
Imports DevExpress.XtraEditors
Imports KRN_FuncionesGenerales
Imports KRN_FuncionesComboBox
Imports KRN_Configuracion
Imports CRYSTALDECISIONS.CRYSTALREPORTS.ENGINE

Public Class OrdenPagoDebitoAut

#Region " Var "
    ''' <summary>
    ''' Closing flags written by GUARDAR and CERRAR and read only by the FormClosing handler;
    ''' m_guardar is also set by ACTUALIZAR_REGISTRO.
    ''' </summary>
    Private m_confirmar As Boolean = True
    Private m_cambios As Boolean = False
    Private m_guardar As Boolean = False
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' True selects the INSERT path and pre-filled fields; False means an existing row is being
    ''' modified.
    ''' </summary>
    Private mbAddNewFlag As Boolean
    Private tblBancos As New DataTable("BANCOS")
    Private tblBancosDestino As New DataTable("BANCOS DESTINO")
    Dim ImporteOriginal As Double = 0

#End Region

#Region "Programacion de la barra de botones"

    ''' <summary>
    ''' Only user-initiated closes are checked. With the flags at their defaults, m_cambios and
    ''' m_cancelar are both False, so a plain window close is refused; CERRAR or GUARDAR must run
    ''' first.
    ''' </summary>
    Private Sub OrdenPagoDebitoAut_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                ' GUARDAR clears m_confirmar, so its close saves without asking; the Yes/No/Cancel
                ' prompt appears only if m_cambios is True while m_confirmar is still True.
                If m_confirmar Then
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    m_guardar = True
                End If
                If m_guardar Then
                    ' A failed save cancels the close but leaves m_cambios True and m_confirmar
                    ' False, so a later close attempt tries to save again without prompting.
                    If Not ACTUALIZAR_REGISTRO() Then
                        e.Cancel = True
                    End If
                End If
            Else
                If Not m_cancelar Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub OrdenPagoDebitoAut_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                Call GUARDAR()
            Case Keys.F12
                Call CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Spells out the amount in words with "Pesos" and pads it with dashes to 88 characters. For
    ''' example, 30 characters of words gain 58 dashes; text longer than 88 is left as is, not cut.
    ''' </summary>
    Private Sub CompletarCadena()
        txtImporteLetras.Text = Numeros2Letras(txtImporte.Text, "Pesos").PadRight(88, "-")
    End Sub

    ''' <summary>
    ''' Fills tblBancos from the bank/own-account view and binds it to the bank lookup, passing the
    ''' add flag and refresh request through.
    ''' </summary>
    Public Function CreateDataTableBANCOS(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(Me.tblBancos, Me.GridLookUpEditBANCOS, "VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "BANCO_COMPLETO", "Banco - Cuentas Propias", mbAddNewFlag, Refrescar)
    End Function

    Private Sub OrdenPagoDebitoAut_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If ModoAddSimple Then
            mbAddNewFlag = True
        End If

        CreateDataTableBANCOS(False)

        If mbAddNewFlag Then
            Me.Text &= " - NUEVO"
            ' The amount defaults to OrdenDePago's total balance minus its order total, converted
            ' from text. For example, 1500.5 - 1000 formats as "500.50". A zero difference formats
            ' as ".00", which the zero check in ACTUALIZAR_REGISTRO rejects.
            txtImporte.Text = Format(OrdenDePago.txtTotalSaldos.Text - OrdenDePago.txtTotalOP.Text, "#.00")
            Dim oFG As New KRN_FuncionesGenerales.FuncionesGenerales
            txtFecha.Text = FORMATO_FECHA(oFG.DEVOLVER_FECHA_SERVER(False))
            oFG = Nothing

            txtNumero.Text = "0"

            ' Preselects the bank value returned for the "N/A" entry of BANCOS.
            GridLookUpEditBANCOS.EditValue = DEVOLUCION_PRIMARIA("BANCOS", "BANCO", "ID_BANCO", "N/A", True)

            CompletarCadena()
            GridLookUpEditBANCOS.Select()

        Else
            Me.Text &= " - MODIFICACION"
            ' The bank is locked in edit mode. The UPDATE in ACTUALIZAR_REGISTRO writes only
            ' CANTIDAD and IMPORTE, so the bank, date and number loaded below are for display
            ' only.
            GridLookUpEditBANCOS.Enabled = False
            GridLookUpEditBANCOS.EditValue = DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "ID_BP", IdRegistroActual, False)
            txtFecha.Text = DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "FECHA", IdRegistroActual, False)
            txtImporte.Text = DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "IMPORTE", IdRegistroActual, False)
            txtNumero.Text = DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "NRO_TRAN", IdRegistroActual, False)
            ImporteOriginal = txtImporte.Text

            CompletarCadena()
            txtImporte.Select()

        End If

    End Sub

    ''' <summary>
    ''' Keeps the amount-in-words line in step with manual edits of the amount.
    ''' </summary>
    Private Sub txtImporte_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus
        CompletarCadena()
    End Sub

    Private Sub ACTUALIZA_IMPORTE()
        If Not mbAddNewFlag Then
            txtImporte.Text = DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "IMPORTE", IdRegistroActual, False)
        Else
            txtImporte.Text = Format(OrdenDePago.txtTotalSaldos.Text - OrdenDePago.txtTotalOP.Text, "#.00")
        End If
    End Sub

    ''' <summary>
    ''' Validates the bank and amount, then runs an INSERT (add mode) or an UPDATE by ID_RV. Returns
    ''' True only after the statement has executed. Any exception is shown and returns False, and
    ''' Finally releases the reader, command and connection.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean

        Dim oCon As SqlConnection = Nothing
        Dim Cmd As SqlCommand = Nothing
        Dim dr As SqlDataReader = Nothing

        Try
            m_guardar = True

            ' An empty lookup text or a tooltip starting with "[" counts as no valid account.
            If (GridLookUpEditBANCOS.Text = "" Or GridLookUpEditBANCOS.ToolTip.StartsWith("[")) Then
                If XtraMessageBox.Show("Ingrese una cuenta de banco válida.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditBANCOS.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            ' This empty check must precede the numeric comparison below, because comparing ""
            ' with 0 would throw and end up in the generic error handler.
            If txtImporte.Text = "" Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            ' The text is converted to a number for the comparison, so "0" and ".00" are both
            ' rejected. Non-numeric text throws here and is reported by the Catch block.
            If txtImporte.Text = 0 Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            oCon = New SqlConnection(CadenaConexionSQLWindows)
            Dim sSQL As String

            If mbAddNewFlag Then

                ' CANTIDAD and IMPORTE both receive @IMPORTE, and ID_MONEDA and COTIZACION are
                ' fixed at 1. The description is built inline from CInt of the number, so a
                ' non-integer number throws before any database call.
                sSQL = "insert into [OP-VALORES] ("
                sSQL &= "NRO_OP,"
                sSQL &= "ID_TPE,"
                sSQL &= "DESCRIPCION,"
                sSQL &= "CANTIDAD,"
                sSQL &= "IMPORTE,"
                sSQL &= "ID_MONEDA,"
                sSQL &= "COTIZACION,"
                sSQL &= "FECHA,"
                sSQL &= "NRO_TRAN,"
                sSQL &= "ID_BP"
                sSQL &= ") values ("
                sSQL &= "@NRO_OP,"
                sSQL &= "@ID_TPE,"
                sSQL &= "'Debito Automático Nro.: " & CInt(txtNumero.Text) & " - MONEDA PESOS',"
                sSQL &= "@IMPORTE,"
                sSQL &= "@IMPORTE,"
                sSQL &= "1,"
                sSQL &= "1,"
                sSQL &= "@FECHA,"
                sSQL &= "@NRO_TRAN,"
                sSQL &= "@ID_BP"
                sSQL &= ")"
            Else
                ' The edit path changes only the two amount columns; its WHERE clause is appended
                ' below.
                sSQL = "update [OP-VALORES] SET "
                sSQL &= "[CANTIDAD]=@IMPORTE,"
                sSQL &= "[IMPORTE]=@IMPORTE"
            End If

            If mbAddNewFlag Then
            Else
                sSQL &= " WHERE ID_RV=@ID_RV"
            End If

            oCon.Open()
            Cmd = New SqlCommand(sSQL, oCon)
            ' @IMPORTE is added for both statements; the remaining parameters depend on the mode
            ' and match the placeholders built above.
            Cmd.Parameters.AddWithValue("@IMPORTE", FORMATO_IMPORTE(txtImporte.Text))
            If mbAddNewFlag Then
                Cmd.Parameters.AddWithValue("@NRO_OP", OrdenDePago.txtNroOP.Text)
                Cmd.Parameters.AddWithValue("@ID_TPE", IdTPE)
                Cmd.Parameters.AddWithValue("@FECHA", txtFecha.Text)
                Cmd.Parameters.AddWithValue("@NRO_TRAN", FORMATO_IMPORTE(txtNumero.Text))
                Cmd.Parameters.AddWithValue("@ID_BP", GridLookUpEditBANCOS.EditValue)
            Else
                Cmd.Parameters.AddWithValue("@ID_RV", IdRegistroActual)
            End If

            ' Execute query. 
            dr = Cmd.ExecuteReader

            ' Getting here means the INSERT or UPDATE ran without an exception; the reader is
            ' closed in Finally.
            Return True

        Catch ex As Exception

            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        Finally
            If dr IsNot Nothing Then dr.Close()
            If Cmd IsNot Nothing Then Cmd.Dispose()
            If oCon IsNot Nothing Then oCon.Dispose()
        End Try

    End Function

#End Region

#Region "Programacion de los botones"

    ''' <summary>
    ''' Dispatch relies on the exact button captions, so renaming a caption silently disables its
    ''' action.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim Button As String = e.Button.Caption

        Select Case Button
            Case "(F11) Ingresar y Cerrar"
                Call GUARDAR()
            Case "(F12) Salir"
                Call CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Setting m_cancelar lets FormClosing allow the close, and clearing m_cambios skips saving.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets m_cambios with m_confirmar off so that FormClosing saves directly, without the prompt.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

#End Region

End Class
