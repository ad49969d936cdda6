' Edits one cash line of a bank deposit. In add mode it takes the company name and the remaining
' balance from the DepositoBancos form; in edit mode it loads the stored amount for
' IdRegistroActual. CompletarCadena repeats the amount in words. Saving and leaving both call
' Me.Close after setting the m_ flags, and FormClosing reads those flags to validate and write the
' row through ACTUALIZAR_REGISTRO, or to stop the close.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient

Imports KRN_FuncionesGenerales

Public Class DepositoEfectivo

    ''' <summary>
    ''' While True, FormClosing asks the user before saving. GUARDAR and CERRAR set it to False so
    ''' their closes never prompt.
    ''' </summary>
    Private m_confirmar As Boolean = True
    Private m_cambios As Boolean = False
    Private m_guardar As Boolean = False
    ''' <summary>
    ''' Only CERRAR sets this. When nothing has changed and it is still False, FormClosing cancels
    ''' the close.
    ''' </summary>
    Private m_cancelar As Boolean = False
    ''' <summary>
    ''' Set only at Load from ModoAddSimple. It chooses between INSERT and UPDATE.
    ''' </summary>
    Private mbAddNewFlag As Boolean

    ''' <summary>
    ''' Stays 0 in add mode. In edit mode it holds the loaded amount, so the balance check does not
    ''' count the line's own amount against itself.
    ''' </summary>
    Private ImporteOriginal As Double = 0

    Private FG As New KRN_FuncionesGenerales.FuncionesGenerales

    Private Sub DepositoEfectivo_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FG = Nothing
    End Sub

    Private Sub DepositoEfectivo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' SI PRECIONAN *F12* CIERRA LA CAJA
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.F11
                GUARDAR()
            Case System.Windows.Forms.Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub DepositoEfectivo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If USR_VariablesGlobalesProyecto.ModoAddSimple = True Then
            mbAddNewFlag = True
        End If

        If mbAddNewFlag = True Then
            Me.Text = Me.Text + " - NUEVO"

            txtEmpresa.Text = DepositoBancos.GridLookUpEditBP.Text
            ' With a balance of 1500 this shows "1500.00". A zero balance shows ".00", which the
            ' zero check rejects on save.
            txtImporte.Text = Format(CDbl(DepositoBancos.SALDO_DEPOSITO()), "#.00")

        Else
            Me.Text = Me.Text + " - MODIFICACION"
            txtCantidad.Text = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "COTIZACION", IdRegistroActual, False)
            txtImporte.Text = DEVOLUCION_PRIMARIA("DEPOSITO-ITEMS", "ID_RV", "IMPORTE", IdRegistroActual, False)
            ' CDbl throws if the stored value is not numeric.
            ImporteOriginal = CDbl(txtImporte.Text)

            txtImporte.Select()
        End If

        CompletarCadena()

    End Sub

    Private Sub txtImporte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus
        CompletarCadena()
    End Sub

    Private Sub GridLookUpEditMONEDAS_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ACTUALIZA_IMPORTE()
        CompletarCadena()
    End Sub


    Private Sub DepositoEfectivo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Me.Close from GUARDAR or CERRAR also arrives as UserClosing, so every close goes through
        ' this flag logic.
        If e.CloseReason = CloseReason.UserClosing Then

            If m_cambios = True Then
                If m_confirmar = True Then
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

                ' If validation or the database write fails, the close is cancelled so the user
                ' can correct the amount.
                If m_guardar = True Then
                    If ACTUALIZAR_REGISTRO() = False Then
                        e.Cancel = True
                    End If

                End If
            Else
                ' With no changes, only a close made through CERRAR is allowed to proceed.
                If m_cancelar = False Then
                    e.Cancel = True
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' PadRight fills the text with dashes up to 88 characters, so 20 characters of words get 68
    ''' dashes; longer text is left as it is. Non-numeric input shows dashes only.
    ''' </summary>
    Private Sub CompletarCadena()
        txtCantidad.Text = Format(1, "#.00")
        txtImporteSimbolo.Text = "Importe $"
        txtSonSimbolo.Text = "Son $"
        If IsNumeric(txtImporte.Text) Then
            txtImporteLetras.Text = Numeros2Letras(CDbl(txtImporte.Text), "Pesos").PadRight(88, "-"c)
        Else
            txtImporteLetras.Text = String.Empty.PadRight(88, "-"c)
        End If
    End Sub

    Private Sub ACTUALIZA_IMPORTE()
        ' In edit mode the stored amount is read back, which discards any typed change; in add
        ' mode the amount is copied from DepositoBancos.txtImporte.
        If mbAddNewFlag = False Then
            txtImporte.Text = DEVOLUCION_PRIMARIA("DEPOSITO-ITEMS", "ID_RV", "IMPORTE", IdRegistroActual, False)
        Else
            txtImporte.Text = Format(CDbl(DepositoBancos.txtImporte.Text), "#.00")
        End If

    End Sub

    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            m_guardar = True

            ' Checks run in order: empty, zero, then over the balance. Each failure refocuses the
            ' amount field and returns False. Non-numeric text makes CDbl throw, and the outer
            ' Catch reports it.
            If txtImporte.Text = "" Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            If CDbl(txtImporte.Text) = 0 Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            ' With a balance of 500 and an original amount of 200, up to 700 passes and 700.01 is
            ' rejected.
            If CDbl(txtImporte.Text) > DepositoBancos.SALDO_DEPOSITO() + ImporteOriginal Then
                If XtraMessageBox.Show("El importe ingresado es superior al saldo del depósito.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            Dim cn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim comm As New SqlCommand
            Dim cadena As String

            If mbAddNewFlag = True Then
                cadena = "insert into [DEPOSITO-ITEMS] ("
                cadena += "ID_TD,"
                cadena += "DETALLE,"
                cadena += "IMPORTE,"
                cadena += "ID_USUARIO"
                cadena += ") values ("

                cadena += "@ID_TD,"

                ' DETALLE is a fixed literal rather than a parameter.
                cadena += "'Efectivo $',"
                cadena += "@IMPORTE,"
                cadena += "@ID_USUARIO"
                cadena += ")"
            Else
                cadena = "update [DEPOSITO-ITEMS] SET "
                cadena += "[IMPORTE]=@IMPORTE,"
                cadena += "[ID_USUARIO]=@ID_USUARIO"
            End If

            If mbAddNewFlag = True Then
            Else
                cadena += " WHERE ID_RV=@ID_RV"
            End If

            ' ***** ESTO SE EJECUTA SIEMPRE ******
            Try
                cn.Open()
                comm = New SqlCommand(cadena, cn)
                comm.Parameters.AddWithValue("@ID_TD", USR_VariablesGlobalesProyecto.IdTD)
                comm.Parameters.AddWithValue("@IMPORTE", FORMATO_IMPORTE(txtImporte.Text))
                comm.Parameters.AddWithValue("@ID_USUARIO", IdUsuarioActivo)
                ' All four parameters are added in both modes, and each statement uses only the
                ' ones it names. @ID_RV limits the UPDATE to the current item.
                comm.Parameters.AddWithValue("@ID_RV", IdRegistroActual)
                ' ExecuteReader runs the statement; the reader is closed right away because no
                ' rows are read.
                Dim dr As SqlDataReader = comm.ExecuteReader() ' no devuelve filas (INSERT, DELETE, etc) SOLO EJECUTA
                dr.Close()
            Finally
                ' The connection is closed even when execution throws. The exception then reaches
                ' the outer Catch, which returns False.
                cn.Close()
            End Try

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Matching is done on the caption text, so a button whose caption is renamed stops working
        ' here.
        Select Case e.Button.Caption
            Case "(F11) Ingresar y Cerrar"
                Call GUARDAR()

            Case "(F12) Salir"
                Call CERRAR()

        End Select

    End Sub

    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        ' With the change flags cleared and m_cancelar set, FormClosing lets the form close
        ' without saving.
        m_cancelar = True
        Me.Close()

    End Sub

    Private Sub GUARDAR()
        ' The save happens in FormClosing without a prompt, and the form stays open if
        ' ACTUALIZAR_REGISTRO returns False.
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()

    End Sub
End Class
