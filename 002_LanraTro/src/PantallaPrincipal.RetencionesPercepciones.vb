' Adds handlers to the main form for ribbon navigation, the ping timer, grid listings and several
' date-filtered reports. Most grid handlers set shared form state (TituloVentana, VistaSQL,
' ModoAddSimple, NombreTablaGrillaPanel, EsProveedor, FiltrosGrilla) and then call
' ACTUALIZAR_GRILLA_PANEL, so those assignments must come before that call. The report methods
' share one sequence: show a filter dialog modally, check mbCancelar, and on accept fill the
' fields of Reportes before calling its ShowDialog. POSICIONAR_NODO is called on both the cancel
' and accept paths, so the tree node ends up selected either way. The ribbon's MouseDown handler
' sends page-tab clicks to these handlers by comparing the page caption text.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports System.Data.SqlClient
Imports System.Drawing.Printing


Partial Public Class PantallaPrincipal
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnItemOtros_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnItemOtros.ItemClick
        TituloVentana = "Items de Otros Conceptos - Todos"

        ' When the SISBUS parameter is "S", the opening query is limited to 10 rows, and the
        ' filter search below then supplies the real listing.
        If PARAMETRO_SISTEMA("SISBUS") = "S" Then
            VistaSQL = "SELECT TOP 10 * FROM [VISTA ARTICULOS] "
        Else
            VistaSQL = "SELECT * FROM [VISTA ARTICULOS] "
        End If
        ModoAddSimple = False
        FiltrosGrilla = True
        NombreTablaGrillaPanel = "Articulos"
        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
        POSICIONAR_NODO("Articulos")
        ' BarButtonItem51 is enabled only when the freshly loaded grid has at least one row. It is
        ' checked after ACTUALIZAR_GRILLA_PANEL, so it reflects the new data.
        If GrillaPanel.GridView1.RowCount > 0 Then
            BarButtonItem51.Enabled = True
        Else
            BarButtonItem51.Enabled = False
        End If

        ' mbBuscaGrillaRepuestos stays False while the two radio groups are reset and is set back
        ' to True before btnBUSCAR_Click runs. Any code that reads it during those two changes
        ' therefore sees False. Index 0 in the validity group and index 5 in the item-type group
        ' are the selections used for this listing.
        mbBuscaGrillaRepuestos = False
        FiltroGrillaArticulos.RadioGroup_VIGENTE.SelectedIndex = 0
        FiltroGrillaArticulos.RadioGroupTIPO_ITEM.SelectedIndex = 5
        mbBuscaGrillaRepuestos = True
        FiltroGrillaArticulos.btnBUSCAR_Click(Nothing, Nothing)
    End Sub


#Region "Ribbon"
    ''' <summary>
    ''' Reacts only when the press lands on a ribbon page tab. The Select Case matches the exact
    ''' page captions, so renaming a page's Text property stops its handler from running.
    ''' </summary>
    Private Sub RibbonControl1_MouseDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RibbonControl1.MouseDown
        Dim hitInfo As DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitInfo
        Dim Ribbon As DevExpress.XtraBars.Ribbon.RibbonControl = TryCast(sender, DevExpress.XtraBars.Ribbon.RibbonControl)
        hitInfo = Ribbon.CalcHitInfo(e.Location)
        If hitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.Page Then
            Dim page As DevExpress.XtraBars.Ribbon.RibbonPage = hitInfo.Page
            ' Perform the desired operation(s)  
            Select Case page.Text
                Case "Inicio"
                    MOSTRAR_FORM("PanelCentral")
                    PanelCentral.REFRESCAR_PANEL_NOTIFICACIONES()
                    PanelCentral.ACTUALIZAR_MIS_INDICADORES()
                Case "Vehículos"
                    btnVehiculos_ItemClick(Nothing, Nothing)
                Case "Turnos"
                    btnTurnos_ItemClick(Nothing, Nothing)
                Case "Presupuestos"
                    btnPresupuestos_ItemClick(Nothing, Nothing)
                ' Before the order grid opens, the OT_SEG_AVANZ parameter decides whether the two
                ' advanced-tracking buttons are visible and OT_SEGREP decides the spare-parts
                ' tracking button. They are set each time the tab is clicked, so a parameter
                ' change shows up on the next click.
                Case "Ordenes de Trabajo"

                    If PARAMETRO_SISTEMA("OT_SEG_AVANZ") = "S" Then
                        btnNPD.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                        btnMercaderiaTransito.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Else
                        btnNPD.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                        btnMercaderiaTransito.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    End If
                    If PARAMETRO_SISTEMA("OT_SEGREP") = "S" Then
                        btnSegRepuestos.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Else
                        btnSegRepuestos.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    End If
                    btnOT_ItemClick(Nothing, Nothing)
                Case "Consultas OnLine"
                    ' mbPiracy is read right after LLAMAR_CLOUDCONNECT, so the license panel
                    ' reflects the state the call leaves behind. The proforma sync then runs on
                    ' every visit to this tab.
                    LLAMAR_CLOUDCONNECT()
                    If Not mbPiracy Then
                        PanelControlLICENCIA.Visible = False
                    Else
                        PanelControlLICENCIA.Visible = True
                    End If

                    btnSyncWsPro_ItemClick(Nothing, Nothing)

                Case "Estadísticas"
                    btnVarTaller_ItemClick(Nothing, Nothing)
                Case "Compras"
                    MOSTRAR_FORM("PanelCompras")
                Case "Ventas"
                    ' Here the same flag, read after the call, enables or disables the three
                    ' sales-entry buttons instead of a panel.
                    LLAMAR_CLOUDCONNECT()
                    If Not mbPiracy Then
                        btnAddPre.Enabled = True
                        btnFacManual.Enabled = True
                        btnIngresarVentaItem.Enabled = True
                    Else
                        btnAddPre.Enabled = False
                        btnFacManual.Enabled = False
                        btnIngresarVentaItem.Enabled = False
                    End If
                    MOSTRAR_FORM("PanelVentas")
                Case "Stock"
                    MOSTRAR_FORM("PanelStock")
            End Select
        End If
    End Sub
