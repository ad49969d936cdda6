' Loads one CP voucher record and the purchase concepts list into form-level DataTables, pushes
' their values into the form's editors, and adds new entities from the entity lookup.
' CreateDataTable builds the columns of tbl and reads the CP row whose ID_CP is IdNexoItemLocal.
' It then either fills defaults for a new voucher (mbAddNewFlag) or binds and copies the loaded
' row into the controls. ADD_ITEM is reached from the entity lookup's button or the keypad plus
' key; it checks a permission, opens the entity dialog and reloads the entity list.
' CreateDataTableCONCEPTOS fills tblConceptos and, on its first call, wires it to the concept grid
' lookup. GENERAR_ID_ACTUAL inserts a placeholder CP row and reads back its ID_CP.
Imports LanraTro.SIS_Constantes
Imports LanraTro.SIS_FuncionesGenerales
Imports LanraTro.USR_SQL
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports LanraTro.KRN_ManejoDeErrores
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class ComprobantesConcepto
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds the result in the class field tbl rather than a local, so the data bindings made here
    ''' stay attached to that same table after the function returns; rows are appended and never
    ''' cleared here, and the edit branch always reads tbl.Rows(0).
    ''' </summary>
    Public Function CreateDataTable() As DataTable
        ' CABECERA
        Dim tmpCon As Integer = 0

        'rutina

        Try

            ' If tbl already has these columns, the first Add throws DuplicateNameException and
            ' the Catch below discards it, so a repeated call keeps the existing schema and goes
            ' on to load data.
            tbl.Columns.Add("ID_CP", GetType(Integer))
            tbl.Columns.Add("FECHA", GetType(DateTime))
            tbl.Columns.Add("ID_ENTIDAD", GetType(Integer))
            tbl.Columns.Add("ID_TC", GetType(Integer))
            tbl.Columns.Add("LETRA", GetType(String))
            tbl.Columns.Add("TALONARIO", GetType(Integer))
            tbl.Columns.Add("NRO", GetType(Integer))
            tbl.Columns.Add("CAI", GetType(String))
            tbl.Columns.Add("ID_MONEDA", GetType(Integer))
            tbl.Columns.Add("COT_MONEDA", GetType(Double))
            tbl.Columns.Add("COT_FECHA", GetType(DateTime))
            tbl.Columns.Add("OBSERVACIONES", GetType(String))
            tbl.Columns.Add("ID_TI", GetType(Integer))
            tbl.Columns.Add("SUBTOTAL", GetType(Double))
            tbl.Columns.Add("DESCUENTO", GetType(Double))
            tbl.Columns.Add("EXENTO", GetType(Double))
            tbl.Columns.Add("GRAVADO", GetType(Double))
            tbl.Columns.Add("IVA", GetType(Double))
            tbl.Columns.Add("IVA21", GetType(Double))
            tbl.Columns.Add("IVA27", GetType(Double))
            tbl.Columns.Add("IVA105", GetType(Double))
            tbl.Columns.Add("PER_IVA", GetType(Double))
            tbl.Columns.Add("PER_IB", GetType(Double))
            tbl.Columns.Add("PER_IB_PCIA", GetType(Double))
            tbl.Columns.Add("IMP_INT", GetType(Double))
            tbl.Columns.Add("TOTAL", GetType(Double))
            tbl.Columns.Add("MES_FISCAL", GetType(Integer))
            tbl.Columns.Add("AÑO_FISCAL", GetType(Integer))
            tbl.Columns.Add("ANULADA_B", GetType(Boolean))
            tbl.Columns.Add("CONTROL", GetType(String))
            tbl.Columns.Add("FECHA_VENC", GetType(DateTime))
            tbl.Columns.Add("PAGO_CONTADO_B", GetType(Boolean))
            tbl.Columns.Add("REFERENCIA", GetType(String))
            tbl.Columns.Add("CONCEPTO_B", GetType(Boolean))
            tbl.Columns.Add("PROVEEDOR_B", GetType(Boolean))
            tbl.Columns.Add("DESC_PORC_B", GetType(Boolean))
            tbl.Columns.Add("ID_CC", GetType(Integer))
            tbl.Columns.Add("IVA_OTROS", GetType(Double))
            tbl.Columns.Add("LP", GetType(String))
            tbl.Columns.Add("DESC_LP", GetType(Double))

        Catch
            Err.Clear()
        End Try


        ' The id is concatenated straight into the SQL text, so IdNexoItemLocal must hold a
        ' number.
        Dim SqlCod As String = "Select * from [CP] where ID_CP=" & IdNexoItemLocal
        Dim sest As New SqlConnection(CadenaConexionSQLWindows)
        Dim sdad As New SqlDataAdapter(SqlCod, sest)
        Dim sdat As New DataSet("consulta")

        Try
            Try
                sest.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), ex.Message, True, False)
            End Try

            ' If Open failed, the error is reported, no controls are filled, and
            ' tbl is returned as it was.
            If sest.State = ConnectionState.Open Then

                Try
                    ' The connection is closed right after Fill because everything after it works
                    ' on the in-memory DataSet.
                    sdad.Fill(sdat, "consulta")
                    sest.Close()

                    ' DETALLE
                    ' contamos los renglones del datatable
                    ' para poder hacer el ciclo en la carga
                    For tmpCon = 0 To sdat.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow("COMPROBANTE", sdat.Tables("consulta").Rows(tmpCon)))
                    Next

                    ' In add mode no loaded data is used and every field gets a default; in edit
                    ' mode, if the query returned no row, the first tbl.Rows(0) read throws and
                    ' the inner Catch reports it, leaving the remaining controls as they were.
                    If mbAddNewFlag Then

                        'alta
                        If Not EsProveedor Then
                            ' For customer vouchers the date stays fixed at the default; only
                            ' supplier vouchers let the user change it.
                            txtFechaComprobante.Enabled = False
                        End If

                        Me.txtFechaComprobante.DateTime = FORMATO_FECHA(FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)))

                        Me.txtFechaVencimiento.DateTime = FORMATO_FECHA(FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)))

                        ' The default currency and cost center (below) are found by their display
                        ' names "1-Pesos" and "N/A", so renaming those rows changes the default.
                        GridLookUpEditMONEDAS.EditValue = DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True)

                        ' Amount defaults are written as "0,00", with a comma decimal separator.
                        txtBonificacion.Text = "0,00"
                        txtExento.Text = "0,00"
                        txtGravado.Text = "0,00"

                        txtIVA.Text = "0,00"
                        txtPIVA.Text = "0,00"
                        txtPIB.Text = "0,00"
                        txtPIBPROV.Text = "0,00"
                        txtII.Text = "0,00"

                        txtTotal.Text = "0,00"

                        ' Fiscal month and year default to those of the date returned by
                        ' FG.DEVOLVER_FECHA_SERVER, which is fetched again for each field.
                        txtMesFiscal.Text = Month(FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)))

                        txtAñoFiscal.Text = Year(FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)))


                        txtAnulada.Visible = False

                        GridLookUpEditCC.EditValue = DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", "N/A", True)


                    Else

                        'modificacion = carga del datatable


                        Me.txtFechaComprobante.DateTime = CType(tbl.Rows(0)!FECHA, DateTime)


                        ' The binding ties the editor to tbl's current row, so edits flow back
                        ' into tbl; adding a second binding for the same property throws, which
                        ' the inner Catch would report.
                        Me.GridLookUpEditEntidades.DataBindings.Add("EditValue", tbl, "ID_ENTIDAD")

                        ' Translates the ID_TC id into its description text; the Select below keys
                        ' entirely on that text, e.g. "Crédito Interno" sets EnNegro True while
                        ' "Nota de Crédito" leaves it False.
                        Dim tipoComp As String = DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "ID_TC", "DESCRIPCION", tbl.Rows(0)!ID_TC, False)

                        EnNegro = False

                        ' Only the internal debit and credit descriptions set EnNegro; any other
                        ' or unknown description leaves it False.
                        Select Case tipoComp
                            Case "Factura", "Débito Interno"
                                If tipoComp = "Débito Interno" Then
                                    EnNegro = True
                                End If
                            Case "Nota de Débito", "Débito Interno"
                                If tipoComp = "Débito Interno" Then
                                    EnNegro = True
                                End If
                            Case "Nota de Crédito", "Crédito Interno"
                                If tipoComp = "Crédito Interno" Then
                                    EnNegro = True
                                End If
                            Case Else
                                EnNegro = False
                        End Select

                        Me.txtTC.Text = tipoComp


                        If EnNegro Then
                            ' EnNegro vouchers show their disabled letter field in red on white.
                            txtLETRA.Properties.AppearanceDisabled.ForeColor = Color.Red
                            txtLETRA.Properties.AppearanceDisabled.BackColor = Color.White
                        End If

                        Me.txtLETRA.DataBindings.Add("EditValue", tbl, "LETRA")

                        Me.txtNroTalonario.DataBindings.Add("EditValue", tbl, "TALONARIO")
                        ' The bound text is passed through MASCARA_CEROS with width 4; the voucher
                        ' number below uses width 8.
                        txtNroTalonario.Text = MASCARA_CEROS(txtNroTalonario.Text, 4)


                        Me.txtNroComprobante.DataBindings.Add("EditValue", tbl, "NRO")
                        txtNroComprobante.Text = MASCARA_CEROS(txtNroComprobante.Text, 8)

                        Me.txtNroCAI.Text = tbl.Rows(0)!CAI

                        Me.GridLookUpEditMONEDAS.EditValue = tbl.Rows(0)!ID_MONEDA

                        Me.txtFechaCot.DateTime = CType(tbl.Rows(0)!COT_FECHA, DateTime)

                        ' The "#.00" format always shows two decimals but drops a leading zero,
                        ' e.g. 0.5 is shown as ",50" or ".50" depending on the culture's decimal
                        ' separator.
                        Me.txtCotMoneda.Text = Format(tbl.Rows(0)!COT_MONEDA, "#.00")

                        Me.txtObservaciones.DataBindings.Add("EditValue", tbl, "OBSERVACIONES")

                        Me.GridLookUpEditIVA.DataBindings.Add("EditValue", tbl, "ID_TI")

                        ' The discount is shown as stored; DESC_PORC_B only drives the check box.
                        Dim descuento As Double = CType(tbl.Rows(0)!DESCUENTO, Double)

                        If CType(tbl.Rows(0)!DESC_PORC_B, Boolean) Then
                            Me.CheckEditDESCUENTO.CheckState = CheckState.Checked
                        Else
                            Me.CheckEditDESCUENTO.CheckState = CheckState.Unchecked
                        End If

                        txtBonificacion.Text = descuento


                        ' Amounts are shown as absolute values, so a sign stored in the row never
                        ' reaches the text boxes, e.g. -150 is shown as 150.
                        Me.txtExento.Text = Math.Abs(tbl.Rows(0)!EXENTO)

                        Me.txtGravado.Text = Math.Abs(tbl.Rows(0)!GRAVADO)

                        Me.txtIVA.Text = Math.Abs(tbl.Rows(0)!IVA)

                        Me.txtPIVA.Text = Math.Abs(tbl.Rows(0)!PER_IVA)
                        Me.txtPIB.Text = Math.Abs(tbl.Rows(0)!PER_IB)
                        Me.txtPIBPROV.Text = Math.Abs(tbl.Rows(0)!PER_IB_PCIA)

                        Me.txtII.Text = Math.Abs(tbl.Rows(0)!IMP_INT)

                        Me.txtTotal.Text = Math.Abs(tbl.Rows(0)!TOTAL)

                        Me.txtMesFiscal.Text = tbl.Rows(0)!MES_FISCAL
                        Me.txtAñoFiscal.Text = tbl.Rows(0)!AÑO_FISCAL

                        ' An annulled voucher shows its annulled label and hides button 3 of
                        ' BOTONERA.
                        If CType(tbl.Rows(0)!ANULADA_B, Boolean) Then
                            txtAnulada.Visible = True
                            Me.BOTONERA.Properties.Buttons(3).Visible = False
                        Else
                            txtAnulada.Visible = False
                        End If

                        txtFechaVencimiento.Text = CType(tbl.Rows(0)!FECHA_VENC, String)

                        If CType(tbl.Rows(0)!PAGO_CONTADO_B, Boolean) Then
                            ' PAGO_CONTADO_B True selects the first option of the imputation radio
                            ' group, and False selects the second.
                            Me.RadioGroupFormaImputacion.SelectedIndex = 0
                        Else
                            Me.RadioGroupFormaImputacion.SelectedIndex = 1
                        End If

                        ' For letter "B" vouchers the IVA box is forced to 0,00 whatever the
                        ' stored IVA; this runs after the bindings, so txtLETRA already holds the
                        ' loaded letter.
                        If txtLETRA.Text = "B" Then
                            txtIVA.Text = "0,00"
                        End If


                        GridLookUpEditCC.EditValue = tbl.Rows(0)!ID_CC

                    End If 'modo

                Catch ex As System.Exception
                    PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), ex.Message, True, False)
                End Try  ' trabajamos con el DataSet y DataAdapter 
            End If ' si esta abierto 
            ' Dispose is reached only when no error escapes the inner blocks.
            sest.Dispose() ' liberamos los recursos usados 
        Catch
            ' Catches anything thrown outside the inner Try blocks and reports it with
            ' Err.Description instead of an exception message.
            PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
        'fin

        Return tbl
    End Function


    'METODOS DEL ENTITYMANAGER-------------------------------------------------------------
    Private Sub ADD_ITEM(ByVal TablaCombo As String)

        ' ValorNuevoSimple is cleared first, so any non-empty value found after the dialog is
        ' taken as the key of the entity just added.
        ValorNuevoSimple = ""
        ModoEdicionSimple = True

        Select Case UCase(TablaCombo)

            Case "ENTIDADES"
                If EsProveedor Then
                    ' The permission checked depends on whether the form is for suppliers
                    ' (CP_ADD_PROV) or customers (VE_ADD_CLIE); a refusal exits before the dialog
                    ' opens.
                    If Not AUTORIZAR_PERMISO("CP_ADD_PROV") Then
                        XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                Else
                    If Not AUTORIZAR_PERMISO("VE_ADD_CLIE") Then
                        XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If

                ModoAddSimple = True

                ' saber si es cliente (venta) o proveedor (compra)

                If ValorNuevoSimple <> "" Then Exit Sub
                ValorNuevoSimple = ""

                ' The dialog is modal and is disposed once it closes.
                AbmEntidades.ShowDialog()
                AbmEntidades.Dispose()

                ModoAddSimple = False

                ' An empty ValorNuevoSimple after the dialog means there is no new entity to
                ' select, so the list is not reloaded.
                If ValorNuevoSimple = "" Then Exit Sub

                ' Reloads the entity table so the new entity exists in the lookup before it is
                ' selected by its key.
                CreateDataTableENTIDADES(True)

                If Not ValorNuevoSimple Is Nothing Then
                    GridLookUpEditEntidades.EditValue = ValorNuevoSimple
                End If

                ValorNuevoSimple = ""

        End Select
    End Sub


    Private Sub GridLookUpEditEntidades_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditEntidades.ButtonClick
        Select Case e.Button.Index
            ' Button 0 has no action here; only button 1 adds an entity.
            Case 0 'F2

            Case 1 'Nuevo
                ADD_ITEM("ENTIDADES")


        End Select
    End Sub

    Private Sub GridLookUpEditEntidades_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditEntidades.KeyDown
        ' Keys.Add is the numeric keypad plus key.
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("ENTIDADES")
        End If
    End Sub

    ''' <summary>
    ''' Refrescar False belongs only to the first call, because it adds the two columns, which throw
    ''' if added again, and that Add sits outside any Try; True keeps the schema and editor setup
    ''' and just reloads the rows.
    ''' </summary>
    Public Function CreateDataTableCONCEPTOS(ByVal Refrescar As Boolean) As DataTable
        ' CABECERA

        If Not Refrescar Then
            tblConceptos.Columns.Add("ID_CC", GetType(String))

            tblConceptos.Columns.Add("CC", GetType(String))
        Else
            tblConceptos.Rows.Clear()
        End If

        Dim SqlCod As String = "Select * from [CONCEPTOS COMPRA] ORDER BY CC"
        Dim sest As New SqlConnection(CadenaConexionSQLWindows)
        Dim sdad As New SqlDataAdapter(SqlCod, sest)
        Dim sdat As New DataSet("consulta")

        Try
            Try
                sest.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableCONCEPTOS", CStr(Err.Number), ex.Message, True, False)
            End Try

            Dim tmpCon As Integer

            If sest.State = ConnectionState.Open Then

                Try
                    sdad.Fill(sdat, "consulta")
                    sest.Close()

                    ' DETALLE
                    ' contamos los renglones del datatable
                    ' para poder hacer el ciclo en la carga
                    For tmpCon = 0 To sdat.Tables("consulta").Rows.Count - 1
                        tblConceptos.Rows.Add(CreateRow("CONCEPTOS COMPRA", sdat.Tables("consulta").Rows(tmpCon)))
                    Next

                    If Refrescar = False Then
                        ' Editor columns are added only on the first load; refreshes reuse them,
                        ' and because DataSource already points at tblConceptos, reloaded rows
                        ' appear without rebinding.
                        Dim GridColumn2 As GridColumn = RepositoryItemGridLookUpEditCONCEPTOS.View.Columns.AddField("ID_CC")
                        GridColumn2.VisibleIndex = 0
                        ' ID_CC stays hidden as the stored value, while CC is what the user sees
                        ' and picks.
                        GridColumn2.Visible = False

                        Dim GridColumn3 As GridColumn = RepositoryItemGridLookUpEditCONCEPTOS.View.Columns.AddField("CC")
                        GridColumn3.VisibleIndex = 1
                        GridColumn3.Caption = "Concepto Compra"

                        With RepositoryItemGridLookUpEditCONCEPTOS
                            .DataSource = tblConceptos
                            .NullText = "[Elija un Concepto]"
                            .ValueMember = "ID_CC"
                            .DisplayMember = "CC"
                            .View.BestFitColumns()
                        End With
                    End If
                Catch ex As System.Exception
                    PROCESAR_ERROR("CreateDataTableCONCEPTOS", CStr(Err.Number), ex.Message, True, False)
                End Try  ' trabajamos con el DataSet y DataAdapter 
            End If ' si esta abierto 
            sest.Dispose() ' liberamos los recursos usados 
        Catch
            PROCESAR_ERROR("CreateDataTableCONCEPTOS", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
        'fin

        Return tblConceptos
    End Function
    ''' <summary>
    ''' There is no Catch, so any SQL error propagates to the caller after the Finally closes the
    ''' connection.
    ''' </summary>
    Private Function GENERAR_ID_ACTUAL() As Integer
        Dim sConect As New SqlConnection(CadenaConexionSQLWindows)

        Dim cmd As New SqlCommand()

        ' Inserts a placeholder row holding only NRO, set to the control text with a leading minus
        ' (e.g. "123" gives "-123"), so the row can be found again below.
        Dim SQLdc As String = "insert into [CP] (NRO) values (@NRO)"

        Try
            sConect.Open()

            cmd = New SqlCommand(SQLdc, sConect)
            cmd.Parameters.AddWithValue("@NRO", "-" & txtCONTROL.Text)
            ' The reader is never read; closing the connection in Finally releases it.
            Dim rs As SqlDataReader = cmd.ExecuteReader
        Finally
            sConect.Close()
        End Try

        ' Reads back the new row's ID_CP by matching the same negative NRO, with single quotes
        ' doubled for the SQL literal; this finds the right row only while no other CP row holds
        ' that NRO.
        Return DEVOLUCION_PRIMARIA_SQL("Select ID_CP,NRO from [CP] where NRO='-" & Replace(txtCONTROL.Text, "'", "''") & "'", "ID_CP")
    End Function

End Class
