' Builds the in-memory header table for one budget (PRE) record and pushes its values into the
' form's editors. CreateDataTable first adds the column schema to the form's tbl field. It then
' reads the PRE rows whose ID_PRE equals IdNexoItemLocal and converts each one through CreateRow
' before adding it to tbl. What follows depends on mbAddNewFlag: a new record gets server-date
' defaults and zeroed amounts, while an existing one is loaded from tbl's first row, partly by
' data binding to tbl itself. The same tbl is returned whether loading succeeded or failed.
Imports DevExpress.XtraEditors
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraBars
Imports FiscalPrinterLib
Imports System.Data.SqlClient
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Win.Gauges.Digital
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.XtraGauges.Win.Gauges.Circular
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraGauges.Base
Imports DevExpress.XtraGauges.Win
Imports DevExpress.XtraGauges.Core.Style
Imports DevExpress.XtraGauges.Core.Primitives
Imports DevExpress.XtraGauges.Win.Gauges.Funnel

Partial Public Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

    'DATOS
    Public Function CreateDataTable() As DataTable

        Dim YDEBE_BUSCAR As Integer = 0

#Region "ESTRUCTURA TABLA"
        ' Every column is added inside one Try, so the first failing Add stops the rest and the
        ' error is cleared silently. On a second call the first Add throws for a duplicate name,
        ' which leaves the columns from the earlier call in place.
        Try
            tbl.Columns.Add("ID_PRE", GetType(Integer)) 'ID
            tbl.Columns.Add("FECHA", GetType(DateTime))
            tbl.Columns.Add("ID_ENTIDAD", GetType(Integer))
            tbl.Columns.Add("ID_TC", GetType(Integer))
            tbl.Columns.Add("LETRA", GetType(String))
            tbl.Columns.Add("TALONARIO", GetType(Integer))
            tbl.Columns.Add("NRO", GetType(Integer))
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
            tbl.Columns.Add("ANULADA_B", GetType(Boolean))
            tbl.Columns.Add("CONTROL", GetType(String))
            tbl.Columns.Add("FECHA_VENC", GetType(DateTime))
            tbl.Columns.Add("REFERENCIA", GetType(String))

            tbl.Columns.Add("DESC_PORC_B", GetType(Boolean))
            tbl.Columns.Add("CONCEPTO_B", GetType(Boolean))
            tbl.Columns.Add("PROVEEDOR_B", GetType(Boolean))

            tbl.Columns.Add("ID_VEHICULO", GetType(Integer))
            tbl.Columns.Add("TIENE_OR_B", GetType(Boolean))
            tbl.Columns.Add("ID_CAUSA", GetType(Integer))
            tbl.Columns.Add("ID_SEGURO", GetType(Integer))
            tbl.Columns.Add("ID_USUARIO", GetType(Integer))
            tbl.Columns.Add("NRO_PAÑOS", GetType(Double))

            tbl.Columns.Add("REP_DESC", GetType(Double))
            tbl.Columns.Add("REP_AJUSTADO", GetType(Double))
            tbl.Columns.Add("MO_DESC", GetType(Double))
            tbl.Columns.Add("MO_AJUSTADO", GetType(Double))
            tbl.Columns.Add("MEC_DESC", GetType(Double))
            tbl.Columns.Add("MEC_AJUSTADO", GetType(Double))
            tbl.Columns.Add("OTROS_DESC", GetType(Double))
            tbl.Columns.Add("OTROS_AJUSTADO", GetType(Double))
            tbl.Columns.Add("TOTAL_AJUSTADO", GetType(Double))
            tbl.Columns.Add("TOTAL_M", GetType(Double))
            tbl.Columns.Add("TOTAL_C", GetType(Double))
            tbl.Columns.Add("TOTAL_R", GetType(Double))
            tbl.Columns.Add("TOTAL_O", GetType(Double))
            tbl.Columns.Add("TURNO_B", GetType(Boolean))
            tbl.Columns.Add("NRO_SINIESTRO", GetType(String))
            tbl.Columns.Add("CERRADO_B", GetType(Boolean))
            tbl.Columns.Add("REP_SEGURO_B", GetType(Boolean))
            tbl.Columns.Add("DIAS_TALTEDEX", GetType(Double))
            tbl.Columns.Add("PLAZO_ENTREGA", GetType(Integer))
            tbl.Columns.Add("KMS", GetType(Integer))
            tbl.Columns.Add("TOTAL_S", GetType(Double))
            tbl.Columns.Add("S_DESC", GetType(Double))
            tbl.Columns.Add("S_AJUSTADO", GetType(Double))
            tbl.Columns.Add("ID_EP", GetType(Integer))

        Catch
            Err.Clear()
        End Try

