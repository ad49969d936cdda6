' A dialog form that adds or edits one bank-transfer row in the OP-VALORES table for the payment
' order shown on the OrdenDePago form. Load fills two lookups: own accounts, and third-party
' accounts of the entity selected on OrdenDePago. In add mode it then prefills the amount with the
' remaining balance; in edit mode it reads the existing row identified by IdRegistroActual.
' F11/F12 and the button bar go through GUARDAR or CERRAR, which only set flags and call Close.
' FormClosing reads those flags to decide whether to validate and write through
' ACTUALIZAR_REGISTRO, close, or stay open.
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls

Public Class OrdenPagoTransferencia

    ''' <summary>
    ''' When True, closing with pending changes asks the user first; GUARDAR and CERRAR both clear
    ''' it so no question is shown.
    ''' </summary>
    Dim m_confirmar As Boolean = True
    ''' <summary>
    ''' FormClosing only considers saving when this is True, and GUARDAR is the only place that sets
    ''' it.
    ''' </summary>
    Dim m_cambios As Boolean = False
    ''' <summary>
    ''' Holds the decision to save, taken from the prompt or from GUARDAR, and cleared whenever a
    ''' validation in ACTUALIZAR_REGISTRO fails.
    ''' </summary>
    Dim m_guardar As Boolean = False
    ''' <summary>
    ''' Only CERRAR sets this; while it is False and there are no changes, FormClosing refuses the
    ''' close, so the title-bar close button keeps the form open.
    ''' </summary>
    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' Set at Load from ModoAddSimple; chooses insert versus update and how the fields are
    ''' prefilled.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    Dim tblBancos As DataTable = New DataTable("BANCOS")
    ''' <summary>
    ''' Built once with its columns and then only emptied and refilled, so the grid lookup keeps the
    ''' same DataSource object.
    ''' </summary>
    Dim tblBancosDestino As DataTable = New DataTable("BANCOS DESTINO")
    Dim ImporteOriginal As Double = 0

    ''' <summary>
    ''' Close calls made from GUARDAR and CERRAR also arrive here with CloseReason.UserClosing, so
    ''' this handler governs every way the form is closed.
    ''' </summary>
    Private Sub OrdenPagoTransferencia_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios = True Then
                If m_confirmar = True Then
                    ' Yes saves below, No closes without saving, Cancel keeps the form open.
                    Dim msg As DialogResult = XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                    Select Case msg
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    ' Coming from GUARDAR, save without asking.
                    m_guardar = True
                End If
                If m_guardar = True Then
                    ' A failed validation or database error keeps the form open so the user can
                    ' correct the data.
                    If ACTUALIZAR_REGISTRO() = False Then
                        e.Cancel = True
                    End If
                End If
            Else
                If m_cancelar = False Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub OrdenPagoTransferencia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12 : CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Writes the amount in words with currency "Pesos" and pads with dashes to 88 characters, e.g.
    ''' a 30-character text gets 58 dashes; PadRight never shortens a longer text.
    ''' </summary>
    Private Sub CompletarCadena()
        Me.txtImporteLetras.Text = Numeros2Letras(Me.txtImporte.Text, "Pesos").PadRight(88, "-")
    End Sub

    Function CreateDataTableBANCOS(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblBancos, GridLookUpEditBANCOS, "VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "BANCO_COMPLETO", "Banco - Cuentas Propias", mbAddNewFlag, Refrescar)
    End Function

    ''' <summary>
    ''' Builds the values in the same order as the tblBancosDestino columns (ID_BC, BANCO_COMPLETO);
    ''' any other table name yields Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "VISTA BANCO-CUENTA-TERCEROS"
                Return New [Object]() {dr("ID_BC"), dr("BANCO_COMPLETO")}
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Call with Refrescar False only once, at Load, because that path adds the table columns and
    ''' grid columns; later reloads must pass True, which just clears the rows before refilling.
    ''' </summary>
    Function CreateDataTableBANCOSDESTINO(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblBancosDestino.Columns.Add("ID_BC", GetType(String))
            tblBancosDestino.Columns.Add("BANCO_COMPLETO", GetType(String))
        Else
            tblBancosDestino.Rows.Clear()
        End If
        Dim sqlquery As String
        sqlquery = "Select ID_BC,BANCO_COMPLETO from [VISTA BANCO-CUENTA-TERCEROS] where ID_ENTIDAD=@ID_ENTIDAD"
        Dim scon As New SqlConnection(CadenaConexionSQLWindows)
        Dim adp As New SqlDataAdapter(sqlquery, scon)
        ' The account list depends on the entity currently chosen on the OrdenDePago form.
        adp.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", OrdenDePago.GridLookUpEditENTIDADES.EditValue)
        Dim ds As New DataSet("consulta")
        Try
            Try
                scon.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableBANCOSDESTINO", Err.Number, ex.Message, True, False)
            End Try
            ' If the connection fails to open, the error is reported and the table is returned
            ' with no rows.
            If scon.State = ConnectionState.Open Then
                Try
                    adp.Fill(ds, "consulta")
                    scon.Close()
                    Dim j As Integer
                    For j = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblBancosDestino.Rows.Add(CreateRow("VISTA BANCO-CUENTA-TERCEROS", ds.Tables("consulta").Rows(j)))
                    Next
                    ' Grid columns are created only on the first load; the ID column is added but
                    ' hidden so the lookup shows only the account text.
                    If Refrescar = False Then
                        Dim IdColumn As GridColumn = Me.GridLookUpEditBANCOSDESTINO.Properties.View.Columns.AddField("ID_BC")
                        IdColumn.VisibleIndex = 0
                        IdColumn.Visible = False
                        Dim NombreColumn As GridColumn = Me.GridLookUpEditBANCOSDESTINO.Properties.View.Columns.AddField("BANCO_COMPLETO")
                        NombreColumn.VisibleIndex = 1
                        NombreColumn.Caption = "Cuenta Bancaria"
                    End If
                    ' DisplayMember is assigned twice and the second value, BANCO_COMPLETO, is the
                    ' one in effect.
                    With Me.GridLookUpEditBANCOSDESTINO.Properties
                        .DataSource = tblBancosDestino
                        .DisplayMember = "Cuentas Bancarias Terceros"
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_BC"
                        .DisplayMember = "BANCO_COMPLETO"
                        .View.BestFitColumns()
                    End With
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableBANCOSDESTINO", Err.Number, ex.Message, True, False)
                End Try
            End If
            scon.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableBANCOSDESTINO", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' The same table is returned even after an error, possibly with no rows.
        CreateDataTableBANCOSDESTINO = tblBancosDestino
    End Function

    ''' <summary>
    ''' Both lookups are filled before any EditValue is assigned, so the assigned ids can match
    ''' rows.
    ''' </summary>
    Private Sub OrdenPagoTransferencia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If ModoAddSimple = True Then
            mbAddNewFlag = True
        End If
        CreateDataTableBANCOS(False)
        CreateDataTableBANCOSDESTINO(False)
        If mbAddNewFlag Then
            ' Usado para AÑADIR
            Me.Text = Me.Text & " - NUEVO"

            ' Remaining balance = total of saldos minus total already on the order, e.g. 1500 -
            ' 1200.5 = 299.5, shown as "299.50"; a result below 1 such as 0.5 shows as ".50".
            txtImporte.Text = Format(OrdenDePago.txtTotalSaldos.Text - OrdenDePago.txtTotalOP.Text, "#.00")
            Dim oFecha As KRN_FuncionesGenerales.FuncionesGenerales
            oFecha = New KRN_FuncionesGenerales.FuncionesGenerales
            ' The date comes from the server, not the local clock.
            txtFecha.Text = FORMATO_FECHA(oFecha.DEVOLVER_FECHA_SERVER(False))
            oFecha = Nothing

            txtNumero.Text = "0"
            ' Pre-selects the value DEVOLUCION_PRIMARIA returns for the BANCOS row whose BANCO is
            ' "N/A".
            GridLookUpEditBANCOS.EditValue = DEVOLUCION_PRIMARIA("BANCOS", "BANCO", "ID_BANCO", "N/A", True)
            CompletarCadena()
            GridLookUpEditBANCOS.Select()
        Else
            ' Usado para EDITAR
            Me.Text = Me.Text & " - MODIFICACION"
            'Banco desactivado para el modo EDITAR
            GridLookUpEditBANCOS.Enabled = False
            ' Each field is read with its own lookup on the OP-VALORES row whose ID_RV equals
            ' IdRegistroActual.
            GridLookUpEditBANCOS.EditValue = DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "ID_BP", IdRegistroActual, False)
            GridLookUpEditBANCOSDESTINO.EditValue = DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "ID_BC", IdRegistroActual, False)
            txtFecha.Text = DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "FECHA", IdRegistroActual, False)
            txtImporte.Text = DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "IMPORTE", IdRegistroActual, False)
            txtNumero.Text = DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "NRO_TRAN", IdRegistroActual, False)
            ImporteOriginal = txtImporte.Text
            CompletarCadena()
            txtImporte.Select()
        End If

    End Sub

    ''' <summary>
    ''' Keeps the amount-in-words text in step after the amount is edited.
    ''' </summary>
    Private Sub txtImporte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus
        CompletarCadena()
    End Sub

    ''' <summary>
    ''' Restores the amount: the stored value in edit mode, or the remaining balance in add mode.
    ''' </summary>
    Private Sub ACTUALIZA_IMPORTE()
        If mbAddNewFlag = False Then
            txtImporte.Text = DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "IMPORTE", IdRegistroActual, False)
        Else
            txtImporte.Text = Format(OrdenDePago.txtTotalSaldos.Text - OrdenDePago.txtTotalOP.Text, "#.00")
        End If
    End Sub

    ''' <summary>
    ''' Validates in order (own account, destination account, empty amount, zero amount), stopping
    ''' at the first failure with a message and focus on that control. It then inserts or updates.
    ''' It returns True only when the statement runs without an exception; any exception is shown
    ''' and returns False.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            m_guardar = True
            ' An empty text, or a ToolTip starting with "[", counts as no account selected.
            If (GridLookUpEditBANCOS.Text = "" Or GridLookUpEditBANCOS.ToolTip.StartsWith("[")) Then
                If XtraMessageBox.Show("Ingrese una cuenta de banco válida.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditBANCOS.Select()
                    m_guardar = False
                    ACTUALIZAR_REGISTRO = False
                    Exit Function
                End If
            End If
            If (GridLookUpEditBANCOSDESTINO.Text = "" Or GridLookUpEditBANCOSDESTINO.ToolTip.StartsWith("[")) Then
                If XtraMessageBox.Show("Ingrese una cuenta de banco válida.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditBANCOSDESTINO.Select()
                    m_guardar = False
                    ACTUALIZAR_REGISTRO = False
                    Exit Function
                End If
            End If
            If txtImporte.Text = "" Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    ACTUALIZAR_REGISTRO = False
                    Exit Function
                End If
            End If
            ' Non-numeric text makes CDbl throw, which lands in the outer Catch and returns False.
            If CDbl(txtImporte.Text) = 0 Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    ACTUALIZAR_REGISTRO = False
                    Exit Function
                End If
            End If

            Dim sqlcon As New SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlCommand
            Dim sqlquery As String
            ' On insert, some values are parameters and others are literals in the text: CANTIDAD
            ' and IMPORTE both get the amount, and ID_MONEDA and COTIZACION are both 1.
            If mbAddNewFlag = True Then
                sqlquery = "insert into [OP-VALORES] ("
                sqlquery = sqlquery & "NRO_OP,"
                sqlquery = sqlquery & "ID_TPE,"
                sqlquery = sqlquery & "DESCRIPCION,"
                sqlquery = sqlquery & "CANTIDAD,"
                sqlquery = sqlquery & "IMPORTE,"
                sqlquery = sqlquery & "ID_MONEDA,"
                sqlquery = sqlquery & "COTIZACION,"
                sqlquery = sqlquery & "FECHA,"
                sqlquery = sqlquery & "ID_BC,"
                sqlquery = sqlquery & "TITULAR,"
                sqlquery = sqlquery & "NRO_TRAN,"
                sqlquery = sqlquery & "ID_BP"
                sqlquery = sqlquery & ") values ("
                sqlquery = sqlquery & "@NRO_OP,"
                sqlquery = sqlquery & "@ID_TPE,"
                ' The description embeds the transfer number, e.g. 345 gives "Transferencia
                ' Bancaria Nro.: 345 - MONEDA PESOS"; a non-integer number makes CInt throw.
                sqlquery = sqlquery & "'Transferencia Bancaria Nro.: " & CInt(txtNumero.Text) & " - MONEDA PESOS',"
                sqlquery = sqlquery & FORMATO_IMPORTE(txtImporte.Text) & ","
                sqlquery = sqlquery & FORMATO_IMPORTE(txtImporte.Text) & ","
                sqlquery = sqlquery & "1,"
                sqlquery = sqlquery & "1,"
                sqlquery = sqlquery & "@FECHA,"
                sqlquery = sqlquery & "@ID_BC,"
                sqlquery = sqlquery & "@TITULAR,"
                sqlquery = sqlquery & FORMATO_IMPORTE(txtNumero.Text) & ","
                sqlquery = sqlquery & "@ID_BP"
                sqlquery = sqlquery & ")"
            Else
                ' Edit mode writes only CANTIDAD and IMPORTE, so changes to date, number or
                ' destination account are not stored.
                sqlquery = "update [OP-VALORES] SET "
                sqlquery = sqlquery & "[CANTIDAD]=" & FORMATO_IMPORTE(txtImporte.Text) & ","
                sqlquery = sqlquery & "[IMPORTE]=" & FORMATO_IMPORTE(txtImporte.Text)
            End If

            ' Only the update needs a WHERE clause; the insert has none.
            If (mbAddNewFlag = True) Then
            Else
                sqlquery = sqlquery & " WHERE ID_RV=@ID_RV"
            End If
            Try
                sqlcon.Open()
                cmd = New SqlCommand(sqlquery, sqlcon)
                If mbAddNewFlag = True Then
                    ' The order number is taken from the OrdenDePago form's text box.
                    cmd.Parameters.AddWithValue("@NRO_OP", OrdenDePago.txtNroOP.Text)
                    cmd.Parameters.AddWithValue("@ID_TPE", IdTPE)
                    cmd.Parameters.AddWithValue("@FECHA", txtFecha.Text)
                    cmd.Parameters.AddWithValue("@ID_BC", GridLookUpEditBANCOSDESTINO.EditValue)
                    cmd.Parameters.AddWithValue("@TITULAR", txtTitular.Text)
                    cmd.Parameters.AddWithValue("@ID_BP", GridLookUpEditBANCOS.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@ID_RV", IdRegistroActual)
                End If
                Dim rdr As SqlDataReader
                ' Running the reader executes the statement; closing the connection in Finally
                ' ends it either way.
                rdr = cmd.ExecuteReader()
            Finally
                sqlcon.Close()
            End Try
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Button 0 is the dropdown; button 1 opens the dialog for adding an account.
    ''' </summary>
    Private Sub GridLookUpEditBANCOSDESTINO_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditBANCOSDESTINO.ButtonClick
        Select Case e.Button.Index
            Case 0
                'showPopup means for COMBO
            Case 1
                ADD_ITEM("BC")
        End Select
    End Sub

    ''' <summary>
    ''' Passes values to BancosCuentas before showing it modally: add mode off, the entity id in
    ''' IdRegistroActual, and TipoTitular "P" or "C" from EsProveedor. A non-empty ValorNuevoSimple
    ''' afterwards means an account was added, so the destination list is reloaded.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ValorNuevoSimple = ""
        ModoEdicionSimple = True
        Select Case UCase(TablaCombo)
            Case "BC"
                If EsProveedor = True Then
                    TipoTitular = "P"
                Else
                    TipoTitular = "C"
                End If
                ModoAddSimple = False
                IdRegistroActual = OrdenDePago.GridLookUpEditENTIDADES.EditValue
                BancosCuentas.ShowDialog()
                BancosCuentas.Dispose()
                If ValorNuevoSimple = "" Then Exit Sub
                ValorNuevoSimple = ""
                CreateDataTableBANCOSDESTINO(True)

        End Select
    End Sub

    Private Sub GridLookUpEditBANCOSDESTINO_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditBANCOSDESTINO.EditValueChanged
        ' Skips empty or placeholder values.
        If GridLookUpEditBANCOSDESTINO.EditValue = "" OrElse GridLookUpEditBANCOSDESTINO.EditValue.ToString.StartsWith("[") Then Exit Sub
        ' Fills the holder name from BANCO-CUENTA for the selected account id.
        Me.txtTitular.Text = DEVOLUCION_PRIMARIA_SQL("Select ID_BC,TITULAR from [BANCO-CUENTA]" & "where ID_BC=" & Me.GridLookUpEditBANCOSDESTINO.EditValue, "TITULAR")
    End Sub

    ''' <summary>
    ''' Dispatch is by caption text, so renaming a button caption disconnects it.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Ingresar y Cerrar" : GUARDAR()
            Case "(F12) Salir" : CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Sets the flags so FormClosing closes without saving or asking.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets the flags so FormClosing saves without asking; if the save fails, the form stays open.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub
End Class
