' Prepares the item-based comprobante form when it loads, for client invoicing or supplier entry,
' in either new or consult mode; when the form is reached from a budget, it also writes the
' invoice items straight to the database. The Load handler reads flags set before the form opens
' (mbAddNewFlag, EsProveedor, mbFiscal, mbFacManual, mbViaOT). It then starts the fiscal printer
' and checks the certificate date when those apply, fills the lookup tables, and shows, hides,
' captions and locks controls for the chosen mode. In the budget path it copies rows or category
' subtotals from the Presupuestos form into [CP ITEMS], adds the [CP ADICIONALES] and [PRE-CP]
' rows, and reloads the item grid. A failing step closes the form and leaves the rest of the
' handler unrun, and VALOR_NUMERICO_SQL supplies the numeric literals for the credit-note lookup
' at the end.
Imports System.Text
Imports LanraTro.SIS_FuncionesGenerales
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns

Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs once per form load and decides everything from module flags set before the form is
    ''' shown. Several branches call CERRAR or Me.Close and then Exit Sub, so anything placed after
    ''' a failing step never runs. Order matters: the flag reset comes first, the lookup tables
    ''' before the item grid, the new/consult setup before the budget path, and the header colour
    ''' last, after every mode change.
    ''' </summary>
    Private Sub ComprobantesItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        '---------- PARAMETROS ------------------------------------------------------------------------------------------------------------------------------------------
        If ModoAddSimple Then
            mbAddNewFlag = True
        End If
        ' Both flags are reset on every load, so values left from a previous use of the form do
        ' not carry into this one.
        mbConcepto = False
        mbErrorAFIP = False
        '----------------------------------------------------------------------------------------------------------------------------------------------------------------

        Dim objArchivoIni As Object
        Dim objArchivoIni2 As Object

        ' The fiscal printer is only driven for a new client-side comprobante with mbFiscal on;
        ' supplier entry and consult mode skip this whole block.
        If (mbFiscal And mbAddNewFlag And Not EsProveedor) Then
            Try
                ' Port and model are set before Comenzar is called. ModeloFiscal is compared as an
                ' exact string, so only the two listed values pass. Anything else, including an
                ' empty value, shows the configuration message, aborts the printer and closes the
                ' form.
                AxHASAR1.Puerto = 1
                Select Case ModeloFiscal
                    Case "MODELO_P320"
                        AxHASAR1.Modelo = FiscalPrinterLib.ModelosDeImpresoras.MODELO_P320
                    Case "MODELO_P330"
                        AxHASAR1.Modelo = FiscalPrinterLib.ModelosDeImpresoras.MODELO_P330
                    Case Else
                        DevExpress.XtraEditors.XtraMessageBox.Show("Ingrese un modelo de impresora compatib" & _
                                          "le en el archivo de configuración.", "Validación", MessageBoxButtons.OK, _
                                         MessageBoxIcon.Error)
                        AxHASAR1.Abortar()
                        CERRAR()
                        Exit Sub
                End Select
                ' TratarDeCancelarTodo is called after Comenzar and before the print options are
                ' set. The CAI label and field are hidden in this fiscal-printer path.
                AxHASAR1.Comenzar()
                AxHASAR1.TratarDeCancelarTodo()
                AxHASAR1.PrecioBase = False
                AxHASAR1.DescripcionesLargas = False
                LabelControl6.Visible = False
                txtNroCAI.Visible = False


            Catch
                ' Any exception from the printer setup lands here: the user sees a generic
                ' message, the printer is aborted and the load stops without building any lookup
                ' table.
                MsgBox("Error Fiscal")
                AxHASAR1.Abortar()
                CERRAR()
                Exit Sub
            End Try
        End If

        If (mbAddNewFlag) Then

            If (Not EsProveedor) Then

                ' When CONTROL_CTACTE returns False, the form closes at once and none of the
                ' lookups below are loaded.
                If Not (CONTROL_CTACTE()) Then
                    Me.Close()
                    Exit Sub
                End If

                '----------- RECABAMOS INFORMACION CONFIG SOBRE FE ------------------------------------------------------------------
                objArchivoIni = New KRN_INI.ArchivosIni(PathPRG & "config.ini")
                ' Only an exact "S" under [FE] EMITE turns electronic invoicing on; a missing key
                ' yields the "?" default and therefore False. The shared flag is written on every
                ' new client load and read again further down for the certificate check and for
                ' lblFE.
                If objArchivoIni.GetString("FE", "EMITE", "?") = "S" Then
                    KRN_FacturacionElectronica.FacturacionElectronica = True
                Else
                    KRN_FacturacionElectronica.FacturacionElectronica = False
                End If
                objArchivoIni = Nothing

                ' The three FCE system parameters are stored as read. EsEmisorFCE is True only
                ' when FCE_SITUACION is "E" or "A"; any other value, including an empty one, gives
                ' False.
                SituacionFCE = PARAMETRO_SISTEMA("FCE_SITUACION")
                CbuFCE = PARAMETRO_SISTEMA("FCE_CBU")
                MontoFCE = PARAMETRO_SISTEMA("FCE_MONTO")

                If (SituacionFCE = "E" Or SituacionFCE = "A") Then
                    EsEmisorFCE = True
                Else
                    EsEmisorFCE = False
                End If

            End If
            '_________________________________________________________________________________________________________________________

            '----------- FE VERIFICA VENCIMIENTO DE CERTIFICADO ANTE LA AFIP -----------------------------------------------------
            If (KRN_FacturacionElectronica.FacturacionElectronica And Not mbFacManual And Not EsProveedor) Then

                KRN_FacturacionElectronica.INICIAR_FE()

                objArchivoIni2 = New KRN_INI.ArchivosIni(PathPRG & "config.ini")
                ' dias is the server date minus the date stored under [FE] VENC followed by the
                ' point-of-sale number read as an integer, so PUNTOVENTA "0003" selects key VENC3.
                ' Negative means days still left and positive means days past; a date 10 days
                ' ahead gives -10. A missing VENC key falls back to 01/01/2000, which gives a
                ' large positive value and the expired message. A non-numeric PUNTOVENTA makes
                ' CInt throw, and nothing in this method catches it.
                Dim dias As Integer = DateDiff(DateInterval.Day, objArchivoIni2.GetString("FE", "VENC" & CInt(objArchivoIni2.GetString("FE", "PUNTOVENTA", "0")), "01/01/2000"), FG.DEVOLVER_FECHA_SERVER(False))

                ' Cases -11 and -10 To -1 show the same warning with the count made positive, so
                ' the warning covers the last 11 days before the date. Zero and above show the
                ' expired error, while values below -11 match no case and show nothing.
                Select Case dias

                    Case -11
                        XtraMessageBox.Show("Restan " & dias * -1 & " día/s para el vencimiento del certificado de Autenticación ante la A.F.I.P., debe ser renovado. Comunicarse con el administrador del sistema para realizar el procedimiento.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Case -10 To -1
                        XtraMessageBox.Show("Restan " & dias * -1 & " día/s para el vencimiento del certificado de Autenticación ante la A.F.I.P., debe ser renovado. Comunicarse con el administrador del sistema para realizar el procedimiento.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Case Is > 0
                        XtraMessageBox.Show("El certificado de Autenticación ante la A.F.I.P. ha caducado y debe ser renovado. Comunicarse con el administrador del sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Case 0
                        XtraMessageBox.Show("El certificado de Autenticación ante la A.F.I.P. ha caducado hoy y debe ser renovado. Comunicarse con el administrador del sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Select
                objArchivoIni2 = Nothing
            End If
            '_________________________________________________________________________________________________________________________

        End If

        ' The lookup sources are built before the item grid. Entities start with the "-1" argument
        ' and are rebuilt later with a real id in the SISBUS and budget paths.
        CreateDataTableENTIDADES(False, "", "-1")
        CreateDataTableMONEDAS(False)
        CreateDataTableIVA(False)
        CreateDataTableCC(False)
        CreateDataTableDEPOSITOS(False)
        CreateDataTableLP(False)


        ' IdNexoItemLocal is 0 for a new record and the open record's id otherwise when
        ' CreateDataTable runs; new mode overwrites it later with GENERAR_ID_ACTUAL.
        If (mbAddNewFlag) Then
            IdNexoItemLocal = 0
        Else
            IdNexoItemLocal = IdRegistroActual
        End If

        CreateDataTable()


        If (mbAddNewFlag) Then
            btnSegSuspendido.Checked = False
        Else

            ' The query looks for follow-ups of this record that are neither suspended nor
            ' concluded. When none exists the Suspended button shows as checked; when at least one
            ' exists it is unchecked. New records always start unchecked.
            If (Not KRN_Seguimientos.EXISTE_SEGUIMIENTO("Select ID_REF from [SEGUIMIENTOS] where SUSPENDIDO_B <> 1 AND CONCRETADO_B=0 AND ID_REF=" & IdNexoItemLocal)) Then
                btnSegSuspendido.Checked = True
            Else
                btnSegSuspendido.Checked = False
            End If

        End If

        ' With SISBUS on and an existing client record, the entity lookup is reloaded for the
        ' entity in the first row of tbl. tbl must already hold the record at this point, and an
        ' empty tbl would throw here.
        If (PARAMETRO_SISTEMA("SISBUS") = "S" And Not mbAddNewFlag And Not EsProveedor) Then
            CreateDataTableENTIDADES(True, "", tbl.Rows(0).Item("ID_ENTIDAD"))
        End If

        ' The item grid's source is replaced and ID_IC becomes tblItems' primary key. Every loaded
        ' item row must carry a distinct, non-null ID_IC, or setting the key raises an exception.
        GridControlITEMS.DataSource = CreateDataTableCC_ITEMS(False)
        tblItems.PrimaryKey = New DataColumn() {tblItems.Columns("ID_IC")}

        ' Columns are addressed by position. With CODBARRAS "S", column 2 is shown first and the
        ' article lookup does not open immediately; otherwise column 3 comes first and the popup
        ' is immediate. Reordering the view's columns would change which ones these indexes hit.
        If (PARAMETRO_SISTEMA("CODBARRAS") = "S") Then
            RepositoryItemGridLookUpEditARTICULOS.ImmediatePopup = False
            GridViewITEMS.Columns(2).VisibleIndex = 0
            GridViewITEMS.Columns(3).VisibleIndex = 1
        Else
            RepositoryItemGridLookUpEditARTICULOS.ImmediatePopup = True
            GridViewITEMS.Columns(2).VisibleIndex = 1
            GridViewITEMS.Columns(3).VisibleIndex = 0
        End If

        ' Supplier mode hides the price list and column 5, shows CheckIva and gives column 3 the
        ' 75 pixels freed. Client mode keeps the price list, locked when consulting, and shows
        ' column 5 only if VCOSTOVTA is "S"; column 3 is widened only when column 5 ends up
        ' hidden.
        If (EsProveedor) Then

            lblLP.Visible = False
            GridLookUpEditLP.Visible = False
            CheckIva.Visible = True
            GridViewITEMS.Columns(5).Visible = False

            With GridViewITEMS.Columns(3) 'AMPLIA COLUMNA DE ARTICULOS
                .Width = .Width + 75
            End With

        Else

            If (mbAddNewFlag) Then

                lblLP.Visible = True
                GridLookUpEditLP.Visible = True

            Else

                lblLP.Visible = True
                GridLookUpEditLP.Visible = True
                GridLookUpEditLP.Enabled = False

            End If

            CheckIva.Visible = False

            If (PARAMETRO_SISTEMA("VCOSTOVTA") = "S") Then
                GridViewITEMS.Columns(5).Visible = True
            Else
                GridViewITEMS.Columns(5).Visible = False
                With GridViewITEMS.Columns(3) 'AMPLIA COLUMNA DE ARTICULOS
                    .Width = .Width + 75
                End With
            End If

        End If

        CreateDataTableCOD_ARTICULOS(False)
        CreateDataTableARTICULOS(False)

        ' The title set here is suffixed further down with " - NUEVO" or " - CONSULTA" depending
        ' on the mode.
        If (EsProveedor) Then
            Me.Text = "Carga Comprobantes Proveedores por Items"
        Else
            Me.Text = "Facturación Clientes por Items"
        End If

        ' Toolbar buttons are reached by index, so each number depends on the order of BOTONERA's
        ' buttons. Later blocks change the visibility and captions of these same indexes per mode,
        ' and the last assignment wins.
        If (EsProveedor) Then
            BOTONERA.Properties.Buttons(1).Visible = True
            BOTONERA.Properties.Buttons(6).Visible = False
        Else
            BOTONERA.Properties.Buttons(1).Visible = False
        End If

        If (EsProveedor) Then
            GroupControlDATOS.BackColor = Color.Khaki
        Else
            GroupControlDATOS.BackColor = Color.SkyBlue
        End If

        ' Supplier forms store AGRETIB in RetieneIB and client forms store AGPERIB in PercibeIB.
        ' Only the value "P" highlights txtPIBPROV.
        If (EsProveedor) Then
            KRN_PadronWeb.RetieneIB = PARAMETRO_SISTEMA("AGRETIB")

            If KRN_PadronWeb.RetieneIB = "P" Then
                txtPIBPROV.BackColor = Color.PowderBlue
            End If
        Else
            KRN_PadronWeb.PercibeIB = PARAMETRO_SISTEMA("AGPERIB")

            If KRN_PadronWeb.PercibeIB = "P" Then
                txtPIBPROV.BackColor = Color.PowderBlue
            End If
        End If

        ' New mode clears EnNegro and ActualizarImportes, takes a control number from
        ' CONTROL_CLAVE into txtCONTROL and a fresh id from GENERAR_ID_ACTUAL. The budget path
        ' below finds its CP row through this txtCONTROL value, so it has to be filled before that
        ' path runs.
        If (mbAddNewFlag) Then
            EnNegro = False
            ActualizarImportes = False

            Me.Text = Me.Text & " - NUEVO"

            txtCONTROL.Text = CONTROL_CLAVE("NRO_CP", "A")
            IdNexoItemLocal = GENERAR_ID_ACTUAL()

            ' An empty row is added so the grid opens ready for the first item.
            GridViewITEMS.AddNewRow()

            lblConfecciona.Text = "Confecciona: " & msUsuarioActivo
            ' Supplier entry lets the user type the talonario, the number and the fiscal data, and
            ' locks the IVA lookup. Client invoicing locks the talonario and the number, and opens
            ' the fiscal group only for manual comprobantes. FacturarA is set to "Cliente" here
            ' only in the supplier branch.
            If (EsProveedor) Then
                lblEntidad.Text = "Proveedor"
                txtNroTalonario.Enabled = True
                txtNroComprobante.Enabled = True
                GroupControlFISCAL.Enabled = True
                BOTONERA.Properties.Buttons(1).Caption = "Guardar y Agregar Nuevo"
                BOTONERA.Properties.Buttons(0).Caption = "(F11) Guardar y Cerrar"
                BOTONERA.Properties.Buttons(1).Visible = False
                BOTONERA.Properties.Buttons(4).Visible = False
                GridLookUpEditIVA.Enabled = False
                FacturarA = "Cliente"
            Else
                lblEntidad.Text = "Cliente"
                txtNroTalonario.Enabled = False
                txtNroComprobante.Enabled = False


                If (mbFacManual) Then
                    GroupControlFISCAL.Enabled = True
                Else
                    GroupControlFISCAL.Enabled = False
                End If

                BOTONERA.Properties.Buttons(1).Caption = "Facturar y Agregar Nuevo"
                BOTONERA.Properties.Buttons(0).Caption = "(F11) Guardar y Cerrar"
                BOTONERA.Properties.Buttons(1).Visible = False
                BOTONERA.Properties.Buttons(3).Visible = False
                BOTONERA.Properties.Buttons(4).Visible = True
                GridLookUpEditIVA.Enabled = True
            End If

            ' Buttons 5 and 6 are hidden for every new comprobante, whichever side it is on.
            BOTONERA.Properties.Buttons(5).Visible = False
            BOTONERA.Properties.Buttons(6).Visible = False

        Else
            ' Consult mode raises ActualizarImportes only around the ACTUALIZAR_IMPORTES call, so
            ' totals are computed once for display and the flag is False afterwards. The grid,
            ' header fields and footer are then locked, though GridControlITEMS itself stays
            ' enabled.
            Me.Text = Me.Text & " - CONSULTA"
            ActualizarImportes = True
            ACTUALIZAR_IMPORTES()
            ActualizarImportes = False

            BOTONERA.Properties.Buttons(2).Caption = "(F12) Salir"
            BOTONERA.Properties.Buttons(1).Visible = False
            BOTONERA.Properties.Buttons(0).Visible = False
            GridViewITEMS.OptionsBehavior.Editable = False
            GridViewITEMS.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None

            GridLookUpEditEntidades.Enabled = False
            GridLookUpEditLP.Enabled = False
            txtFechaComprobante.Enabled = False
            txtTC.Enabled = False
            txtLETRA.Enabled = False
            txtNroTalonario.Enabled = False
            txtNroComprobante.Enabled = False
            txtNroCAI.Enabled = False
            txtFechaVencimiento.Enabled = False
            GridLookUpEditDEPOSITOS.Enabled = False
            GridLookUpEditMONEDAS.Enabled = False
            txtCotMoneda.Enabled = False
            txtFechaCot.Enabled = False
            GridLookUpEditCC.Enabled = False
            GridControlITEMS.Enabled = True

            PanelControlPIE.Enabled = False

            ' Buttons 3 and 4 are offered only for client comprobantes whose txtAnulada marker is
            ' hidden. Annulled comprobantes and supplier records also lose button 5.
            If Not (txtAnulada.Visible) And Not (EsProveedor) Then
                BOTONERA.Properties.Buttons(3).Visible = True
                BOTONERA.Properties.Buttons(4).Visible = True
            Else
                BOTONERA.Properties.Buttons(3).Visible = False
                BOTONERA.Properties.Buttons(4).Visible = False
                BOTONERA.Properties.Buttons(5).Visible = False
            End If

            ' COMPONER_REFERENCIA runs before Referencia is used, and quotes in Referencia are
            ' doubled for the REM lookup. When that lookup returns the "..." value, button 3 is
            ' hidden.
            If Not (EsProveedor) Then
                COMPONER_REFERENCIA()
                Dim _IdRemRef As String = DEVOLUCION_PRIMARIA_SQL("Select ID_REM,REFERENCIA from [REM] where REFERENCIA='" & Replace(Referencia, "'", "''") & "'", "ID_REM")
                If (_IdRemRef = "...") Then
                    BOTONERA.Properties.Buttons(3).Visible = False
                End If
            End If


        End If

        ' The permission check (CP_REIM_COMP for suppliers, VE_REIM_COMP for clients) only ever
        ' hides button 3 and never shows it, so it applies on top of every earlier decision about
        ' that button.
        If (EsProveedor) Then
            If (Not AUTORIZAR_PERMISO("CP_REIM_COMP")) Then
                BOTONERA.Properties.Buttons(3).Visible = False
            End If
        Else
            If (Not AUTORIZAR_PERMISO("VE_REIM_COMP")) Then
                BOTONERA.Properties.Buttons(3).Visible = False
            End If
        End If

        ' The mbViaOT path invoices from the open Presupuestos form. SelectorFacturacion is shown
        ' modally first; if it sets CancelaFacturacion, the dialog is disposed and the form closes
        ' before anything is written.
        If (mbViaOT) Then
            'LEVANTA SELECTOR FACTURACION
            SelectorFacturacion.ShowDialog()
            If (CancelaFacturacion) Then
                SelectorFacturacion.Dispose()
                CERRAR()
                Exit Sub
            Else
                'FACTURAMOS EN DESTINO ELEGIDC
                FacturarA = SelectorFacturacion.ComboBoxEditDESTINO.Text

                Dim SQL As String
                Dim ImporteBase As Double
                Dim ImporteTotal As Double

                Dim i As Integer
                Dim PU As Double
                Dim Object_IC As Integer

                ' g_IDENTIDAD is set to "?" so the later block that copies g_IDENTIDAD into the
                ' entity lookup is skipped for this path.
                g_IDENTIDAD = "?"

                ' The entity lookup is rebuilt for the destination chosen in the selector and made
                ' read-only, with only button 3 enabled, so the entity picked in the dialog cannot
                ' be switched. The "??" text is replaced at once by the selected EditValue.
                CreateDataTableENTIDADES(True, FacturarA, SelectorFacturacion.GridLookUpEditEntidades.EditValue)
                GridLookUpEditEntidades.Properties.Buttons(0).Enabled = False
                GridLookUpEditEntidades.Properties.Buttons(1).Enabled = False
                GridLookUpEditEntidades.Properties.Buttons(2).Enabled = False
                GridLookUpEditEntidades.Properties.Buttons(3).Enabled = True
                GridLookUpEditEntidades.Properties.ReadOnly = True
                GridLookUpEditEntidades.Text = "??"
                GridLookUpEditEntidades.EditValue = SelectorFacturacion.GridLookUpEditEntidades.EditValue

                Try

                    With GridViewITEMS
                        ' Presupuestos.txtTotalAjustado.Text is compared to 0 through implicit
                        ' conversion. At or below 0, each budget row is copied as an item; above
                        ' 0, each category subtotal becomes one line on the RAJ, CAJ, MAJ, OAJ or
                        ' SAJ article.
                        If (Presupuestos.txtTotalAjustado.Text <= 0) Then

                            Dim IdArticulo As Integer
                            Dim GRABAR As Boolean

                            CheckEditDESCUENTO.Checked = Presupuestos.CheckEditDESCUENTO.Checked
                            ' The budget's bonus is divided by 1.21 and negated, so a bonus of 121
                            ' becomes -100 here.
                            txtBonificacion.EditValue = (Presupuestos.txtBonificacion.EditValue / 1.21) * -1

                            ' The loop stops at RowCount - 2, so the budget grid's last row is
                            ' never copied; with 4 rows, only indexes 0 to 2 are read.
                            For i = 0 To Presupuestos.GridViewITEMS.RowCount - 2
                                GRABAR = False
                                ' Each row's article detail is loaded before the filter, with the
                                ' entity id when invoicing the client and 0 otherwise. mItemVenta,
                                ' read right after, supplies both the prefix and PorcIva for this
                                ' row.
                                IdArticulo = Presupuestos.GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO")
                                If FacturarA = "Cliente" Then
                                    DEVOLUCION_DETALLE_ITEM_COMPROBANTES(GridLookUpEditEntidades.EditValue, IdArticulo, False)
                                Else
                                    DEVOLUCION_DETALLE_ITEM_COMPROBANTES(0, IdArticulo, False)
                                End If
                                ' With FTODO checked, every row is kept. Otherwise the first two
                                ' characters of mItemVenta.Articulo pick the checkbox: R- uses
                                ' FMO, C- FRE, M- FMEC, S- FSER and O- FOTR. Any other prefix
                                ' leaves GRABAR False and skips the row, and an article text
                                ' shorter than two characters makes Substring throw into the Catch
                                ' below.
                                If SelectorFacturacion.FTODO.CheckState = CheckState.Checked Then
                                    GRABAR = True
                                Else
                                    Select Case mItemVenta.Articulo.Substring(0, 2)
                                        Case "R-"
                                            If SelectorFacturacion.FMO.CheckState = CheckState.Checked Then
                                                GRABAR = True
                                            End If
                                        Case "C-"
                                            If SelectorFacturacion.FRE.CheckState = CheckState.Checked Then
                                                GRABAR = True
                                            End If
                                        Case "M-"
                                            If SelectorFacturacion.FMEC.CheckState = CheckState.Checked Then
                                                GRABAR = True
                                            End If
                                        Case "S-"
                                            If SelectorFacturacion.FSER.CheckState = CheckState.Checked Then
                                                GRABAR = True
                                            End If
                                        Case "O-"
                                            If SelectorFacturacion.FOTR.CheckState = CheckState.Checked Then
                                                GRABAR = True
                                            End If
                                    End Select
                                End If


                                If GRABAR Then

                                    ' When FAC_ICER is "N", rows whose budget TOTAL is 0 jump to
                                    ' SALTEAR_FILA, which only advances the loop.
                                    If PARAMETRO_SISTEMA("FAC_ICER") = "N" AndAlso CDbl(Presupuestos.GridViewITEMS.GetRowCellValue(i, "TOTAL")) = 0 Then
                                        GoTo SALTEAR_FILA
                                    End If

                                    ' PU is taken net of PORC_IVA for RESPONSABLE INSCRIPTO
                                    ' buyers, and also for MONOTRIBUTO buyers when FAC_MON is "S".
                                    ' When FAC_MON is not "S" and the IVA parameter is
                                    ' "Monotributo", prices pass through for every buyer. PUNIT
                                    ' 121, PORC_IVA 21 and CANTIDAD 2 give PU 100 and ImporteTotal
                                    ' 200. A ResponsabilidadIVA outside the listed values leaves
                                    ' PU and ImporteTotal as the previous row set them, or 0 on
                                    ' the first row.
                                    If (PARAMETRO_SISTEMA("FAC_MON") = "S") Then
                                        Select Case ResponsabilidadIVA.ToUpper
                                            Case "RESPONSABLE INSCRIPTO", "MONOTRIBUTO"
                                                PU = CDbl(Presupuestos.GridViewITEMS.GetRowCellValue(i, "PUNIT")) / (1 + ((CDbl(Presupuestos.GridViewITEMS.GetRowCellValue(i, "PORC_IVA")) / 100)))
                                                ImporteTotal = PU * CDbl(Presupuestos.GridViewITEMS.GetRowCellValue(i, "CANTIDAD"))
                                            Case "RESPONSABLE NO INSCRIPTO", "CONSUMIDOR FINAL", "EXENTO"
                                                PU = Presupuestos.GridViewITEMS.GetRowCellValue(i, "PUNIT")
                                                ImporteTotal = Presupuestos.GridViewITEMS.GetRowCellValue(i, "TOTAL")
                                        End Select
                                    Else
                                        If PARAMETRO_SISTEMA("IVA") = "Monotributo" Then
                                            PU = Presupuestos.GridViewITEMS.GetRowCellValue(i, "PUNIT")
                                            ImporteTotal = Presupuestos.GridViewITEMS.GetRowCellValue(i, "TOTAL")
                                        Else
                                            Select Case ResponsabilidadIVA.ToUpper
                                                Case "RESPONSABLE INSCRIPTO"
                                                    PU = CDbl(Presupuestos.GridViewITEMS.GetRowCellValue(i, "PUNIT")) / (1 + ((CDbl(Presupuestos.GridViewITEMS.GetRowCellValue(i, "PORC_IVA")) / 100)))
                                                    ImporteTotal = PU * CDbl(Presupuestos.GridViewITEMS.GetRowCellValue(i, "CANTIDAD"))
                                                Case "RESPONSABLE NO INSCRIPTO", "CONSUMIDOR FINAL", "MONOTRIBUTO", "EXENTO"
                                                    PU = Presupuestos.GridViewITEMS.GetRowCellValue(i, "PUNIT")
                                                    ImporteTotal = Presupuestos.GridViewITEMS.GetRowCellValue(i, "TOTAL")
                                            End Select
                                        End If
                                    End If


                                    ' ImporteBase is computed from PU rather than ImporteTotal, so
                                    ' it is the IVA of one unit. With PU 100 at 21 percent it is
                                    ' 21 whatever CANTIDAD is, and it goes into the IVA column.
                                    ImporteBase = PU * (CDbl(Presupuestos.GridViewITEMS.GetRowCellValue(i, "PORC_IVA")) / 100)

                                    ' ID_CP is looked up from CP on every row, by NRO equal to "-"
                                    ' followed by txtCONTROL's text. The insert text doubles
                                    ' quotes in DESCRIPCION, formats amounts through
                                    ' FORMATO_IMPORTE, takes PORC_IVA from mItemVenta and fixes
                                    ' ID_PH at 0.
                                    Dim IdComprobante As String = DEVOLUCION_PRIMARIA("CP", "NRO", "ID_CP", "-" & txtCONTROL.Text, True)
                                    SQL = "insert into [CP ITEMS] (ID_CP,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH)" & _
                                                " values (" & IdComprobante & "," & IdArticulo & ",'" & _
                                                       Replace(Presupuestos.GridViewITEMS.GetRowCellValue(i, "DESCRIPCION") & "", "'", "''") & "'," & _
                                                       FORMATO_IMPORTE(PU) & "," & _
                                                       FORMATO_IMPORTE(Presupuestos.GridViewITEMS.GetRowCellValue(i, "CANTIDAD")) & "," & FORMATO_IMPORTE(mItemVenta.PorcIva) & "," & _
                                                       FORMATO_IMPORTE(ImporteBase) & "," & _
                                                       FORMATO_IMPORTE(ImporteTotal) & _
                                                        ",0" & ")"

                                    ' A failed insert throws, which leaves the loop and reaches
                                    ' the Catch that closes the form. Nothing in this block
                                    ' removes items already inserted for earlier rows.
                                    If Not (EJECUTAR_SQL(SQL)) Then Throw New Exception("No se pudo grabar el item del comprobante.")

                                    ' Capturamos el ID_IC
                                    Object_IC = DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_IC from [CP ITEMS] where ID_CP=@p0 and ID_ARTICULO=@p1 ORDER BY ID_IC DESC", CInt(IdComprobante), IdArticulo)
                                    .SetRowCellValue(i, "ID_IC", Object_IC)
                                End If

SALTEAR_FILA:


                            Next i


                        Else
                            ' This branch ignores the budget's discount: the checkbox is cleared
                            ' and txtBonificacion is set to 0. The five flags mirror the selector
                            ' checkboxes and are all True when FTODO is checked.
                            Dim ID_RAJ As Integer
                            CheckEditDESCUENTO.Checked = False
                            txtBonificacion.EditValue = 0

                            Dim MO, RE, [ME], OT, SE As Boolean
                            MO = False
                            RE = False
                            [ME] = False
                            OT = False
                            SE = False

                            If SelectorFacturacion.FTODO.CheckState = CheckState.Checked Then
                                MO = True
                                RE = True
                                [ME] = True
                                OT = True
                                SE = True
                            Else

                                If SelectorFacturacion.FMO.CheckState = CheckState.Checked Then
                                    MO = True
                                End If
                                If SelectorFacturacion.FRE.CheckState = CheckState.Checked Then
                                    RE = True
                                End If
                                If SelectorFacturacion.FMEC.CheckState = CheckState.Checked Then
                                    [ME] = True
                                End If
                                If SelectorFacturacion.FOTR.CheckState = CheckState.Checked Then
                                    OT = True
                                End If
                                If SelectorFacturacion.FSER.CheckState = CheckState.Checked Then
                                    SE = True
                                End If

                            End If

                            ' MO with a positive txtSubR_Aust yields one line with quantity 1. PU
                            ' follows the same rules as the per-row case, but the rate it removes
                            ' is the one shown in this form's GridLookUpEditIVA: a subtotal of
                            ' 1210 at 21 gives PU 1000, while pass-through keeps 1210.
                            ' ImporteTotal always equals PU.
                            If MO And Presupuestos.txtSubR_Aust.Text > 0 Then

                                If (PARAMETRO_SISTEMA("FAC_MON") = "S") Then
                                    Select Case ResponsabilidadIVA.ToUpper
                                        Case "RESPONSABLE INSCRIPTO", "MONOTRIBUTO"
                                            PU = Presupuestos.txtSubR_Aust.Text / (1 + ((GridLookUpEditIVA.Text / 100)))
                                            ImporteTotal = PU * 1
                                        Case "RESPONSABLE NO INSCRIPTO", "CONSUMIDOR FINAL", "EXENTO"
                                            PU = Presupuestos.txtSubR_Aust.Text
                                            ImporteTotal = PU
                                    End Select
                                Else
                                    If PARAMETRO_SISTEMA("IVA") = "Monotributo" Then
                                        PU = Presupuestos.txtSubR_Aust.Text
                                        ImporteTotal = PU
                                    Else
                                        Select Case ResponsabilidadIVA.ToUpper
                                            Case "RESPONSABLE INSCRIPTO"
                                                PU = Presupuestos.txtSubR_Aust.Text / (1 + ((GridLookUpEditIVA.Text / 100)))
                                                ImporteTotal = PU * 1
                                            Case "RESPONSABLE NO INSCRIPTO", "CONSUMIDOR FINAL", "MONOTRIBUTO", "EXENTO"
                                                PU = Presupuestos.txtSubR_Aust.Text
                                                ImporteTotal = PU
                                        End Select
                                    End If
                                End If


                                'capturamos el ID DEL RAJ
                                ID_RAJ = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", "RAJ", True)
                                ' The article's detail is loaded with entity 0 so that
                                ' mItemVenta.PorcIva is available for the insert. The description
                                ' is read from the article found by CODIGO, with its quotes
                                ' doubled.
                                DEVOLUCION_DETALLE_ITEM_COMPROBANTES(0, ID_RAJ, False)

                                Dim IdComprobante As String = DEVOLUCION_PRIMARIA("CP", "NRO", "ID_CP", "-" & txtCONTROL.Text, True)
                                ' The IVA column uses the rate in Presupuestos.GridLookUpEditIVA,
                                ' while PU used this form's GridLookUpEditIVA; with both at 21 and
                                ' PU 1000, it stores 210. The quantity is passed to
                                ' FORMATO_IMPORTE as the text "1,00".
                                SQL = "insert into [CP ITEMS] (ID_CP,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH) values (" & _
                                                                                                  IdComprobante & "," & ID_RAJ & ",'" & _
                                                                                                         Replace(DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "DESCRIPCION", "RAJ", True), "'", "''") & "'," & _
                                                                                                FORMATO_IMPORTE(PU) & "," & _
                                                                                                FORMATO_IMPORTE("1,00") & "," & FORMATO_IMPORTE(mItemVenta.PorcIva) & "," & _
                                                                                                FORMATO_IMPORTE(PU * (CDbl(Presupuestos.GridLookUpEditIVA.Text) / 100)) & "," & _
                                                                                                FORMATO_IMPORTE(ImporteTotal) & _
                                                                                                ",0)"
                                If Not (EJECUTAR_SQL(SQL)) Then Throw New Exception("No se pudo grabar el item del comprobante.")

                                ' Capturamos el ID_IC
                                Object_IC = DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_IC from [CP ITEMS] where ID_CP=@p0 and ID_ARTICULO=@p1 ORDER BY ID_IC DESC", CInt(IdComprobante), ID_RAJ)
                                ' i is never assigned in this branch because the row loop did not
                                ' run, so it is 0. Each adjustment line writes its ID_IC into item
                                ' row 0, and each later line replaces the value left by the one
                                ' before.
                                .SetRowCellValue(i, "ID_IC", Object_IC)
                            End If

                            ' RE works like the block above, using txtSubC_Aust and the CAJ
                            ' article. ID_RAJ is reused to hold the CAJ id, and the insert looks
                            ' the CAJ id up again by CODIGO.
                            If RE And Presupuestos.txtSubC_Aust.Text > 0 Then

                                If (PARAMETRO_SISTEMA("FAC_MON") = "S") Then
                                    Select Case ResponsabilidadIVA.ToUpper
                                        Case "RESPONSABLE INSCRIPTO", "MONOTRIBUTO"
                                            PU = Presupuestos.txtSubC_Aust.Text / (1 + ((GridLookUpEditIVA.Text / 100)))
                                            ImporteTotal = PU * 1
                                        Case "RESPONSABLE NO INSCRIPTO", "CONSUMIDOR FINAL", "EXENTO"
                                            PU = Presupuestos.txtSubC_Aust.Text
                                            ImporteTotal = PU
                                    End Select
                                Else
                                    If PARAMETRO_SISTEMA("IVA") = "Monotributo" Then
                                        PU = Presupuestos.txtSubC_Aust.Text
                                        ImporteTotal = PU
                                    Else
                                        Select Case ResponsabilidadIVA.ToUpper
                                            Case "RESPONSABLE INSCRIPTO"
                                                PU = Presupuestos.txtSubC_Aust.Text / (1 + ((GridLookUpEditIVA.Text / 100)))
                                                ImporteTotal = PU * 1
                                            Case "RESPONSABLE NO INSCRIPTO", "CONSUMIDOR FINAL", "MONOTRIBUTO", "EXENTO"
                                                PU = Presupuestos.txtSubC_Aust.Text
                                                ImporteTotal = PU
                                        End Select
                                    End If
                                End If


                                'capturamos el ID DEL CAJ
                                ID_RAJ = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", "CAJ", True)
                                DEVOLUCION_DETALLE_ITEM_COMPROBANTES(0, ID_RAJ, False)

                                Dim IdComprobante As String = DEVOLUCION_PRIMARIA("CP", "NRO", "ID_CP", "-" & txtCONTROL.Text, True)
                                SQL = "insert into [CP ITEMS] (ID_CP,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH) values (" & _
                                                                                                  IdComprobante & "," & DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", "CAJ", True) & ",'" & _
                                                                                                         Replace(DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "DESCRIPCION", "CAJ", True), "'", "''") & "'," & _
                                                                                                FORMATO_IMPORTE(PU) & "," & _
                                                                                                FORMATO_IMPORTE("1,00") & "," & FORMATO_IMPORTE(mItemVenta.PorcIva) & "," & _
                                                                                                FORMATO_IMPORTE(PU * (CDbl(Presupuestos.GridLookUpEditIVA.Text) / 100)) & "," & _
                                                                                                FORMATO_IMPORTE(ImporteTotal) & _
                                                                                                ",0)"


                                If Not (EJECUTAR_SQL(SQL)) Then Throw New Exception("No se pudo grabar el item del comprobante.")

                                ' Capturamos el ID_IC
                                Object_IC = DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_IC from [CP ITEMS] where ID_CP=@p0 and ID_ARTICULO=@p1 ORDER BY ID_IC DESC", CInt(IdComprobante), ID_RAJ)
                                .SetRowCellValue(i, "ID_IC", Object_IC)
                            End If

                            ' [ME] follows the same steps with txtSubM_Aust and the MAJ article,
                            ' including the repeated CODIGO lookup inside the insert.
                            If [ME] And Presupuestos.txtSubM_Aust.Text > 0 Then

                                If (PARAMETRO_SISTEMA("FAC_MON") = "S") Then
                                    Select Case ResponsabilidadIVA.ToUpper
                                        Case "RESPONSABLE INSCRIPTO", "MONOTRIBUTO"
                                            PU = Presupuestos.txtSubM_Aust.Text / (1 + ((GridLookUpEditIVA.Text / 100)))
                                            ImporteTotal = PU * 1
                                        Case "RESPONSABLE NO INSCRIPTO", "CONSUMIDOR FINAL", "EXENTO"
                                            PU = Presupuestos.txtSubM_Aust.Text
                                            ImporteTotal = PU
                                    End Select
                                Else
                                    If PARAMETRO_SISTEMA("IVA") = "Monotributo" Then
                                        PU = Presupuestos.txtSubM_Aust.Text
                                        ImporteTotal = PU
                                    Else
                                        Select Case ResponsabilidadIVA.ToUpper
                                            Case "RESPONSABLE INSCRIPTO"
                                                PU = Presupuestos.txtSubM_Aust.Text / (1 + ((GridLookUpEditIVA.Text / 100)))
                                                ImporteTotal = PU * 1
                                            Case "RESPONSABLE NO INSCRIPTO", "CONSUMIDOR FINAL", "MONOTRIBUTO", "EXENTO"
                                                PU = Presupuestos.txtSubM_Aust.Text
                                                ImporteTotal = PU
                                        End Select
                                    End If
                                End If

                                'capturamos el ID DEL MAJ
                                ID_RAJ = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", "MAJ", True)
                                DEVOLUCION_DETALLE_ITEM_COMPROBANTES(0, ID_RAJ, False)

                                Dim IdComprobante As String = DEVOLUCION_PRIMARIA("CP", "NRO", "ID_CP", "-" & txtCONTROL.Text, True)
                                SQL = "insert into [CP ITEMS] (ID_CP,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH) values (" & _
                                                                                                  IdComprobante & "," & DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", "MAJ", True) & ",'" & _
                                                                                                         Replace(DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "DESCRIPCION", "MAJ", True), "'", "''") & "'," & _
                                                                                                FORMATO_IMPORTE(PU) & "," & _
                                                                                                FORMATO_IMPORTE("1,00") & "," & FORMATO_IMPORTE(mItemVenta.PorcIva) & "," & _
                                                                                                FORMATO_IMPORTE(PU * (CDbl(Presupuestos.GridLookUpEditIVA.Text) / 100)) & "," & _
                                                                                                FORMATO_IMPORTE(ImporteTotal) & _
                                                                                                ",0)"


                                If Not (EJECUTAR_SQL(SQL)) Then Throw New Exception("No se pudo grabar el item del comprobante.")

                                ' Capturamos el ID_IC
                                Object_IC = DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_IC from [CP ITEMS] where ID_CP=@p0 and ID_ARTICULO=@p1 ORDER BY ID_IC DESC", CInt(IdComprobante), ID_RAJ)
                                .SetRowCellValue(i, "ID_IC", Object_IC)
                            End If

                            ' OT uses txtSubO_Aust with the OAJ article, with the same PU rules
                            ' and the same ID_IC read-back into row i.
                            If OT And Presupuestos.txtSubO_Aust.Text > 0 Then

                                If (PARAMETRO_SISTEMA("FAC_MON") = "S") Then
                                    Select Case ResponsabilidadIVA.ToUpper
                                        Case "RESPONSABLE INSCRIPTO", "MONOTRIBUTO"
                                            PU = Presupuestos.txtSubO_Aust.Text / (1 + ((GridLookUpEditIVA.Text / 100)))
                                            ImporteTotal = PU * 1
                                        Case "RESPONSABLE NO INSCRIPTO", "CONSUMIDOR FINAL", "EXENTO"
                                            PU = Presupuestos.txtSubO_Aust.Text
                                            ImporteTotal = PU
                                    End Select
                                Else
                                    If PARAMETRO_SISTEMA("IVA") = "Monotributo" Then
                                        PU = Presupuestos.txtSubO_Aust.Text
                                        ImporteTotal = PU
                                    Else
                                        Select Case ResponsabilidadIVA.ToUpper
                                            Case "RESPONSABLE INSCRIPTO"
                                                PU = Presupuestos.txtSubO_Aust.Text / (1 + ((GridLookUpEditIVA.Text / 100)))
                                                ImporteTotal = PU * 1
                                            Case "RESPONSABLE NO INSCRIPTO", "CONSUMIDOR FINAL", "MONOTRIBUTO", "EXENTO"
                                                PU = Presupuestos.txtSubO_Aust.Text
                                                ImporteTotal = PU
                                        End Select
                                    End If
                                End If

                                'capturamos el ID DEL OAJ
                                ID_RAJ = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", "OAJ", True)
                                DEVOLUCION_DETALLE_ITEM_COMPROBANTES(0, ID_RAJ, False)

                                Dim IdComprobante As String = DEVOLUCION_PRIMARIA("CP", "NRO", "ID_CP", "-" & txtCONTROL.Text, True)
                                SQL = "insert into [CP ITEMS] (ID_CP,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH) values (" & _
                                                                                                  IdComprobante & "," & DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", "OAJ", True) & ",'" & _
                                                                                                         Replace(DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "DESCRIPCION", "OAJ", True), "'", "''") & "'," & _
                                                                                                FORMATO_IMPORTE(PU) & "," & _
                                                                                                FORMATO_IMPORTE("1,00") & "," & FORMATO_IMPORTE(mItemVenta.PorcIva) & "," & _
                                                                                                FORMATO_IMPORTE(PU * (CDbl(Presupuestos.GridLookUpEditIVA.Text) / 100)) & "," & _
                                                                                                FORMATO_IMPORTE(ImporteTotal) & _
                                                                                                ",0)"


                                If Not (EJECUTAR_SQL(SQL)) Then Throw New Exception("No se pudo grabar el item del comprobante.")

                                ' Capturamos el ID_IC
                                Object_IC = DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_IC from [CP ITEMS] where ID_CP=@p0 and ID_ARTICULO=@p1 ORDER BY ID_IC DESC", CInt(IdComprobante), ID_RAJ)
                                .SetRowCellValue(i, "ID_IC", Object_IC)
                            End If

                            ' SE uses txtSubS_Aust with the SAJ article. It is the last of the
                            ' five optional lines, so when no flag is set or every subtotal is 0,
                            ' no item is inserted in this branch at all.
                            If SE And Presupuestos.txtSubS_Aust.Text > 0 Then

                                If (PARAMETRO_SISTEMA("FAC_MON") = "S") Then
                                    Select Case ResponsabilidadIVA.ToUpper
                                        Case "RESPONSABLE INSCRIPTO", "MONOTRIBUTO"
                                            PU = Presupuestos.txtSubS_Aust.Text / (1 + ((GridLookUpEditIVA.Text / 100)))
                                            ImporteTotal = PU * 1
                                        Case "RESPONSABLE NO INSCRIPTO", "CONSUMIDOR FINAL", "EXENTO"
                                            PU = Presupuestos.txtSubS_Aust.Text
                                            ImporteTotal = PU
                                    End Select
                                Else
                                    If PARAMETRO_SISTEMA("IVA") = "Monotributo" Then
                                        PU = Presupuestos.txtSubS_Aust.Text
                                        ImporteTotal = PU
                                    Else
                                        Select Case ResponsabilidadIVA.ToUpper
                                            Case "RESPONSABLE INSCRIPTO"
                                                PU = Presupuestos.txtSubS_Aust.Text / (1 + ((GridLookUpEditIVA.Text / 100)))
                                                ImporteTotal = PU * 1
                                            Case "RESPONSABLE NO INSCRIPTO", "CONSUMIDOR FINAL", "MONOTRIBUTO", "EXENTO"
                                                PU = Presupuestos.txtSubS_Aust.Text
                                                ImporteTotal = PU
                                        End Select
                                    End If
                                End If

                                'capturamos el ID DEL SAJ
                                ID_RAJ = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", "SAJ", True)
                                DEVOLUCION_DETALLE_ITEM_COMPROBANTES(0, ID_RAJ, False)

                                Dim IdComprobante As String = DEVOLUCION_PRIMARIA("CP", "NRO", "ID_CP", "-" & txtCONTROL.Text, True)
                                SQL = "insert into [CP ITEMS] (ID_CP,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH) values (" & _
                                                                                                  IdComprobante & "," & DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", "SAJ", True) & ",'" & _
                                                                                                         Replace(DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "DESCRIPCION", "SAJ", True), "'", "''") & "'," & _
                                                                                                FORMATO_IMPORTE(PU) & "," & _
                                                                                                FORMATO_IMPORTE("1,00") & "," & FORMATO_IMPORTE(mItemVenta.PorcIva) & "," & _
                                                                                                FORMATO_IMPORTE(PU * (CDbl(Presupuestos.GridLookUpEditIVA.Text) / 100)) & "," & _
                                                                                                FORMATO_IMPORTE(ImporteTotal) & _
                                                                                                ",0)"


                                If Not (EJECUTAR_SQL(SQL)) Then Throw New Exception("No se pudo grabar el item del comprobante.")

                                ' Capturamos el ID_IC
                                Object_IC = DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_IC from [CP ITEMS] where ID_CP=@p0 and ID_ARTICULO=@p1 ORDER BY ID_IC DESC", CInt(IdComprobante), ID_RAJ)
                                .SetRowCellValue(i, "ID_IC", Object_IC)
                            End If


                        End If

                    End With


                    ' After all inserts, the grid is rebuilt from the database and
                    ' ACTUALIZAR_IMPORTES runs with the flag raised; the flag is lowered again
                    ' only outside new mode.
                    GridControlITEMS.DataSource = CreateDataTableCC_ITEMS(True)
                    ActualizarImportes = True
                    ACTUALIZAR_IMPORTES()


                    ' The selector is disposed before the extra rows are written; the vehicle,
                    ' siniestro number and kilometres that follow all come from Presupuestos.
                    SelectorFacturacion.Dispose()

                    Dim SQLAdd As String

                    ' [CP ADICIONALES] gets the vehicle, the quoted siniestro number and KMS, with
                    ' perito, agencia and localidad set to the rows named "N/A". A non-numeric
                    ' txtKMS makes CInt throw into the Catch.
                    SQLAdd = "insert into [CP ADICIONALES] (ID_CP,ID_VEHICULO,NRO_SINIESTRO,NRO_POLIZA,NRO_CARPETA,ID_PERITO,ID_AGENCIA,ENTREGADOA,ID_LOCALIDAD,TELEFONOS,REMITOS,KMS) values (" & _
                           DEVOLUCION_PRIMARIA("CP", "NRO", "ID_CP", "-" & txtCONTROL.Text, True) & "," & Presupuestos.GridLookUpEditVEHICULOS.EditValue & "," & _
                                "'" & Replace(Presupuestos.txtNroSiniestro.Text, "'", "''") & "'," & _
                                "'',''," & _
                                DEVOLUCION_PRIMARIA("PERITOS", "PERITO", "ID_PERITO", "N/A", True) & "," & _
                                 DEVOLUCION_PRIMARIA("AGENCIAS", "AGENCIA", "ID_AGENCIA", "N/A", True) & ",''," & _
                                  DEVOLUCION_PRIMARIA("LOCALIDADES", "LOCALIDAD", "ID_LOCALIDAD", "N/A", True) & ",'',''," & _
                                   CInt(Presupuestos.txtKMS.Text) & ")"


                    If Not (EJECUTAR_SQL(SQLAdd)) Then Throw New Exception("No se pudieron grabar los datos adicionales del comprobante.")

                    ' [PRE-CP] links the budget, found by its number read as an integer, to the
                    ' new comprobante. Both ids are looked up again here rather than reused from
                    ' earlier.
                    SQLAdd = "insert into [PRE-CP] (ID_PRE,ID_CP) values (" & _
                           DEVOLUCION_PRIMARIA("PRE", "NRO", "ID_PRE", CInt(Presupuestos.txtNroComprobante.Text), False) & "," & DEVOLUCION_PRIMARIA("CP", "NRO", "ID_CP", "-" & txtCONTROL.Text, True) & ")"



                    If Not (EJECUTAR_SQL(SQLAdd)) Then Throw New Exception("No se pudo vincular el presupuesto al comprobante.")

                    ' The letter is locked and the due date is recomputed once the entity and the
                    ' items are in place.
                    txtLETRA.Enabled = False
                    SETEAR_FECHA_VENCIMIENTO()

                Catch ex As Exception
                    ' Any failure in the budget path shows the message, clears Err and closes the
                    ' form, which also stops the rest of the Load handler.
                    XtraMessageBox.Show("No se pudo completar la facturación: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Err.Clear()
                    CERRAR()
                    Exit Sub
                End Try

                ' Focus moves to the entity lookup only when no fiscal printer is in use.
                If Not mbFiscal Then
                    GridLookUpEditEntidades.Select()
                End If

                ' In new mode, ActualizarImportes stays True after this path, unlike in consult
                ' mode.
                If Not mbAddNewFlag Then
                    ActualizarImportes = False
                End If

            End If

        End If


        If Not (mbAddNewFlag) Then

            Dim _NCCliente As String
            Dim _NCProveedor As String
            Dim _TextoNC As String

            ' For existing records, the code looks for another comprobante of the same entity and
            ' letter whose TAL_REFNC and NRO_REFNC point at this one's talonario and number, and
            ' takes its TALONARIO and NRO. Non-numeric boxes become NULL through
            ' VALOR_NUMERICO_SQL, and an SQL equality with NULL matches no row.
            _NCCliente = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,TALONARIO,NRO,TAL_REFNC,LETRA,TALONARIO,NRO from [VISTA CP] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue & " and LETRA='" & Replace(txtLETRA.Text, "'", "''") & "' and TAL_REFNC=" & VALOR_NUMERICO_SQL(txtNroTalonario.Text) & " and NRO_REFNC=" & VALOR_NUMERICO_SQL(txtNroComprobante.Text), "TALONARIO")
            _NCProveedor = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,TALONARIO,NRO,NRO_REFNC,LETRA,TALONARIO,NRO from [VISTA CP] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue & " and LETRA='" & Replace(txtLETRA.Text, "'", "''") & "' and TAL_REFNC=" & VALOR_NUMERICO_SQL(txtNroTalonario.Text) & " and NRO_REFNC=" & VALOR_NUMERICO_SQL(txtNroComprobante.Text), "NRO")

            ' A "..." result is turned into "0", so the formatting below yields zeros for that
            ' part.
            If (_NCCliente = "...") Then
                _NCCliente = "0"
            End If

            If (_NCProveedor = "...") Then
                _NCProveedor = "0"
            End If

            ' Given the "0000-00000000" check, talonario 3 and number 125 would give
            ' "0003-00000125", shown as "NCA-0003-00000125" for letter A. When both parts are
            ' zero, the label is emptied and hidden.
            _TextoNC = MASCARA_CEROS(_NCCliente, 4) & "-" & MASCARA_CEROS(_NCProveedor, 8)
            If (_TextoNC = "0000-00000000") Then
                _TextoNC = ""
                lblNC.Visible = False
            Else
                _TextoNC = "NC" & txtLETRA.Text & "-" & _TextoNC
                lblNC.Visible = True
            End If

            lblNC.Text = _TextoNC


        End If

        ' lblFE follows the electronic-invoicing flag only for new non-manual client comprobantes,
        ' and client consult mode shows button 6 instead. When the caller's panel lists Entidades,
        ' its focused entity is preselected and FocalizarGrilla is set.
        If Not (EsProveedor) Then
            If (mbAddNewFlag) Then
                If mbFacManual Then
                    lblFE.Visible = False
                Else
                    lblFE.Visible = KRN_FacturacionElectronica.FacturacionElectronica

                    If Not mbFacManual Then
                        If (NombreTablaGrillaPanel = "Entidades") Then
                            GridLookUpEditEntidades.EditValue = GrillaPanel.GridView1.GetRowCellValue(GrillaPanel.GridView1.FocusedRowHandle, "ID_ENTIDAD")
                            FocalizarGrilla = True
                        End If
                    End If


                End If
            Else
                BOTONERA.Properties.Buttons(6).Visible = True
            End If
        Else
            lblFE.Visible = False
        End If


        ' The same panel preselection is repeated here for every new non-manual comprobante
        ' outside the budget path, and SETEAR_FECHA_VENCIMIENTO runs after the entity changes.
        If (mbAddNewFlag And Not mbFacManual And Not mbViaOT) Then
            If (NombreTablaGrillaPanel = "Entidades") Then
                GridLookUpEditEntidades.EditValue = GrillaPanel.GridView1.GetRowCellValue(GrillaPanel.GridView1.FocusedRowHandle, "ID_ENTIDAD")
                SETEAR_FECHA_VENCIMIENTO()
            End If
        End If

        ' CONTROL_TC runs only after the entity may have been set by the blocks above.
        CONTROL_TC()


        ' A preset g_IDENTIDAD other than "?" or Nothing overrides the panel choice. The budget
        ' path set it to "?", so that path is left untouched.
        If (mbAddNewFlag And Not EsProveedor) Then
            If (g_IDENTIDAD <> "?" And Not IsNothing(g_IDENTIDAD)) Then
                GridLookUpEditEntidades.EditValue = g_IDENTIDAD
                FocalizarGrilla = True
            End If
        End If


        If (mbAddNewFlag And Not EsProveedor) Then
            ' Manual comprobantes take the entity, type, letter, number and both dates from
            ' IngresoComprobanteManual and lock those fields. The dates are assigned from text
            ' through implicit conversion, and the due-date routine runs only after both are
            ' copied.
            If mbFacManual Then
                GridLookUpEditEntidades.EditValue = IngresoComprobanteManual.GridLookUpEditEntidades.EditValue
                GridLookUpEditEntidades.Enabled = False

                txtTC.Text = IngresoComprobanteManual.txtTC.Text
                txtTC.Enabled = False
                txtLETRA.Text = IngresoComprobanteManual.txtLETRA.Text
                txtLETRA.Enabled = False
                txtNroTalonario.Enabled = False
                txtNroComprobante.Text = IngresoComprobanteManual.txtNroComprobante.Text
                txtNroComprobante.Enabled = False

                txtFechaComprobante.Enabled = False
                txtFechaVencimiento.Enabled = False
                txtFechaComprobante.DateTime = IngresoComprobanteManual.txtFechaComprobante.Text
                txtFechaVencimiento.DateTime = IngresoComprobanteManual.txtFechaVencimiento.Text
                SETEAR_FECHA_VENCIMIENTO()
            End If
        End If


        ' For new automatic client comprobantes, the follow-up buttons are hidden. The entity
        ' detail is filled only when a real entity is chosen: "N/A (00-00000000-0)", text starting
        ' with "[" or empty text jump past it to SalirID.
        If (mbAddNewFlag And Not EsProveedor And Not mbFacManual) Then
            btnSeguimiento.Visible = False
            btnSegSuspendido.Visible = False

            If (GridLookUpEditEntidades.Text = "N/A (00-00000000-0)" Or GridLookUpEditEntidades.Text.StartsWith("[") Or GridLookUpEditEntidades.Text = "") Then
                '---COMPROBAMOS ENTIDAD NO SELECCIONADA ---------------------------------------------------------------------------------------------------
                GoTo SalirID

            End If
            lblDetalleEntidad.Text = DEVOLUCION_DETALLE_ENTIDAD(GridLookUpEditEntidades.Text, True, GridLookUpEditEntidades.EditValue)

SalirID:
        End If


        ' The header colour is set last so it reflects every mode and entity change made above.
        ACTUALIZAR_COLOR_CABEZERA()

    End Sub

    ''' <summary>
    ''' Turns user text into an integer SQL literal. Long.TryParse accepts surrounding spaces and a
    ''' sign, so " -5 " gives "-5" and "0012" gives "12", while empty, decimal or overflowing text
    ''' gives "NULL". Invariant culture keeps the minus sign as "-" whatever the machine's settings,
    ''' so the result can be concatenated into the query.
    ''' </summary>
    Private Function VALOR_NUMERICO_SQL(ByVal texto As String) As String
        Dim valor As Long
        If Long.TryParse(texto, valor) Then
            Return valor.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

End Class
