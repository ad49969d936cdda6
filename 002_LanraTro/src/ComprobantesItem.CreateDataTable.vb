' Loads one record from the [CP] table and its item rows from the [VISTA CP ITEMS] view into the
' form's DataTable fields, and fills the lookup editors' source tables. Both loaders filter on the
' shared IdNexoItemLocal and run the same steps: open the connection, Fill a DataSet, copy each
' row through CreateRow into the field table, then close. CreateDataTable then either sets
' defaults for a new record (mbAddNewFlag) or shows the loaded row, some fields through data
' bindings and some as copied text. The four lookup loaders hand their table field and editor to
' KRN_FuncionesComboBox.CARGAR_COMBOBOX. Failures go to KRN_ManejoDeErrores.PROCESAR_ERROR instead
' of reaching the caller.
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Refrescar False builds the columns and must come first, since adding an existing column name
    ''' again throws; Refrescar True keeps the columns and only clears the rows before reloading.
    ''' </summary>
    Function CreateDataTableCC_ITEMS(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblItems.Columns.Add("ID_IC", GetType(System.Int32))
            tblItems.Columns.Add("ID_CP", GetType(System.Int32))
            tblItems.Columns.Add("ID_ARTICULO", GetType(System.Int32))
            tblItems.Columns.Add("DESCRIPCION", GetType(System.String))
            tblItems.Columns.Add("PUNIT", GetType(System.Double))
            tblItems.Columns.Add("CANTIDAD", GetType(System.Double))
            tblItems.Columns.Add("PORC_IVA", GetType(System.Double))
            tblItems.Columns.Add("IVA", GetType(System.Double))
            tblItems.Columns.Add("TOTAL", GetType(System.Double))
            tblItems.Columns.Add("ID_PH", GetType(System.Int32))
            tblItems.Columns.Add("PRECIO_COSTO", GetType(System.Double))

        Else
            ' Clearing first stops a reload from adding each item a second time, which would also
            ' break the unique ID_IC rule set after the first load.
            Me.tblItems.Rows.Clear()
        End If

        Dim sql As String
        ' The selected columns have the same names and order as the columns added above.
        sql = "Select ID_IC,ID_CP,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA, IVA,TOTAL,ID_PH,PRECIO_COSTO " _
            & "from [VISTA CP ITEMS] where ID_CP=@ID_CP"

        Dim CONEXION As SqlConnection = New SqlConnection(CadenaConexionSQLWindows)
        Dim DA As SqlDataAdapter = New SqlDataAdapter(CStr(sql), CONEXION)
        ' Items are filtered by the same IdNexoItemLocal that CreateDataTable uses for the header,
        ' so if no row matches, the table comes back with columns and no rows.
        DA.SelectCommand.Parameters.AddWithValue("@ID_CP", IdNexoItemLocal)
        Dim ds As DataSet = New DataSet("consulta")
        Try
            Try
                CONEXION.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableCC_ITEMS", CStr(Err.Number), ex.Message, True, False)
            End Try
            ' When Open fails, the error is reported and the query is skipped, so the caller gets
            ' the table with no rows rather than an exception.
            If CONEXION.State = ConnectionState.Open Then
                Try
                    DA.Fill(ds, "consulta")
                    ' The connection is opened by hand, so Fill leaves it open and it has to be
                    ' closed here; the copy loop only needs the filled DataSet.
                    CONEXION.Close()
                    Dim i As Integer
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblItems.Rows.Add(CreateRow("CP ITEMS", ds.Tables("consulta").Rows(i)))
                    Next
                    ' On the first load this check runs after the rows are in and throws if two
                    ' share an ID_IC; on later reloads the rule is already set, so a duplicate
                    ' fails inside the loop and the rows after it are not added.
                    tblItems.Columns("ID_IC").Unique = True


                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableCC_ITEMS", CStr(Err.Number), ex.Message, True, False)
                End Try
            End If
            ' Runs on both paths, including when Open failed and no query was sent.
            CONEXION.Dispose()
        Catch
            ' Takes anything thrown outside the inner handlers and reports it through the Err
            ' object, which is then reset.
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableCC_ITEMS", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
        ' The field itself is returned, so the caller and the form hold the same table.
        Return tblItems
    End Function

    Function CreateDataTableIVA(ByVal Refrescar As Boolean) As DataTable
        Dim tabla As DataTable
        ' CARGAR_COMBOBOX gets the backing field, the editor, the source table, the key and
        ' display columns, a caption, the add-new flag and Refrescar; here it loads "TASAS IVA" by
        ' ID_TI into tblTC.
        tabla = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblTC, Me.GridLookUpEditIVA, _
                                          "TASAS IVA", "ID_TI", "TI", "Tasa de IVA", Me.mbAddNewFlag, Refrescar)
        Return tabla
    End Function

    Function CreateDataTableMONEDAS(ByVal Refrescar As Boolean) As DataTable
        Dim tabla As DataTable
        ' Fills tblMonedas from MONEDAS keyed by ID_MONEDA; the editor's default for new records
        ' is set later in CreateDataTable.
        tabla = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblMonedas, Me.GridLookUpEditMONEDAS, _
                                          "MONEDAS", "ID_MONEDA", "NOMBRE", "Moneda", Me.mbAddNewFlag, Refrescar)
        Return tabla
    End Function

    Function CreateDataTableCC(ByVal Refrescar As Boolean) As DataTable
        Dim tabla As DataTable
        ' Fills tblCC from "CENTRO COSTO"; CreateDataTable later sets this editor's EditValue
        ' directly rather than binding it.
        tabla = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCC, Me.GridLookUpEditCC, _
                                          "CENTRO COSTO", "ID_CC", "CC", "Centro de Costo", Me.mbAddNewFlag, Refrescar)

        Return tabla
    End Function

    Function CreateDataTableDEPOSITOS(ByVal Refrescar As Boolean) As DataTable
        Dim tabla As DataTable
        ' Loads from the "VISTA DEPOSITOS" view showing DEPOSITO_COMPLETO, while the new-record
        ' default lookup at 196 reads the DEPOSITOS table by its DEPOSITO column.
        tabla = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblDepositos, Me.GridLookUpEditDEPOSITOS, _
                                          "VISTA DEPOSITOS", "ID_DEPOSITO", "DEPOSITO_COMPLETO", "Depósitos", Me.mbAddNewFlag, Refrescar)

        Return tabla
    End Function

    ''' <summary>
    ''' Takes no refresh flag; the empty catch lets a repeat call get past the column step when the
    ''' first Add throws because the column exists.
    ''' </summary>
    Function CreateDataTable() As DataTable
        Dim I As Integer = 0
        ' J holds the stored discount so it can be shown in txtBonificacion.
        Dim J As Double = 0

        Try
            tbl.Columns.Add("ID_CP", GetType(System.Int32))
            tbl.Columns.Add("FECHA", GetType(System.DateTime))
            tbl.Columns.Add("ID_ENTIDAD", GetType(System.Int32))
            tbl.Columns.Add("ID_TC", GetType(System.Int32))
            tbl.Columns.Add("LETRA", GetType(System.String))
            tbl.Columns.Add("TALONARIO", GetType(System.Int32))
            tbl.Columns.Add("NRO", GetType(System.Int32))
            tbl.Columns.Add("CAI", GetType(System.String))
            tbl.Columns.Add("ID_MONEDA", GetType(System.Int32))
            tbl.Columns.Add("COT_MONEDA", GetType(System.Double))
            tbl.Columns.Add("COT_FECHA", GetType(System.DateTime))
            tbl.Columns.Add("OBSERVACIONES", GetType(System.String))
            tbl.Columns.Add("ID_TI", GetType(System.Int32))
            tbl.Columns.Add("SUBTOTAL", GetType(System.Double))
            tbl.Columns.Add("DESCUENTO", GetType(System.Double))
            tbl.Columns.Add("EXENTO", GetType(System.Double))
            tbl.Columns.Add("GRAVADO", GetType(System.Double))
            tbl.Columns.Add("IVA", GetType(System.Double))
            tbl.Columns.Add("IVA21", GetType(System.Double))
            tbl.Columns.Add("IVA27", GetType(System.Double))
            tbl.Columns.Add("IVA105", GetType(System.Double))
            tbl.Columns.Add("PER_IVA", GetType(System.Double))
            tbl.Columns.Add("PER_IB", GetType(System.Double))
            tbl.Columns.Add("PER_IB_PCIA", GetType(System.Double))
            tbl.Columns.Add("IMP_INT", GetType(System.Double))
            tbl.Columns.Add("TOTAL", GetType(System.Double))
            tbl.Columns.Add("MES_FISCAL", GetType(System.Int32))
            tbl.Columns.Add("AÑO_FISCAL", GetType(System.Int32))
            tbl.Columns.Add("ANULADA_B", GetType(System.Boolean))
            tbl.Columns.Add("CONTROL", GetType(System.String))
            tbl.Columns.Add("FECHA_VENC", GetType(System.DateTime))
            tbl.Columns.Add("PAGO_CONTADO_B", GetType(System.Boolean))
            tbl.Columns.Add("REFERENCIA", GetType(System.String))
            tbl.Columns.Add("CONCEPTO_B", GetType(System.Boolean))
            tbl.Columns.Add("PROVEEDOR_B", GetType(System.Boolean))
            tbl.Columns.Add("DESC_PORC_B", GetType(System.Boolean))
            tbl.Columns.Add("DESTINO", GetType(System.String))
            tbl.Columns.Add("TAL_REFNC", GetType(System.Int32))
            tbl.Columns.Add("NRO_REFNC", GetType(System.Int32))
            tbl.Columns.Add("ID_USUARIO", GetType(System.Int32))
            tbl.Columns.Add("CAE", GetType(System.String))
            tbl.Columns.Add("FECHA_CAE", GetType(System.String))
            tbl.Columns.Add("ID_CC", GetType(System.Int32))
            tbl.Columns.Add("ID_DEPOSITO", GetType(System.Int32))
            tbl.Columns.Add("IVA_OTROS", GetType(System.Double))
            tbl.Columns.Add("LP", GetType(System.String))
            tbl.Columns.Add("DESC_LP", GetType(System.Double))
            tbl.Columns.Add("ALICUOTA_IB", GetType(System.Double))

        Catch
            Err.Clear()
        End Try

        Dim sql As String
        sql = "Select * from [CP] where ID_CP=@ID_CP"

        Dim CONEXION As SqlConnection = New SqlConnection(CadenaConexionSQLWindows)
        Dim DA As SqlDataAdapter = New SqlDataAdapter(CStr(sql), CONEXION)
        ' The header comes from the same IdNexoItemLocal as the items, and the query runs even
        ' when mbAddNewFlag is set.
        DA.SelectCommand.Parameters.AddWithValue("@ID_CP", IdNexoItemLocal)
        Dim ds As DataSet = New DataSet("consulta")
        Try
            Try
                CONEXION.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), ex.Message, True, False)
            End Try
            If CONEXION.State = ConnectionState.Open Then
                Try
                    DA.Fill(ds, "consulta")
                    CONEXION.Close()
                    Dim n As Integer
                    For n = 0 To ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow("COMPROBANTE", ds.Tables("consulta").Rows(n)))
                    Next

                    'INICIALIZANDO REGISTRO....
                    If mbAddNewFlag Then
                        ' For a new record the date editor is locked unless EsProveedor or
                        ' mbFacManual is set, and it is then filled with the server date, not the
                        ' local clock.
                        If Not LanraTro.USR_VariablesGlobalesProyecto.EsProveedor And Not LanraTro.USR_VariablesGlobalesProyecto.mbFacManual Then txtFechaComprobante.Enabled = False
                        txtFechaComprobante.DateTime = CDate(SIS_FuncionesGenerales.FORMATO_FECHA(SIS_FuncionesGenerales.FORMATO_FECHA(CStr(FG.DEVOLVER_FECHA_SERVER(False)))))
                        txtFechaVencimiento.DateTime = CDate(SIS_FuncionesGenerales.FORMATO_FECHA(SIS_FuncionesGenerales.FORMATO_FECHA(CStr(FG.DEVOLVER_FECHA_SERVER(False)))))
                        ' The default currency is found by looking up ID_MONEDA for the name
                        ' "1-Pesos" in MONEDAS.
                        Me.GridLookUpEditMONEDAS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True)
                        ' New-record amounts start as text with a comma decimal separator.
                        txtBonificacion.Text = "0,00"
                        txtExento.Text = "0,00"
                        txtGravado.Text = "0,00"
                        txtIVA.Text = "0,00"
                        txtPIVA.Text = "0,00"
                        txtPIB.Text = "0,00"
                        txtPIBPROV.Text = "0,00"
                        txtII.Text = "0,00"
                        txtTotal.Text = "0,00"
                        ' Fiscal month and year come from the server date, with one server call
                        ' for each.
                        txtMesFiscal.Text = CStr(Month(CDate(SIS_FuncionesGenerales.FORMATO_FECHA(CStr(FG.DEVOLVER_FECHA_SERVER(False))))))
                        txtAñoFiscal.Text = CStr(Year(CDate(SIS_FuncionesGenerales.FORMATO_FECHA(CStr(FG.DEVOLVER_FECHA_SERVER(False))))))
                        Me.txtAnulada.Visible = False
                        ' Cost centre and deposit default to the entries named "N/A".
                        Me.GridLookUpEditCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", "N/A", True)
                        Me.GridLookUpEditDEPOSITOS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("DEPOSITOS", "DEPOSITO", "ID_DEPOSITO", "N/A", True)

                    Else

                        ' The existing-record branch reads tbl.Rows(0); if no header row was found
                        ' this throws, it is reported at 291, and the controls below are left
                        ' unset.
                        lblConfecciona.Text = "Emitió: " & USR_SQL.DEVOLUCION_PRIMARIA("USUARIOS", "ID_USUARIO", "USUARIO", CStr(tbl.Rows(0)("ID_USUARIO")), False)
                        lblLP.Text = "Lista de Precios " & tbl.Rows(0)("LP")
                        txtFechaComprobante.DateTime = CDate(tbl.Rows(0)("FECHA"))
                        'ENTIDADES
                        Me.GridLookUpEditEntidades.DataBindings.Add("EditValue", tbl, "ID_ENTIDAD")
                        'TIPO DE COMPROBANTE
                        Dim TipoCom As String
                        ' The type description is found from ID_TC and drives the EnNegro check
                        ' below.
                        TipoCom = USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "ID_TC", "DESCRIPCION", CStr(tbl.Rows(0)("ID_TC")), False)
                        ' EnNegro is a project-wide flag, so it is reset before each load so one
                        ' record's value does not carry over to the next.
                        USR_VariablesGlobalesProyecto.EnNegro = False
                        ' VB runs only the first Case that matches. For example, "Crédito Interno"
                        ' falls into the third Case and sets EnNegro, while "Factura" falls into
                        ' the first and leaves it False.
                        Select Case TipoCom
                            Case "Factura", "Débito Interno", "FCE Factura"
                                If TipoCom = "Débito Interno" Then EnNegro = True
                            Case "Nota de Débito", "Débito Interno", "FCE Nota de Débito"
                                If TipoCom = "Débito Interno" Then EnNegro = True
                            Case "Nota de Crédito", "Crédito Interno", "FCE Nota de Crédito"
                                If TipoCom = "Crédito Interno" Then EnNegro = True
                            Case Else
                                ' Any other type keeps EnNegro False.
                        End Select

                        txtTC.Text = TipoCom

                        ' Vouchers flagged EnNegro show their letter in red on white while the
                        ' field is disabled.
                        If EnNegro Then
                            txtLETRA.Properties.AppearanceDisabled.ForeColor = Color.Red
                            txtLETRA.Properties.AppearanceDisabled.BackColor = Color.White
                        End If

                        ' The bound fields follow tbl's current row, so edits in them go back to
                        ' the table; binding the same property twice throws, which ties this
                        ' branch to a single call per form.
                        txtLETRA.DataBindings.Add("EditValue", tbl, "LETRA")
                        txtNroTalonario.DataBindings.Add("EditValue", tbl, "TALONARIO")
                        ' The Text read here is the value the binding just pushed, rewritten by
                        ' MASCARA_CEROS with a width of 4 (8 for the number below).
                        txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(txtNroTalonario.Text, 4)
                        txtNroComprobante.DataBindings.Add("EditValue", tbl, "NRO")
                        txtNroComprobante.Text = USR_SQL.MASCARA_CEROS(txtNroComprobante.Text, 8)
                        txtNroCAI.Text = CStr(tbl.Rows(0)("CAI"))
                        Me.GridLookUpEditMONEDAS.EditValue = tbl.Rows(0)("ID_MONEDA")
                        txtFechaCot.DateTime = CDate(tbl.Rows(0)("COT_FECHA"))
                        ' The "#.00" pattern drops a leading zero, so 350.5 shows as "350.50" and
                        ' 0.5 as ".50".
                        txtCotMoneda.Text = Format(tbl.Rows(0)("COT_MONEDA"), "#.00")
                        txtObservaciones.DataBindings.Add("EditValue", tbl, "OBSERVACIONES")
                        Me.GridLookUpEditIVA.DataBindings.Add("EditValue", tbl, "ID_TI")
                        J = CDbl(tbl.Rows(0)("DESCUENTO"))
                        ' The checkbox mirrors DESC_PORC_B, and the raw discount is shown through
                        ' CStr, so 10 shows as "10" and not as "10,00".
                        If CBool(tbl.Rows(0)("DESC_PORC_B")) Then
                            Me.CheckEditDESCUENTO.CheckState = CheckState.Checked
                        Else
                            Me.CheckEditDESCUENTO.CheckState = CheckState.Unchecked
                        End If
                        txtBonificacion.Text = CStr(J)
                        ' Math.Abs shows every stored amount unsigned, so -1210.5 shows as 1210.5.
                        txtExento.Text = Math.Abs(tbl.Rows(0)("EXENTO"))
                        txtGravado.Text = Math.Abs(tbl.Rows(0)("GRAVADO"))
                        txtIVA.Text = Math.Abs(tbl.Rows(0)("IVA"))
                        txtPIVA.Text = Math.Abs(tbl.Rows(0)("PER_IVA"))
                        txtPIB.Text = Math.Abs(tbl.Rows(0)("PER_IB"))
                        txtPIBPROV.Text = Math.Abs(tbl.Rows(0)("PER_IB_PCIA"))
                        txtII.Text = Math.Abs(tbl.Rows(0)("IMP_INT"))
                        txtTotal.Text = Math.Abs(tbl.Rows(0)("TOTAL"))
                        txtMesFiscal.Text = CStr(tbl.Rows(0)("MES_FISCAL"))
                        txtAñoFiscal.Text = CStr(tbl.Rows(0)("AÑO_FISCAL"))
                        ' An annulled record shows the annulled label and hides button 3 of
                        ' BOTONERA.
                        If CBool(tbl.Rows(0)("ANULADA_B")) = True Then
                            Me.txtAnulada.Visible = True
                            Me.BOTONERA.Properties.Buttons.Item(3).Visible = False
                        Else
                            Me.txtAnulada.Visible = False

                        End If
                        ' The due date is set through Text from the stored value, unlike the
                        ' voucher date, which is set through DateTime.
                        txtFechaVencimiento.Text = CStr(tbl.Rows(0)("FECHA_VENC"))

                        ' A true PAGO_CONTADO_B selects option 0 of the radio group, otherwise
                        ' option 1.
                        If CBool(tbl.Rows(0)("PAGO_CONTADO_B")) Then
                            RadioGroupFormaImputacion.SelectedIndex = 0
                        Else
                            RadioGroupFormaImputacion.SelectedIndex = 1
                        End If


                        ' This check needs the LETRA binding above to have filled the text, and
                        ' for letter "B" it replaces the IVA amount shown at 247 with "0,00".
                        If txtLETRA.Text = "B" Then txtIVA.Text = "0,00"


                        If Not EsProveedor Then
                            If mbAddNewFlag = False Then
                                ' The CAE line and lblFE are shown only when the stored CAE is not
                                ' empty, and only for records that are not from a supplier.
                                If tbl.Rows(0)("CAE").ToString.Length > 0 Then
                                    Me.LblInfoCae.Text = "CAE: " & tbl.Rows(0)("CAE").ToString & " / Venc.: " & SIS_FuncionesGenerales.FORMATO_FECHA(tbl.Rows(0)("FECHA_CAE").ToString)
                                    lblFE.Visible = True
                                Else
                                    lblFE.Visible = False
                                End If
                            End If
                        End If

                        ' Reference numbers are rewritten by MASCARA_CEROS with widths 4 and 8,
                        ' like the main talonario and number.
                        Me.txtTalonarioRef.Text = USR_SQL.MASCARA_CEROS(CStr(tbl.Rows(0)("TAL_REFNC")), 4)
                        Me.txtNumeroRef.Text = USR_SQL.MASCARA_CEROS(CStr(tbl.Rows(0)("NRO_REFNC")), 8)
                        ' The cost centre is copied once, while the deposit is bound to tbl.
                        Me.GridLookUpEditCC.EditValue = tbl.Rows(0)("ID_CC")
                        Me.GridLookUpEditDEPOSITOS.DataBindings.Add("EditValue", tbl, "ID_DEPOSITO")
                    End If
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), ex.Message, True, False)
                End Try
            End If
            ' Runs whether or not the connection opened or the load threw.
            CONEXION.Dispose()
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try

        ' Returns the tbl field itself, which the bindings above also use.
        Return tbl

    End Function

End Class
