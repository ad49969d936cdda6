' Records one bank-transfer line of a receipt in the [RECIBOS-VALORES] table, either as a new row
' or as an amount change to an existing one. On load it fills two account lookups: the client's
' accounts, filtered by the entity chosen on the Recibos form, and the own accounts. It then
' either proposes a new line from the receipt's pending balance or reads the stored line selected
' by IdRegistroActual. Saving happens only while the form closes. F11, F12 and the toolbar set the
' m_ flags and call Close, and FormClosing decides from those flags whether ACTUALIZAR_REGISTRO
' runs and whether the close goes ahead. Shared values such as ModoAddSimple, IdRegistroActual and
' ValorNuevoSimple carry the mode and results between this form and others.
Imports System.Data.OleDb

Imports System.Data
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors
Imports KRN_FuncionesGenerales.FuncionesGenerales
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository


Public Class ReciboTransferencia
    ''' <summary>
    ''' When True, closing with pending changes asks the user first; GUARDAR and CERRAR set it False
    ''' so their close needs no prompt.
    ''' </summary>
    Dim m_confirmar As Boolean = True
    ''' <summary>
    ''' Only GUARDAR sets this True; FormClosing attempts a save only when it is True.
    ''' </summary>
    Dim m_cambios As Boolean = False
    Dim m_guardar As Boolean = False
    ''' <summary>
    ''' Set only by CERRAR. A user close with no flagged changes is refused unless this is True, so
    ''' the window's own close box does nothing until CERRAR has run.
    ''' </summary>
    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' Copied from ModoAddSimple at load; it chooses insert or update on save and stops the holder
    ''' lookup in GridLookUpEditBC_EditValueChanged.
    ''' </summary>
    Dim mbAddNewFlag As Boolean 'indicates a new record is added

    ''-TABLAS AUXILIARES DE COMBOS---
    Dim tblBC As New DataTable("BANCOS CLIENTE")
    ''' <summary>
    ''' Filled through CARGAR_COMBOBOX by CreateDataTableBP; tblBC is filled by this form's own
    ''' query instead.
    ''' </summary>
    Dim tblBP As New DataTable("BANCOS PROPIOS")

    ''' <summary>
    ''' Set from the loaded amount in modification mode only.
    ''' </summary>
    Dim ImporteOriginal As Double = 0

    ''' <summary>
    ''' Acts only on user-initiated closes. A GUARDAR call arrives with m_cambios True and
    ''' m_confirmar False, so it goes straight to saving.
    ''' </summary>
    Private Sub ReciboTransferencia_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                If m_confirmar Then
                    ' Yes saves, No closes without saving, and Cancel keeps the form open.
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", _
                                MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case DialogResult.Yes
                            m_guardar = True
                        Case DialogResult.No
                            m_guardar = False
                        Case DialogResult.Cancel
                            e.Cancel = True
                        Case DialogResult.Abort, DialogResult.Ignore, DialogResult.Retry
                    End Select
                Else
                    m_guardar = True
                End If
                ' A failed validation or database error cancels the close, so the user stays on
                ' the form to correct the input.
                If m_guardar Then If Not ACTUALIZAR_REGISTRO() Then e.Cancel = True

            Else 'si se canceló el alta de alguna entidad, no es necesario preguntar, solo cerrar la ventana
                ' With no flagged changes the close is allowed only after CERRAR.
                If Not m_cancelar Then e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts that mirror the two toolbar buttons.
    ''' </summary>
    Private Sub ReciboTransferencia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub
    ''' <summary>
    ''' Writes the amount in words in Pesos, padded with dashes to 88 characters; a 30-character
    ''' text receives 58 dashes.
    ''' </summary>
    Private Sub CompletarCadena()
        Me.txtImporteLetras.Text = SIS_FuncionesGenerales.Numeros2Letras(txtImporte.Text, "Pesos").PadRight(88, "-")
    End Sub
    '---FUNCIONES PARA OBTENER COMBOS----------------------------------------
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "BC"
                Return New Object() {dr("ID_BC"), dr("BANCO_COMPLETO")}

        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' The first call, with Refrescar False, must happen once, because it adds the table and grid
    ''' columns. Later calls pass True, which only clears the rows and refills them.
    ''' </summary>
    Public Function CreateDataTableBC(ByVal Refrescar As Boolean) As DataTable
        If Not Refrescar Then
            tblBC.Columns.Add("ID_BC", GetType(String))
            tblBC.Columns.Add("BANCO_COMPLETO", GetType(String))
        Else
            tblBC.Rows.Clear()
        End If

        Dim strSQL As String
        strSQL = "Select ID_BC,BANCO_COMPLETO,ID_ENTIDAD from [VISTA BANCO-CUENTA-TERCEROS] " & _
                "where ID_ENTIDAD=@ID_ENTIDAD"
        '....................................................
        Dim SCRSQL As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim DASQL As New SqlClient.SqlDataAdapter(strSQL, SCRSQL)
        ' The list holds only the accounts of the entity currently chosen on the Recibos form.
        DASQL.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", Recibos.GridLookUpEditENTIDADES.EditValue)
        Dim DS As New DataSet("consulta")


        ' Errors are reported through PROCESAR_ERROR and not rethrown, so callers always get tblBC
        ' back, which may be empty.
        Try
            Try
                SCRSQL.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableBC", Err.Number, ex.Message, True, False)
            End Try
            ' If opening failed above, the fill and grid setup are skipped entirely.
            If SCRSQL.State = ConnectionState.Open Then
                Try
                    Dim intRows As Integer
                    DASQL.Fill(DS, "consulta")
                    ' The connection is closed right after filling; the rows are then copied one
                    ' by one from the DataSet into tblBC.
                    SCRSQL.Close()
                    'CARGO EL DATAGRID
                    For intRows = 0 To DS.Tables("consulta").Rows.Count - 1
                        tblBC.Rows.Add(CreateRow("BC", DS.Tables("consulta").Rows(intRows)))
                    Next

                    If Not Refrescar Then
                        ' The key column exists in the grid but stays hidden; the user sees only
                        ' the account description.
                        Dim CLN As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditBC.Properties.View.Columns.AddField("ID_BC")
                        CLN.VisibleIndex = 0
                        CLN.Visible = False

                        Dim colCodigoInterno As DevExpress.XtraGrid.Columns.GridColumn = _
                            GridLookUpEditBC.Properties.View.Columns.AddField("BANCO_COMPLETO")
                        colCodigoInterno.VisibleIndex = 1
                        colCodigoInterno.Caption = "Cuentas de Terceros"
                    End If

                    With GridLookUpEditBC.Properties
                        .DataSource = tblBC
                        ' The later DisplayMember assignment overrides this one, so the shown text
                        ' is BANCO_COMPLETO.
                        .DisplayMember = "Cuentas de Terceros"
                        .NullText = ""
                        .ValueMember = "ID_BC"
                        .DisplayMember = "BANCO_COMPLETO"
                        .View.BestFitColumns()
                    End With
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableBC", Err.Number, ex.Message, True, False)
                End Try
            End If
            SCRSQL.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableBC", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblBC

    End Function

    ''' <summary>
    ''' The own-account list is loaded by the shared helper from the own-accounts view, using the
    ''' same key and display columns as tblBC.
    ''' </summary>
    Public Function CreateDataTableBP(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblBP, GridLookUpEditBP, "VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "BANCO_COMPLETO", "Banco - Cuentas Propias", mbAddNewFlag, Refrescar)
    End Function
    Private Sub ReciboTransferencia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This must run before the two loads, because CreateDataTableBP passes mbAddNewFlag on.
        If ModoAddSimple = True Then mbAddNewFlag = True
        CreateDataTableBC(False)
        CreateDataTableBP(False)

        If mbAddNewFlag Then 'MODO AGREGAR REGISTRO NUEVO
            Text += " - NUEVO"
            ' The proposed amount is the receipt's pending balance: totals of 1500 and 1000 give
            ' "500.00", while 0.5 formats as ".50".
            txtImporte.Text = Format(CDbl(Recibos.txtTotalSaldos.Text) - CDbl(Recibos.txtTotalRecibo.Text), "#.00")
            Dim FECHA As New KRN_FuncionesGenerales.FuncionesGenerales
            ' The date comes from the server, not the local clock.
            txtFecha.Text = SIS_FuncionesGenerales.FORMATO_FECHA(CStr(FECHA.DEVOLVER_FECHA_SERVER(False)))
            FECHA = Nothing
            txtNumero.Text = "0"
            CompletarCadena()
            '-------------------------------------------------------

            Dim SAV_campoClave_BC As String = DEVOLUCION_PRIMARIA_SQL("Select ID_BANCO,ID_ENTIDAD,OBSERVACIONES,ID_BC" & _
                                                                     " from [BANCO-CUENTA] where ID_BANCO=1" & _
                                                                     " AND ID_ENTIDAD=" & CLng(Recibos.GridLookUpEditENTIDADES.EditValue) & _
                                                                     " AND OBSERVACIONES='Cuenta generada por sistema'", "ID_BC")
            ' The code treats "..." as no match. Otherwise the entity's system-generated account
            ' with ID_BANCO 1 is preselected. Its holder is read here because the EditValueChanged
            ' handler skips add mode.
            If SAV_campoClave_BC <> "..." Then 'CARGAR AUTOMATICAMENTE LA PRIMER CUENTA DEL CLIENTE---------------------------------------------
                GridLookUpEditBC.EditValue = SAV_campoClave_BC
                txtTitular.Text = DEVOLUCION_PRIMARIA_SQL("Select ID_BC,TITULAR from [BANCO-CUENTA]" & _
                                                                          "where ID_BC=" & CLng(GridLookUpEditBC.EditValue), _
                                                                          "TITULAR")
            End If

            GridLookUpEditBC.Select()
            '-------------------------------------------------------
        Else 'MODO MODIFICAR REGISTRO
            Text += " - MODIFICACION"
            ' In modification only the amount can change, so the account lookup is locked and the
            ' update statement touches only the amount columns.
            GridLookUpEditBC.Enabled = False
            GridLookUpEditBC.EditValue = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "ID_BC", IdRegistroActual, False)
            txtFecha.Text = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "FECHA", IdRegistroActual, False)
            txtImporte.Text = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "IMPORTE", IdRegistroActual, False)
            txtNumero.Text = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "NRO_TRAN", IdRegistroActual, False)
            ' Implicit text-to-Double conversion; non-numeric stored text would throw here.
            ImporteOriginal = txtImporte.Text
            CompletarCadena()

            txtImporte.Select()

        End If
    End Sub

    ''' <summary>
    ''' Keeps the amount-in-words field in step with edits to the number.
    ''' </summary>
    Private Sub txtImporte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus
        CompletarCadena()
    End Sub
    ''' <summary>
    ''' Returns True only after a successful database write. Each validation exit leaves the default
    ''' False, which makes FormClosing cancel the close.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            m_guardar = True
            If GridLookUpEditBC.Text = "" Then
                If XtraMessageBox.Show("Ingrese una cuenta de banco válida.", "Validación", MessageBoxButtons.OK, _
                              MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditBC.Select()
                    m_guardar = False
                    Exit Function
                End If
            End If
            ' "[Elija un Item]" is treated like an empty choice.
            If GridLookUpEditBP.Text = "" Or GridLookUpEditBP.Text = "[Elija un Item]" Then
                If XtraMessageBox.Show("Ingrese una cuenta de banco válida.", "Validación", MessageBoxButtons.OK, _
                              MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditBP.Select()
                    m_guardar = False
                    Exit Function
                End If
            End If
            If txtImporte.Text = "" Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, _
                              MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Exit Function
                End If
            End If
            ' The text is compared as a number. Non-numeric text raises a conversion error that
            ' the Catch turns into a message box and False.
            If txtImporte.Text = 0 Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, _
                                 MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Exit Function
                End If
            End If

            Dim cnn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlClient.SqlCommand
            Dim StrSQL As String

            ' New rows get every column. Existing rows change only CANTIDAD and IMPORTE, keyed by
            ' ID_RV.
            If mbAddNewFlag Then 'MODO AGREGAR REGISTRO NUEVO
                'REALIZO LA CONSULTA DE INSERT
                StrSQL = "insert into [RECIBOS-VALORES] ("
                StrSQL += "NRO_REC,"
                StrSQL += "ID_TPE,"
                StrSQL += "DESCRIPCION,"
                StrSQL += "CANTIDAD,"
                StrSQL += "IMPORTE,"
                StrSQL += "ID_MONEDA,"
                StrSQL += "COTIZACION,"
                StrSQL += "FECHA,"
                StrSQL += "ID_BC,"
                StrSQL += "TITULAR,"
                StrSQL += "NRO_TRAN,"
                StrSQL += "ID_BP"
                StrSQL += ") values ("
                StrSQL += "@NRO_REC,"
                ' IdTPE is placed in the statement text directly, while the other values go
                ' through parameters.
                StrSQL += IdTPE & ","
                StrSQL += "@DESCRIPCION,"
                ' @IMPORTE is used twice, so CANTIDAD and IMPORTE both receive the amount;
                ' currency and exchange rate are fixed at 1.
                StrSQL += "@IMPORTE,"
                StrSQL += "@IMPORTE,"
                StrSQL += "1,"
                StrSQL += "1,"
                StrSQL += "@FECHA,"
                StrSQL += "@ID_BC,"
                StrSQL += "@TITULAR,"
                StrSQL += "@NRO_TRAN,"
                StrSQL += "@ID_BP"
                StrSQL += ")"

            Else 'MODO MODIFICAR REGISTRO
                StrSQL = "update [RECIBOS-VALORES] SET "
                StrSQL = StrSQL + "[CANTIDAD]=@IMPORTE,"
                StrSQL = StrSQL + "[IMPORTE]=@IMPORTE"

            End If

            ' Only updates need a WHERE clause; the insert is already complete.
            If mbAddNewFlag Then
            Else
                StrSQL = StrSQL + " WHERE ID_RV=@ID_RV"
            End If

            ' Using closes the connection when the block ends. ExecuteReader runs the statement,
            ' and the reader's rows are not read.
            Using cnn
            cnn.Open() 'Abrimos la conexión
            cmd = New SqlClient.SqlCommand(StrSQL, cnn)
            cmd.Parameters.AddWithValue("@IMPORTE", txtImporte.Value)
            If mbAddNewFlag Then
                cmd.Parameters.AddWithValue("@NRO_TRAN", txtNumero.Value)
                cmd.Parameters.AddWithValue("@NRO_REC", Recibos.txtNroRecibo.Text)
                ' The description records the transfer number and both account texts as shown in
                ' the lookups, for example "Transf. Bancaria Nro.: 12 / de A a B  - MONEDA PESOS".
                cmd.Parameters.AddWithValue("@DESCRIPCION", "Transf. Bancaria Nro.: " & CInt(txtNumero.Text) & " / de " & _
                          GridLookUpEditBC.Text & " a " & GridLookUpEditBP.Text & "  - MONEDA PESOS")
                cmd.Parameters.AddWithValue("@FECHA", txtFecha.Text)
                cmd.Parameters.AddWithValue("@ID_BC", GridLookUpEditBC.EditValue)
                cmd.Parameters.AddWithValue("@TITULAR", txtTitular.Text)
                cmd.Parameters.AddWithValue("@ID_BP", GridLookUpEditBP.EditValue)
            Else
                cmd.Parameters.AddWithValue("@ID_RV", IdRegistroActual)
            End If
            Dim lector As SqlClient.SqlDataReader
            lector = cmd.ExecuteReader()
            End Using

            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Only the lookup's second button, at index 1, opens account creation.
    ''' </summary>
    Private Sub GridLookUpEditBC_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditBC.ButtonClick

        If Not e.Button.Index = 1 Then Exit Sub
        ADD_ITEM("BC")
    End Sub
    ''' <summary>
    ''' Sets the shared values that the BancosCuentas dialog reads before showing it, then disposes
    ''' it afterwards.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ValorNuevoSimple = ""
        ModoEdicionSimple = True

        Select Case UCase(TablaCombo)
            Case "BC"
                If EsProveedor Then
                    TipoTitular = "P"
                Else
                    TipoTitular = "C"
                End If
                ModoAddSimple = False
                ' The entity id is passed through IdRegistroActual, which also identifies this
                ' form's record in modification mode.
                IdRegistroActual = Recibos.GridLookUpEditENTIDADES.EditValue
                BancosCuentas.ShowDialog()
                BancosCuentas.Dispose()
                ' The client list is reloaded only when ValorNuevoSimple is still empty after the
                ' dialog; otherwise the method returns without reloading.
                If ValorNuevoSimple = "" Then
                    ValorNuevoSimple = ""
                    CreateDataTableBC(True)
                Else
                    Exit Sub
                End If


            ' This branch only opens the dialog for the "U" holder type; it does not reload tblBP
            ' afterwards.
            Case "BP"
                TipoTitular = "U"
                BancosCuentas.ShowDialog()
                BancosCuentas.Dispose()

        End Select

    End Sub


    ''' <summary>
    ''' Fills the holder name for a manually chosen client account. It does nothing in add mode and
    ''' for empty or bracketed placeholder values.
    ''' </summary>
    Private Sub GridLookUpEditBC_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditBC.EditValueChanged
        If mbAddNewFlag Then Exit Sub

        If GridLookUpEditBC.EditValue = "" OrElse GridLookUpEditBC.EditValue.ToString.StartsWith("[") Then Exit Sub
        txtTitular.Text = DEVOLUCION_PRIMARIA_SQL("Select ID_BC,TITULAR from [BANCO-CUENTA]" & _
                                                                          "where ID_BC=" & CLng(GridLookUpEditBC.EditValue), _
                                                                             "TITULAR")
    End Sub
    ''' <summary>
    ''' Clears the change flags and sets m_cancelar, so FormClosing neither saves nor refuses the
    ''' close.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Forces a save with no prompt: FormClosing sees changes without confirmation and calls
    ''' ACTUALIZAR_REGISTRO.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

    Private Sub GridLookUpEditBP_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditBP.ButtonClick

        If Not e.Button.Index = 1 Then Exit Sub
        ADD_ITEM("BP")
    End Sub

    ''' <summary>
    ''' Dispatch depends on the exact button captions, so renaming a caption silently disables that
    ''' action.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim opcion As String = e.Button.Caption
        Select Case opcion
            Case "(F11) Ingresar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

End Class
