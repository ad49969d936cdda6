' Provides a dialog for entering or editing one credit-card payment line of a receipt, stored as a
' row of the RECIBOS-VALORES table. On load it either fills in a new entry from the open Recibos
' form and the server date, or reads each field of the existing row keyed by IdRegistroActual and
' locks the fields that an update does not write. Saving and leaving share one path: the buttons
' and the F11/F12 keys set the flags m_cambios, m_confirmar, m_guardar and m_cancelar and call
' Close, and the FormClosing handler reads those flags to decide whether to validate and write
' through ACTUALIZAR_REGISTRO or to keep the form open. The card lookup can also open
' RegistroSimple to add a card, then reload its list and select the new card.
Imports System.Data
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Convert
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository

Public Class ReciboTarjeta

    ''' <summary>
    ''' When True and there are pending changes, closing asks the user whether to save; GUARDAR and
    ''' CERRAR both set it False so their closes skip the question.
    ''' </summary>
    Dim m_confirmar As Boolean = True
    ''' <summary>
    ''' In the shown code only GUARDAR sets this True; FormClosing treats it as the signal to save.
    ''' </summary>
    Dim m_cambios As Boolean = False
    Dim m_guardar As Boolean = False
    ''' <summary>
    ''' Set only by CERRAR; without it a close with no pending changes is refused.
    ''' </summary>
    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' True for a new entry, taken from ModoAddSimple; it picks insert or update and decides which
    ''' fields load at startup.
    ''' </summary>
    Dim mbAddNewFlag As Boolean

    Dim tblTARJETAS As New DataTable("TARJETAS")
    ''' <summary>
    ''' Holds the amount read in edit mode, converted from the textbox text to Double.
    ''' </summary>
    Dim ImporteOriginal As Double = 0
    ''' <summary>
    ''' Only closes with reason UserClosing are checked; any other reason lets the form close
    ''' without saving.
    ''' </summary>
    Private Sub ReciboTarjeta_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then

            ' With changes, Yes saves, No closes without saving and Cancel keeps the form open.
            If m_cambios Then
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
                    ' A failed validation or a database error keeps the form open so the user can
                    ' correct the data.
                    If Not ACTUALIZAR_REGISTRO() Then
                        e.Cancel = True
                    End If
                End If
            Else

                ' Without changes the form closes only after CERRAR; closing from the title bar or
                ' with Alt+F4 is cancelled.
                If Not m_cancelar Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The form receives these keys while a child control has focus only if its KeyPreview property
    ''' is on.
    ''' </summary>
    Private Sub ReciboTarjeta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()

        End Select
    End Sub

    ''' <summary>
    ''' Maps a TARJETAS row to an array of its id and card name; any other table name returns
    ''' Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As System.Data.DataRow) As Object()

        Select Case Tabla
            Case "TARJETAS"
                Return New Object() {dr("ID_TARJETA"), dr("TARJETA")}
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Passes tblTARJETAS, the lookup, the view "VISTA TARJETAS CREDITO", ID_TARJETA as the key and
    ''' TARJETA as the display column to CARGAR_COMBOBOX; ADD_ITEM passes True for Refrescar after
    ''' adding a card.
    ''' </summary>
    Public Function CreateDataTableTARJETAS(ByVal Refrescar As Boolean) As DataTable

        Return CARGAR_COMBOBOX(Me.tblTARJETAS, Me.GridLookUpEditTARJETAS, _
                               "VISTA TARJETAS CREDITO", "ID_TARJETA", "TARJETA", "Tarjetas", Me.mbAddNewFlag, Refrescar)
    End Function

    Private Sub ReciboTarjeta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The mode comes from the global ModoAddSimple; mbAddNewFlag is never reset here, so it
        ' stays False unless that global is set.
        If ModoAddSimple Then
            Me.mbAddNewFlag = True
        End If

        ' The list is loaded before edit mode sets EditValue, so the lookup has rows to match the
        ' stored card id against.
        CreateDataTableTARJETAS(False)

        If mbAddNewFlag Then
            Me.Text = Me.Text & " - NUEVO"

            ' The default amount is the receipt's unpaid balance, e.g. saldos 1500 minus recibo
            ' 1200.5 gives "299.50"; "#.00" drops a leading zero, so 0.75 shows ".75" and a zero
            ' balance shows ".00", which the save check rejects. CDbl raises an exception if
            ' either total is not numeric.
            txtImporte.Text = Format(CDbl(Recibos.txtTotalSaldos.Text) - CDbl(Recibos.txtTotalRecibo.Text), "#.00")

            With New KRN_FuncionesGenerales.FuncionesGenerales
                ' The date comes from the server rather than the local clock.
                txtFecha.Text = FORMATO_FECHA(.DEVOLVER_FECHA_SERVER(False))
            End With
            ' Defaulting the coupon to "0" lets the empty-coupon check pass unless the user clears
            ' it.
            txtNroCupon.Text = "0"

            ' The cardholder defaults to the receipt's entity name in upper case.
            txtTitular.Text = Recibos.GridLookUpEditENTIDADES.Text.ToUpper
            GridLookUpEditTARJETAS.Select()

        Else
            Me.Text = Me.Text & " - MODIFICACION"
            GridLookUpEditTARJETAS.Enabled = False
            ' Each field is fetched by its own DEVOLUCION_PRIMARIA lookup on RECIBOS-VALORES by
            ' ID_RV; the card is locked because the update does not write ID_TARJETA.
            GridLookUpEditTARJETAS.EditValue = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "ID_TARJETA", IdRegistroActual, False)

            txtNroCupon.Text = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "NRO_CUPON", IdRegistroActual, False)

            txtFecha.EditValue = FORMATO_FECHA(DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "FECHA_CUPON", IdRegistroActual, False))

            txtCuotas.Text = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "CUOTAS", IdRegistroActual, False)
            txtTitular.Text = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "TITULAR_TARJETA", IdRegistroActual, False)
            txtNroTarjeta.Text = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "NRO_TARJETA", IdRegistroActual, False)
            txtAutorizacion.Text = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "AUTORIZACION", IdRegistroActual, False)

            txtImporte.Text = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "IMPORTE", IdRegistroActual, False)
            ImporteOriginal = txtImporte.Text

            ' The coupon number is not part of the update, so it stays read-only in edit mode.
            txtNroCupon.Enabled = False

            ' View mode disables every input and hides button 0 (save), leaving only the exit
            ' button.
            If mbModoConsulta Then
                GridLookUpEditTARJETAS.Enabled = False
                txtNroCupon.Enabled = False
                txtFecha.Enabled = False
                txtCuotas.Enabled = False
                txtTitular.Enabled = False
                txtNroTarjeta.Enabled = False
                txtAutorizacion.Enabled = False
                txtImporte.Enabled = False
                Me.BOTONERA.Properties.Buttons(0).Visible = False
                Me.BOTONERA.Properties.Buttons(1).Visible = True
            Else
                ' Cardholder and card number are not written by the update, so only date,
                ' instalments, authorisation and amount stay editable.
                txtTitular.Enabled = False
                txtNroTarjeta.Enabled = False
                txtImporte.Select()
                Me.BOTONERA.Properties.Buttons(0).Visible = True
                Me.BOTONERA.Properties.Buttons(1).Visible = True
            End If

        End If

    End Sub


    ''' <summary>
    ''' Restores the amount: edit mode reloads the stored value, new mode recomputes the balance the
    ''' same way as on load.
    ''' </summary>
    Private Sub ACTUALIZA_IMPORTE()

        If Not mbAddNewFlag Then
            txtImporte.Text = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "IMPORTE", IdRegistroActual, False)
        Else
            txtImporte.Text = Format(CDbl(Recibos.txtTotalSaldos.Text) - CDbl(Recibos.txtTotalRecibo.Text), "#.00")

        End If

    End Sub
    

    ''' <summary>
    ''' Validates the inputs, stopping at the first failed check by focusing that field, clearing
    ''' m_guardar and returning False; otherwise inserts or updates one row and returns True. Any
    ''' exception is shown and returns False, which FormClosing turns into a cancelled close.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean

        m_guardar = True

        Dim reader As SqlDataReader = Nothing
        Dim sqlConnection As SqlConnection = Nothing
        Dim cmd As SqlCommand = Nothing
        Dim Sql As String

        Dim Titulo As String
        Dim EsCodigoPropio As Boolean

        ' ********************************************************************************
        ' Actualiza el registro en la tabla
        ' ********************************************************************************

        Try

            ' Empty text, or text starting with "[", is treated as no real card selected.
            If GridLookUpEditTARJETAS.Text = "" Or GridLookUpEditTARJETAS.Text.StartsWith("[") Then
                If XtraMessageBox.Show("Ingrese una tarjeta válida.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditTARJETAS.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            If txtNroCupon.Text = "" Then
                If XtraMessageBox.Show("Faltan datos.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtNroCupon.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            If txtFecha.Text = "" Then
                If XtraMessageBox.Show("Faltan datos.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtFecha.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            If txtCuotas.Text = "" Then
                If XtraMessageBox.Show("Faltan datos.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtCuotas.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            If txtTitular.Text = "" Then
                If XtraMessageBox.Show("Faltan datos.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtTitular.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            If txtNroTarjeta.Text = "" Then
                If XtraMessageBox.Show("Faltan datos.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtNroTarjeta.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            If txtImporte.Text = "" Then

                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If

            End If

            ' Non-numeric text makes CDbl throw; the Catch below shows the message and returns
            ' False.
            If CDbl(txtImporte.Text) = 0 Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            sqlConnection = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            cmd = New SqlCommand

            If Me.mbAddNewFlag Then

                ' The value list must keep the column order: CANTIDAD and IMPORTE both receive
                ' @IMPORTE, ID_MONEDA and COTIZACION are fixed at 1, and ID_TPE and CUOTAS are
                ' written into the text rather than passed as parameters.
                Sql = "insert into [RECIBOS-VALORES] ("
                Sql += "NRO_REC,"
                Sql += "ID_TPE,"
                Sql += "DESCRIPCION,"
                Sql += "CANTIDAD,"
                Sql += "IMPORTE,"
                Sql += "ID_MONEDA,"
                Sql += "COTIZACION,"
                Sql += "FECHA,"
                Sql += "ID_TARJETA,"
                Sql += "NRO_CUPON,"
                Sql += "FECHA_CUPON,"
                Sql += "CUOTAS,"
                Sql += "TITULAR_TARJETA,"
                Sql += "NRO_TARJETA,"
                Sql += "AUTORIZACION"
                Sql += ") values ("

                Sql += "@NRO_REC,"
                Sql += USR_VariablesGlobalesProyecto.IdTPE & ","

                Sql += "@DESCRIPCION,"

                Sql += "@IMPORTE,"
                Sql += "@IMPORTE,"
                Sql += "1,"
                Sql += "1,"

                Sql += "@FECHA,"
                Sql += "@ID_TARJETA,"
                Sql += "@NRO_CUPON,"
                Sql += "@FECHA_CUPON,"
                ' CInt rounds decimal text and throws on non-numeric text, which ends in the Catch
                ' block; "3" adds "3,".
                Sql += CInt(txtCuotas.Text) & ","
                Sql += "@TITULAR_TARJETA,"
                Sql += "@NRO_TARJETA,"
                Sql += "@AUTORIZACION"
                Sql += ")"
            Else
                ' The update writes only CUOTAS, AUTORIZACION, FECHA_CUPON and IMPORTE.
                Sql = "update [RECIBOS-VALORES] SET "

                Sql += "[CUOTAS]=" & CInt(txtCuotas.Text) & ","
                Sql += "[AUTORIZACION]=@AUTORIZACION,"
                Sql += "[FECHA_CUPON]=@FECHA_CUPON,"

                Sql += "[IMPORTE]=@IMPORTE"

            End If

            If Me.mbAddNewFlag Then
            Else
                ' The row is chosen by the same ID_RV key used to load the form.
                Sql += " WHERE ID_RV=" & IdRegistroActual
            End If


            sqlConnection.Open()

            cmd = New SqlCommand(Sql, sqlConnection)

            If Me.mbAddNewFlag Then
                ' The description reads like "<card> N° <number> - Cupón: <coupon> - Cuotas: <n> -
                ' <date>  - MONEDA PESOS"; the insert stores cardholder and authorisation in upper
                ' case, while the update stores authorisation as typed.
                cmd.Parameters.AddWithValue("@DESCRIPCION", GridLookUpEditTARJETAS.Text & " N° " & txtNroTarjeta.Text & " - Cupón: " & _
                        txtNroCupon.Text & " - Cuotas: " & txtCuotas.Text & " - " & txtFecha.Text & _
                        "  - MONEDA PESOS")
                cmd.Parameters.AddWithValue("@NRO_CUPON", txtNroCupon.Text)
                cmd.Parameters.AddWithValue("@TITULAR_TARJETA", txtTitular.Text.ToUpper)
                cmd.Parameters.AddWithValue("@NRO_TARJETA", txtNroTarjeta.Text)
                cmd.Parameters.AddWithValue("@AUTORIZACION", txtAutorizacion.Text.ToUpper)
                ' Links the value row to the receipt number currently shown on the Recibos form.
                cmd.Parameters.AddWithValue("@NRO_REC", Recibos.txtNroRecibo.Text)
                cmd.Parameters.AddWithValue("@FECHA", FORMATO_FECHA(txtFecha.Text))
                cmd.Parameters.AddWithValue("@ID_TARJETA", GridLookUpEditTARJETAS.EditValue)
            Else
                cmd.Parameters.AddWithValue("@AUTORIZACION", txtAutorizacion.Text)
            End If
            ' Both modes use these two; @FECHA and @FECHA_CUPON both come from txtFecha.
            cmd.Parameters.AddWithValue("@IMPORTE", FORMATO_IMPORTE(txtImporte.Text))
            cmd.Parameters.AddWithValue("@FECHA_CUPON", FORMATO_FECHA(txtFecha.Text))

            ' Reaching Return True only means the statement ran without an exception.
            reader = cmd.ExecuteReader()

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            ' Runs on every exit; after an early validation return all three are still Nothing.
            If reader IsNot Nothing Then reader.Close()
            If cmd IsNot Nothing Then cmd.Dispose()
            If sqlConnection IsNot Nothing Then sqlConnection.Dispose()
        End Try

    End Function

    ' ====================================================================================================================
    ' VARIABLES GLOBALES QUE DEBO CONTROLAR EN CADA FORMULARIO
    ' usr_VariablesGlobalesProyecto.ValorNuevoSimple  -> VARIABLE GLOBAL QUE RECOGE EL NUEVO REGISTRO AGREGADO 
    '                                                  DESDE LA OPCION +Add Item -> por defecto contendra ""
    '
    Private Sub ADD_ITEM(ByVal TablaCombo As String)

        ' The shared ValorNuevoSimple is cleared first so a leftover name is not mistaken for a
        ' new one, and the shared mRegistroSimple descriptor is filled for the RegistroSimple
        ' dialog.
        usr_VariablesGlobalesProyecto.ValorNuevoSimple = ""
        usr_VariablesGlobalesProyecto.ModoEdicionSimple = True

        Select Case UCase(TablaCombo)

            Case "TARJETAS"
                usr_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Tarjetas"
                usr_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Tarjeta"
                usr_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "TARJETAS CREDITO"
                usr_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_TARJETA"
                usr_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "TARJETA"
                usr_VariablesGlobalesProyecto.AgregaItem = True

                usr_VariablesGlobalesProyecto.IdNexoItem = 0
                If usr_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then
                    Exit Sub
                End If
                usr_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                ' Opens modally; if ValorNuevoSimple is still empty when it closes, nothing was
                ' added and the method stops without reloading.
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()
                If usr_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then
                    Exit Sub
                End If
                ' Reloads the list, then selects the new card by looking up its ID_TARJETA from
                ' its name in TARJETAS CREDITO.
                CreateDataTableTARJETAS(True)
                If (usr_VariablesGlobalesProyecto.ValorNuevoSimple IsNot Nothing) Then _
                    GridLookUpEditTARJETAS.EditValue = _
                        DEVOLUCION_PRIMARIA("TARJETAS CREDITO", "TARJETA", "ID_TARJETA", _
                                            usr_VariablesGlobalesProyecto.ValorNuevoSimple, True)

                Me.Text = usr_VariablesGlobalesProyecto.ValorNuevoSimple

                ' Cleared again so the next add does not see this card's name.
                usr_VariablesGlobalesProyecto.ValorNuevoSimple = ""

        End Select

    End Sub

    Private Sub GridLookUpEditTARJETAS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditTARJETAS.ButtonClick
        ' Button 0 does nothing here; button 1 opens the add dialog.
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("TARJETAS")
        End Select

    End Sub
    Private Sub GridLookUpEditTARJETAS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditTARJETAS.KeyDown
        Select Case e.KeyCode
            ' The numeric-keypad plus key also opens the add dialog.
            Case Keys.Add
                ADD_ITEM("TARJETAS")
        End Select
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        ' Dispatch is by caption text, so a caption change on a button stops it from working.
        Select Case e.Button.Caption
            Case "(F11) Ingresar y Cerrar"

                GUARDAR()

            Case "(F12) Salir"

                CERRAR()

        End Select

    End Sub
    ''' <summary>
    ''' Clears the change flags and sets m_cancelar so FormClosing lets the form close without
    ''' saving.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()

    End Sub
    ''' <summary>
    ''' Marks changes and turns off confirmation so FormClosing saves directly; a failed save
    ''' cancels the close and the form stays open.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()

    End Sub

End Class
