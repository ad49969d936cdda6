Imports MySql.Data.MySqlClient
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports LanraTro.USR_SQL
Imports LanraTro.SIS_FuncionesGenerales
Imports LanraTro.KRN_FuncionesGenerales
Imports LanraTro.KRN_ManejoDeErrores
Imports LanraTro.KRN_FuncionesComboBox
Imports LanraTro.USR_Generico_Objetos
Imports System.Data.SqlClient
Imports System.String
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.Utils

''' <summary>
''' Records one own-bank cheque as a value of the payment order open in OrdenDePago: it inserts a
''' new row into OP-VALORES, or updates only the amount of the row IdRegistroActual. On load it
''' fills the bank-account and checkbook lookups. Any change of account, checkbook or deferred flag
''' reruns CONTROL_CHEQUERAS, which loads the chosen checkbook into the shared mChequeraPropia and
''' proposes a cheque number. GUARDAR and CERRAR only set the m_ flags and close the form;
''' FormClosing reads those flags to decide whether ACTUALIZAR_REGISTRO runs, and a failed save
''' cancels the close. The form also reads totals, the entity and the values grid directly from
''' OrdenDePago.
''' </summary>
Public Class OrdenPagoChequePropio
    ''' <summary>
    ''' When True, a close with pending changes asks the user whether to save; GUARDAR and CERRAR
    ''' clear it so their closes never prompt.
    ''' </summary>
    Private m_confirmar As Boolean = True
    ''' <summary>
    ''' Marks that a save was requested; FormClosing only considers saving when this is True, and
    ''' CERRAR clears it.
    ''' </summary>
    Private m_cambios As Boolean = False
    ''' <summary>
    ''' Set by FormClosing or GUARDAR to request ACTUALIZAR_REGISTRO, and cleared by each failed
    ''' validation inside it.
    ''' </summary>
    Private m_guardar As Boolean = False
    ''' <summary>
    ''' Only CERRAR sets this; without it, a user close with no pending save is cancelled, so the
    ''' title-bar close does nothing.
    ''' </summary>
    Private m_cancelar As Boolean = False
    ''' <summary>
    ''' True when the form creates a new cheque value (insert) rather than editing or viewing
    ''' IdRegistroActual (amount update).
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    ''' <summary>
    ''' Backing rows for GridLookUpEditBP, filled through CARGAR_COMBOBOX from the bank-account
    ''' view.
    ''' </summary>
    Dim tblBP As New DataTable("BANCOS PROPIOS")
    ''' <summary>
    ''' Backing rows for GridLookUpEditChequeras; its columns are added once, and later refreshes
    ''' only replace its rows.
    ''' </summary>
    Dim tblChequeras As New DataTable("CHEQUERAS")
  
    'Esta variable controlará cuando permitir o no los cambios en el registro.
    Dim ImporteOriginal As Double = 0
    ''' <summary>
    ''' Only user-initiated closes are filtered here; closes with other reasons pass straight
    ''' through.
    ''' </summary>
    Private Sub OrdenPagoChequePropio_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            ' m_cambios is True only after GUARDAR, so this branch is the save path and the Else
            ' branch is the cancel path.
            If m_cambios = True Then
                If m_confirmar = True Then
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", _
                       MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        ' Process message box results
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            ' Cancel keeps the form open and skips the save below, because
                            ' m_guardar keeps its previous value.
                            e.Cancel = True
                    End Select
                Else
                    m_guardar = True '(Cuando se llama al formulario clientes más de una vez)
                End If

                ' A failed ACTUALIZAR_REGISTRO has already shown its own message; cancelling the
                ' close leaves the user on the form to correct the data.
                If m_guardar = True Then
                    'aqui va la llamada al metodo que te guarda los datos.
                    If ACTUALIZAR_REGISTRO() = False Then
                        e.Cancel = True
                    End If
                End If
            Else
                ' Closing with nothing to save is allowed only after CERRAR has set m_cancelar.
                If m_cancelar = False Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub OrdenPagoChequePropio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' Each shortcut works only while its toolbar button is visible, so in consultation
            ' mode (button 0 hidden) F11 cannot save.
            Case Windows.Forms.Keys.F11
                If BOTONERA.Properties.Buttons(0).Visible = False Then Exit Sub
                GUARDAR()
            Case Windows.Forms.Keys.F12
                ' F12 closes if either the Cancel/Exit button at index 1 or the one at index 3 is
                ' visible.
                If BOTONERA.Properties.Buttons(1).Visible = False And BOTONERA.Properties.Buttons(3).Visible = False Then Exit Sub
                CERRAR()
        End Select
    End Sub

    Private Sub CompletarCadena()
        ' Writes the amount in words and pads the text with dashes to 88 characters, e.g. a
        ' 20-character result gets 68 dashes. PadRight never truncates, so longer text is left as
        ' is.
        txtImporteLetras.Text = Numeros2Letras(txtImporte.Text, "Pesos").PadRight(88, "-")
    End Sub

    Public Function CreateDataTableBP(ByVal Refrescar As Boolean) As DataTable
        ' Delegates to CARGAR_COMBOBOX, which binds tblBP to GridLookUpEditBP with ID_BC as value
        ' and BANCO_COMPLETO as display; Refrescar tells it whether this is the first load.
        CreateDataTableBP = CARGAR_COMBOBOX(tblBP, GridLookUpEditBP, "VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "BANCO_COMPLETO", "Banco - Cuentas Propias", mbAddNewFlag, Refrescar)
    End Function

    Private Sub OrdenPagoChequePropio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' ModoAddSimple is a project-wide flag; when it is set the form starts in insert mode.
        If ModoAddSimple Then mbAddNewFlag = True
        ' The checkbook list must be built with Refrescar False exactly once, because that call
        ' adds the table and grid columns.
        CreateDataTableCHEQUERAS(False)
        CreateDataTableBP(False)
        If mbAddNewFlag = True Then
            Me.Text = Me.Text & " - NUEVO"
            BOTONERA.Properties.Buttons(3).Visible = False
            ' Proposes the remaining balance of the order as the amount, e.g. saldos 1500.5 minus
            ' OP 1000 gives "500.50". With "#.00" a result below 1 has no leading zero, e.g.
            ' ".50".
            txtImporte.Text = Format(CDbl(OrdenDePago.txtTotalSaldos.Text) - CDbl(OrdenDePago.txtTotalOP.Text), "#.00")

            Dim mObjKRN As New KRN_FuncionesGenerales.FuncionesGenerales
            ' Both dates start at the server date; the vencimiento date stays equal to emission
            ' unless the cheque is deferred.
            txtFechaEmision.DateTime = FORMATO_FECHA(CStr(mObjKRN.DEVOLVER_FECHA_SERVER(False)))
            txtFechaVencimiento.DateTime = FORMATO_FECHA(CStr(mObjKRN.DEVOLVER_FECHA_SERVER(False)))
            mObjKRN = Nothing

            ' The beneficiary defaults to the entity selected on the payment order, looked up by
            ' its ID in ENTIDADES.
            txtBeneficiario.Text = DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "ENTIDAD", CStr(OrdenDePago.GridLookUpEditENTIDADES.EditValue), False)
            CompletarCadena()
            ' "0" is the value that GUARDAR rejects, so a number must be proposed by
            ' CONTROL_CHEQUERAS or typed in before saving.
            txtNumero.Text = "0"
            CheckDiferido.CheckState = CheckState.Unchecked
            GridLookUpEditBP.Select()
            ' Proposes a cheque number only once both lookups hold real selections; with
            ' placeholders it returns without changes.
            CONTROL_CHEQUERAS()
        Else
            If USR_VariablesGlobalesProyecto.mbModoConsulta = True Then
                Me.Text = Me.Text & " - CONSULTA"
            Else
                Me.Text = Me.Text & " - MODIFICACION"
            End If
            ' The account cannot change when editing, because the update in ACTUALIZAR_REGISTRO
            ' only rewrites amount fields.
            GridLookUpEditBP.Enabled = False

            'Llenado de Datos
            GridLookUpEditBP.EditValue = DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "ID_BP", IdRegistroActual, False)
            ' Each field is read with a separate lookup on OP-VALORES keyed by ID_RV =
            ' IdRegistroActual.
            txtFechaEmision.Text = FORMATO_FECHA(DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "FECHA", IdRegistroActual, False))
            txtImporte.Text = DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "IMPORTE", IdRegistroActual, False)
            txtNumero.Text = DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "NRO_TRAN", IdRegistroActual, False)
            ImporteOriginal = txtImporte.Text
            CompletarCadena()
           
            If USR_VariablesGlobalesProyecto.mbModoConsulta = True Then
                ' The beneficiary is read from the view column CHQ_ENTREGADOA, which is only
                ' loaded in consultation mode.
                txtBeneficiario.Text = DEVOLUCION_PRIMARIA("VISTA OP-VALORES", "ID_RV", "CHQ_ENTREGADOA", IdRegistroActual, False)
                ' Consultation mode hides every toolbar button except index 3 and locks the
                ' inputs, so the record can only be viewed and the form closed.
                BOTONERA.Properties.Buttons(0).Visible = False
                BOTONERA.Properties.Buttons(1).Visible = False
                BOTONERA.Properties.Buttons(2).Visible = False
                BOTONERA.Properties.Buttons(3).Visible = True
                txtImporte.Enabled = False
                txtBeneficiario.Enabled = False
                CheckDiferido.Enabled = False
                ' The stored deferred flag is accepted as text in either spelling, "True" or
                ' "Verdadero".
                If DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "CHQ_DIFERIDO_B", IdRegistroActual, False) = "True" Or DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "CHQ_DIFERIDO_B", IdRegistroActual, False) = "Verdadero" Then
                    CheckDiferido.Checked = True
                    txtFechaVencimiento.Enabled = False
                    txtFechaVencimiento.Text = FORMATO_FECHA(DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "CHQ_VTO", IdRegistroActual, False))
                Else
                    CheckDiferido.Checked = False
                End If
                txtNumero.Enabled = False

            Else
                ' Modification mode shows the save and cancel buttons and hides the consultation
                ' button at index 3.
                BOTONERA.Properties.Buttons(0).Visible = True
                BOTONERA.Properties.Buttons(1).Visible = True
                BOTONERA.Properties.Buttons(2).Visible = True
                BOTONERA.Properties.Buttons(3).Visible = False
                txtImporte.Select()

            End If
        End If
    End Sub

    Private Sub txtImporte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus
        ' Rebuilds the amount-in-words text each time the amount field loses focus, so it follows
        ' manual edits.
        CompletarCadena()
    End Sub

    ''' <summary>
    ''' Runs every validation in a fixed order, stopping at the first failure. Each failure shows a
    ''' message, focuses the bad control, clears m_guardar and returns False. Only after all checks
    ''' pass does it write to OP-VALORES, and it returns True. Any exception, such as non-numeric
    ''' text in a field compared to a number, falls to the outer Catch, which shows the error and
    ''' returns False.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            m_guardar = True
            ' "[Elija un Item]" is the lookup's placeholder text, so it counts as no account
            ' chosen.
            If GridLookUpEditBP.Text = "" Or GridLookUpEditBP.Text = "[Elija un Item]" Then
                If XtraMessageBox.Show("Ingrese una cuenta de banco válida.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditBP.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If txtImporte.Text = "" Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            ' Comparing the text to 0 converts it to a number, so "0" and "0.00" are both
            ' rejected, and text that is not a number raises an exception handled by the outer
            ' Catch.
            If txtImporte.Text = 0 Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If txtFechaEmision.Text = "" Then
                If XtraMessageBox.Show("La fecha de emisión no es válida.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtFechaEmision.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            ' For a cheque that is not deferred, CheckDiferido_CheckStateChanged copies the
            ' emission date into this field, so the check still has a value to test.
            If txtFechaVencimiento.Text = "" Then
                If XtraMessageBox.Show("La fecha de vencimiento no es válida.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtFechaVencimiento.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            'Verifica si el valor de la chequera está completo 
            If GridLookUpEditChequeras.Text = "" Or GridLookUpEditChequeras.Text = "[Elija un Item]" Then
                If XtraMessageBox.Show("Ingrese una chequera válida.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditChequeras.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            'Impedimos que ingresen fechas inferiores a la actual
            Dim mObjKRN As New KRN_FuncionesGenerales.FuncionesGenerales
            ' The vencimiento date may not be before the server's current date; this applies to
            ' common cheques too, because their vencimiento equals the emission date.
            If CDate(txtFechaVencimiento.Text) < mObjKRN.DEVOLVER_FECHA_SERVER(False) Then
                If XtraMessageBox.Show("La fecha de vencimiento no puede ser inferior a la fecha actual.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtFechaVencimiento.Select()
                    mObjKRN = Nothing
                    m_guardar = False
                    Return False
                End If
            End If
            mObjKRN = Nothing

            If CheckDiferido.Checked = True Then
                'Verificamos que la fecha de emisión no sea superior a la fecha de vencimiento
                If CDate(txtFechaVencimiento.Text) <= CDate(txtFechaEmision.Text) Then
                    If XtraMessageBox.Show("La fecha de emisión no puede ser inferior o igual a la fecha de vencimiento.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtFechaVencimiento.Select()
                        m_guardar = False
                        Return False
                    End If
                End If
            End If
            'Verifica que el número de cheque no esté vacío
            If txtNumero.Text = "" OrElse Not Long.TryParse(txtNumero.Text, Nothing) Then
                If XtraMessageBox.Show("El número de Cheque no corresponde a una Chequera válida.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtNumero.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            'VERIFICAR SI EL RANGO DE DIAS POSIBLE ENTRE FECHA DE EMISION Y VENCIMIENTO NO SUPERA LOS PERMITIDOS
            If CheckDiferido.Checked = True Then
                ' Deferred term limit: with emission on day D, vencimiento D+360 passes and D+361
                ' is rejected.
                If CDate(txtFechaVencimiento.Text) > DateAdd(DateInterval.Day, 360, CDate(txtFechaEmision.Text)) Then
                    If XtraMessageBox.Show("La fecha de vencimiento del cheque no puede mayor que la fecha de emisión + 360, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtFechaVencimiento.Select()
                        Return False
                    End If
                End If
            End If

            'Verificamos que el número de cheque no haya sido utilizado en la chequera
            If mChequeraPropia.NumAut = "False" Or mChequeraPropia.NumAut = "Falso" Then
                If CANTIDAD_REGISTROS("Select CHQ_NRO,ID_CH from [VISTA OP-VALORES] where ANULADO_B <> 1 AND CHQ_NRO=" & txtNumero.Text & " and ID_CH=" & GridLookUpEditChequeras.EditValue) > 0 Then
                    If XtraMessageBox.Show("El Cheque en cuestión ya fué utilizado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtNumero.Select()
                        m_guardar = False
                        Return False
                    End If
                End If
            End If
            '####################################################################################################################
            Dim mDiferido_B As Integer
            If CheckDiferido.CheckState = CheckState.Checked Then mDiferido_B = 1 Else mDiferido_B = 0
            ' Always checks that no non-cancelled value already uses this number with this account
            ' and checkbook.
            If CANTIDAD_REGISTROS("Select ID_BP,CHQ_NRO,ID_CH,ANULADO_B from [VISTA OP-VALORES] where ANULADO_B <> 1 AND ID_BP=" & GridLookUpEditBP.EditValue & " and CHQ_NRO=" & txtNumero.Text & " and ID_CH=" & GridLookUpEditChequeras.EditValue) > 0 Then
                If XtraMessageBox.Show("El Cheque en cuestión ya fué utilizado en esta misma orden de pago.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtNumero.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            '############################################################################################
            If CANTIDAD_REGISTROS("Select TIPO,ID_BP,NRO_COMPROBANTE,DIFERIDO_B,ID_CH,ANULADO_B from [VP] where ANULADO_B <> 1 AND TIPO='C' and ID_BP=" & GridLookUpEditBP.EditValue & " and NRO_COMPROBANTE=" & txtNumero.Text & " and DIFERIDO_B=" & mDiferido_B & " and ID_CH=" & GridLookUpEditChequeras.EditValue) > 0 Then
                If XtraMessageBox.Show("El Cheque en cuestión ya fué utilizado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtNumero.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            Dim mTipo As String
            ' The type text must match the TIPO values stored in CHEQUERAS, "Diferido" or "Común",
            ' for the range query below to match.
            If CheckDiferido.CheckState = CheckState.Checked Then
                mTipo = "Diferido"
            Else
                mTipo = "Común"
            End If
            ' Counts checkbooks with this description, account and type whose DESDE..HASTA range
            ' holds the number. E.g. with range 1001 to 1050, number 1051 counts 0 and is
            ' rejected. Exactly one match is required; more than one is ambiguous and rejected.
            Select Case CANTIDAD_REGISTROS("Select ID_BC,DESDE,HASTA,TIPO,DESCRIPCION from [CHEQUERAS] where DESCRIPCION='" & GridLookUpEditChequeras.Text.Replace("'", "''") & "' and ID_BC=" & GridLookUpEditBP.EditValue & " and DESDE <= " & txtNumero.Text & " and HASTA >= " & txtNumero.Text & " and TIPO='" & mTipo & "'")
                Case Is <= 0 'No existe ni ha sido utilizado el cheque en la chequera
                    If XtraMessageBox.Show("El Cheque en cuestión no existe en las chequeras declaradas.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtNumero.Select()
                        m_guardar = False
                        Return False
                    End If
                Case Is = 1 'El cheque estaba cargado en la chequera
                Case Is > 1 'Problemas!
                    XtraMessageBox.Show("El Cheque en cuestión corresponde a más de una chequera declarada.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtNumero.Select()
                    m_guardar = False
                    Return False
            End Select
            '####################################################################################################################
            Dim mAnulado_B As Integer
            Dim mSQL_QRY As String
            Dim mDescripcion As String = ""
            ' Holds 1 when the deferred box is checked; it is the value written to CHQ_DIFERIDO_B
            ' in the insert.
            If CheckDiferido.CheckState = CheckState.Checked Then mAnulado_B = 1 Else mAnulado_B = 0
            Dim mCN As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim mCM As New SqlCommand()
            Dim mDR As SqlDataReader

            ' The value list below must stay in the same order as the 18 column names above it.
            ' ID_MONEDA and COTIZACION are fixed at 1 and ID_BC at 0. The amount fills both
            ' CANTIDAD and IMPORTE, and the cheque number fills both NRO_TRAN and CHQ_NRO.
            If mbAddNewFlag = True Then
                mSQL_QRY = "insert into [OP-VALORES] ("
                mSQL_QRY += "NRO_OP,"
                mSQL_QRY += "ID_TPE,"
                mSQL_QRY += "DESCRIPCION,"
                mSQL_QRY += "CANTIDAD,"
                mSQL_QRY += "IMPORTE,"
                mSQL_QRY += "ID_MONEDA,"
                mSQL_QRY += "COTIZACION,"
                mSQL_QRY += "FECHA,"
                mSQL_QRY += "ID_BC,"
                mSQL_QRY += "TITULAR,"
                mSQL_QRY += "NRO_TRAN,"
                mSQL_QRY += "ID_BP,"
                mSQL_QRY += "CHQ_NRO,"
                mSQL_QRY += "CHQ_EMISION,"
                mSQL_QRY += "CHQ_VTO,"
                mSQL_QRY += "CHQ_ENTREGADOA,"
                mSQL_QRY += "CHQ_DIFERIDO_B,"
                mSQL_QRY += "ID_CH"
                mSQL_QRY += ") values ("
                mSQL_QRY += OrdenDePago.txtNroOP.Text & ","
                mSQL_QRY += IdTPE & ","
                If mDiferido_B = 1 Then
                    ' CInt drops leading zeros, e.g. "00123" appears as 123 in the description.
                    mDescripcion = "CH Pr.Dif. Nro.: " & CInt(txtNumero.Text) & " - " & GridLookUpEditChequeras.Text & " / de " & GridLookUpEditBP.Text & "  - MONEDA PESOS"
                Else
                    mDescripcion = "CH Pr.Com. Nro.: " & CInt(txtNumero.Text) & " - " & GridLookUpEditChequeras.Text & " / de " & GridLookUpEditBP.Text & "  - MONEDA PESOS"
                End If
                ' Text values go through named parameters; @FECHA_EMISION and @BENEFICIARIO are
                ' each used twice but need only one parameter each.
                mSQL_QRY += "@DESCRIPCION,"
                mSQL_QRY += FORMATO_IMPORTE(txtImporte.Text) & ","
                mSQL_QRY += FORMATO_IMPORTE(txtImporte.Text) & ","
                mSQL_QRY += "1,"
                mSQL_QRY += "1,"
                mSQL_QRY += "@FECHA_EMISION,"
                mSQL_QRY += "0,"
                mSQL_QRY += "@BENEFICIARIO,"
                mSQL_QRY += FORMATO_IMPORTE(txtNumero.Text) & ","
                mSQL_QRY += GridLookUpEditBP.EditValue & ","
                mSQL_QRY += txtNumero.Text & ","
                mSQL_QRY += "@FECHA_EMISION,"
                mSQL_QRY += "@FECHA_VTO,"
                mSQL_QRY += "@BENEFICIARIO,"
                mSQL_QRY += mAnulado_B & ","
                mSQL_QRY += GridLookUpEditChequeras.EditValue
                mSQL_QRY += ")"
            Else
                ' Editing changes only CANTIDAD and IMPORTE; account, number, dates and
                ' beneficiary stay as originally inserted.
                mSQL_QRY = "update [OP-VALORES] SET "
                mSQL_QRY += "[CANTIDAD]=" & FORMATO_IMPORTE(txtImporte.Text) & ","
                mSQL_QRY += "[IMPORTE]=" & FORMATO_IMPORTE(txtImporte.Text)
            End If
            If mbAddNewFlag = True Then
            Else
                mSQL_QRY += " WHERE ID_RV=" & IdRegistroActual
            End If

            mCN.Open()
            Try
                mCM = New SqlCommand(mSQL_QRY, mCN)
                ' Parameters are added only for the insert, because the update statement contains
                ' no placeholders.
                If mbAddNewFlag = True Then
                    mCM.Parameters.AddWithValue("@DESCRIPCION", mDescripcion)
                    mCM.Parameters.AddWithValue("@BENEFICIARIO", txtBeneficiario.Text)
                    mCM.Parameters.AddWithValue("@FECHA_EMISION", txtFechaEmision.Text)
                    mCM.Parameters.AddWithValue("@FECHA_VTO", txtFechaVencimiento.Text)
                End If
                ' Runs the insert or update; the reader is not read, and closing the connection in
                ' Finally ends it whether or not the command fails.
                mDR = mCM.ExecuteReader()
            Finally
                mCN.Close()
            End Try
            Return True
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(ex.Message.ToString, "error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub GridLookUpEditBP_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridLookUpEditBP.EditValueChanged
        ' A new account means a different set of checkbooks, so the list is reloaded and then a
        ' number is proposed for the new selection.
        CreateDataTableCHEQUERAS(True)
        CONTROL_CHEQUERAS()
    End Sub

    ''' <summary>
    ''' Turns a row from the checkbook view into an array ordered like tblChequeras' columns (ID_CH,
    ''' DESCRIPCION, NRO_CUENTA); any other table name gives Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "VISTA CHEQUERAS SIN USAR"
                'Campos dentro de la consulta 
                Return New Object() {dr("ID_CH"), dr("DESCRIPCION"), dr("NRO_CUENTA")}
        End Select
        Return Nothing
    End Function

    Public Function CreateDataTableCHEQUERAS(ByVal Refrescar As Boolean) As DataTable
        ' Adding a column name that already exists raises an exception, so only the first call may
        ' pass False; later calls just clear the rows.
        If Refrescar = False Then
            'Campos que van a ser visibles en el combo
            tblChequeras.Columns.Add("ID_CH", GetType(String))
            tblChequeras.Columns.Add("DESCRIPCION", GetType(String))
            tblChequeras.Columns("DESCRIPCION").Caption = "Chequera"
            tblChequeras.Columns.Add("NRO_CUENTA", GetType(String))
            tblChequeras.Columns("NRO_CUENTA").Caption = "Nro.Cta"
        Else
            tblChequeras.Rows.Clear()
        End If
        'Tabla que completa, la consulta sql que va tener la tabla = Nombre de la vista donde se encuentra la información
        '---
        Dim mSQL As String
        ' A combo text starting with "[" is the placeholder, so the query filters on ID_BC=0
        ' instead of a selected account.
        If GridLookUpEditBP.Text.StartsWith("[") Then
            mSQL = "Select ID_CH,DESCRIPCION,NRO_CUENTA from [VISTA CHEQUERAS SIN USAR] where ID_BC=0"
        Else
            mSQL = "Select ID_CH,DESCRIPCION,NRO_CUENTA from [VISTA CHEQUERAS SIN USAR] where ID_BC=" & GridLookUpEditBP.EditValue
        End If
        Dim MiConexion As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim sqlBP As New SqlDataAdapter(mSQL, MiConexion)
        Dim dsBP As New DataSet("consulta")

        Try
            Try
                MiConexion.Open()
            Catch objExcepcion As Exception
                PROCESAR_ERROR("CreateDataTableCHEQUERAS", Err.Number, objExcepcion.Message, True, False)
            End Try

            ' If opening failed, the error was already reported and the table is returned
            ' unchanged (empty after a refresh).
            If MiConexion.State = ConnectionState.Open Then
                Dim i As Integer
                Dim col As DevExpress.XtraGrid.Columns.GridColumn, columnProvee As DevExpress.XtraGrid.Columns.GridColumn, columnCarac As DevExpress.XtraGrid.Columns.GridColumn
                Try
                    sqlBP.Fill(dsBP, "consulta")
                    MiConexion.Close()
                    For i = 0 To dsBP.Tables("consulta").Rows.Count - 1
                        tblChequeras.Rows.Add(CreateRow("VISTA CHEQUERAS SIN USAR", dsBP.Tables("consulta").Rows(i)))
                    Next
                    ' Grid columns are created only on the first load, mirroring the table
                    ' columns; ID_CH is added but hidden.
                    If Refrescar = False Then
                        col = GridLookUpEditChequeras.Properties.View.Columns.AddField("ID_CH")
                        col.VisibleIndex = 0 'Indice visible en el combo para el dato.
                        col.Visible = False
                        columnProvee = GridLookUpEditChequeras.Properties.View.Columns.AddField("DESCRIPCION")
                        columnProvee.VisibleIndex = 1
                        columnProvee.Caption = "Chequera"
                        columnCarac = GridLookUpEditChequeras.Properties.View.Columns.AddField("NRO_CUENTA")
                        columnCarac.VisibleIndex = 2
                        columnCarac.Caption = "Nro.Cta."
                    End If
                    'Nombre de la nueva Datatable
                    With GridLookUpEditChequeras.Properties
                        .DataSource = tblChequeras
                        .DisplayMember = "Banco-Chequeras" 'Display  a lo que vamos a mostrar
                        .NullText = "[Elija una Chequera]" 'Cuando se encuentra vacio lo que se vera
                        .ValueMember = "ID_CH"
                        ' This later assignment is the one that holds, so the lookup displays the
                        ' checkbook description and returns ID_CH as its value.
                        .DisplayMember = "DESCRIPCION"
                        .View.BestFitColumns()
                    End With

                Catch e1 As Exception
                    PROCESAR_ERROR("CreateDataTableCHEQUERAS", Err.Number, e1.Message, True, False)
                End Try
            End If
            MiConexion.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableCHEQUERAS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblChequeras
    End Function

    Private Sub GridLookUpEditChequeras_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridLookUpEditChequeras.EditValueChanged
        Dim Estado As String
        ' Looks up the checkbook's TIPO by its description text, so the deferred box follows the
        ' type of the chosen checkbook.
        Estado = DEVOLUCION_PRIMARIA("CHEQUERAS", "DESCRIPCION", "TIPO", GridLookUpEditChequeras.Text, True)
        Select Case Estado
            Case "Común"
                CheckDiferido.Checked = False
            Case "Diferido"
                CheckDiferido.Checked = True
            Case Else
                ' An unknown or missing type leaves the box indeterminate, which the
                ' CheckStateChanged handler treats like unchecked (vencimiento hidden).
                CheckDiferido.CheckState = CheckState.Indeterminate
        End Select
        ' When the check state changed, CheckStateChanged has already run CONTROL_CHEQUERAS, so in
        ' that case it runs twice.
        CONTROL_CHEQUERAS()
    End Sub

    Private Sub CheckDiferido_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckDiferido.CheckStateChanged
        ' The vencimiento date is shown only for deferred cheques; otherwise it is hidden and
        ' reset to the emission date, so the later date checks compare equal dates.
        If CheckDiferido.CheckState = CheckState.Checked Then
            txtFechaVencimiento.Visible = True
            LabelControl3.Visible = True
        Else
            txtFechaVencimiento.Visible = False
            LabelControl3.Visible = False
            txtFechaVencimiento.Text = txtFechaEmision.Text
        End If
        CONTROL_CHEQUERAS()
    End Sub

    ''' <summary>
    ''' Works out a next cheque number. It first finds the last VP cheque entry for the account with
    ''' the current deferred flag; with none ("..."), it returns the checkbook's Proximo. Otherwise
    ''' it prefers the last cheque number already used in order NroOP. E.g. with Hasta 1050, a last
    ''' number of 1049 gives 1050, while 1050 means the checkbook is used up: it warns and returns
    ''' 0. Errors are reported and return "0".
    ''' </summary>
    Public Function CONTADOR_CHEQUERA(ByVal Tipo As String, ByVal IdBP As String, ByVal Clave As String, ByVal llave As String, ByVal NroOP As String) As String
        Dim mUltimoCheque As String = ""
        Try
            Dim mDiferido_B As Integer
            If CheckDiferido.CheckState = CheckState.Checked Then mDiferido_B = 1 Else mDiferido_B = 0
            'Verificamos si ha sido utilizado el rango de chequera disponible, en caso que no haya número se devolverá el próximo.
            mUltimoCheque = DEVOLUCION_PRIMARIA_SQL("Select TOP 1 ID,ID_BP,TIPO,NRO_COMPROBANTE,DIFERIDO_B from [VP] where ID_BP=" & IdBP & " and TIPO='C' and DIFERIDO_B=" & mDiferido_B & " order by ID DESC", "NRO_COMPROBANTE")
            If mUltimoCheque = "..." Then
                CONTADOR_CHEQUERA = mChequeraPropia.Proximo
                Exit Function
            Else
                Dim mUltimoCheques As String
                mUltimoCheques = DEVOLUCION_PRIMARIA_SQL("Select TOP 1 ID_RV,NRO_OP,TPE,CHQ_DIFERIDO_B,CHQ_NRO from [VISTA OP-VALORES] where NRO_OP=" & NroOP & " and TPE='Cheque Propio' and CHQ_DIFERIDO_B=" & mDiferido_B & " order by ID_RV DESC", "CHQ_NRO")
                If mUltimoCheques <> "..." Then
                    mUltimoCheque = mUltimoCheques
                End If
                If CInt(mUltimoCheque) + 1 = CInt(mChequeraPropia.Hasta) + 1 Then
                    XtraMessageBox.Show("Se utilizaron todos los cheques disponibles de la chequera seleccionada, debe agregar una chequera nueva.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    CONTADOR_CHEQUERA = 0
                    Exit Function
                Else
                    CONTADOR_CHEQUERA = CInt(mUltimoCheque) + 1
                End If
            End If
        Catch excepcion As Exception
            Call PROCESAR_ERROR("CONTADOR_CHEQUERA", Err.Number, Err.Description, True, False)
            Err.Clear()
            CONTADOR_CHEQUERA = "0"
        End Try
    End Function

    ''' <summary>
    ''' Proposes txtNumero for the selected account, checkbook and type. It returns False without
    ''' changes in consultation mode or while either lookup shows a placeholder. It also stops when
    ''' no single unused checkbook matches. It returns True after setting a number.
    ''' </summary>
    Public Function CONTROL_CHEQUERAS() As Boolean
        If USR_VariablesGlobalesProyecto.mbModoConsulta = True Then Return False
        If GridLookUpEditBP.Text.StartsWith("[") = True Then Exit Function
        If GridLookUpEditChequeras.Text.StartsWith("[") = True Then Exit Function
        Dim mContador As Integer
        Dim Tipo As String
        If CheckDiferido.Checked = False Then Tipo = "Común" Else Tipo = "Diferido"
        ' Loads the checkbook into the shared mChequeraPropia; its NumAut and Proximo drive the
        ' choices below and the reuse check in ACTUALIZAR_REGISTRO.
        DEVOLUCION_DETALLE_CHEQUERA(GridLookUpEditBP.EditValue, GridLookUpEditChequeras.EditValue, Tipo)
        If mChequeraPropia.IdCH = "?" Then Exit Function
        'Busco en la Lista de Valores si ha ingresado un cheque de
        'la lista a la Orden de Pago
        Dim mIdRV As Integer = 0
        Dim mSQL_QRY As String
        ' Scans the payment order's values grid; when several own-cheque rows use this checkbook,
        ' the last one found wins.
        For mContador = 0 To OrdenDePago.GridViewValores.RowCount - 1
            If OrdenDePago.GridViewValores.GetRowCellDisplayText(mContador, "ID_TPE") = "Cheque Propio" Then
                If OrdenDePago.GridViewValores.GetRowCellValue(mContador, "ID_CH") = mChequeraPropia.IdCH Then
                    mIdRV = CInt(OrdenDePago.GridViewValores.GetRowCellDisplayText(mContador, "ID_RV"))
                End If
            End If
        Next
        ' A cheque from this checkbook is already in the order, so the number follows that row's
        ' CHQ_NRO, read with the matching deferred flag and account.
        If mIdRV > 0 Then
            'Existe un cheque de la chequera en cuestión en la grilla de valores
            'Entonces doy el próximo número
            If Tipo = "Diferido" Then
                mSQL_QRY = DEVOLUCION_PRIMARIA_SQL("Select ID_RV,TPE,CHQ_DIFERIDO_B,CHQ_NRO,ID_BP from [VISTA OP-VALORES] where ID_RV=" & CInt(mIdRV) & " and TPE='Cheque Propio' and CHQ_DIFERIDO_B = 1" & " AND ID_BP=" & GridLookUpEditBP.EditValue & " order by ID_RV", "CHQ_NRO")
            Else
                mSQL_QRY = DEVOLUCION_PRIMARIA_SQL("Select ID_RV,TPE,CHQ_DIFERIDO_B,CHQ_NRO,ID_BP from [VISTA OP-VALORES] where ID_RV=" & CInt(mIdRV) & " and TPE='Cheque Propio' and CHQ_DIFERIDO_B = 0" & " AND ID_BP=" & GridLookUpEditBP.EditValue & " order by ID_RV", "CHQ_NRO")
            End If
            If mSQL_QRY = "..." Then
                'Ultimo número = Desde
                If mChequeraPropia.NumAut = "True" Or mChequeraPropia.NumAut = "Verdadero" Then
                    txtNumero.Text = mChequeraPropia.Proximo
                Else
                    txtNumero.Text = ""
                End If
                txtNumero.Select()
            Else
                If mChequeraPropia.NumAut = "True" Or mChequeraPropia.NumAut = "Verdadero" Then
                    ' Automatic numbering proposes the stored number plus one, e.g. 1023 gives
                    ' 1024; manual numbering gets "0", which GUARDAR refuses until the user types
                    ' a number.
                    txtNumero.Text = CDbl(mSQL_QRY) + 1
                Else
                    txtNumero.Text = "0"
                End If


            End If
        Else
            ' Nothing from this checkbook is in the order yet, so the highest CHQ_NRO ever stored
            ' for this account and checkbook is used instead.
            If Tipo = "Diferido" Then
                mSQL_QRY = DEVOLUCION_PRIMARIA_SQL("Select TOP 1 ID_RV,TPE,CHQ_DIFERIDO_B,CHQ_NRO,ID_BP,ID_CH from [VISTA OP-VALORES] where TPE='Cheque Propio' and CHQ_DIFERIDO_B = 1 AND ID_BP=" & GridLookUpEditBP.EditValue & " and ID_CH=" & mChequeraPropia.IdCH & " order by CHQ_NRO DESC", "CHQ_NRO")
            Else
                mSQL_QRY = DEVOLUCION_PRIMARIA_SQL("Select TOP 1 ID_RV,TPE,CHQ_DIFERIDO_B,CHQ_NRO,ID_BP,ID_CH from [VISTA OP-VALORES] where TPE='Cheque Propio' and CHQ_DIFERIDO_B = 0 AND ID_BP=" & GridLookUpEditBP.EditValue & " and ID_CH=" & mChequeraPropia.IdCH & " order by CHQ_NRO DESC", "CHQ_NRO")
            End If
            If mSQL_QRY = "..." Then
                'no hay movimiento de Cheques de la chequera ingresada
                If mChequeraPropia.NumAut = "True" Or mChequeraPropia.NumAut = "Verdadero" Then
                    txtNumero.Text = mChequeraPropia.Proximo
                Else
                    txtNumero.Text = ""
                End If

                txtNumero.Select()
            Else
                If mChequeraPropia.NumAut = "True" Or mChequeraPropia.NumAut = "Verdadero" Then
                    txtNumero.Text = CDbl(mSQL_QRY) + 1
                Else
                    txtNumero.Text = "0"
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills mChequeraPropia from CHEQUERAS for the account (and, unless the checkbook value is the
    ''' placeholder, the checkbook and type), considering only rows with USADA_B &lt;&gt; 1. Exactly
    ''' one matching row is copied field by field; zero or several rows set IdCH to "?", which stops
    ''' CONTROL_CHEQUERAS. The adapter opens and closes the connection itself during Fill. Errors
    ''' are reported and return False, leaving mChequeraPropia as it was.
    ''' </summary>
    Public Function DEVOLUCION_DETALLE_CHEQUERA(ByVal IdBP As String, ByVal IdChequera As String, ByVal Tipo As String) As Boolean
        Dim mConexion As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim mSQL_QRY As String
        'Esta función dada una determinada chequera carga sus datos, incluido el próximo número
        Dim mDataSet As New DataSet()
        Try
            'Traigo información sobre la chequera de un banco en específico
            If IdChequera.StartsWith("[") = True Then
                mSQL_QRY = "Select * from [CHEQUERAS] where USADA_B <> 1 and ID_BC=" & IdBP
            Else
                mSQL_QRY = "Select * from [CHEQUERAS] where USADA_B <> 1 and ID_BC=" & IdBP & " and ID_CH=" & IdChequera & " and TIPO='" & Tipo & "' ORDER BY ID_CH ASC"
            End If
            Dim mAdapter As New SqlDataAdapter(mSQL_QRY, mConexion)
            mAdapter.Fill(mDataSet)
            Dim mTabla As DataTable
            mTabla = mDataSet.Tables(0)
            If mTabla.Rows.Count = 1 Then
                USR_VariablesGlobalesProyecto.mChequeraPropia.IdCH = mTabla.Rows(0).Item("ID_CH").ToString
                USR_VariablesGlobalesProyecto.mChequeraPropia.IdBP = mTabla.Rows(0).Item("ID_BC").ToString
                USR_VariablesGlobalesProyecto.mChequeraPropia.Desde = mTabla.Rows(0).Item("DESDE").ToString
                USR_VariablesGlobalesProyecto.mChequeraPropia.Hasta = mTabla.Rows(0).Item("HASTA").ToString
                USR_VariablesGlobalesProyecto.mChequeraPropia.NumAut = mTabla.Rows(0).Item("NUM_AUT").ToString
                USR_VariablesGlobalesProyecto.mChequeraPropia.Proximo = mTabla.Rows(0).Item("PROXIMO").ToString
                USR_VariablesGlobalesProyecto.mChequeraPropia.Tipo = mTabla.Rows(0).Item("TIPO").ToString
            Else
                USR_VariablesGlobalesProyecto.mChequeraPropia.IdCH = "?"
            End If
            mTabla = Nothing
            mDataSet = Nothing
            mAdapter = Nothing
            mConexion.Close()
            mConexion = Nothing
            Return True
        Catch excepcion As Exception
            Call PROCESAR_ERROR("DEVOLUCION_DETALLE_CHEQUERA", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try

    End Function

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim mCaption As String = e.Button.Caption
        ' Actions are chosen by the button caption text, so captions and these strings must match
        ' exactly.
        Select Case mCaption
            Case "Ver Chequeras"
                ' After the modal checkbook editor closes, the list is reloaded and a number
                ' re-proposed, so new or changed checkbooks take effect at once.
                Chequeras.ShowDialog()
                Chequeras.Dispose()
                CreateDataTableCHEQUERAS(True)
                CONTROL_CHEQUERAS()
            Case "(F11) Confirmar y Cerrar"
                GUARDAR()
            Case "(F12) Salir", "(F12) Cancelar"
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Clears the save flags and sets m_cancelar, so FormClosing lets the form close without
    ''' saving.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        ' "0" is the placeholder number left by CONTROL_CHEQUERAS for manual checkbooks; focus
        ' goes to the account lookup.
        If txtNumero.Text = "0" Then
            If XtraMessageBox.Show("Ingrese un número de cheque válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                GridLookUpEditBP.Select()
                Exit Sub
            End If
        End If
        ' These flags make FormClosing run ACTUALIZAR_REGISTRO without asking; if it fails, the
        ' close is cancelled and the form stays open.
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub
End Class