#End Region

#Region "Timers"
    ''' <summary>
    ''' On every tick the ping is refreshed, and the central panel's indicators are updated only
    ''' while that panel is the current form.
    ''' </summary>
    Private Sub TimerPING_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPING.Tick
        Refrescar_Ping()
        If FormularioActual = "PanelCentral" Then PanelCentral.ACTUALIZAR_MIS_INDICADORES()
    End Sub
#End Region

    ''' <summary>
    ''' Emitted IB withholdings report. NombreReporte is set before the filter dialog opens. After
    ''' the dialog closes, mbCancelar decides whether to stop; on cancel the node is reselected and
    ''' the dialog disposed without running the report.
    ''' </summary>
    Public Sub RETENCIONES_IB_EMITIDAS()
        Application.DoEvents()
        NombreReporte = "Retenciones IB Emitidas"
        RPT_FiltroFechas.ShowDialog()
        If mbCancelar Then
            POSICIONAR_NODO("Retenciones IB Emitidas")
            RPT_FiltroFechas.Dispose()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        POSICIONAR_NODO("Retenciones IB Emitidas")
        With Reportes
            .RPT_Name = PathRPT & "RetencionesEmitidas.rpt"
            Dim Subtitulo As String
            Subtitulo = RPT_FiltroFechas.txtSubtitulo.Text
            .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            ' RPT_Parametros is one string of KEY=value pairs joined by "&". The subtitle typed in
            ' the filter dialog is appended as the last value.
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&TITULO_EMPRESA=" & msTituloEmpresa & "&TITULO=Retenciones Ingresos Brutos Emitidas&SUBTITULO=" & Subtitulo
            .ShowDialog()
            ' Reportes is disposed after its modal display, and the filter form is disposed at the
            ' end. This way the next report starts from new form state instead of the previous
            ' filter.
            .Dispose()
        End With
        Me.Cursor = Cursors.Default
        POSICIONAR_NODO("Retenciones IB Emitidas")
        RPT_FiltroFechas.Dispose()
    End Sub


    ''' <summary>
    ''' Same sequence as the emitted-withholdings report, but with the purchase-perception layout
    ''' and title. The selection formula comes unchanged from the date filter.
    ''' </summary>
    Public Sub PERCEPCIONES_POR_COMPRAS()
        Application.DoEvents()
        NombreReporte = "Percepciones por Compras"
        RPT_FiltroFechas.ShowDialog()
        If mbCancelar Then
            POSICIONAR_NODO("Percepciones por Compras")
            RPT_FiltroFechas.Dispose()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        POSICIONAR_NODO("Percepciones por Compras")
        With Reportes
            .RPT_Name = PathRPT & "PercepcionesCompras.rpt"
            Dim Subtitulo As String
            Subtitulo = RPT_FiltroFechas.txtSubtitulo.Text
            .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&TITULO_EMPRESA=" & msTituloEmpresa & "&TITULO=Percepciones por Compras&SUBTITULO=" & Subtitulo
            .ShowDialog()
            .Dispose()
        End With
        Me.Cursor = Cursors.Default
        POSICIONAR_NODO("Percepciones por Compras")
        RPT_FiltroFechas.Dispose()
    End Sub

    Private Sub btnTableroCompras_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTableroCompras.ItemClick
        MOSTRAR_FORM("PanelCompras")
    End Sub


    ''' <summary>
    ''' Sales perceptions use the same date filter dialog as purchases. The rows are narrowed
    ''' afterwards in the selection formula.
    ''' </summary>
    Public Sub PERCEPCIONES_POR_VENTAS()
        Application.DoEvents()
        NombreReporte = "Percepciones por Ventas"
        RPT_FiltroFechas.ShowDialog()
        If mbCancelar Then
            POSICIONAR_NODO("Percepciones por Ventas")
            RPT_FiltroFechas.Dispose()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        POSICIONAR_NODO("Percepciones por Ventas")
        With Reportes
            .RPT_Name = PathRPT & "PercepcionesVentas.rpt"
            Dim Subtitulo As String
            Subtitulo = RPT_FiltroFechas.txtSubtitulo.Text
            .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
            ' Appends two conditions to the date formula: PROVEEDOR_B false and a nonzero
            ' PER_IB_PCIA. Because the text starts with " and", the dialog's txtFiltro must
            ' already hold a condition for the combined formula to be valid.
            .RPT_FiltroSQL = .RPT_FiltroSQL & " and {VISTA_CP.PROVEEDOR_B} = false and {VISTA_CP.PER_IB_PCIA} <> 0"
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&TITULO_EMPRESA=" & msTituloEmpresa & "&TITULO=Percepciones por Ventas&SUBTITULO=" & Subtitulo
            .ShowDialog()
            .Dispose()
        End With
        Me.Cursor = Cursors.Default
        POSICIONAR_NODO("Percepciones por Ventas")
        RPT_FiltroFechas.Dispose()
    End Sub

    ''' <summary>
    ''' Uses RPT_FiltroRetenciones instead of the date filter, so both the subtitle and the
    ''' selection formula come from that dialog. The structure otherwise matches the other
    ''' withholding reports.
    ''' </summary>
    Public Sub RETENCIONES_SUFRIDAS()
        Application.DoEvents()
        NombreReporte = "Retenciones Sufridas"
        RPT_FiltroRetenciones.ShowDialog()
        If mbCancelar Then
            POSICIONAR_NODO("Retenciones Sufridas")
            RPT_FiltroRetenciones.Dispose()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        POSICIONAR_NODO("Retenciones Sufridas")
        With Reportes
            .RPT_Name = PathRPT & "RetencionesRecibidas.rpt"
            Dim Subtitulo As String
            Subtitulo = RPT_FiltroRetenciones.txtSubtitulo.Text
            .RPT_FiltroSQL = RPT_FiltroRetenciones.txtFiltro.Text
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&TITULO_EMPRESA=" & msTituloEmpresa & "&TITULO=Retenciones Ingresos Brutos Recibidas&SUBTITULO=" & Subtitulo
            .ShowDialog()
            .Dispose()
        End With
        Me.Cursor = Cursors.Default
        POSICIONAR_NODO("Retenciones Sufridas")
        RPT_FiltroRetenciones.Dispose()
    End Sub

    Private Sub btnTableroVentas_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTableroVentas.ItemClick
        MOSTRAR_FORM("PanelVentas")
    End Sub

    Private Sub btnTableroStock_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTableroStock.ItemClick
        MOSTRAR_FORM("PanelStock")
    End Sub

    Private Sub btnRptPersonales_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRptPersonales.ItemClick
        Me.Cursor = Cursors.WaitCursor
        ' The folder name is the RPT_PERSONAL parameter in lower case; the FTP login is config.ini [FTP]'s.
        Dim ArchivoINI As New KRN_INI.ArchivosIni(PathPRG & "config.ini")
        listarFTP_PERSONAL("ftp://updates.example/updates/lanratro/rpt/" & PARAMETRO_SISTEMA("RPT_PERSONAL").ToLower & "/", ArchivoINI.GetString("FTP", "RPT_USUARIO", ""), ArchivoINI.GetString("FTP", "RPT_CLAVE", ""))
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reportes is disposed before the filter dialog opens. The balance report therefore fills
    ''' Reportes afresh in the With block below.
    ''' </summary>
    Private Sub RPT_COMPOSICION_SALDOS()
        Reportes.Dispose()
        Application.DoEvents()
        FiltroComposicionSaldos.ShowDialog()
        If mbCancelar Then
            POSICIONAR_NODO("Composición Saldos")
            FiltroComposicionSaldos.Dispose()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        POSICIONAR_NODO("Composición Saldos")
        With Reportes

            ' Index 0 of the detail group chooses the summarised layout, and any other index
            ' chooses the detailed one.
            If FiltroComposicionSaldos.RadioGroupDETALLE.SelectedIndex = 0 Then
                .RPT_Name = PathRPT & "ComposicionSaldosResumido.rpt"
            Else
                .RPT_Name = PathRPT & "ComposicionSaldos.rpt"

            End If

            Dim Subtitulo As String
            Subtitulo = FiltroComposicionSaldos.txtSubtitulo.Text
            .RPT_FiltroSQL = FiltroComposicionSaldos.txtFiltro.Text
            ' The reference filter is added only when index 1 of the debit/credit group is chosen.
            ' TIPO 0 keeps references starting ADP or ACP, and TIPO 1 keeps ADC or ACC, using the
            ' report formula's "*" wildcard. For example, with TIPO 0, "ACP0012" passes and
            ' "ADC0012" does not. Any other TIPO index adds nothing.
            If FiltroComposicionSaldos.RadioGroupDEBITOSCREDITOS.SelectedIndex = 1 Then

                Select Case FiltroComposicionSaldos.RadioGroupTIPO.SelectedIndex
                    Case 0
                        .RPT_FiltroSQL = .RPT_FiltroSQL & " AND ({VISTA_RPT_SALDOS.REFERENCIA} LIKE 'ADP*' OR {VISTA_RPT_SALDOS.REFERENCIA} LIKE 'ACP*')"
                    Case 1
                        .RPT_FiltroSQL = .RPT_FiltroSQL & " AND ({VISTA_RPT_SALDOS.REFERENCIA} LIKE 'ADC*' OR {VISTA_RPT_SALDOS.REFERENCIA} LIKE 'ACC*')"
                End Select


            End If

            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&TITULO_EMPRESA=" & msTituloEmpresa & "&TITULO=Composición de Saldos&SUBTITULO=" & Subtitulo
            .ShowDialog()
            .Dispose()
        End With
        Me.Cursor = Cursors.Default
        POSICIONAR_NODO("Composición Saldos")
        FiltroComposicionSaldos.Dispose()
    End Sub

    Private Sub btnDepurarPresupuestosVencidos_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDepurarPresupuestosVencidos.ItemClick
        Dim KRN As New KRN_FuncionesGenerales.FuncionesGenerales
        ' Counts budgets with no OT, not closed, and a due date earlier than the server date. The
        ' date is put into the SQL as quoted text, so the comparison depends on the format
        ' DEVOLVER_FECHA_SERVER(False) returns.
        Dim Cant As Integer = CANTIDAD_REGISTROS("Select CERRADO_B,FECHA_VENC from [VISTA PRE-OT] where OT IS NULL AND CERRADO_B <> 1 AND FECHA_VENC < '" & KRN.DEVOLVER_FECHA_SERVER(False) & "'")
        ' A count of zero only shows a notice. Closing is attempted only when at least one row
        ' matches and the user answers Yes.
        If Cant < 1 Then
            XtraMessageBox.Show("Actualmente no hay presupuestos vencidos para cerrar.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If XtraMessageBox.Show("Se procederá a CERRAR todos los presupuestos VENCIDOS ABIERTOS, esta acción NO se puede revertir masivamente, si de uno en uno en forma manual, ¿Desea continuar con el proceso?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                ' Uses the same WHERE clause as the count, but also selects PRE, the column
                ' CERRAR_PRE_VENCIDOS receives with each row. A False return means errors; the
                ' grid is refreshed only on success so it shows the closed budgets.
                If CERRAR_PRE_VENCIDOS("Select PRE,CERRADO_B,FECHA_VENC from [VISTA PRE-OT] where OT IS NULL AND CERRADO_B <> 1 AND FECHA_VENC < '" & KRN.DEVOLVER_FECHA_SERVER(False) & "'") = False Then
                    XtraMessageBox.Show("Hubo errores durante el proceso, comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    XtraMessageBox.Show("El proceso se ejecutó correctamente.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    GrillaPanel.Refrescar_Click(Nothing, Nothing)
                End If
                KRN = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' The income/outflow report ignores any text filter from its dialog. The selection formula is
    ''' built only from the type radio group.
    ''' </summary>
    Private Sub ARMA_RPT_FLUJO_IE()
        Application.DoEvents()
        RPT_Flujo_IE.ShowDialog()
        If mbCancelar Then
            POSICIONAR_NODO("Flujo Ingresos/Egresos")
            RPT_Flujo_IE.Dispose()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        POSICIONAR_NODO("Flujo Ingresos/Egresos")
        With Reportes
            .RPT_Name = PathRPT & "FlujoIE.rpt"

            Dim Subtitulo As String
            Subtitulo = RPT_Flujo_IE.txtSubtitulo.Text

            ' Index 0 keeps rows with PROVEEDOR_B TRUE, and any other index keeps rows with
            ' PROVEEDOR_B FALSE.
            If RPT_Flujo_IE.RadioGroupTIPO.SelectedIndex = 0 Then
                .RPT_FiltroSQL = "{RPT_FLUJO_IE.PROVEEDOR_B} = TRUE"
            Else
                .RPT_FiltroSQL = "{RPT_FLUJO_IE.PROVEEDOR_B} = FALSE"
            End If

            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&TITULO_EMPRESA=" & msTituloEmpresa & "&TITULO=Flujo Ingresos/Egresos&SUBTITULO=" & Subtitulo
            .ShowDialog()
            .Dispose()
        End With
        Me.Cursor = Cursors.Default
        POSICIONAR_NODO("Flujo Ingresos/Egresos")
        RPT_Flujo_IE.Dispose()
    End Sub

    ''' <summary>
    ''' Each of these dialog handlers shows its form modally and disposes it afterwards, so the next
    ''' click opens a new instance.
    ''' </summary>
    Private Sub btnNPD_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNPD.ItemClick
        NotaPedidoDiario.ShowDialog()
        NotaPedidoDiario.Dispose()
    End Sub

    Private Sub btnMercaderiaTransito_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMercaderiaTransito.ItemClick
        MercaderiaEnTransito.ShowDialog()
        MercaderiaEnTransito.Dispose()
    End Sub

    Private Sub btnCargaDeMercaderia_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCargaDeMercaderia.ItemClick
        'NOTA: la patente termina completándose con una "/" al principio
        ZebraPatente = "?"
        CargaDeMercaderia.ShowDialog()
        CargaDeMercaderia.Dispose()
    End Sub

    ''' <summary>
    ''' EsProveedor is False for receipts and True for payment orders, and both are set before the
    ''' grid loads. FiltrosGrilla is not assigned in these two handlers, so it keeps whatever value
    ''' the previous listing left.
    ''' </summary>
    Private Sub btnConsultaRecibos_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnConsultaRecibos.ItemClick
        TituloVentana = "Recibos - Todos"
        VistaSQL = "SELECT * FROM [VISTA REC]"
        ModoAddSimple = False
        NombreTablaGrillaPanel = "Recibos"
        EsProveedor = False

        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
    End Sub

    Private Sub btnConsultaOP_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnConsultaOP.ItemClick
        TituloVentana = "Ordenes de Pago - Todas"
        VistaSQL = "SELECT * FROM [VISTA OP]"
        ModoAddSimple = False
        NombreTablaGrillaPanel = "OP"
        EsProveedor = True

        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
    End Sub

    Public Sub btnPRO_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPRO.ItemClick

        ' WS_PRO is written as "1" before CloudConnect is launched.
        ESCRIBIR_VARIABLE("WS_PRO", "1")

        ' CloudConnect is not waited for, so the grid below can load before any sync has written
        ' data.
        LLAMAR_CLOUDCONNECT()

        TituloVentana = "Proformas - Todas"
        VistaSQL = "SELECT * FROM [PROFORMAS]"
        ModoAddSimple = False
        NombreTablaGrillaPanel = "PROFORMAS"
        EsProveedor = False
        FiltrosGrilla = True

        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
        ' The proforma filter is set to its first option and the query is rebuilt only after the
        ' grid has been loaded with the plain PROFORMAS view.
        FiltroGrillaProformas.RadioGroup1.SelectedIndex = 0
        FiltroGrillaProformas.ARMAR_CONSULTA()

    End Sub

    ''' <summary>
    ''' Shows AvisoWebService without blocking and calls DoEvents so it paints before the proforma
    ''' load starts. The PROFORMAS grid is then reloaded a second time after btnPRO_ItemClick, and
    ''' the notice is disposed at the end. The Consultas OnLine ribbon tab also calls this handler.
    ''' </summary>
    Public Sub btnSyncWsPro_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSyncWsPro.ItemClick
        Application.DoEvents()
        AvisoWebService.Show()
        Application.DoEvents()
        btnPRO_ItemClick(Nothing, Nothing)
        Application.DoEvents()
        NombreTablaGrillaPanel = "PROFORMAS"
        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
        AvisoWebService.Dispose()
    End Sub

    Private Sub btnPanelOT_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPanelOT.ItemClick
        MOSTRAR_FORM("PanelOT")
    End Sub
End Class
