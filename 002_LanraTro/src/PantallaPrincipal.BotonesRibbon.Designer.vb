Partial Class PantallaPrincipal
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentBotonesRibbon()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PantallaPrincipal))
        Me.ARBOL_MENU.SelectedImageIndex = 0
        Me.ARBOL_MENU.Size = New System.Drawing.Size(241, 305)
        Me.ARBOL_MENU.TabIndex = 0
        '
        'navBarItem1
        '
        Me.navBarItem1.Caption = "Bandeja de Entrada"
        Me.navBarItem1.Name = "navBarItem1"
        Me.navBarItem1.SmallImageIndex = 10
        '
        'navBarItem2
        '
        Me.navBarItem2.Caption = "Gerencia"
        Me.navBarItem2.Name = "navBarItem2"
        Me.navBarItem2.SmallImageIndex = 12
        '
        'navBarItem3
        '
        Me.navBarItem3.Caption = "Enviados"
        Me.navBarItem3.Name = "navBarItem3"
        Me.navBarItem3.SmallImageIndex = 12
        '
        'navBarItem4
        '
        Me.navBarItem4.Caption = "Eliminados"
        Me.navBarItem4.Name = "navBarItem4"
        Me.navBarItem4.SmallImageIndex = 8
        '
        'NavBarItem5
        '
        Me.NavBarItem5.Caption = "Leídos"
        Me.NavBarItem5.Name = "NavBarItem5"
        Me.NavBarItem5.SmallImageIndex = 4
        '
        'NavBarItem6
        '
        Me.NavBarItem6.Caption = "No Leídos"
        Me.NavBarItem6.Name = "NavBarItem6"
        Me.NavBarItem6.SmallImageIndex = 16
        '
        'ApplicationMenu1
        '
        Me.ApplicationMenu1.Name = "ApplicationMenu1"
        Me.ApplicationMenu1.Ribbon = Me.RibbonControl1
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ApplicationButtonDropDownControl = Me.ApplicationMenu1
        Me.RibbonControl1.ApplicationButtonText = "Archivo"
        Me.RibbonControl1.ApplicationCaption = "Archivo"
        Me.RibbonControl1.AutoSizeItems = True
        Me.RibbonControl1.BackColor = System.Drawing.Color.Gray
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.ExpandCollapseItem.Name = ""
        Me.RibbonControl1.Images = Me.ImageListMENU16x16
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BarButtonItem1, Me.BarButtonItem2, Me.RegistroLicencia, Me.BarButtonItem3, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem9, Me.BarButtonItem10, Me.BarButtonItem11, Me.BarButtonItem12, Me.BarButtonItem13, Me.BarButtonItem14, Me.BarButtonItem15, Me.BarButtonItem16, Me.BarButtonItem17, Me.BarButtonItem18, Me.BarButtonItem7, Me.BarButtonItem19, Me.btnBACKUP, Me.BarButtonItem21, Me.BarButtonItem23, Me.BarButtonItem24, Me.BarButtonItem25, Me.BarButtonItem26, Me.BarButtonItem27, Me.BarButtonItem8, Me.BarButtonItem22, Me.BarButtonItem28, Me.BarButtonItem29, Me.BarButtonItem30, Me.BarButtonItem31, Me.BarButtonItem32, Me.BarButtonItem20, Me.BarButtonItem33, Me.BarButtonItem34, Me.btnCargaComprobantes, Me.btnCobroProveedores, Me.btnLibroIvaCompras, Me.BarButtonItem38, Me.BarButtonItem39, Me.BarButtonItem40, Me.BarButtonItem41, Me.btnPRE, Me.btnPED, Me.btnIVAVENTAS, Me.BarButtonItem48, Me.BarButtonItem49, Me.BarButtonItem50, Me.BarButtonItem51, Me.btnRemito, Me.BarButtonItem53, Me.btnAjustePrecios, Me.BarButtonItem56, Me.btnRecibo, Me.btnOP, Me.btnInicioCajaDiaria, Me.AccionesCaja, Me.ReportesCaja, Me.btnBancos, Me.AccionesBancos, Me.btnValoresTerceros, Me.btnPlanDeCuentas, Me.BarButtonItem63, Me.BarButtonItem64, Me.btnInformesContables, Me.txtFechaCot, Me.txtHoraCot, Me.txtValorCot, Me.BarButtonItem65, Me.btnAlquileres, Me.btnAddAlquiler, Me.btnDelAlquileres, Me.BarButtonItem59, Me.BarButtonItem66, Me.BtnEquiposAlquilados, Me.btnConsultaComprobantes, Me.BarButtonItem35, Me.btnCargaComprobantesItem, Me.btnIngresarVenta, Me.btnIngresarVentaItem, Me.btnListasPrecios, Me.btnLinkFtp, Me.btnConsultaPresupuestos, Me.BarButtonItem37, Me.btnCerrPerIVA1, Me.btnCerrPerIVA2, Me.btnAjusArtLista, Me.btnRemitos, Me.btnChequesPropios, Me.btnChequeras, Me.ReportesBancos, Me.btnCanjeValores, Me.btnCompCompras, Me.btnCompVentas, Me.btnVehiculos, Me.btnAddVehiculo, Me.btnDelVehiculo, Me.btnPresupuestos, Me.btnOT, Me.btnAddOT, Me.btnDelOT, Me.btnDelPre, Me.btnAddPre, Me.btnReportesFiscales, Me.btnTurnos, Me.btnImprimirTurnos, Me.btnImportarPadron, Me.btnFacManual, Me.btnSaldosPendientes, Me.btnSaldosPendientesProv, Me.btnRepPend, Me.btnRepTallAsoc, Me.btnSoporteOperativo, Me.btnAvisoDebito, Me.btnAvisoCredito, Me.btnAvisoDebitoCompras, Me.btnAvisoCreditoCompras, Me.btnVencimOT, Me.btnTesting, Me.btnAlarmas, Me.btnAddAlarma, Me.btnDelAlarma, Me.btnMovStock, Me.btnMovCajas, Me.btnRecibosVentas, Me.btnHistorialVehiculo, Me.btnVarTaller, Me.btnDelRem, Me.btnAddRem, Me.btnPaqueteReparaciones, Me.btnAddPaquete, Me.btnDelPaquete, Me.btnComposicionSaldos, Me.btnComposicionSaldosClientes, Me.btnGenerarListaPrecios, Me.btnItemNoInventario, Me.btnItemInventario, Me.btnItemManoDeObra, Me.btnItemOtros, Me.btnTableroCompras, Me.btnTableroVentas, Me.btnTableroStock, Me.btnRptPersonales, Me.btnDepurarPresupuestosVencidos, Me.btnPedidos, Me.btnAddPedido, Me.btnDelPedido, Me.btnNPD, Me.btnMercaderiaTransito, Me.btnCargaDeMercaderia, Me.btnConsultaRecibos, Me.btnConsultaOP, Me.btnPRO, Me.btnSyncWsPro, Me.btnPanelOT, Me.btnImprimeOrdenesPendientes, Me.btnProformaBlanco, Me.btnPeritajeBlanco, Me.btnSegRepuestos, Me.btnReportesEstadisticos, Me.btnReportesGenerales, Me.btnItemServicios, Me.btnItemMecanica, Me.btnControlCtaCte, Me.btnSyncWsInspeccion, Me.btnInspeccion, Me.BarButtonItem43})
        Me.RibbonControl1.LargeImages = Me.ImageListMENU32x32
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 215
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.PageCategories.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageCategory() {Me.RibbonPageCategory1, Me.RibbonPageCategory3, Me.RibbonPageCategory4})
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage2, Me.RibbonPage3})
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl1.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[True]
        Me.RibbonControl1.ShowToolbarCustomizeItem = False
        Me.RibbonControl1.Size = New System.Drawing.Size(1192, 146)
        Me.RibbonControl1.Toolbar.ShowCustomizeItem = False
        Me.RibbonControl1.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Above
        Me.RibbonControl1.TransparentEditors = True
        '
        'ImageListMENU16x16
        '
        Me.ImageListMENU16x16.ImageStream = CType(resources.GetObject("ImageListMENU16x16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMENU16x16.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMENU16x16.Images.SetKeyName(0, "deletecell.png")
        Me.ImageListMENU16x16.Images.SetKeyName(1, "filefind.png")
        Me.ImageListMENU16x16.Images.SetKeyName(2, "add_16.ico")
        Me.ImageListMENU16x16.Images.SetKeyName(3, "remov_16.ico")
        Me.ImageListMENU16x16.Images.SetKeyName(4, "dedoup.png")
        Me.ImageListMENU16x16.Images.SetKeyName(5, "dedodown.png")
        Me.ImageListMENU16x16.Images.SetKeyName(6, "url_16.gif")
        Me.ImageListMENU16x16.Images.SetKeyName(7, "noleido162.png")
        Me.ImageListMENU16x16.Images.SetKeyName(8, "volver16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(9, "imprimir16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(10, "Chequera16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(11, "printer_basic_blue16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(12, "minus-5-16(1).png")
        Me.ImageListMENU16x16.Images.SetKeyName(13, "plus-5-16(1).png")
        Me.ImageListMENU16x16.Images.SetKeyName(14, "plus-5-16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(15, "minus-5-16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(16, "printer-16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(17, "arrow-4-16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(18, "search-2-16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(19, "collaborator-16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(20, "pin-16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(21, "price-tag-16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(22, "tag-16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(23, "services-16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(24, "mobile-marketing-16.png")
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.BarButtonItem1.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.BarButtonItem1.Appearance.Options.UseBackColor = True
        Me.BarButtonItem1.Appearance.Options.UseBorderColor = True
        Me.BarButtonItem1.Caption = "Gestión Presupuestos"
        Me.BarButtonItem1.Id = 1
        Me.BarButtonItem1.LargeImageIndex = 0
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Salir"
        Me.BarButtonItem2.Id = 2
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'RegistroLicencia
        '
        Me.RegistroLicencia.Caption = "Activar/Renovar Licencia de uso"
        Me.RegistroLicencia.Id = 6
        Me.RegistroLicencia.LargeImageIndex = 41
        Me.RegistroLicencia.Name = "RegistroLicencia"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Salir"
        Me.BarButtonItem3.Id = 7
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Gestión Propietarios"
        Me.BarButtonItem5.Id = 9
        Me.BarButtonItem5.LargeImageIndex = 1
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Gestión Ordenes"
        Me.BarButtonItem6.Id = 10
        Me.BarButtonItem6.LargeImageIndex = 1
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "Buscar Actualizaciones"
        Me.BarButtonItem9.Id = 14
        Me.BarButtonItem9.LargeImageIndex = 40
        Me.BarButtonItem9.Name = "BarButtonItem9"
        Me.BarButtonItem9.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "Contactos"
        Me.BarButtonItem10.Id = 15
        Me.BarButtonItem10.LargeImageIndex = 66
        Me.BarButtonItem10.Name = "BarButtonItem10"
        '
        'BarButtonItem11
        '
        Me.BarButtonItem11.Caption = "Nuevo"
        Me.BarButtonItem11.Id = 16
        Me.BarButtonItem11.ImageIndex = 2
        Me.BarButtonItem11.Name = "BarButtonItem11"
        '
        'BarButtonItem12
        '
        Me.BarButtonItem12.Caption = "Eliminar"
        Me.BarButtonItem12.Enabled = False
        Me.BarButtonItem12.Id = 17
        Me.BarButtonItem12.ImageIndex = 3
        Me.BarButtonItem12.Name = "BarButtonItem12"
        '
        'BarButtonItem13
        '
        Me.BarButtonItem13.Caption = "Nuevo"
        Me.BarButtonItem13.Id = 18
        Me.BarButtonItem13.ImageIndex = 2
        Me.BarButtonItem13.Name = "BarButtonItem13"
        '
        'BarButtonItem14
        '
        Me.BarButtonItem14.Caption = "Eliminar"
        Me.BarButtonItem14.Enabled = False
        Me.BarButtonItem14.Id = 19
        Me.BarButtonItem14.ImageIndex = 3
        Me.BarButtonItem14.Name = "BarButtonItem14"
        '
        'BarButtonItem15
        '
        Me.BarButtonItem15.Caption = "Nuevo"
        Me.BarButtonItem15.Id = 20
        Me.BarButtonItem15.ImageIndex = 14
        Me.BarButtonItem15.Name = "BarButtonItem15"
        '
        'BarButtonItem16
        '
        Me.BarButtonItem16.Caption = "Eliminar"
        Me.BarButtonItem16.Enabled = False
        Me.BarButtonItem16.Id = 21
        Me.BarButtonItem16.ImageIndex = 15
        Me.BarButtonItem16.Name = "BarButtonItem16"
        '
        'BarButtonItem17
        '
        Me.BarButtonItem17.Caption = "Nuevo"
        Me.BarButtonItem17.Id = 22
        Me.BarButtonItem17.ImageIndex = 2
        Me.BarButtonItem17.Name = "BarButtonItem17"
        '
        'BarButtonItem18
        '
        Me.BarButtonItem18.Caption = "Eliminar"
        Me.BarButtonItem18.Enabled = False
        Me.BarButtonItem18.Id = 23
        Me.BarButtonItem18.ImageIndex = 3
        Me.BarButtonItem18.Name = "BarButtonItem18"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Excluir"
        Me.BarButtonItem7.Enabled = False
        Me.BarButtonItem7.Id = 24
        Me.BarButtonItem7.ImageIndex = 5
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem19
        '
        Me.BarButtonItem19.Caption = "Soporte Técnico"
        Me.BarButtonItem19.Id = 25
        Me.BarButtonItem19.LargeImageIndex = 43
        Me.BarButtonItem19.Name = "BarButtonItem19"
        '
        'btnBACKUP
        '
        Me.btnBACKUP.Caption = "Backup"
        Me.btnBACKUP.Id = 28
        Me.btnBACKUP.LargeImageIndex = 39
        Me.btnBACKUP.Name = "btnBACKUP"
        '
        'BarButtonItem21
        '
        Me.BarButtonItem21.Caption = "Web LanraTro"
        Me.BarButtonItem21.Id = 29
        Me.BarButtonItem21.LargeImageIndex = 42
        Me.BarButtonItem21.Name = "BarButtonItem21"
        '
        'BarButtonItem23
        '
        Me.BarButtonItem23.Caption = "Nuevo Mensaje de correo"
        Me.BarButtonItem23.Id = 31
        Me.BarButtonItem23.LargeImageIndex = 10
        Me.BarButtonItem23.Name = "BarButtonItem23"
        '
        'BarButtonItem24
        '
        Me.BarButtonItem24.Caption = "Responder"
        Me.BarButtonItem24.Id = 32
        Me.BarButtonItem24.LargeImageIndex = 11
        Me.BarButtonItem24.Name = "BarButtonItem24"
        '
        'BarButtonItem25
        '
        Me.BarButtonItem25.Caption = "Eliminar"
        Me.BarButtonItem25.Id = 33
        Me.BarButtonItem25.LargeImageIndex = 12
        Me.BarButtonItem25.Name = "BarButtonItem25"
        '
        'BarButtonItem26
        '
        Me.BarButtonItem26.Caption = "Recibir Correo"
        Me.BarButtonItem26.Id = 34
        Me.BarButtonItem26.LargeImageIndex = 13
        Me.BarButtonItem26.Name = "BarButtonItem26"
        '
        'BarButtonItem27
        '
        Me.BarButtonItem27.Caption = "No leído/Leído"
        Me.BarButtonItem27.Id = 36
        Me.BarButtonItem27.ImageIndex = 7
        Me.BarButtonItem27.Name = "BarButtonItem27"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "Gestión Empleados"
        Me.BarButtonItem8.Id = 37
        Me.BarButtonItem8.LargeImageIndex = 0
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'BarButtonItem22
        '
        Me.BarButtonItem22.Caption = "Actualizaciones Reportes"
        Me.BarButtonItem22.Id = 38
        Me.BarButtonItem22.LargeImageIndex = 40
        Me.BarButtonItem22.Name = "BarButtonItem22"
        '
        'BarButtonItem28
        '
        Me.BarButtonItem28.Caption = "Gestión Legajos"
        Me.BarButtonItem28.Id = 39
        Me.BarButtonItem28.LargeImageIndex = 1
        Me.BarButtonItem28.Name = "BarButtonItem28"
        '
        'BarButtonItem29
        '
        Me.BarButtonItem29.Caption = "Nuevo"
        Me.BarButtonItem29.Id = 40
        Me.BarButtonItem29.ImageIndex = 2
        Me.BarButtonItem29.Name = "BarButtonItem29"
        '
        'BarButtonItem30
        '
        Me.BarButtonItem30.Caption = "Eliminar"
        Me.BarButtonItem30.Enabled = False
        Me.BarButtonItem30.Id = 41
        Me.BarButtonItem30.ImageIndex = 3
        Me.BarButtonItem30.Name = "BarButtonItem30"
        '
        'BarButtonItem31
        '
        Me.BarButtonItem31.Caption = "Nuevo"
        Me.BarButtonItem31.Id = 42
        Me.BarButtonItem31.ImageIndex = 2
        Me.BarButtonItem31.Name = "BarButtonItem31"
        '
        'BarButtonItem32
        '
        Me.BarButtonItem32.Caption = "Eliminar"
        Me.BarButtonItem32.Enabled = False
        Me.BarButtonItem32.Id = 43
        Me.BarButtonItem32.ImageIndex = 3
        Me.BarButtonItem32.Name = "BarButtonItem32"
        '
        'BarButtonItem20
        '
        Me.BarButtonItem20.Caption = "Gestión Proveedores"
        Me.BarButtonItem20.Id = 47
        Me.BarButtonItem20.LargeImageIndex = 79
        Me.BarButtonItem20.Name = "BarButtonItem20"
        '
        'BarButtonItem33
        '
        Me.BarButtonItem33.Caption = "Nuevo"
        Me.BarButtonItem33.Id = 48
        Me.BarButtonItem33.ImageIndex = 14
        Me.BarButtonItem33.Name = "BarButtonItem33"
        '
        'BarButtonItem34
        '
        Me.BarButtonItem34.Caption = "Eliminar"
        Me.BarButtonItem34.Enabled = False
        Me.BarButtonItem34.Id = 49
        Me.BarButtonItem34.ImageIndex = 15
        Me.BarButtonItem34.Name = "BarButtonItem34"
        '
        'btnCargaComprobantes
        '
        Me.btnCargaComprobantes.Caption = "Comprobantes de Servicios"
        Me.btnCargaComprobantes.Id = 50
        Me.btnCargaComprobantes.LargeImageIndex = 80
        Me.btnCargaComprobantes.Name = "btnCargaComprobantes"
        '
        'btnCobroProveedores
        '
        Me.btnCobroProveedores.Caption = "Orden de Pago"
        Me.btnCobroProveedores.Id = 51
        Me.btnCobroProveedores.LargeImageIndex = 87
        Me.btnCobroProveedores.Name = "btnCobroProveedores"
        '
        'btnLibroIvaCompras
        '
        Me.btnLibroIvaCompras.Caption = "Libro Iva Compras"
        Me.btnLibroIvaCompras.Id = 52
        Me.btnLibroIvaCompras.LargeImageIndex = 88
        Me.btnLibroIvaCompras.Name = "btnLibroIvaCompras"
        '
        'BarButtonItem38
        '
        Me.BarButtonItem38.Caption = "Posición Iva"
        Me.BarButtonItem38.Enabled = False
        Me.BarButtonItem38.Id = 53
        Me.BarButtonItem38.LargeImageIndex = 28
        Me.BarButtonItem38.Name = "BarButtonItem38"
        Me.BarButtonItem38.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarButtonItem39
        '
        Me.BarButtonItem39.Caption = "Gestión Clientes"
        Me.BarButtonItem39.Id = 54
        Me.BarButtonItem39.LargeImageIndex = 90
        Me.BarButtonItem39.Name = "BarButtonItem39"
        '
        'BarButtonItem40
        '
        Me.BarButtonItem40.Caption = "Nuevo"
        Me.BarButtonItem40.Id = 55
        Me.BarButtonItem40.ImageIndex = 14
        Me.BarButtonItem40.Name = "BarButtonItem40"
        '
        'BarButtonItem41
        '
        Me.BarButtonItem41.Caption = "Eliminar"
        Me.BarButtonItem41.Enabled = False
        Me.BarButtonItem41.Id = 56
        Me.BarButtonItem41.ImageIndex = 15
        Me.BarButtonItem41.Name = "BarButtonItem41"
        '
        'btnPRE
        '
        Me.btnPRE.Caption = "Presupuesto"
        Me.btnPRE.Id = 57
        Me.btnPRE.LargeImageIndex = 19
        Me.btnPRE.Name = "btnPRE"
        '
        'btnPED
        '
        Me.btnPED.Caption = "Pedidos"
        Me.btnPED.Enabled = False
        Me.btnPED.Id = 58
        Me.btnPED.LargeImageIndex = 19
        Me.btnPED.Name = "btnPED"
        '
        'btnIVAVENTAS
        '
        Me.btnIVAVENTAS.Caption = "Libro Iva Ventas"
        Me.btnIVAVENTAS.Id = 62
        Me.btnIVAVENTAS.LargeImageIndex = 88
        Me.btnIVAVENTAS.Name = "btnIVAVENTAS"
        '
        'BarButtonItem48
        '
        Me.BarButtonItem48.Caption = "Posición Iva"
        Me.BarButtonItem48.Enabled = False
        Me.BarButtonItem48.Id = 63
        Me.BarButtonItem48.LargeImageIndex = 28
        Me.BarButtonItem48.Name = "BarButtonItem48"
        Me.BarButtonItem48.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarButtonItem49
        '
        Me.BarButtonItem49.Caption = "Gestión Items (Todos)"
        Me.BarButtonItem49.Id = 64
        Me.BarButtonItem49.LargeImageIndex = 70
        Me.BarButtonItem49.Name = "BarButtonItem49"
        '
        'BarButtonItem50
        '
        Me.BarButtonItem50.Caption = "Nuevo"
        Me.BarButtonItem50.Id = 65
        Me.BarButtonItem50.ImageIndex = 14
        Me.BarButtonItem50.Name = "BarButtonItem50"
        Me.BarButtonItem50.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarButtonItem51
        '
        Me.BarButtonItem51.Caption = "Eliminar"
        Me.BarButtonItem51.Enabled = False
        Me.BarButtonItem51.Id = 66
        Me.BarButtonItem51.ImageIndex = 15
        Me.BarButtonItem51.Name = "BarButtonItem51"
        Me.BarButtonItem51.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnRemito
        '
        Me.btnRemito.Caption = "Remito"
        Me.btnRemito.Id = 67
        Me.btnRemito.LargeImageIndex = 21
        Me.btnRemito.Name = "btnRemito"
        Me.btnRemito.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarButtonItem53
        '
        Me.BarButtonItem53.Caption = "Informe Recepción"
        Me.BarButtonItem53.Enabled = False
        Me.BarButtonItem53.Id = 68
        Me.BarButtonItem53.LargeImageIndex = 15
        Me.BarButtonItem53.Name = "BarButtonItem53"
        Me.BarButtonItem53.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnAjustePrecios
        '
        Me.btnAjustePrecios.Caption = "Ajustes de Precios"
        Me.btnAjustePrecios.Id = 70
        Me.btnAjustePrecios.ImageIndex = 17
        Me.btnAjustePrecios.Name = "btnAjustePrecios"
        '
        'BarButtonItem56
        '
        Me.BarButtonItem56.Caption = "Orden de Trabajo"
        Me.BarButtonItem56.Id = 71
        Me.BarButtonItem56.LargeImageIndex = 20
        Me.BarButtonItem56.Name = "BarButtonItem56"
        '
        'btnRecibo
        '
        Me.btnRecibo.Caption = "Recibo"
        Me.btnRecibo.Id = 72
        Me.btnRecibo.LargeImageIndex = 101
        Me.btnRecibo.Name = "btnRecibo"
        '
        'btnOP
        '
        Me.btnOP.Caption = "Orden de Pago"
        Me.btnOP.Id = 73
        Me.btnOP.LargeImageIndex = 85
        Me.btnOP.Name = "btnOP"
        '
        'btnInicioCajaDiaria
        '
        Me.btnInicioCajaDiaria.Caption = "Inicio de Caja Diaria"
        Me.btnInicioCajaDiaria.Id = 74
        Me.btnInicioCajaDiaria.LargeImageIndex = 22
        Me.btnInicioCajaDiaria.Name = "btnInicioCajaDiaria"
        Me.btnInicioCajaDiaria.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'AccionesCaja
        '
        Me.AccionesCaja.Caption = "Acciones"
        Me.AccionesCaja.Id = 75
        Me.AccionesCaja.ImageIndex = 17
        Me.AccionesCaja.Name = "AccionesCaja"
        Me.AccionesCaja.Strings.AddRange(New Object() {"Ajuste Caja Diaria", "Rendición Caja Diaria"})
        Me.AccionesCaja.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'ReportesCaja
        '
        Me.ReportesCaja.Caption = "Reportes"
        Me.ReportesCaja.Id = 76
        Me.ReportesCaja.ImageIndex = 16
        Me.ReportesCaja.Name = "ReportesCaja"
        Me.ReportesCaja.Strings.AddRange(New Object() {"Caja Diaria", "Caja"})
        Me.ReportesCaja.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnBancos
        '
        Me.btnBancos.Caption = "Bancos"
        Me.btnBancos.Id = 77
        Me.btnBancos.LargeImageIndex = 103
        Me.btnBancos.Name = "btnBancos"
        '
        'AccionesBancos
        '
        Me.AccionesBancos.Caption = "Acciones"
        Me.AccionesBancos.Id = 78
        Me.AccionesBancos.ImageIndex = 17
        Me.AccionesBancos.Name = "AccionesBancos"
        Me.AccionesBancos.Strings.AddRange(New Object() {"Ajustes Movimientos Bancarios", "Depósitos a Bancos", "Confirmación de Valores", "Acreditación de Valores"})
        '
        'btnValoresTerceros
        '
        Me.btnValoresTerceros.Caption = "Valores de Terceros"
        Me.btnValoresTerceros.Id = 80
        Me.btnValoresTerceros.LargeImageIndex = 107
        Me.btnValoresTerceros.Name = "btnValoresTerceros"
        '
        'btnPlanDeCuentas
        '
        Me.btnPlanDeCuentas.Caption = "Plan de Cuentas"
        Me.btnPlanDeCuentas.Id = 83
        Me.btnPlanDeCuentas.LargeImageIndex = 13
        Me.btnPlanDeCuentas.Name = "btnPlanDeCuentas"
        '
        'BarButtonItem63
        '
        Me.BarButtonItem63.Caption = "Asientos Manuales"
        Me.BarButtonItem63.Id = 84
        Me.BarButtonItem63.ImageIndex = 8
        Me.BarButtonItem63.Name = "BarButtonItem63"
        Me.BarButtonItem63.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarButtonItem64
        '
        Me.BarButtonItem64.Caption = "Estados Financieros"
        Me.BarButtonItem64.Id = 85
        Me.BarButtonItem64.ImageIndex = 8
        Me.BarButtonItem64.Name = "BarButtonItem64"
        Me.BarButtonItem64.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnInformesContables
        '
        Me.btnInformesContables.Caption = "Informes"
        Me.btnInformesContables.Id = 86
        Me.btnInformesContables.ImageIndex = 9
        Me.btnInformesContables.Name = "btnInformesContables"
        Me.btnInformesContables.Strings.AddRange(New Object() {"Retenciones Recibidas", "------------------------", "Saldos Pendientes"})
        '
        'txtFechaCot
        '
        Me.txtFechaCot.Caption = "99/99/9999"
        Me.txtFechaCot.Id = 87
        Me.txtFechaCot.Name = "txtFechaCot"
        Me.txtFechaCot.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'txtHoraCot
        '
        Me.txtHoraCot.Caption = "99:99"
        Me.txtHoraCot.Id = 88
        Me.txtHoraCot.Name = "txtHoraCot"
        Me.txtHoraCot.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'txtValorCot
        '
        Me.txtValorCot.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtValorCot.Appearance.Options.UseFont = True
        Me.txtValorCot.Caption = "$ 0,00"
        Me.txtValorCot.Id = 89
        Me.txtValorCot.Name = "txtValorCot"
        Me.txtValorCot.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'BarButtonItem65
        '
        Me.BarButtonItem65.Caption = "Cot.Dólar"
        Me.BarButtonItem65.Id = 90
        Me.BarButtonItem65.LargeImageIndex = 84
        Me.BarButtonItem65.Name = "BarButtonItem65"
        '
        'btnAlquileres
        '
        Me.btnAlquileres.Caption = "Planes de Alquiler"
        Me.btnAlquileres.Id = 92
        Me.btnAlquileres.LargeImageIndex = 31
        Me.btnAlquileres.Name = "btnAlquileres"
        '
        'btnAddAlquiler
        '
        Me.btnAddAlquiler.Caption = "Nuevo"
        Me.btnAddAlquiler.Id = 93
        Me.btnAddAlquiler.ImageIndex = 2
        Me.btnAddAlquiler.Name = "btnAddAlquiler"
        '
        'btnDelAlquileres
        '
        Me.btnDelAlquileres.Caption = "Eliminar"
        Me.btnDelAlquileres.Enabled = False
        Me.btnDelAlquileres.Id = 94
        Me.btnDelAlquileres.ImageIndex = 3
        Me.btnDelAlquileres.Name = "btnDelAlquileres"
        '
        'BarButtonItem59
        '
        Me.BarButtonItem59.Caption = "Unidades"
        Me.BarButtonItem59.Id = 97
        Me.BarButtonItem59.LargeImageIndex = 32
        Me.BarButtonItem59.Name = "BarButtonItem59"
        '
        'BarButtonItem66
        '
        Me.BarButtonItem66.Caption = "Fichas de Venta"
        Me.BarButtonItem66.Id = 98
        Me.BarButtonItem66.LargeImageIndex = 33
        Me.BarButtonItem66.Name = "BarButtonItem66"
        '
        'BtnEquiposAlquilados
        '
        Me.BtnEquiposAlquilados.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BtnEquiposAlquilados.Appearance.Options.UseFont = True
        Me.BtnEquiposAlquilados.Caption = "Equipos Alquilados..."
        Me.BtnEquiposAlquilados.Id = 100
        Me.BtnEquiposAlquilados.ImageIndex = 8
        Me.BtnEquiposAlquilados.Name = "BtnEquiposAlquilados"
        '
        'btnConsultaComprobantes
        '
        Me.btnConsultaComprobantes.Caption = "Consulta Comprobantes"
        Me.btnConsultaComprobantes.Id = 103
        Me.btnConsultaComprobantes.LargeImageIndex = 82
        Me.btnConsultaComprobantes.Name = "btnConsultaComprobantes"
        '
        'BarButtonItem35
        '
        Me.BarButtonItem35.Caption = "Consulta Comprobantes"
        Me.BarButtonItem35.Id = 104
        Me.BarButtonItem35.LargeImageIndex = 82
        Me.BarButtonItem35.Name = "BarButtonItem35"
        '
        'btnCargaComprobantesItem
        '
        Me.btnCargaComprobantesItem.Caption = "Comprobantes de Artículos"
        Me.btnCargaComprobantesItem.Id = 105
        Me.btnCargaComprobantesItem.LargeImageIndex = 81
        Me.btnCargaComprobantesItem.Name = "btnCargaComprobantesItem"
        '
        'btnIngresarVenta
        '
        Me.btnIngresarVenta.Caption = "Facturación por Concepto"
        Me.btnIngresarVenta.Id = 106
        Me.btnIngresarVenta.LargeImageIndex = 12
        Me.btnIngresarVenta.Name = "btnIngresarVenta"
        Me.btnIngresarVenta.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnIngresarVentaItem
        '
        Me.btnIngresarVentaItem.Caption = "Facturar"
        Me.btnIngresarVentaItem.Id = 107
        Me.btnIngresarVentaItem.LargeImageIndex = 85
        Me.btnIngresarVentaItem.Name = "btnIngresarVentaItem"
        '
        'btnListasPrecios
        '
        Me.btnListasPrecios.Caption = "Listas de Precios"
        Me.btnListasPrecios.Id = 108
        Me.btnListasPrecios.LargeImageIndex = 75
        Me.btnListasPrecios.Name = "btnListasPrecios"
        '
        'btnLinkFtp
        '
        Me.btnLinkFtp.Caption = "Descarga Directa"
        Me.btnLinkFtp.Id = 109
        Me.btnLinkFtp.LargeImageIndex = 44
        Me.btnLinkFtp.Name = "btnLinkFtp"
        Me.btnLinkFtp.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnConsultaPresupuestos
        '
        Me.btnConsultaPresupuestos.Caption = "Consulta Presupuestos"
        Me.btnConsultaPresupuestos.Id = 110
        Me.btnConsultaPresupuestos.LargeImageIndex = 36
        Me.btnConsultaPresupuestos.Name = "btnConsultaPresupuestos"
        '
        'BarButtonItem37
        '
        Me.BarButtonItem37.Caption = "Cerrar Ultimo Período"
        Me.BarButtonItem37.Id = 111
        Me.BarButtonItem37.LargeImageIndex = 40
        Me.BarButtonItem37.Name = "BarButtonItem37"
        '
        'btnCerrPerIVA1
        '
        Me.btnCerrPerIVA1.Caption = "Cerrar Ult. Per. IVA"
        Me.btnCerrPerIVA1.Id = 112
        Me.btnCerrPerIVA1.ImageIndex = 4
        Me.btnCerrPerIVA1.Name = "btnCerrPerIVA1"
        '
        'btnCerrPerIVA2
        '
        Me.btnCerrPerIVA2.Caption = "Cerrar Ult. Per. IVA"
        Me.btnCerrPerIVA2.Id = 113
        Me.btnCerrPerIVA2.ImageIndex = 4
        Me.btnCerrPerIVA2.Name = "btnCerrPerIVA2"
        '
        'btnAjusArtLista
        '
        Me.btnAjusArtLista.Caption = "Ajuste por Listado"
        Me.btnAjusArtLista.Id = 114
        Me.btnAjusArtLista.ImageIndex = 17
        Me.btnAjusArtLista.Name = "btnAjusArtLista"
        '
        'btnRemitos
        '
        Me.btnRemitos.Caption = "Remitos"
        Me.btnRemitos.Id = 118
        Me.btnRemitos.LargeImageIndex = 21
        Me.btnRemitos.Name = "btnRemitos"
        Me.btnRemitos.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnChequesPropios
        '
        Me.btnChequesPropios.Caption = "Valores Propios"
        Me.btnChequesPropios.Id = 119
        Me.btnChequesPropios.LargeImageIndex = 106
        Me.btnChequesPropios.Name = "btnChequesPropios"
        '
        'btnChequeras
        '
        Me.btnChequeras.Caption = "Chequeras"
        Me.btnChequeras.Id = 120
        Me.btnChequeras.ImageIndex = 17
        Me.btnChequeras.Name = "btnChequeras"
        '
        'ReportesBancos
        '
        Me.ReportesBancos.Caption = "Reportes"
        Me.ReportesBancos.Id = 122
        Me.ReportesBancos.ImageIndex = 16
        Me.ReportesBancos.Name = "ReportesBancos"
        Me.ReportesBancos.Strings.AddRange(New Object() {"Movimientos Bancarios"})
        '
        'btnCanjeValores
        '
        Me.btnCanjeValores.Caption = "Canje de Valores"
        Me.btnCanjeValores.Id = 126
        Me.btnCanjeValores.LargeImageIndex = 105
        Me.btnCanjeValores.Name = "btnCanjeValores"
        '
        'btnCompCompras
        '
        Me.btnCompCompras.Caption = "Compensación Comprobantes"
        Me.btnCompCompras.Id = 127
        Me.btnCompCompras.LargeImageIndex = 83
        Me.btnCompCompras.Name = "btnCompCompras"
        '
        'btnCompVentas
        '
        Me.btnCompVentas.Caption = "Compensación Comprobantes"
        Me.btnCompVentas.Id = 128
        Me.btnCompVentas.LargeImageIndex = 83
        Me.btnCompVentas.Name = "btnCompVentas"
        '
        'btnVehiculos
        '
        Me.btnVehiculos.Caption = "Vehículos Ingresados"
        Me.btnVehiculos.Id = 129
        Me.btnVehiculos.LargeImageIndex = 67
        Me.btnVehiculos.Name = "btnVehiculos"
        '
        'btnAddVehiculo
        '
        Me.btnAddVehiculo.Caption = "Nuevo"
        Me.btnAddVehiculo.Id = 130
        Me.btnAddVehiculo.ImageIndex = 14
        Me.btnAddVehiculo.Name = "btnAddVehiculo"
        '
        'btnDelVehiculo
        '
        Me.btnDelVehiculo.Caption = "Eliminar"
        Me.btnDelVehiculo.Enabled = False
        Me.btnDelVehiculo.Id = 131
        Me.btnDelVehiculo.ImageIndex = 15
        Me.btnDelVehiculo.Name = "btnDelVehiculo"
        '
        'btnPresupuestos
        '
        Me.btnPresupuestos.Caption = "Presupuestos"
        Me.btnPresupuestos.Id = 133
        Me.btnPresupuestos.LargeImageIndex = 78
        Me.btnPresupuestos.Name = "btnPresupuestos"
        '
        'btnOT
        '
        Me.btnOT.Caption = "Ordenes de Trabajo"
        Me.btnOT.Id = 136
        Me.btnOT.LargeImageIndex = 72
        Me.btnOT.Name = "btnOT"
        '
        'btnAddOT
        '
        Me.btnAddOT.Caption = "Nuevo"
        Me.btnAddOT.Id = 137
        Me.btnAddOT.ImageIndex = 14
        Me.btnAddOT.Name = "btnAddOT"
        '
        'btnDelOT
        '
        Me.btnDelOT.Caption = "Eliminar"
        Me.btnDelOT.Enabled = False
        Me.btnDelOT.Id = 138
        Me.btnDelOT.ImageIndex = 15
        Me.btnDelOT.Name = "btnDelOT"
        '
        'btnDelPre
        '
        Me.btnDelPre.Caption = "Eliminar"
        Me.btnDelPre.Enabled = False
        Me.btnDelPre.Id = 140
        Me.btnDelPre.ImageIndex = 15
        Me.btnDelPre.Name = "btnDelPre"
        '
        'btnAddPre
        '
        Me.btnAddPre.Caption = "Nuevo"
        Me.btnAddPre.Id = 141
        Me.btnAddPre.ImageIndex = 14
        Me.btnAddPre.Name = "btnAddPre"
        '
        'btnReportesFiscales
        '
        Me.btnReportesFiscales.Caption = "Reportes Fiscales"
        Me.btnReportesFiscales.Id = 143
        Me.btnReportesFiscales.LargeImageIndex = 31
        Me.btnReportesFiscales.Name = "btnReportesFiscales"
        '
        'btnTurnos
        '
        Me.btnTurnos.Caption = "Turnos"
        Me.btnTurnos.Id = 144
        Me.btnTurnos.LargeImageIndex = 68
        Me.btnTurnos.Name = "btnTurnos"
        '
        'btnImprimirTurnos
        '
        Me.btnImprimirTurnos.Caption = "Imprimir Turnos"
        Me.btnImprimirTurnos.Id = 145
        Me.btnImprimirTurnos.ImageIndex = 11
        Me.btnImprimirTurnos.LargeImageIndex = 100
        Me.btnImprimirTurnos.Name = "btnImprimirTurnos"
        '
        'btnImportarPadron
        '
        Me.btnImportarPadron.Caption = "Importar Padrón"
        Me.btnImportarPadron.Id = 147
        Me.btnImportarPadron.LargeImageIndex = 15
        Me.btnImportarPadron.Name = "btnImportarPadron"
        '
        'btnFacManual
        '
        Me.btnFacManual.Caption = "Facturación Manual"
        Me.btnFacManual.Id = 148
        Me.btnFacManual.LargeImageIndex = 86
        Me.btnFacManual.Name = "btnFacManual"
        '
        'btnSaldosPendientes
        '
        Me.btnSaldosPendientes.Caption = "Saldos Pendientes"
        Me.btnSaldosPendientes.Id = 149
        Me.btnSaldosPendientes.ImageIndex = 18
        Me.btnSaldosPendientes.Name = "btnSaldosPendientes"
        '
        'btnSaldosPendientesProv
        '
        Me.btnSaldosPendientesProv.Caption = "Saldos Pendientes"
        Me.btnSaldosPendientesProv.Id = 150
        Me.btnSaldosPendientesProv.ImageIndex = 18
        Me.btnSaldosPendientesProv.Name = "btnSaldosPendientesProv"
        '
        'btnRepPend
        '
        Me.btnRepPend.Caption = "Repuestos Pendientes"
        Me.btnRepPend.Id = 152
        Me.btnRepPend.LargeImageIndex = 74
        Me.btnRepPend.Name = "btnRepPend"
        '
        'btnRepTallAsoc
        '
        Me.btnRepTallAsoc.Caption = "Repuestos Talleres Asociados"
        Me.btnRepTallAsoc.Id = 153
        Me.btnRepTallAsoc.LargeImageIndex = 77
        Me.btnRepTallAsoc.Name = "btnRepTallAsoc"
        '
        'btnSoporteOperativo
        '
        Me.btnSoporteOperativo.Caption = "Soporte Operativo"
        Me.btnSoporteOperativo.Id = 154
        Me.btnSoporteOperativo.LargeImageIndex = 43
        Me.btnSoporteOperativo.Name = "btnSoporteOperativo"
        Me.btnSoporteOperativo.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnAvisoDebito
        '
        Me.btnAvisoDebito.Caption = "Aviso de Débito"
        Me.btnAvisoDebito.Id = 155
        Me.btnAvisoDebito.ImageIndex = 17
        Me.btnAvisoDebito.Name = "btnAvisoDebito"
        '
        'btnAvisoCredito
        '
        Me.btnAvisoCredito.Caption = "Aviso de Crédito"
        Me.btnAvisoCredito.Id = 156
        Me.btnAvisoCredito.ImageIndex = 17
        Me.btnAvisoCredito.Name = "btnAvisoCredito"
        '
        'btnAvisoDebitoCompras
        '
        Me.btnAvisoDebitoCompras.Caption = "Aviso de Débito"
        Me.btnAvisoDebitoCompras.Id = 157
        Me.btnAvisoDebitoCompras.ImageIndex = 17
        Me.btnAvisoDebitoCompras.Name = "btnAvisoDebitoCompras"
        '
        'btnAvisoCreditoCompras
        '
        Me.btnAvisoCreditoCompras.Caption = "Aviso de Crédito"
        Me.btnAvisoCreditoCompras.Id = 158
        Me.btnAvisoCreditoCompras.ImageIndex = 17
        Me.btnAvisoCreditoCompras.Name = "btnAvisoCreditoCompras"
        '
        'btnVencimOT
        '
        Me.btnVencimOT.Caption = "Control Vencimientos OT"
        Me.btnVencimOT.Id = 159
        Me.btnVencimOT.LargeImageIndex = 73
        Me.btnVencimOT.Name = "btnVencimOT"
        '
        'btnTesting
        '
        Me.btnTesting.Caption = "Testing"
        Me.btnTesting.Id = 160
        Me.btnTesting.LargeImageIndex = 45
        Me.btnTesting.Name = "btnTesting"
        '
        'btnAlarmas
        '
        Me.btnAlarmas.Caption = "Alarmas"
        Me.btnAlarmas.Id = 161
        Me.btnAlarmas.LargeImageIndex = 53
        Me.btnAlarmas.Name = "btnAlarmas"
        '
        'btnAddAlarma
        '
        Me.btnAddAlarma.Caption = "Nueva"
        Me.btnAddAlarma.Id = 162
        Me.btnAddAlarma.ImageIndex = 2
        Me.btnAddAlarma.Name = "btnAddAlarma"
        '
        'btnDelAlarma
        '
        Me.btnDelAlarma.Caption = "Eliminar"
        Me.btnDelAlarma.Enabled = False
        Me.btnDelAlarma.Id = 163
        Me.btnDelAlarma.ImageIndex = 3
        Me.btnDelAlarma.Name = "btnDelAlarma"
        '
        'btnMovStock
        '
        Me.btnMovStock.Caption = "Consulta de Movimientos"
        Me.btnMovStock.Id = 164
        Me.btnMovStock.ImageIndex = 17
        Me.btnMovStock.Name = "btnMovStock"
        '
        'btnMovCajas
        '
        Me.btnMovCajas.Caption = "Movimientos de Cajas"
        Me.btnMovCajas.Id = 165
        Me.btnMovCajas.LargeImageIndex = 104
        Me.btnMovCajas.Name = "btnMovCajas"
        '
        'btnRecibosVentas
        '
        Me.btnRecibosVentas.Caption = "Recibo"
        Me.btnRecibosVentas.Id = 166
        Me.btnRecibosVentas.LargeImageIndex = 84
        Me.btnRecibosVentas.Name = "btnRecibosVentas"
        '
        'btnHistorialVehiculo
        '
        Me.btnHistorialVehiculo.Caption = "Ver Historial"
        Me.btnHistorialVehiculo.Id = 167
        Me.btnHistorialVehiculo.LargeImageIndex = 54
        Me.btnHistorialVehiculo.Name = "btnHistorialVehiculo"
    End Sub


End Class