#End Region

        'CABECERA
        Dim strconsultaCABECERA As String = "Select * from [PRE] where ID_PRE=@ID_PRE"
        Dim DBconexion As SqlConnection = New SqlConnection(CadenaConexionSQLWindows)
        Dim DA As New SqlDataAdapter(strconsultaCABECERA, DBconexion)
        ' The header query takes IdNexoItemLocal as a parameter, so only rows with that ID_PRE are
        ' read, over a connection built from CadenaConexionSQLWindows.
        DA.SelectCommand.Parameters.AddWithValue("@ID_PRE", IdNexoItemLocal)
        Dim DS As New DataSet("consulta")
        Try
            Try
                ' A failed open is reported; the state check below then skips all loading, and tbl
                ' is returned with its columns but no rows.
                DBconexion.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            If DBconexion.State = ConnectionState.Open Then
                Try

                    DA.Fill(DS, "consulta")
                    ' The connection is closed right after Fill, so it is not held while the
                    ' controls are filled; the Dispose further down covers the path where Fill
                    ' throws and this Close is skipped.
                    DBconexion.Close()

                    'crear trs
                    For i As Integer = 0 To DS.Tables("consulta").Rows.Count - 1
                        ' Each fetched row is reshaped by CreateRow in COMPROBANTE mode before it
                        ' goes into tbl; tbl is not cleared first, so rows already in it stay.
                        tbl.Rows.Add(CreateRow("COMPROBANTE", DS.Tables("consulta").Rows(i)))
                    Next

                    ' mbAddNewFlag selects between defaults for a new budget and display of the
                    ' stored one; in the new-record case no fetched row is read.
                    If mbAddNewFlag Then

                        ' Only for a non-supplier document is the issue date locked, so the server
                        ' date set below cannot be changed by hand.
                        If EsProveedor = False Then
                            txtFechaComprobante.Enabled = False
                        End If
                        txtFechaComprobante.DateTime = SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
                        ' The due date is the server date plus ValidesPresupuesto days, e.g. a
                        ' validity of 15 on day 1 of a month gives day 16; FORMATO_FECHA is
                        ' applied to both dates.
                        txtFechaVencimiento.DateTime = SIS_FuncionesGenerales.FORMATO_FECHA(DateAdd(DateInterval.Day, ValidesPresupuesto, FG.DEVOLVER_FECHA_SERVER(False)))
                        ' The talonario comes from the TAL_PRE key read through CONTROL_CLAVE,
                        ' converted with CInt and passed to MASCARA_CEROS with 4, the same length
                        ' used for a stored talonario further down.
                        txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_PRE", "N")), 4)
                        txtFechaCot.DateTime = SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
                        ' Defaults are found by display text: DEVOLUCION_PRIMARIA gets the table,
                        ' the column searched, the column returned and the value, here "1-Pesos"
                        ' for the currency and "N/A" for cause and state.
                        GridLookUpEditMONEDAS.EditValue = DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True)
                        GridLookUpEditCAUSAS.EditValue = DEVOLUCION_PRIMARIA("CAUSAS", "CAUSA", "ID_CAUSA", "N/A", True)
                        GridLookUpEditEP.EditValue = DEVOLUCION_PRIMARIA("ESTADOS PRE", "EP", "ID_EP", "N/A", True)

                        ' Amounts start as "0,00", written with a comma as the decimal mark.
                        txtBonificacion.Text = "0,00"
                        txtExento.Text = "0,00"
                        txtGravado.Text = "0,00"
                        txtIVA.Text = "0,00"
                        txtPIVA.Text = "0,00"
                        txtPIB.Text = "0,00"
                        txtPIBPROV.Text = "0,00"
                        txtII.Text = "0,00"
                        txtTotal.Text = "0,00"
                        txtKMS.Text = "0"
                        txtAnulada.Visible = False
                        GridLookUpEditUSUARIOS.EditValue = IdUsuarioActivo

                        ' The OBSPRE system parameter supplies the default remarks; a value of "?"
                        ' is treated as unset and replaced by the fixed text.
                        txtObservaciones.Text = PARAMETRO_SISTEMA("OBSPRE")
                        If txtObservaciones.Text = "?" Then
                            txtObservaciones.Text = "No apto para acciones legales."
                        End If

                    Else

                        ' From here every value comes from tbl.Rows(0). If the query returned no
                        ' row, that index throws, the catch below reports it, and the remaining
                        ' controls keep their previous contents.
                        GroupControlIMPORTES.Visible = True
                        GroupControlPAÑOS.Visible = True

                        txtFechaComprobante.DateTime = tbl.Rows(0)("FECHA")
                        GridLookUpEditEntidades.EditValue = tbl.Rows(0)("ID_ENTIDAD")
                        ACTUALIZAR_ENTIDAD()
                        ' Talonario, number, remarks and tax type are bound to tbl rather than
                        ' copied, so edits in those editors flow back into tbl's current row. The
                        ' Text set right after each binding passes the shown number through
                        ' MASCARA_CEROS, with 4 for talonario and 8 for number.
                        txtNroTalonario.DataBindings.Add("EditValue", tbl, "TALONARIO")
                        txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(txtNroTalonario.Text, 4)
                        txtNroComprobante.DataBindings.Add("EditValue", tbl, "NRO")
                        txtNroComprobante.Text = USR_SQL.MASCARA_CEROS(txtNroComprobante.Text, 8)
                        GridLookUpEditMONEDAS.EditValue = tbl.Rows(0)("ID_MONEDA")
                        txtFechaCot.DateTime = tbl.Rows(0)("COT_FECHA")
                        ' Format with "#.00" prints no digit before the separator for rates under
                        ' 1, so 0.5 shows as ".50", using the culture's decimal mark.
                        txtCotMoneda.Text = Format(tbl.Rows(0)("COT_MONEDA"), "#.00")
                        txtObservaciones.DataBindings.Add("EditValue", tbl, "OBSERVACIONES")
                        GridLookUpEditIVA.DataBindings.Add("EditValue", tbl, "ID_TI")
                        GridLookUpEditVEHICULOS.EditValue = tbl.Rows(0)("ID_VEHICULO")
                        lblDetalleVehiculos.Text = USR_SQL.DEVOLUCION_DETALLE_VEHICULO2(GridLookUpEditVEHICULOS.EditValue)
                        GridLookUpEditSEGUROS.EditValue = tbl.Rows(0)("ID_SEGURO")
                        GridLookUpEditUSUARIOS.EditValue = tbl.Rows(0)("ID_USUARIO")

                        ' Stored quantities and amounts are shown through Math.Abs, so a stored
                        ' -1500 appears as 1500; the sign is dropped in these boxes.
                        txtNroPaños.Text = Math.Abs(tbl.Rows(0)("NRO_PAÑOS"))
                        If tbl.Rows(0)("TIENE_OR_B") Then
                            txtTieneOR.CheckState = CheckState.Checked
                        Else
                            txtTieneOR.CheckState = CheckState.Unchecked
                        End If

                        GridLookUpEditCAUSAS.EditValue = tbl.Rows(0)("ID_CAUSA")

                        ' ActualizarImportes is False while the amount and technical boxes are
                        ' filled and is set back to True at the end; if anything in between
                        ' throws, the catch does not reset it, so it stays False.
                        ActualizarImportes = False

                        Dim DESCUENTOcab As Double = tbl.Rows(0)("DESCUENTO")

                        ' The discount checkbox mirrors DESC_PORC_B, and the stored DESCUENTO goes
                        ' into txtBonificacion unchanged, without Math.Abs.
                        If tbl.Rows(0)("DESC_PORC_B") Then
                            CheckEditDESCUENTO.CheckState = CheckState.Checked
                        Else
                            CheckEditDESCUENTO.CheckState = CheckState.Unchecked
                        End If

                        txtBonificacion.Text = DESCUENTOcab

                        txtExento.Text = Math.Abs(tbl.Rows(0)("EXENTO"))

                        txtGravado.Text = Math.Abs(tbl.Rows(0)("GRAVADO"))
                        txtIVA.Text = Math.Abs(tbl.Rows(0)("IVA"))
                        txtPIVA.Text = Math.Abs(tbl.Rows(0)("PER_IVA"))
                        txtPIB.Text = Math.Abs(tbl.Rows(0)("PER_IB"))
                        txtPIBPROV.Text = Math.Abs(tbl.Rows(0)("PER_IB_PCIA"))
                        txtII.Text = Math.Abs(tbl.Rows(0)("IMP_INT"))
                        txtTotal.Text = Math.Abs(tbl.Rows(0)("TOTAL"))

                        ' Button visibility is decided in two steps: the annulled flag first sets
                        ' Anular (index 3), then the closed flag can hide Editar (index 2) and
                        ' Anular again. Anular ends visible only when the record is neither
                        ' annulled nor closed, because the not-closed branch never re-shows it.
                        ' For example, annulled and open gives Editar visible and Anular hidden.
                        If tbl.Rows(0)("ANULADA_B") Then
                            txtAnulada.Visible = True
                            BOTONERA.Properties.Buttons(3).Visible = False 'anular
                        Else
                            txtAnulada.Visible = False
                            BOTONERA.Properties.Buttons(3).Visible = True 'anular
                        End If
                        txtFechaVencimiento.DateTime = tbl.Rows(0)("FECHA_VENC")

                        'TECNICOS
                        txtPorcR.Text = Math.Abs(tbl.Rows(0)("REP_DESC"))
                        txtSubR_Aust.Text = Math.Abs(tbl.Rows(0)("REP_AJUSTADO"))

                        txtPorcC.Text = Math.Abs(tbl.Rows(0)("MO_DESC"))
                        txtSubC_Aust.Text = Math.Abs(tbl.Rows(0)("MO_AJUSTADO"))

                        txtPorcM.Text = Math.Abs(tbl.Rows(0)("MEC_DESC"))
                        txtSubM_Aust.Text = Math.Abs(tbl.Rows(0)("MEC_AJUSTADO"))

                        txtPorcS.Text = Math.Abs(tbl.Rows(0)("S_DESC"))
                        txtSubS_Aust.Text = Math.Abs(tbl.Rows(0)("S_AJUSTADO"))

                        txtPorcO.Text = Math.Abs(tbl.Rows(0)("OTROS_DESC"))
                        txtSubO_Aust.Text = Math.Abs(tbl.Rows(0)("OTROS_AJUSTADO"))

                        txtTotalAjustado.Text = Math.Abs(tbl.Rows(0)("TOTAL_AJUSTADO"))

                        ' Concatenating with "" and calling ToString turns a DBNull siniestro into
                        ' an empty box instead of an exception.
                        txtNroSiniestro.Text = "" & tbl.Rows(0)("NRO_SINIESTRO").ToString

                        ' REFERENCIA is looked up as an ID_OT in OT. Any result other than "..."
                        ' is taken as an existing work order, which switches the button to viewing
                        ' it and shows the two service buttons.
                        If DEVOLUCION_PRIMARIA("OT", "CONTROL", "ID_OT", tbl.Rows(0)("REFERENCIA").ToString, True) <> "..." Then
                            btnGenerarOT.Text = "Ver OT Asociada"
                            btnDelServicios.Visible = True
                            btnPasajeServiciosOt.Visible = True
                        Else
                            btnGenerarOT.Text = "Generar OT"
                            btnDelServicios.Visible = False
                            btnPasajeServiciosOt.Visible = False
                        End If

                        If tbl.Rows(0)("CERRADO_B") Then
                            txtCerrado.Visible = True
                            BOTONERA.Properties.Buttons(2).Visible = False 'editar
                            BOTONERA.Properties.Buttons(3).Visible = False 'anular
                        Else
                            txtCerrado.Visible = False
                            BOTONERA.Properties.Buttons(2).Visible = True 'editar
                        End If

                        If tbl.Rows(0)("REP_SEGURO_B") Then
                            txtRepuestosCargoSeguro.CheckState = CheckState.Checked
                        Else
                            txtRepuestosCargoSeguro.CheckState = CheckState.Unchecked
                        End If

                        txtDiasTaltedex.Text = Math.Abs(tbl.Rows(0)("DIAS_TALTEDEX"))

                        txtPlazoEntrega.Text = Math.Abs(tbl.Rows(0)("PLAZO_ENTREGA"))
                        txtKMS.Text = Math.Abs(tbl.Rows(0)("KMS"))
                        GridLookUpEditEP.EditValue = tbl.Rows(0)("ID_EP")
                        ' The state's colors come from its ESTADOS PRE row: RGB is an ARGB integer
                        ' for Color.FromArgb, and a TXTBN of 0 selects black text, while any other
                        ' value selects white.
                        GridLookUpEditEP.BackColor = Color.FromArgb(DEVOLUCION_PRIMARIA("ESTADOS PRE", "ID_EP", "RGB", tbl.Rows(0)("ID_EP"), False))
                        If DEVOLUCION_PRIMARIA("ESTADOS PRE", "ID_EP", "TXTBN", tbl.Rows(0)("ID_EP"), False) = 0 Then
                            GridLookUpEditEP.ForeColor = Color.Black
                        Else
                            GridLookUpEditEP.ForeColor = Color.White
                        End If

                        ActualizarImportes = True   'RECALCULAR TOTALES 

                    End If

                Catch EX As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, EX.Message, True, False)
                End Try
            End If
            ' Dispose runs whether or not the inner block failed, including after a failed open,
            ' and releases the connection if the Close after Fill was never reached.
            DBconexion.Dispose()

        Catch
            ' The outer handler catches only errors not already handled inside, such as one from
            ' Dispose, reports them and clears Err.
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        ' tbl is returned on every path, including after a reported error, so callers must not
        ' assume it holds a row.
        Return tbl
    End Function

End Class
