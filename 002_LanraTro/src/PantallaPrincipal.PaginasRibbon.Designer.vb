Imports DevExpress.XtraBars
Partial Class PantallaPrincipal
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPaginasRibbon()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PantallaPrincipal))
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem

        btnVarTaller.Caption = "Variables del Taller"
        btnVarTaller.Id = 168
        btnVarTaller.LargeImageIndex = 30
        btnVarTaller.Name = "btnVarTaller"
        btnDelRem.Caption = "Eliminar"
        btnDelRem.Enabled = False
        btnDelRem.Id = 169
        btnDelRem.ImageIndex = 3
        btnDelRem.Name = "btnDelRem"
        btnDelRem.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        btnAddRem.Caption = "Nuevo"
        btnAddRem.Id = 170
        btnAddRem.ImageIndex = 2
        btnAddRem.Name = "btnAddRem"
        btnAddRem.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        btnPaqueteReparaciones.Caption = "Paquete Reparaciones"
        btnPaqueteReparaciones.Id = 171
        btnPaqueteReparaciones.LargeImageIndex = 70
        btnPaqueteReparaciones.Name = "btnPaqueteReparaciones"
        btnAddPaquete.Caption = "Nuevo"
        btnAddPaquete.Id = 172
        btnAddPaquete.ImageIndex = 14
        btnAddPaquete.Name = "btnAddPaquete"
        btnDelPaquete.Caption = "Eliminar"
        btnDelPaquete.Enabled = False
        btnDelPaquete.Id = 173
        btnDelPaquete.ImageIndex = 15
        btnDelPaquete.Name = "btnDelPaquete"
        btnComposicionSaldos.Caption = "Composición de Saldos"
        btnComposicionSaldos.Id = 174
        btnComposicionSaldos.LargeImageIndex = 75
        btnComposicionSaldos.Name = "btnComposicionSaldos"
        btnComposicionSaldosClientes.Caption = "Composición Saldos"
        btnComposicionSaldosClientes.Id = 175
        btnComposicionSaldosClientes.LargeImageIndex = 75
        btnComposicionSaldosClientes.Name = "btnComposicionSaldosClientes"
        btnGenerarListaPrecios.Caption = "Generar Lista"
        btnGenerarListaPrecios.Id = 176
        btnGenerarListaPrecios.LargeImageIndex = 100
        btnGenerarListaPrecios.Name = "btnGenerarListaPrecios"
        btnItemNoInventario.Caption = "C- Items No Inventario"
        btnItemNoInventario.Id = 177
        btnItemNoInventario.LargeImageIndex = 111
        btnItemNoInventario.Name = "btnItemNoInventario"
        ToolTipTitleItem11.Text = "Items  de NO Inventario (C-) No toca Kardex"
        ToolTipItem11.LeftIndent = 6
        SuperToolTip6.Items.Add(ToolTipTitleItem11)
        SuperToolTip6.Items.Add(ToolTipItem11)
        btnItemNoInventario.SuperTip = SuperToolTip6
        btnItemInventario.Caption = "C- Items Inventario"
        btnItemInventario.Id = 180
        btnItemInventario.LargeImageIndex = 110
        btnItemInventario.Name = "btnItemInventario"
        ToolTipTitleItem12.Text = "Items  de Inventario (C-) Toca Kardex"
        ToolTipItem12.LeftIndent = 6
        SuperToolTip7.Items.Add(ToolTipTitleItem12)
        SuperToolTip7.Items.Add(ToolTipItem12)
        btnItemInventario.SuperTip = SuperToolTip7
        btnItemManoDeObra.Caption = "R- Items Mano de Obra"
        btnItemManoDeObra.Id = 183
        btnItemManoDeObra.LargeImageIndex = 90
        btnItemManoDeObra.Name = "btnItemManoDeObra"
        ToolTipTitleItem13.Text = "Items  de Mano de Obra (R-)"
        ToolTipItem13.LeftIndent = 6
        SuperToolTip8.Items.Add(ToolTipTitleItem13)
        SuperToolTip8.Items.Add(ToolTipItem13)
        btnItemManoDeObra.SuperTip = SuperToolTip8
        btnItemOtros.Caption = "O- Items Otros Conceptos"
        btnItemOtros.Id = 186
        btnItemOtros.LargeImageIndex = 109
        btnItemOtros.Name = "btnItemOtros"
        ToolTipTitleItem14.Text = "Items  de Otros Conceptos (O-)"
        ToolTipItem14.LeftIndent = 6
        SuperToolTip9.Items.Add(ToolTipTitleItem14)
        SuperToolTip9.Items.Add(ToolTipItem14)
        btnItemOtros.SuperTip = SuperToolTip9
        btnTableroCompras.Caption = "Panel Compras"
        btnTableroCompras.Id = 187
        btnTableroCompras.LargeImageIndex = 78
        btnTableroCompras.Name = "btnTableroCompras"
        btnTableroVentas.Caption = "Panel Ventas"
        btnTableroVentas.Id = 188
        btnTableroVentas.LargeImageIndex = 78
        btnTableroVentas.Name = "btnTableroVentas"
        btnTableroStock.Caption = "Panel Stock"
        btnTableroStock.Id = 189
        btnTableroStock.LargeImageIndex = 78
        btnTableroStock.Name = "btnTableroStock"
        btnRptPersonales.Caption = "Reportes Personales"
        btnRptPersonales.Id = 190
        btnRptPersonales.LargeImageIndex = 45
        btnRptPersonales.Name = "btnRptPersonales"
        btnDepurarPresupuestosVencidos.Caption = "Cerrar Presupuestos Vencidos sin OT"
        btnDepurarPresupuestosVencidos.Id = 191
        btnDepurarPresupuestosVencidos.LargeImageIndex = 71
        btnDepurarPresupuestosVencidos.Name = "btnDepurarPresupuestosVencidos"
        btnPedidos.Caption = "Pedidos"
        btnPedidos.Id = 192
        btnPedidos.LargeImageIndex = 64
        btnPedidos.Name = "btnPedidos"
        btnAddPedido.Caption = "Nuevo"
        btnAddPedido.Id = 193
        btnAddPedido.ImageIndex = 13
        btnAddPedido.Name = "btnAddPedido"
        btnDelPedido.Caption = "Anular"
        btnDelPedido.Enabled = False
        btnDelPedido.Id = 194
        btnDelPedido.ImageIndex = 12
        btnDelPedido.Name = "btnDelPedido"
        btnNPD.Caption = "Nota Pedido Diario"
        btnNPD.Id = 195
        btnNPD.LargeImageIndex = 93
        btnNPD.Name = "btnNPD"
        btnMercaderiaTransito.Caption = "Mercadería en Tránsito"
        btnMercaderiaTransito.Id = 196
        btnMercaderiaTransito.LargeImageIndex = 76
        btnMercaderiaTransito.Name = "btnMercaderiaTransito"
        btnCargaDeMercaderia.Caption = "Carga de Mercadería"
        btnCargaDeMercaderia.Id = 197
        btnCargaDeMercaderia.LargeImageIndex = 66
        btnCargaDeMercaderia.Name = "btnCargaDeMercaderia"
        btnConsultaRecibos.Caption = "Consulta Recibos"
        btnConsultaRecibos.Id = 198
        btnConsultaRecibos.ImageIndex = 17
        btnConsultaRecibos.Name = "btnConsultaRecibos"
        btnConsultaOP.Caption = "Consultas Ordenes de Pago"
        btnConsultaOP.Id = 199
        btnConsultaOP.ImageIndex = 17
        btnConsultaOP.Name = "btnConsultaOP"
        btnPRO.Caption = "Proformas"
        btnPRO.Id = 200
        btnPRO.LargeImageIndex = 69
        btnPRO.Name = "btnPRO"
        btnSyncWsPro.Caption = "Descargar de la Nube"
        btnSyncWsPro.Id = 201
        btnSyncWsPro.LargeImageIndex = 112
        btnSyncWsPro.Name = "btnSyncWsPro"
        btnPanelOT.Caption = "Panel Ordenes"
        btnPanelOT.Id = 202
        btnPanelOT.LargeImageIndex = 78
        btnPanelOT.Name = "btnPanelOT"
        btnPanelOT.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        btnImprimeOrdenesPendientes.Caption = "Imprimir Ordenes Abiertas"
        btnImprimeOrdenesPendientes.Id = 203
        btnImprimeOrdenesPendientes.LargeImageIndex = 100
        btnImprimeOrdenesPendientes.Name = "btnImprimeOrdenesPendientes"
        btnProformaBlanco.Caption = "Proforma en Blanco"
        btnProformaBlanco.Id = 204
        btnProformaBlanco.LargeImageIndex = 106
        btnProformaBlanco.Name = "btnProformaBlanco"
        btnPeritajeBlanco.Caption = "Peritaje en Blanco"
        btnPeritajeBlanco.Id = 205
        btnPeritajeBlanco.LargeImageIndex = 106
        btnPeritajeBlanco.Name = "btnPeritajeBlanco"
        btnSegRepuestos.Caption = "Seguimiento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de Repuestos"
        btnSegRepuestos.Id = 206
        btnSegRepuestos.LargeImageIndex = 91
        btnSegRepuestos.Name = "btnSegRepuestos"
        btnReportesEstadisticos.Caption = "Panel Reportes"
        btnReportesEstadisticos.Id = 207
        btnReportesEstadisticos.LargeImageIndex = 78
        btnReportesEstadisticos.Name = "btnReportesEstadisticos"
        btnReportesGenerales.Caption = "Reportes Generales"
        btnReportesGenerales.Id = 208
        btnReportesGenerales.LargeImageIndex = 100
        btnReportesGenerales.Name = "btnReportesGenerales"
        btnItemServicios.Caption = "S - Items Servicios"
        btnItemServicios.Id = 209
        btnItemServicios.LargeImageIndex = 114
        btnItemServicios.Name = "btnItemServicios"
        btnItemMecanica.Caption = "M - Items Mecánica"
        btnItemMecanica.Id = 210
        btnItemMecanica.LargeImageIndex = 113
        btnItemMecanica.Name = "btnItemMecanica"
        btnControlCtaCte.Caption = "Control CtaCte"
        btnControlCtaCte.Id = 211
        btnControlCtaCte.LargeImageIndex = 113
        btnControlCtaCte.Name = "btnControlCtaCte"
        btnSyncWsInspeccion.Caption = "Descargar Inspecciones"
        btnSyncWsInspeccion.Id = 212
        btnSyncWsInspeccion.LargeImageIndex = 112
        btnSyncWsInspeccion.Name = "btnSyncWsInspeccion"
        btnInspeccion.Caption = "Inspecciones"
        btnInspeccion.Id = 213
        btnInspeccion.LargeImageIndex = 72
        btnInspeccion.Name = "btnInspeccion"
        BarButtonItem43.Caption = "Web Service LanraTro"
        BarButtonItem43.Id = 214
        BarButtonItem43.LargeImageIndex = 42
        BarButtonItem43.Name = "BarButtonItem43"
        'ImageListMENU32x32
        '
        ImageListMENU32x32.ImageStream = CType(resources.GetObject("ImageListMENU32x32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        ImageListMENU32x32.TransparentColor = System.Drawing.Color.Transparent
        ImageListMENU32x32.Images.SetKeyName(0, "5798_3248_32_agt_update_recommended_icon.png")
        ImageListMENU32x32.Images.SetKeyName(1, "118850_36420_32_key_server_icon.png")
        ImageListMENU32x32.Images.SetKeyName(2, "telefono32.png")
        ImageListMENU32x32.Images.SetKeyName(3, "ComputerOn.png")
        ImageListMENU32x32.Images.SetKeyName(4, "backup.png")
        ImageListMENU32x32.Images.SetKeyName(5, "url.png")
        ImageListMENU32x32.Images.SetKeyName(6, "correo_new32.png")
        ImageListMENU32x32.Images.SetKeyName(7, "responder32.png")
        ImageListMENU32x32.Images.SetKeyName(8, "borrar_correo32.png")
        ImageListMENU32x32.Images.SetKeyName(9, "EnviarRecibir32.png")
        ImageListMENU32x32.Images.SetKeyName(10, "proveedor.png")
        ImageListMENU32x32.Images.SetKeyName(11, "clientes.png")
        ImageListMENU32x32.Images.SetKeyName(12, "nuevo_comprobante.png")
        ImageListMENU32x32.Images.SetKeyName(13, "libro_iva.png")
        ImageListMENU32x32.Images.SetKeyName(14, "update.png")
        ImageListMENU32x32.Images.SetKeyName(15, "comprobante.png")
        ImageListMENU32x32.Images.SetKeyName(16, "met.png")
        ImageListMENU32x32.Images.SetKeyName(17, "cotizacion.png")
        ImageListMENU32x32.Images.SetKeyName(18, "factura.png")
        ImageListMENU32x32.Images.SetKeyName(19, "pedido.png")
        ImageListMENU32x32.Images.SetKeyName(20, "orden de compra.png")
        ImageListMENU32x32.Images.SetKeyName(21, "recibo.png")
        ImageListMENU32x32.Images.SetKeyName(22, "caja.png")
        ImageListMENU32x32.Images.SetKeyName(23, "bank.png")
        ImageListMENU32x32.Images.SetKeyName(24, "check.png")
        ImageListMENU32x32.Images.SetKeyName(25, "stock_task.png")
        ImageListMENU32x32.Images.SetKeyName(26, "nd.png")
        ImageListMENU32x32.Images.SetKeyName(27, "nc.png")
        ImageListMENU32x32.Images.SetKeyName(28, "tablero_comando.png")
        ImageListMENU32x32.Images.SetKeyName(29, "Money.png")
        ImageListMENU32x32.Images.SetKeyName(30, "kardex32.jpeg")
        ImageListMENU32x32.Images.SetKeyName(31, "equipos.png")
        ImageListMENU32x32.Images.SetKeyName(32, "car_32.png")
        ImageListMENU32x32.Images.SetKeyName(33, "ficha_venta.png")
        ImageListMENU32x32.Images.SetKeyName(34, "Vencimiento.png")
        ImageListMENU32x32.Images.SetKeyName(35, "at.png")
        ImageListMENU32x32.Images.SetKeyName(36, "Lupa32.png")
        ImageListMENU32x32.Images.SetKeyName(37, "book-open-bookmark_basic_blue.png")
        ImageListMENU32x32.Images.SetKeyName(38, "currency_dollar blue.png")
        ImageListMENU32x32.Images.SetKeyName(39, "box_basic_blue.png")
        ImageListMENU32x32.Images.SetKeyName(40, "chart-area-down_basic_blue.png")
        ImageListMENU32x32.Images.SetKeyName(41, "key_basic_blue.png")
        ImageListMENU32x32.Images.SetKeyName(42, "weather-clouds_basic_blue.png")
        ImageListMENU32x32.Images.SetKeyName(43, "wireless-router_basic_blue.png")
        ImageListMENU32x32.Images.SetKeyName(44, "computer_basic_blue.png")
        ImageListMENU32x32.Images.SetKeyName(45, "arrow-down_basic_blue32.png")
        ImageListMENU32x32.Images.SetKeyName(46, "tarjetas.png")
        ImageListMENU32x32.Images.SetKeyName(47, "deposito.png")
        ImageListMENU32x32.Images.SetKeyName(48, "change.png")
        ImageListMENU32x32.Images.SetKeyName(49, "document-properties.png")
        ImageListMENU32x32.Images.SetKeyName(50, "clock blue.png")
        ImageListMENU32x32.Images.SetKeyName(51, "barcode.png")
        ImageListMENU32x32.Images.SetKeyName(52, "puertapanel32.png")
        ImageListMENU32x32.Images.SetKeyName(53, "alarma32.png")
        ImageListMENU32x32.Images.SetKeyName(54, "clock blue.png")
        ImageListMENU32x32.Images.SetKeyName(55, "turnospng.png")
        ImageListMENU32x32.Images.SetKeyName(56, "contactospng.png")
        ImageListMENU32x32.Images.SetKeyName(57, "equipos.png")
        ImageListMENU32x32.Images.SetKeyName(58, "provider.png")
        ImageListMENU32x32.Images.SetKeyName(59, "carherramienta32.png")
        ImageListMENU32x32.Images.SetKeyName(60, "cars32.png")
        ImageListMENU32x32.Images.SetKeyName(61, "herramientas.png")
        ImageListMENU32x32.Images.SetKeyName(62, "remoto2.png")
        ImageListMENU32x32.Images.SetKeyName(63, "clear.png")
        ImageListMENU32x32.Images.SetKeyName(64, "list-ingredients-32.png")
        ImageListMENU32x32.Images.SetKeyName(65, "carrito32.png")
        ImageListMENU32x32.Images.SetKeyName(66, "mobile-phone-8-32.png")
        ImageListMENU32x32.Images.SetKeyName(67, "car-4-32.png")
        ImageListMENU32x32.Images.SetKeyName(68, "planner-32.png")
        ImageListMENU32x32.Images.SetKeyName(69, "paper-32.png")
        ImageListMENU32x32.Images.SetKeyName(70, "filled-box-32.png")
        ImageListMENU32x32.Images.SetKeyName(71, "check-mark-2-32.png")
        ImageListMENU32x32.Images.SetKeyName(72, "paper-32-ot.png")
        ImageListMENU32x32.Images.SetKeyName(73, "finish-flag-32.png")
        ImageListMENU32x32.Images.SetKeyName(74, "warning-6-32.png")
        ImageListMENU32x32.Images.SetKeyName(75, "pages-1-32.png")
        ImageListMENU32x32.Images.SetKeyName(76, "cart-61-32.png")
        ImageListMENU32x32.Images.SetKeyName(77, "slideshare-32.png")
        ImageListMENU32x32.Images.SetKeyName(78, "window-apps-32.png")
        ImageListMENU32x32.Images.SetKeyName(79, "proveedores-32.png")
        ImageListMENU32x32.Images.SetKeyName(80, "comp-serv-32.png")
        ImageListMENU32x32.Images.SetKeyName(81, "comp-art-32.png")
        ImageListMENU32x32.Images.SetKeyName(82, "search-2-32.png")
        ImageListMENU32x32.Images.SetKeyName(83, "compensar-32.png")
        ImageListMENU32x32.Images.SetKeyName(84, "facturar-32.png")
        ImageListMENU32x32.Images.SetKeyName(85, "venta-32.png")
        ImageListMENU32x32.Images.SetKeyName(86, "fact-manual-32.png")
        ImageListMENU32x32.Images.SetKeyName(87, "op-32.png")
        ImageListMENU32x32.Images.SetKeyName(88, "book-32.png")
        ImageListMENU32x32.Images.SetKeyName(89, "planner-32.png")
        ImageListMENU32x32.Images.SetKeyName(90, "collaborator-32.png")
        ImageListMENU32x32.Images.SetKeyName(91, "time-32.png")
        ImageListMENU32x32.Images.SetKeyName(92, "info-4-32.png")
        ImageListMENU32x32.Images.SetKeyName(93, "cllipboard-32.png")
        ImageListMENU32x32.Images.SetKeyName(94, "planner-32-azul.png")
        ImageListMENU32x32.Images.SetKeyName(95, "collaborator-32(1).png")
        ImageListMENU32x32.Images.SetKeyName(96, "pin-32.png")
        ImageListMENU32x32.Images.SetKeyName(97, "price-tag-32.png")
        ImageListMENU32x32.Images.SetKeyName(98, "tag-32(1).png")
        ImageListMENU32x32.Images.SetKeyName(99, "cliente-32.png")
        ImageListMENU32x32.Images.SetKeyName(100, "printer-32.png")
        ImageListMENU32x32.Images.SetKeyName(101, "paper-32.png")
        ImageListMENU32x32.Images.SetKeyName(102, "op-32.png")
        ImageListMENU32x32.Images.SetKeyName(103, "bank-4-32.png")
        ImageListMENU32x32.Images.SetKeyName(104, "us-dollar-32.png")
        ImageListMENU32x32.Images.SetKeyName(105, "resize-7-32.png")
        ImageListMENU32x32.Images.SetKeyName(106, "add-row-32.png")
        ImageListMENU32x32.Images.SetKeyName(107, "inbox-4-32.png")
        ImageListMENU32x32.Images.SetKeyName(108, "collaborator-32.png")
        ImageListMENU32x32.Images.SetKeyName(109, "pin-32.png")
        ImageListMENU32x32.Images.SetKeyName(110, "price-tag-32.png")
        ImageListMENU32x32.Images.SetKeyName(111, "tag-32.png")
        ImageListMENU32x32.Images.SetKeyName(112, "cloud-download-32.png")
        ImageListMENU32x32.Images.SetKeyName(113, "services-32.png")
        ImageListMENU32x32.Images.SetKeyName(114, "mobile-marketing-32.png")
        '
        'RibbonPageCategory1
        '
        Me.RibbonPageCategory1.Color = System.Drawing.Color.DimGray
        Me.RibbonPageCategory1.Name = "RibbonPageCategory1"
        Me.RibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1, Me.RibbonPage4, Me.RibbonPage5, Me.RibbonPage8, Me.RibbonPage9})
        Me.RibbonPageCategory1.Text = "Administración General"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2, Me.RibbonPageGroup3, Me.RibbonPageGroup4, Me.RibbonPageGroup9})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Compras"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.btnTableroCompras)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarButtonItem20)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarButtonItem33)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarButtonItem34)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.ShowCaptionButton = False
        Me.RibbonPageGroup2.Text = "Proveedores"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.btnCargaComprobantes)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.btnCargaComprobantesItem)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarButtonItem35)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.btnCompCompras)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.btnAvisoDebitoCompras)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.btnAvisoCreditoCompras)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.btnComposicionSaldos)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.ShowCaptionButton = False
        Me.RibbonPageGroup3.Text = "Compras"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.btnCobroProveedores)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.ShowCaptionButton = False
        Me.RibbonPageGroup4.Text = "Pagos"
        '
        'RibbonPageGroup9
        '
        Me.RibbonPageGroup9.ItemLinks.Add(Me.btnLibroIvaCompras, True)
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BarButtonItem38)
        Me.RibbonPageGroup9.ItemLinks.Add(Me.btnCerrPerIVA1)
        Me.RibbonPageGroup9.Name = "RibbonPageGroup9"
        Me.RibbonPageGroup9.ShowCaptionButton = False
        Me.RibbonPageGroup9.Text = "Iva"
        '
        'RibbonPage4
        '
        Me.RibbonPage4.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup10, Me.RibbonPageGroup13, Me.RibbonPageGroup32, Me.RibbonPageGroup14, Me.RibbonPageGroup11})
        Me.RibbonPage4.Name = "RibbonPage4"
        Me.RibbonPage4.Text = "Ventas"
        '
        'RibbonPageGroup10
        '
        Me.RibbonPageGroup10.ItemLinks.Add(Me.btnTableroVentas)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BarButtonItem39)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BarButtonItem40)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BarButtonItem41)
        Me.RibbonPageGroup10.Name = "RibbonPageGroup10"
        Me.RibbonPageGroup10.ShowCaptionButton = False
        Me.RibbonPageGroup10.Text = "Clientes"
        '
        'RibbonPageGroup13
        '
        Me.RibbonPageGroup13.ItemLinks.Add(Me.btnRemitos)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.btnIngresarVenta)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.btnIngresarVentaItem)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.btnConsultaComprobantes)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.btnCompVentas)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.btnAvisoDebito)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.btnAvisoCredito)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.btnComposicionSaldosClientes)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.btnFacManual)
        Me.RibbonPageGroup13.Name = "RibbonPageGroup13"
        Me.RibbonPageGroup13.ShowCaptionButton = False
        Me.RibbonPageGroup13.Text = "Facturación"
        '
        'RibbonPageGroup32
        '
        Me.RibbonPageGroup32.ItemLinks.Add(Me.btnRecibosVentas)
        Me.RibbonPageGroup32.Name = "RibbonPageGroup32"
        Me.RibbonPageGroup32.ShowCaptionButton = False
        Me.RibbonPageGroup32.Text = "Cobros"
        '
        'RibbonPageGroup14
        '
        Me.RibbonPageGroup14.ItemLinks.Add(Me.btnIVAVENTAS)
        Me.RibbonPageGroup14.ItemLinks.Add(Me.BarButtonItem48)
        Me.RibbonPageGroup14.ItemLinks.Add(Me.btnCerrPerIVA2)
        Me.RibbonPageGroup14.Name = "RibbonPageGroup14"
        Me.RibbonPageGroup14.ShowCaptionButton = False
        Me.RibbonPageGroup14.Text = "Iva"
        '
        'RibbonPageGroup11
        '
        Me.RibbonPageGroup11.ItemLinks.Add(Me.btnReportesFiscales)
        Me.RibbonPageGroup11.Name = "RibbonPageGroup11"
        Me.RibbonPageGroup11.ShowCaptionButton = False
        Me.RibbonPageGroup11.Text = "Fiscal"
        '
        'RibbonPage5
        '
        Me.RibbonPage5.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup15, Me.RibbonPageGroup16, Me.RibbonPageGroup27})
        Me.RibbonPage5.Name = "RibbonPage5"
        Me.RibbonPage5.Text = "Stock"
        '
        'RibbonPageGroup15
        '
        Me.RibbonPageGroup15.ItemLinks.Add(Me.btnTableroStock)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.BarButtonItem49)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.BarButtonItem50)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.BarButtonItem51)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.btnItemNoInventario)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.btnItemInventario)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.btnItemManoDeObra)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.btnItemOtros)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.btnItemMecanica)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.btnItemServicios)
        Me.RibbonPageGroup15.Name = "RibbonPageGroup15"
        Me.RibbonPageGroup15.ShowCaptionButton = False
        Me.RibbonPageGroup15.Text = "Gestión Items"
        '
        'RibbonPageGroup16
        '
        Me.RibbonPageGroup16.ItemLinks.Add(Me.btnRemito)
        Me.RibbonPageGroup16.ItemLinks.Add(Me.btnAddRem)
        Me.RibbonPageGroup16.ItemLinks.Add(Me.btnDelRem)
        Me.RibbonPageGroup16.ItemLinks.Add(Me.BarButtonItem53)
        Me.RibbonPageGroup16.ItemLinks.Add(Me.btnAjustePrecios)
        Me.RibbonPageGroup16.ItemLinks.Add(Me.btnAjusArtLista)
        Me.RibbonPageGroup16.ItemLinks.Add(Me.btnMovStock)
        Me.RibbonPageGroup16.ItemLinks.Add(Me.btnCargaDeMercaderia)
        Me.RibbonPageGroup16.Name = "RibbonPageGroup16"
        Me.RibbonPageGroup16.ShowCaptionButton = False
        Me.RibbonPageGroup16.Text = "Gestión Stock"
        '
        'RibbonPageGroup27
        '
        Me.RibbonPageGroup27.ItemLinks.Add(Me.btnListasPrecios)
        Me.RibbonPageGroup27.ItemLinks.Add(Me.btnGenerarListaPrecios)
        Me.RibbonPageGroup27.Name = "RibbonPageGroup27"
        Me.RibbonPageGroup27.ShowCaptionButton = False
        Me.RibbonPageGroup27.Text = "Lista de Precios"
        '
        'RibbonPage8
        '
        Me.RibbonPage8.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup18, Me.RibbonPageGroup19, Me.RibbonPageGroup20, Me.RibbonPageGroup21, Me.RibbonPageGroup22, Me.RibbonPageGroup25, Me.RibbonPageGroup26})
        Me.RibbonPage8.Name = "RibbonPage8"
        Me.RibbonPage8.Text = "Caja y Bancos"
        '
        'RibbonPageGroup18
        '
        Me.RibbonPageGroup18.ItemLinks.Add(Me.btnRecibo)
        Me.RibbonPageGroup18.ItemLinks.Add(Me.btnSaldosPendientes)
        Me.RibbonPageGroup18.ItemLinks.Add(Me.btnConsultaRecibos)
        Me.RibbonPageGroup18.Name = "RibbonPageGroup18"
        Me.RibbonPageGroup18.ShowCaptionButton = False
        Me.RibbonPageGroup18.Text = "Cobros"
        '
        'RibbonPageGroup19
        '
        Me.RibbonPageGroup19.ItemLinks.Add(Me.btnOP)
        Me.RibbonPageGroup19.ItemLinks.Add(Me.btnSaldosPendientesProv)
        Me.RibbonPageGroup19.ItemLinks.Add(Me.btnConsultaOP)
        Me.RibbonPageGroup19.Name = "RibbonPageGroup19"
        Me.RibbonPageGroup19.ShowCaptionButton = False
        Me.RibbonPageGroup19.Text = "Pagos"
        '
        'RibbonPageGroup20
        '
        Me.RibbonPageGroup20.ItemLinks.Add(Me.btnInicioCajaDiaria)
        Me.RibbonPageGroup20.ItemLinks.Add(Me.AccionesCaja)
        Me.RibbonPageGroup20.ItemLinks.Add(Me.ReportesCaja)
        Me.RibbonPageGroup20.ItemLinks.Add(Me.btnMovCajas)
        Me.RibbonPageGroup20.Name = "RibbonPageGroup20"
        Me.RibbonPageGroup20.ShowCaptionButton = False
        Me.RibbonPageGroup20.Text = "Gestión de Caja"
        '
        'RibbonPageGroup21
        '
        Me.RibbonPageGroup21.ItemLinks.Add(Me.btnBancos)
        Me.RibbonPageGroup21.ItemLinks.Add(Me.AccionesBancos)
        Me.RibbonPageGroup21.ItemLinks.Add(Me.ReportesBancos)
        Me.RibbonPageGroup21.Name = "RibbonPageGroup21"
        Me.RibbonPageGroup21.ShowCaptionButton = False
        Me.RibbonPageGroup21.Text = "Gestión de Bancos"
        '
        'RibbonPageGroup22
        '
        Me.RibbonPageGroup22.ItemLinks.Add(Me.btnValoresTerceros)
        Me.RibbonPageGroup22.Name = "RibbonPageGroup22"
        Me.RibbonPageGroup22.ShowCaptionButton = False
        Me.RibbonPageGroup22.Text = "Valores de Terceros"
        '
        'RibbonPageGroup25
        '
        Me.RibbonPageGroup25.ItemLinks.Add(Me.btnChequesPropios)
        Me.RibbonPageGroup25.ItemLinks.Add(Me.btnChequeras)
        Me.RibbonPageGroup25.Name = "RibbonPageGroup25"
        Me.RibbonPageGroup25.ShowCaptionButton = False
        Me.RibbonPageGroup25.Text = "Valores Propios"
        '
        'RibbonPageGroup26
        '
        Me.RibbonPageGroup26.ItemLinks.Add(Me.btnCanjeValores)
        Me.RibbonPageGroup26.Name = "RibbonPageGroup26"
        Me.RibbonPageGroup26.ShowCaptionButton = False
        Me.RibbonPageGroup26.Text = "Canje de Valores"
        '
        'RibbonPage9
        '
        Me.RibbonPage9.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup23, Me.RibbonPageGroup24})
        Me.RibbonPage9.Name = "RibbonPage9"
        Me.RibbonPage9.Text = "Contabilidad"
        Me.RibbonPage9.Visible = False
        '
        'RibbonPageGroup23
        '
        Me.RibbonPageGroup23.ItemLinks.Add(Me.btnPlanDeCuentas)
        Me.RibbonPageGroup23.ItemLinks.Add(Me.BarButtonItem63)
        Me.RibbonPageGroup23.Name = "RibbonPageGroup23"
        Me.RibbonPageGroup23.ShowCaptionButton = False
        Me.RibbonPageGroup23.Text = "Cuentas"
        '
        'RibbonPageGroup24
        '
        Me.RibbonPageGroup24.ItemLinks.Add(Me.BarButtonItem64)
        Me.RibbonPageGroup24.ItemLinks.Add(Me.btnInformesContables)
        Me.RibbonPageGroup24.Name = "RibbonPageGroup24"
        Me.RibbonPageGroup24.ShowCaptionButton = False
        Me.RibbonPageGroup24.Text = "Informes"
        '
        'RibbonPageCategory3
        '
        Me.RibbonPageCategory3.Color = System.Drawing.Color.Crimson
        Me.RibbonPageCategory3.Name = "RibbonPageCategory3"
        Me.RibbonPageCategory3.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage7, Me.RibbonPage12, Me.RibbonPage13, Me.RibbonPage10, Me.RibbonPage11, Me.RibbonPage6})
        Me.RibbonPageCategory3.Text = "Gestión Taller"
        '
        'RibbonPage7
        '
        Me.RibbonPage7.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup28})
        Me.RibbonPage7.Name = "RibbonPage7"
        Me.RibbonPage7.Text = "Vehículos"
        '
        'RibbonPageGroup28
        '
        Me.RibbonPageGroup28.ItemLinks.Add(Me.btnVehiculos)
        Me.RibbonPageGroup28.ItemLinks.Add(Me.btnAddVehiculo)
        Me.RibbonPageGroup28.ItemLinks.Add(Me.btnDelVehiculo)
        Me.RibbonPageGroup28.Name = "RibbonPageGroup28"
        Me.RibbonPageGroup28.ShowCaptionButton = False
        Me.RibbonPageGroup28.Text = "Gestión Unidades"
        '
        'RibbonPage12
        '
        Me.RibbonPage12.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup12})
        Me.RibbonPage12.Name = "RibbonPage12"
        Me.RibbonPage12.Text = "Turnos"
        '
        'RibbonPageGroup12
        '
        Me.RibbonPageGroup12.ItemLinks.Add(Me.btnTurnos)
        Me.RibbonPageGroup12.ItemLinks.Add(Me.btnImprimirTurnos)
        Me.RibbonPageGroup12.Name = "RibbonPageGroup12"
        Me.RibbonPageGroup12.ShowCaptionButton = False
        Me.RibbonPageGroup12.Text = "Gestión de Turnos"
        '
        'RibbonPage13
        '
        Me.RibbonPage13.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup34, Me.RibbonPageGroup37})
        Me.RibbonPage13.Name = "RibbonPage13"
        Me.RibbonPage13.Text = "Consultas OnLine"
        '
        'RibbonPageGroup34
        '
        Me.RibbonPageGroup34.ItemLinks.Add(Me.btnSyncWsPro)
        Me.RibbonPageGroup34.ItemLinks.Add(Me.btnPRO)
        Me.RibbonPageGroup34.Name = "RibbonPageGroup34"
        Me.RibbonPageGroup34.ShowCaptionButton = False
        Me.RibbonPageGroup34.Text = "Gestor Proformas"
        '
        'RibbonPageGroup37
        '
        Me.RibbonPageGroup37.ItemLinks.Add(Me.btnSyncWsInspeccion)
        Me.RibbonPageGroup37.ItemLinks.Add(Me.btnInspeccion)
        Me.RibbonPageGroup37.ItemLinks.Add(Me.BarButtonItem43)
        Me.RibbonPageGroup37.Name = "RibbonPageGroup37"
        Me.RibbonPageGroup37.ShowCaptionButton = False
        Me.RibbonPageGroup37.Text = "Gestor Inspecciones"
        '
        'RibbonPage10
        '
        Me.RibbonPage10.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup29})
        Me.RibbonPage10.Name = "RibbonPage10"
        Me.RibbonPage10.Text = "Presupuestos"
        '
        'RibbonPageGroup29
        '
        Me.RibbonPageGroup29.ItemLinks.Add(Me.btnPresupuestos)
        Me.RibbonPageGroup29.ItemLinks.Add(Me.btnAddPre)
        Me.RibbonPageGroup29.ItemLinks.Add(Me.btnDelPre)
        Me.RibbonPageGroup29.ItemLinks.Add(Me.btnPaqueteReparaciones)
        Me.RibbonPageGroup29.ItemLinks.Add(Me.btnAddPaquete)
        Me.RibbonPageGroup29.ItemLinks.Add(Me.btnDelPaquete)
        Me.RibbonPageGroup29.ItemLinks.Add(Me.btnDepurarPresupuestosVencidos)
        Me.RibbonPageGroup29.Name = "RibbonPageGroup29"
        Me.RibbonPageGroup29.ShowCaptionButton = False
        Me.RibbonPageGroup29.Text = "Gestión Presupuestos"
        '
        'RibbonPage11
        '
        Me.RibbonPage11.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup30, Me.RibbonPageGroup31})
        Me.RibbonPage11.Name = "RibbonPage11"
        Me.RibbonPage11.Text = "Ordenes de Trabajo"
        '
        'RibbonPageGroup30
        '
        Me.RibbonPageGroup30.ItemLinks.Add(Me.btnPanelOT)
        Me.RibbonPageGroup30.ItemLinks.Add(Me.btnOT)
        Me.RibbonPageGroup30.ItemLinks.Add(Me.btnAddOT)
        Me.RibbonPageGroup30.ItemLinks.Add(Me.btnDelOT)
        Me.RibbonPageGroup30.ItemLinks.Add(Me.btnVencimOT)
        Me.RibbonPageGroup30.ItemLinks.Add(Me.btnImprimeOrdenesPendientes)
        Me.RibbonPageGroup30.Name = "RibbonPageGroup30"
        Me.RibbonPageGroup30.ShowCaptionButton = False
        Me.RibbonPageGroup30.Text = "Gestión Ordenes"
        '
        'RibbonPageGroup31
        '
        Me.RibbonPageGroup31.ItemLinks.Add(Me.btnRepPend)
        Me.RibbonPageGroup31.ItemLinks.Add(Me.btnSegRepuestos)
        Me.RibbonPageGroup31.ItemLinks.Add(Me.btnNPD)
        Me.RibbonPageGroup31.ItemLinks.Add(Me.btnMercaderiaTransito)
        Me.RibbonPageGroup31.ItemLinks.Add(Me.btnRepTallAsoc)
        Me.RibbonPageGroup31.Name = "RibbonPageGroup31"
        Me.RibbonPageGroup31.ShowCaptionButton = False
        Me.RibbonPageGroup31.Text = "Gestión Repuestos"
        '
        'RibbonPage6
        '
        Me.RibbonPage6.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup33})
        Me.RibbonPage6.Name = "RibbonPage6"
    End Sub

End Class
