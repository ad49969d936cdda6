Partial Class PantallaPrincipal
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PantallaPrincipal))
        Dim AlertButton1 As DevExpress.XtraBars.Alerter.AlertButton = New DevExpress.XtraBars.Alerter.AlertButton()
        Dim AlertButton2 As DevExpress.XtraBars.Alerter.AlertButton = New DevExpress.XtraBars.Alerter.AlertButton()
        Dim AlertButton3 As DevExpress.XtraBars.Alerter.AlertButton = New DevExpress.XtraBars.Alerter.AlertButton()
        Dim AlertButton4 As DevExpress.XtraBars.Alerter.AlertButton = New DevExpress.XtraBars.Alerter.AlertButton()
        Dim NodoMenuPrincipal As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Menú Principal", 23, 23)
        Dim NodoProveedores As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Proveedores", 11, 11)
        Dim NodoAnularComprobanteCompras As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Anular Comprobante Compras", 11, 11)
        Dim NodoAnularOrdenPago As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Anular Orden de Pago", 11, 11)
        Dim NodoAnularAvisosCompras As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Anular Avisos de Crédito / Débito Compras", 11, 11)
        Dim NodoComprobantesCompras As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Comprobantes Compras", 9, 9, New System.Windows.Forms.TreeNode() {NodoAnularComprobanteCompras, NodoAnularOrdenPago, NodoAnularAvisosCompras})
        Dim NodoCompras As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Compras", 9, 9, New System.Windows.Forms.TreeNode() {NodoProveedores, NodoComprobantesCompras})
        Dim NodoClientes As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Clientes", 11, 11)
        Dim NodoAnularComprobanteVentas As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Anular Comprobante Ventas", 11, 11)
        Dim NodoAnularRecibo As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Anular Recibo", 11, 11)
        Dim NodoAnularAvisosVentas As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Anular Avisos de Crédito / Débito Ventas", 11, 11)
        Dim NodoComprobantesVentas As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Comprobantes Ventas", 9, 9, New System.Windows.Forms.TreeNode() {NodoAnularComprobanteVentas, NodoAnularRecibo, NodoAnularAvisosVentas})
        Dim NodoVentas As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ventas", 9, 9, New System.Windows.Forms.TreeNode() {NodoClientes, NodoComprobantesVentas})
        Dim NodoArticulos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Articulos", 11, 11)
        Dim NodoDepositos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Depósitos", 11, 11)
        Dim NodoRubros As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Rubros")
        Dim NodoSubrubros As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Subrubros", 11, 11)
        Dim NodoMarcas As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Marcas", 11, 11)
        Dim NodoModelos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Modelos", 11, 11)
        Dim NodoUnidadesMedidaStock As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unidades de Medida", 11, 11)
        Dim NodoTablasStock As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tablas", 9, 9, New System.Windows.Forms.TreeNode() {NodoArticulos, NodoDepositos, NodoRubros, NodoSubrubros, NodoMarcas, NodoModelos, NodoUnidadesMedidaStock})
        Dim NodoCargaInicial As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Carga Inicial", 0, 0)
        Dim NodoIngresosStock As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ingresos de Stock", 14, 14)
        Dim NodoEgresosStock As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Egresos de Stock", 14, 14)
        Dim NodoTransferencias As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Transferencias entre Depósitos", 0, 0)
        Dim NodoAjustesInventario As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ajustes de Inventario", 0, 0)
        Dim NodoConsultaMovimientos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Consulta de Movimientos", 22, 22)
        Dim NodoAnularComprobanteStock As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Anular Comprobante de Stock", 24, 24)
        Dim NodoListadoAnulados As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Listado de Comprobantes Anulados", 17, 17)
        Dim NodoRegistroAnulaciones As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Registro de Anulaciones", 9, 9, New System.Windows.Forms.TreeNode() {NodoAnularComprobanteStock, NodoListadoAnulados})
        Dim NodoMovimientos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Movimientos", 9, 9, New System.Windows.Forms.TreeNode() {NodoCargaInicial, NodoIngresosStock, NodoEgresosStock, NodoTransferencias, NodoAjustesInventario, NodoConsultaMovimientos, NodoRegistroAnulaciones})
        Dim NodoRptMovimientosStock As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Movimientos Stock", 17, 17)
        Dim NodoListadoArticulos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Listado de Artículos", 17, 17)
        Dim NodoStockFaltante As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Faltante", 17, 17)
        Dim NodoStockValorizado As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Valorizado", 17, 17)
        Dim NodoArticulosPPM As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Artículos en PPM", 17, 17)
        Dim NodoStockSinDetallar As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Sin Detallar", 17, 17)
        Dim NodoListaPreciosRubro As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Lista de Precios agrupado por Rubro", 17, 17)
        Dim NodoKardex As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Kardex", 17, 17)
        Dim NodoReportesStock As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reportes", 9, 9, New System.Windows.Forms.TreeNode() {NodoRptMovimientosStock, NodoListadoArticulos, NodoStockFaltante, NodoStockValorizado, NodoArticulosPPM, NodoStockSinDetallar, NodoListaPreciosRubro, NodoKardex})
        Dim NodoRecomposicionSaldos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Recomposición de Saldos", 11, 11)
        Dim NodoAjustesPrecios As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ajustes de Precios", 11, 11)
        Dim NodoCargaMercaderia As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Carga de Mercadería", 11, 11)
        Dim NodoProcesosPeriodicos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Procesos Períodicos", 9, 9, New System.Windows.Forms.TreeNode() {NodoRecomposicionSaldos, NodoAjustesPrecios, NodoCargaMercaderia})
        Dim NodoStock As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock", 9, 9, New System.Windows.Forms.TreeNode() {NodoTablasStock, NodoMovimientos, NodoReportesStock, NodoProcesosPeriodicos})
        Dim NodoMovimientosCaja As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Movimientos de Caja", 11, 11)
        Dim NodoCuentasCaja As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cuentas de Caja", 11, 11)
        Dim NodoBancos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bancos", 11, 11)
        Dim NodoTipoCuentasBancarias As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tipo de Cuentas Bancarias", 11, 11)
        Dim NodoChequeras As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Chequeras", 11, 11)
        Dim NodoTitularBancoPropio As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Titular Banco Propio", 11, 11)
        Dim NodoConceptosBancos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Conceptos Bancos", 11, 11)
        Dim NodoTipoRetenciones As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tipo de Retenciones", 11, 11)
        Dim NodoRecibos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Recibos", 9, 9, New System.Windows.Forms.TreeNode() {NodoTipoRetenciones})
        Dim NodoTablasCajaBancos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tablas Caja y Bancos", 9, 9, New System.Windows.Forms.TreeNode() {NodoCuentasCaja, NodoBancos, NodoTipoCuentasBancarias, NodoChequeras, NodoTitularBancoPropio, NodoConceptosBancos, NodoRecibos})
        Dim NodoCajaBancos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Caja y Bancos", 9, 9, New System.Windows.Forms.TreeNode() {NodoMovimientosCaja, NodoTablasCajaBancos})
        Dim NodoTasasIva As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tasas de Iva", 11, 11)
        Dim NodoTablasImpuestos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tablas Impuestos", 9, 9, New System.Windows.Forms.TreeNode() {NodoTasasIva})
        Dim NodoLocalidades As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Localidades", 11, 11)
        Dim NodoPaises As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Paises", 11, 11)
        Dim NodoProvincias As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Provincias", 11, 11)
        Dim NodoContactos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Contactos", 11, 11)
        Dim NodoCategoriasContacto As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Categorías de Contacto", 11, 11)
        Dim NodoTiposDocumento As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tipos de Documento", 11, 11)
        Dim NodoCategoriasProveedores As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Categorías Proveedores")
        Dim NodoUnidadesMedida As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unidades de Medida")
        Dim NodoTarjetasCredito As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tarjetas de Crédito", 11, 11)
        Dim NodoTransportes As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Transportes", 11, 11)
        Dim NodoViajantes As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Viajantes", 11, 11)
        Dim NodoTablasGenerales As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tablas", 9, 9, New System.Windows.Forms.TreeNode() {NodoTablasImpuestos, NodoLocalidades, NodoPaises, NodoProvincias, NodoContactos, NodoCategoriasContacto, NodoTiposDocumento, NodoCategoriasProveedores, NodoUnidadesMedida, NodoTarjetasCredito, NodoTransportes, NodoViajantes})
        Dim NodoCentrosCosto As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Centros de Costo", 11, 11)
        Dim NodoPlanCuentas As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Plan de Cuentas", 11, 11)
        Dim NodoConceptosCentroCostos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Conceptos Centro Costos", 11, 11)
        Dim NodoTablasContabilidad As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tablas Contabilidad", 9, 9, New System.Windows.Forms.TreeNode() {NodoConceptosCentroCostos})
        Dim NodoSistemaContable As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sistema Contable", 9, 9, New System.Windows.Forms.TreeNode() {NodoCentrosCosto, NodoPlanCuentas, NodoTablasContabilidad})
        Dim NodoRetencionesIBEmitidas As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Retenciones IB Emitidas", 17, 17)
        Dim NodoPercepcionesCompras As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Percepciones por Compras", 17, 17)
        Dim NodoRptCompras As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("RPT Compras", 9, 9, New System.Windows.Forms.TreeNode() {NodoRetencionesIBEmitidas, NodoPercepcionesCompras})
        Dim NodoPercepcionesVentas As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Percepciones por Ventas", 17, 17)
        Dim NodoRetencionesSufridas As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Retenciones Sufridas", 17, 17)
        Dim NodoRptVentas As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("RPT Ventas", 9, 9, New System.Windows.Forms.TreeNode() {NodoPercepcionesVentas, NodoRetencionesSufridas})
        Dim NodoRptCaja As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Caja", 17, 17)
        Dim NodoMovimientosBancarios As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Movimientos Bancarios", 17, 17)
        Dim NodoCanjeValores As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Canje de Valores", 17, 17)
        Dim NodoChequesCartera As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cheques en Cartera", 17, 17)
        Dim NodoChequesRechazados As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cheques Rechazados", 17, 17)
        Dim NodoChequesDepositados As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cheques Depositados pendientes de acreditar", 17, 17)
        Dim NodoChequesAcreditados As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cheques Acreditados", 17, 17)
        Dim NodoChequesEndosados As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cheques Endosados", 17, 17)
        Dim NodoChequesCanjeados As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cheques Canjeados", 17, 17)
        Dim NodoValoresTerceros As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Valores de Terceros", 9, 9, New System.Windows.Forms.TreeNode() {NodoChequesCartera, NodoChequesRechazados, NodoChequesDepositados, NodoChequesAcreditados, NodoChequesEndosados, NodoChequesCanjeados})
        Dim NodoChequesEmitidos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cheques Emitidos", 17, 17)
        Dim NodoChequesRechazadosPropios As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cheques Rechazados Propios", 17, 17)
        Dim NodoValoresPropios As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Valores Propios", 9, 9, New System.Windows.Forms.TreeNode() {NodoChequesEmitidos, NodoChequesRechazadosPropios})
        Dim NodoRptCajaBancos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("RPT Caja y Bancos", 9, 9, New System.Windows.Forms.TreeNode() {NodoRptCaja, NodoMovimientosBancarios, NodoCanjeValores, NodoValoresTerceros, NodoValoresPropios})
        Dim NodoFlujoIngresosEgresos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Flujo Ingresos/Egresos", 17, 17)
        Dim NodoRptContabilidad As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("RPT Contabilidad", 9, 9, New System.Windows.Forms.TreeNode() {NodoFlujoIngresosEgresos})
        Dim NodoPercepcionesIBTxt As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Percepciones IB Percibidas [txt]", 15, 15)
        Dim NodoRetencionesIBTxt As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Retenciones IB Emitidas [txt]", 15, 15)
        Dim NodoRptArba As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("RPT ARBA", 9, 9, New System.Windows.Forms.TreeNode() {NodoPercepcionesIBTxt, NodoRetencionesIBTxt})
        Dim NodoRegimenInformacion As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Régimen Información Compras y Ventas RG.3685")
        Dim NodoRptAfip As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("RPT AFIP", 9, 9, New System.Windows.Forms.TreeNode() {NodoRegimenInformacion})
        Dim NodoReportesAdministracion As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reportes", New System.Windows.Forms.TreeNode() {NodoRptCompras, NodoRptVentas, NodoRptCajaBancos, NodoRptContabilidad, NodoRptArba, NodoRptAfip})
        Dim NodoConsultarCAE As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Consultar CAE", 11, 11)
        Dim NodoSolicitarCAE As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Solicitar", 11, 11)
        Dim NodoCAE As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("C.A.E.", 9, 9, New System.Windows.Forms.TreeNode() {NodoConsultarCAE, NodoSolicitarCAE})
        Dim NodoEnvioComprobantes As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Envío de Comprobantes Electrónicos", 11, 11)
        Dim NodoCorreoElectronico As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Correo Electrónico", 9, 9, New System.Windows.Forms.TreeNode() {NodoEnvioComprobantes})
        Dim NodoParametrizacionAfip As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Parametrización A.F.I.P.", 11, 11)
        Dim NodoTestCertificado As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Test Certificado Digital")
        Dim NodoHerramientasFE As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Herramientas", 9, 9, New System.Windows.Forms.TreeNode() {NodoParametrizacionAfip, NodoTestCertificado})
        Dim NodoFacturacionElectronica As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación Electrónica", 9, 9, New System.Windows.Forms.TreeNode() {NodoCAE, NodoCorreoElectronico, NodoHerramientasFE})
        Dim NodoRetencionGanancias As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tabla Retención de Ganancias", 11, 11)
        Dim NodoAfip As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("AFIP", 9, 9, New System.Windows.Forms.TreeNode() {NodoRetencionGanancias})
        Dim NodoParametrizacion As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Parametrización", 9, 9, New System.Windows.Forms.TreeNode() {NodoAfip})
        Dim NodoImportarPadron As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Importar Padrón IB Pcia.", 11, 11)
        Dim NodoHerramientasAdministracion As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Herramientas", 9, 9, New System.Windows.Forms.TreeNode() {NodoImportarPadron})
        Dim NodoAdministracionGeneral As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Administración General", 13, 13, New System.Windows.Forms.TreeNode() {NodoCompras, NodoVentas, NodoStock, NodoCajaBancos, NodoTablasGenerales, NodoSistemaContable, NodoReportesAdministracion, NodoFacturacionElectronica, NodoParametrizacion, NodoHerramientasAdministracion})
        Dim NodoVehiculos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vehículos", 11, 11)
        Dim NodoMarcasVehiculos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Marcas Vehículos", 11, 11)
        Dim NodoModelosVehiculos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Modelos Vehículos", 11, 11)
        Dim NodoVersionesVehiculos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Versiones Vehículos", 11, 11)
        Dim NodoColoresVehiculos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Colores Vehículos", 11, 11)
        Dim NodoVehiculosEstructura As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vehículos Estructura", 11, 11)
        Dim NodoGestionVehiculos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gestión Vehículos", 9, 9, New System.Windows.Forms.TreeNode() {NodoVehiculos, NodoMarcasVehiculos, NodoModelosVehiculos, NodoVersionesVehiculos, NodoColoresVehiculos, NodoVehiculosEstructura})
        Dim NodoPresupuestos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Presupuestos", 11, 11)
        Dim NodoCausasOR As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Causas OR", 11, 11)
        Dim NodoAcciones As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acciones", 11, 11)
        Dim NodoEstadosPresupuesto As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Estados Presupuesto", 11, 11)
        Dim NodoGestionPresupuestos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gestión Presupuestos", 9, 9, New System.Windows.Forms.TreeNode() {NodoPresupuestos, NodoCausasOR, NodoAcciones, NodoEstadosPresupuesto})
        Dim NodoTurnos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Turnos", 11, 11)
        Dim NodoGestionTurnos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gestión Turnos", 9, 9, New System.Windows.Forms.TreeNode() {NodoTurnos})
        Dim NodoOrdenesTrabajo As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ordenes de Trabajo", 11, 11)
        Dim NodoChapistas As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Chapistas", 11, 11)
        Dim NodoPintores As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pintores", 11, 11)
        Dim NodoEstadosOrdenesTrabajo As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Estados Ordenes de Trabajo", 11, 11)
        Dim NodoRepuestosPendientes As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Repuestos Pendientes", 11, 11)
        Dim NodoControlVencimientosOT As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Control Vencimientos OT", 11, 11)
        Dim NodoOperarios As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Operarios", 11, 11)
        Dim NodoEspecialidadesOperario As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Especialidades Operario", 11, 11)
        Dim NodoUnidadesTiempo As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unidades de Tiempo", 11, 11)
        Dim NodoGestionServicios As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gestión Servicios", 9, 9, New System.Windows.Forms.TreeNode() {NodoOperarios, NodoEspecialidadesOperario, NodoUnidadesTiempo})
        Dim NodoGestionOrdenesTrabajo As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gestión Ordenes Trabajo", 9, 9, New System.Windows.Forms.TreeNode() {NodoOrdenesTrabajo, NodoChapistas, NodoPintores, NodoEstadosOrdenesTrabajo, NodoRepuestosPendientes, NodoControlVencimientosOT, NodoGestionServicios})
        Dim NodoPeritos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Peritos", 11, 11)
        Dim NodoAgencias As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Agencias", 11, 11)
        Dim NodoGestionAdicionales As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gestión Adicionales Facturación", 9, 9, New System.Windows.Forms.TreeNode() {NodoPeritos, NodoAgencias})
        Dim NodoPanosPintor As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Paños por Pintor", 17, 17)
        Dim NodoDiasTaltedex As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Días Taltedex por Chapista", 17, 17)
        Dim NodoProductividadOperario As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Productividad por Operario", 17, 17)
        Dim NodoReportesOT As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reportes OT", 11, 11, New System.Windows.Forms.TreeNode() {NodoPanosPintor, NodoDiasTaltedex, NodoProductividadOperario})
        Dim NodoRepuestosExistencia As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Repuestos con Existencia", 17, 17)
        Dim NodoStockValorizadoSimple As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Valorizado Simple", 17, 17)
        Dim NodoReportesStockTaller As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reportes Stock", 11, 11, New System.Windows.Forms.TreeNode() {NodoRepuestosExistencia, NodoStockValorizadoSimple})
        Dim NodoVentasRepuestos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ventas Repuestos / Servicios")
        Dim NodoReportesTaller As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reportes Taller", 9, 9, New System.Windows.Forms.TreeNode() {NodoReportesOT, NodoReportesStockTaller, NodoVentasRepuestos})
        Dim NodoGestionTaller As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gestión Taller", 13, 13, New System.Windows.Forms.TreeNode() {NodoGestionVehiculos, NodoGestionPresupuestos, NodoGestionTurnos, NodoGestionOrdenesTrabajo, NodoGestionAdicionales, NodoReportesTaller})
        Dim NodoReportesInformes As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reportes e Informes", 17, 17)
        Dim NodoEmpresas As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Empresas", 11, 11)
        Dim NodoSucursales As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sucursales", 11, 11)
        Dim NodoGestionUsuarios As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gestión Usuarios", 11, 11)
        Dim NodoCategoriasUsuarios As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Categorías Usuarios", 11, 11)
        Dim NodoPerfilesUsuarios As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Perfiles Usuarios", 11, 11)
        Dim NodoUsuarios As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Usuarios", 9, 9, New System.Windows.Forms.TreeNode() {NodoGestionUsuarios, NodoCategoriasUsuarios, NodoPerfilesUsuarios})
        Dim NodoEmpresaCAI As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Empresa-CAI", 11, 11)
        Dim NodoParametrosSistema As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Parámetros Sistema", 11, 11)
        Dim NodoSetearPreOtFac As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Setear Pre Ot Fac")
        Dim NodoDepurarArticulos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Depurar base de Artículos")
        Dim NodoSetearCostoOt As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Setear Costo Ot")
        Dim NodoHerramientasSistema As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Herramientas", 9, 9, New System.Windows.Forms.TreeNode() {NodoSetearPreOtFac, NodoDepurarArticulos, NodoSetearCostoOt})
        Dim NodoSistema As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sistema", 13, 13, New System.Windows.Forms.TreeNode() {NodoEmpresas, NodoSucursales, NodoUsuarios, NodoEmpresaCAI, NodoParametrosSistema, NodoHerramientasSistema})
        Dim NodoSalir As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Salir", 24, 24)
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SincronizarRaltatoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.alertControl1 = New DevExpress.XtraBars.Alerter.AlertControl(Me.components)
        Me.imageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.TimerPING = New System.Windows.Forms.Timer(Me.components)
        Me.BARRA_STATUS = New System.Windows.Forms.StatusStrip()
        Me.DatosServer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FechayHora = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLicencia = New System.Windows.Forms.ToolStripStatusLabel()
        Me.imageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListARBOL = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.splitter1 = New DevExpress.XtraEditors.SplitterControl()
        Me.navBarControl1 = New DevExpress.XtraNavBar.NavBarControl()
        Me.navBarGroup7 = New DevExpress.XtraNavBar.NavBarGroup()
        Me.navBarGroupControlContainer3 = New DevExpress.XtraNavBar.NavBarGroupControlContainer()
        Me.ARBOL_MENU = New System.Windows.Forms.TreeView()
        Me.navBarItem1 = New DevExpress.XtraNavBar.NavBarItem()
        Me.navBarItem2 = New DevExpress.XtraNavBar.NavBarItem()
        Me.navBarItem3 = New DevExpress.XtraNavBar.NavBarItem()
        Me.navBarItem4 = New DevExpress.XtraNavBar.NavBarItem()
        Me.NavBarItem5 = New DevExpress.XtraNavBar.NavBarItem()
        Me.NavBarItem6 = New DevExpress.XtraNavBar.NavBarItem()
        Me.ApplicationMenu1 = New DevExpress.XtraBars.Ribbon.ApplicationMenu(Me.components)
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.ImageListMENU16x16 = New System.Windows.Forms.ImageList(Me.components)
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.RegistroLicencia = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem12 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem13 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem16 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem17 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem18 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem19 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnBACKUP = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem21 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem23 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem24 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem25 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem26 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem27 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem22 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem28 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem29 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem30 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem31 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem32 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem20 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem33 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem34 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCargaComprobantes = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCobroProveedores = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLibroIvaCompras = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem38 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem39 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem40 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem41 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPRE = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPED = New DevExpress.XtraBars.BarButtonItem()
        Me.btnIVAVENTAS = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem48 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem49 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem50 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem51 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRemito = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem53 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAjustePrecios = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem56 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRecibo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOP = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInicioCajaDiaria = New DevExpress.XtraBars.BarButtonItem()
        Me.AccionesCaja = New DevExpress.XtraBars.BarListItem()
        Me.ReportesCaja = New DevExpress.XtraBars.BarListItem()
        Me.btnBancos = New DevExpress.XtraBars.BarButtonItem()
        Me.AccionesBancos = New DevExpress.XtraBars.BarListItem()
        Me.btnValoresTerceros = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPlanDeCuentas = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem63 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem64 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInformesContables = New DevExpress.XtraBars.BarListItem()
        Me.txtFechaCot = New DevExpress.XtraBars.BarStaticItem()
        Me.txtHoraCot = New DevExpress.XtraBars.BarStaticItem()
        Me.txtValorCot = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem65 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAlquileres = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddAlquiler = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelAlquileres = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem59 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem66 = New DevExpress.XtraBars.BarButtonItem()
        Me.BtnEquiposAlquilados = New DevExpress.XtraBars.BarButtonItem()
        Me.btnConsultaComprobantes = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem35 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCargaComprobantesItem = New DevExpress.XtraBars.BarButtonItem()
        Me.btnIngresarVenta = New DevExpress.XtraBars.BarButtonItem()
        Me.btnIngresarVentaItem = New DevExpress.XtraBars.BarButtonItem()
        Me.btnListasPrecios = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLinkFtp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnConsultaPresupuestos = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem37 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCerrPerIVA1 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCerrPerIVA2 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAjusArtLista = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRemitos = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChequesPropios = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChequeras = New DevExpress.XtraBars.BarButtonItem()
        Me.ReportesBancos = New DevExpress.XtraBars.BarListItem()
        Me.btnCanjeValores = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCompCompras = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCompVentas = New DevExpress.XtraBars.BarButtonItem()
        Me.btnVehiculos = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddVehiculo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelVehiculo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPresupuestos = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOT = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddOT = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelOT = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelPre = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddPre = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReportesFiscales = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTurnos = New DevExpress.XtraBars.BarButtonItem()
        Me.btnImprimirTurnos = New DevExpress.XtraBars.BarButtonItem()
        Me.btnImportarPadron = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFacManual = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSaldosPendientes = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSaldosPendientesProv = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRepPend = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRepTallAsoc = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSoporteOperativo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAvisoDebito = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAvisoCredito = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAvisoDebitoCompras = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAvisoCreditoCompras = New DevExpress.XtraBars.BarButtonItem()
        Me.btnVencimOT = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTesting = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAlarmas = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddAlarma = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelAlarma = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMovStock = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMovCajas = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRecibosVentas = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHistorialVehiculo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnVarTaller = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelRem = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddRem = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPaqueteReparaciones = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddPaquete = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelPaquete = New DevExpress.XtraBars.BarButtonItem()
        Me.btnComposicionSaldos = New DevExpress.XtraBars.BarButtonItem()
        Me.btnComposicionSaldosClientes = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGenerarListaPrecios = New DevExpress.XtraBars.BarButtonItem()
        Me.btnItemNoInventario = New DevExpress.XtraBars.BarButtonItem()
        Me.btnItemInventario = New DevExpress.XtraBars.BarButtonItem()
        Me.btnItemManoDeObra = New DevExpress.XtraBars.BarButtonItem()
        Me.btnItemOtros = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTableroCompras = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTableroVentas = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTableroStock = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRptPersonales = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDepurarPresupuestosVencidos = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPedidos = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddPedido = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelPedido = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNPD = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMercaderiaTransito = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCargaDeMercaderia = New DevExpress.XtraBars.BarButtonItem()
        Me.btnConsultaRecibos = New DevExpress.XtraBars.BarButtonItem()
        Me.btnConsultaOP = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPRO = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSyncWsPro = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPanelOT = New DevExpress.XtraBars.BarButtonItem()
        Me.btnImprimeOrdenesPendientes = New DevExpress.XtraBars.BarButtonItem()
        Me.btnProformaBlanco = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPeritajeBlanco = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSegRepuestos = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReportesEstadisticos = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReportesGenerales = New DevExpress.XtraBars.BarButtonItem()
        Me.btnItemServicios = New DevExpress.XtraBars.BarButtonItem()
        Me.btnItemMecanica = New DevExpress.XtraBars.BarButtonItem()
        Me.btnControlCtaCte = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSyncWsInspeccion = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInspeccion = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem43 = New DevExpress.XtraBars.BarButtonItem()
        Me.ImageListMENU32x32 = New System.Windows.Forms.ImageList(Me.components)
        Me.RibbonPageCategory1 = New DevExpress.XtraBars.Ribbon.RibbonPageCategory()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup9 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage4 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup10 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup13 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup32 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup14 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup11 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage5 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup15 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup16 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup27 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage8 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup18 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup19 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup20 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup21 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup22 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup25 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup26 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage9 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup23 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup24 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageCategory3 = New DevExpress.XtraBars.Ribbon.RibbonPageCategory()
        Me.RibbonPage7 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup28 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage12 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup12 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage13 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup34 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup37 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage10 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup29 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage11 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup30 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup31 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage6 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup33 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageCategory4 = New DevExpress.XtraBars.Ribbon.RibbonPageCategory()
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup35 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupREPORTESSALIDA = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.CotizaciónDolar = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupAlarmas = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup17 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage3 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupTesting = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup36 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.TimerIP = New System.Windows.Forms.Timer(Me.components)
        Me.TimerLICENCIA = New System.Windows.Forms.Timer(Me.components)
        Me.TimerTAS = New System.Windows.Forms.Timer(Me.components)
        Me.RibbonPageCategory2 = New DevExpress.XtraBars.Ribbon.RibbonPageCategory()
        Me.BarListItem1 = New DevExpress.XtraBars.BarListItem()
        Me.PanelControlLICENCIA = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControlLICENCIA = New DevExpress.XtraEditors.LabelControl()
        Me.ImageList4 = New System.Windows.Forms.ImageList(Me.components)
        Me.BARRA_STATUS.SuspendLayout
        Me.pnlMain.SuspendLayout
        CType(Me.navBarControl1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.navBarControl1.SuspendLayout
        Me.navBarGroupControlContainer3.SuspendLayout
        CType(Me.ApplicationMenu1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RibbonControl1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PanelControlLICENCIA,System.ComponentModel.ISupportInitialize).BeginInit
        Me.PanelControlLICENCIA.SuspendLayout
        Me.SuspendLayout
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalirToolStripMenuItem})
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.ArchivoToolStripMenuItem.Text = "&Archivo"
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(96, 22)
        Me.SalirToolStripMenuItem.Text = "&Salir"
        '
        'SincronizarRaltatoToolStripMenuItem
        '
        Me.SincronizarRaltatoToolStripMenuItem.Name = "SincronizarRaltatoToolStripMenuItem"
        Me.SincronizarRaltatoToolStripMenuItem.Size = New System.Drawing.Size(107, 20)
        Me.SincronizarRaltatoToolStripMenuItem.Text = "Sincronizar Raltato"
        '
        'imageList1
        '
        Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.imageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.imageList1.Images.SetKeyName(0, "")
        Me.imageList1.Images.SetKeyName(1, "")
        Me.imageList1.Images.SetKeyName(2, "")
        Me.imageList1.Images.SetKeyName(3, "")
        Me.imageList1.Images.SetKeyName(4, "")
        Me.imageList1.Images.SetKeyName(5, "")
        Me.imageList1.Images.SetKeyName(6, "")
        Me.imageList1.Images.SetKeyName(7, "")
        '
        'AlertButton1
        '
        AlertButton1.Hint = "Flag Item"
        AlertButton1.ImageIndex = 0
        AlertButton1.Name = "Flag"
        AlertButton1.Style = DevExpress.XtraBars.Alerter.AlertButtonStyle.CheckButton
        '
        'AlertButton2
        '
        AlertButton2.Hint = "Mark as Read"
        AlertButton2.ImageDownIndex = 1
        AlertButton2.ImageIndex = 2
        AlertButton2.Name = "Read"
        AlertButton2.Style = DevExpress.XtraBars.Alerter.AlertButtonStyle.CheckButton
        '
        'AlertButton3
        '
        AlertButton3.Hint = "Open Attachment"
        AlertButton3.Name = "Attachment"
        '
        'AlertButton4
        '
        AlertButton4.Hint = "Delete Item"
        AlertButton4.Name = "Delete"
        '
        'alertControl1
        '
        Me.alertControl1.Buttons.Add(AlertButton1)
        Me.alertControl1.Buttons.Add(AlertButton2)
        Me.alertControl1.Buttons.Add(AlertButton3)
        Me.alertControl1.Buttons.Add(AlertButton4)
        '
        'imageList2
        '
        Me.imageList2.ImageStream = CType(resources.GetObject("imageList2.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.imageList2.TransparentColor = System.Drawing.Color.Magenta
        Me.imageList2.Images.SetKeyName(0, "")
        Me.imageList2.Images.SetKeyName(1, "")
        Me.imageList2.Images.SetKeyName(2, "")
        Me.imageList2.Images.SetKeyName(3, "")
        Me.imageList2.Images.SetKeyName(4, "")
        Me.imageList2.Images.SetKeyName(5, "")
        Me.imageList2.Images.SetKeyName(6, "")
        Me.imageList2.Images.SetKeyName(7, "")
        Me.imageList2.Images.SetKeyName(8, "")
        Me.imageList2.Images.SetKeyName(9, "")
        Me.imageList2.Images.SetKeyName(10, "")
        Me.imageList2.Images.SetKeyName(11, "")
        Me.imageList2.Images.SetKeyName(12, "")
        Me.imageList2.Images.SetKeyName(13, "")
        Me.imageList2.Images.SetKeyName(14, "")
        Me.imageList2.Images.SetKeyName(15, "")
        Me.imageList2.Images.SetKeyName(16, "Noleido16.png")
        '
        'TimerPING
        '
        Me.TimerPING.Enabled = true
        Me.TimerPING.Interval = 10000
        '
        'BARRA_STATUS
        '
        Me.BARRA_STATUS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatosServer, Me.FechayHora, Me.ToolStripStatusLicencia})
        Me.BARRA_STATUS.Location = New System.Drawing.Point(0, 526)
        Me.BARRA_STATUS.Name = "BARRA_STATUS"
        Me.BARRA_STATUS.Size = New System.Drawing.Size(1192, 22)
        Me.BARRA_STATUS.TabIndex = 12
        Me.BARRA_STATUS.Text = "StatusStrip1"
        '
        'DatosServer
        '
        Me.DatosServer.BackColor = System.Drawing.Color.Transparent
        Me.DatosServer.Name = "DatosServer"
        Me.DatosServer.Size = New System.Drawing.Size(121, 17)
        Me.DatosServer.Text = "ToolStripStatusLabel1"
        '
        'FechayHora
        '
        Me.FechayHora.BackColor = System.Drawing.Color.Transparent
        Me.FechayHora.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FechayHora.Name = "FechayHora"
        Me.FechayHora.Size = New System.Drawing.Size(70, 17)
        Me.FechayHora.Text = "FechayHora"
        '
        'ToolStripStatusLicencia
        '
        Me.ToolStripStatusLicencia.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLicencia.Name = "ToolStripStatusLicencia"
        Me.ToolStripStatusLicencia.Size = New System.Drawing.Size(0, 17)
        '
        'imageList3
        '
        Me.imageList3.ImageStream = CType(resources.GetObject("imageList3.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.imageList3.TransparentColor = System.Drawing.Color.Magenta
        Me.imageList3.Images.SetKeyName(0, "")
        Me.imageList3.Images.SetKeyName(1, "")
        '
        'ImageListARBOL
        '
        Me.ImageListARBOL.ImageStream = CType(resources.GetObject("ImageListARBOL.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageListARBOL.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListARBOL.Images.SetKeyName(0, "comment.png")
        Me.ImageListARBOL.Images.SetKeyName(1, "icono.ico")
        Me.ImageListARBOL.Images.SetKeyName(2, "object_04.ico")
        Me.ImageListARBOL.Images.SetKeyName(3, "home.ico")
        Me.ImageListARBOL.Images.SetKeyName(4, "user.ico")
        Me.ImageListARBOL.Images.SetKeyName(5, "charts01.ico")
        Me.ImageListARBOL.Images.SetKeyName(6, "zoom.ico")
        Me.ImageListARBOL.Images.SetKeyName(7, "arrow_right_down.ico")
        Me.ImageListARBOL.Images.SetKeyName(8, "kdb_table.png")
        Me.ImageListARBOL.Images.SetKeyName(9, "14_layer_lowerlayer.png")
        Me.ImageListARBOL.Images.SetKeyName(10, "14_layer_newlayer.png")
        Me.ImageListARBOL.Images.SetKeyName(11, "aim_away.png")
        Me.ImageListARBOL.Images.SetKeyName(12, "attach.png")
        Me.ImageListARBOL.Images.SetKeyName(13, "cell_edit.png")
        Me.ImageListARBOL.Images.SetKeyName(14, "colorman.png")
        Me.ImageListARBOL.Images.SetKeyName(15, "comment.png")
        Me.ImageListARBOL.Images.SetKeyName(16, "filenew.png")
        Me.ImageListARBOL.Images.SetKeyName(17, "fileprint.png")
        Me.ImageListARBOL.Images.SetKeyName(18, "folder_home.png")
        Me.ImageListARBOL.Images.SetKeyName(19, "14_layer_visible.png")
        Me.ImageListARBOL.Images.SetKeyName(20, "aim_offline.png")
        Me.ImageListARBOL.Images.SetKeyName(21, "folder.png")
        Me.ImageListARBOL.Images.SetKeyName(22, "14_layer_novisible.png")
        Me.ImageListARBOL.Images.SetKeyName(23, "cell_layout.png")
        Me.ImageListARBOL.Images.SetKeyName(24, "deletecell.png")
        Me.ImageListARBOL.Images.SetKeyName(25, "bandejaentrada16.png")
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(39,Byte),Integer), CType(CType(41,Byte),Integer))
        Me.pnlMain.Controls.Add(Me.SimpleButton1)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(246, 146)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(946, 380)
        Me.pnlMain.TabIndex = 25
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(36, 77)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(74, 34)
        Me.SimpleButton1.TabIndex = 27
        Me.SimpleButton1.Text = "correo"
        Me.SimpleButton1.Visible = false
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(160, 18)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(75, 44)
        Me.SimpleButton2.TabIndex = 29
        Me.SimpleButton2.Text = "solicitar"
        Me.SimpleButton2.Visible = false
        '
        'splitter1
        '
        Me.splitter1.Appearance.BackColor = System.Drawing.Color.DimGray
        Me.splitter1.Appearance.Options.UseBackColor = true
        Me.splitter1.Location = New System.Drawing.Point(241, 146)
        Me.splitter1.Name = "splitter1"
        Me.splitter1.Size = New System.Drawing.Size(5, 380)
        Me.splitter1.TabIndex = 24
        Me.splitter1.TabStop = false
        '
        'navBarControl1
        '
        Me.navBarControl1.ActiveGroup = Me.navBarGroup7
        Me.navBarControl1.AllowSelectedLink = true
        Me.navBarControl1.ContentButtonHint = Nothing
        Me.navBarControl1.Controls.Add(Me.navBarGroupControlContainer3)
        Me.navBarControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.navBarControl1.EachGroupHasSelectedLink = true
        Me.navBarControl1.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.navBarGroup7})
        Me.navBarControl1.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.navBarItem1, Me.navBarItem2, Me.navBarItem3, Me.navBarItem4, Me.NavBarItem5, Me.NavBarItem6})
        Me.navBarControl1.LargeImages = Me.imageList1
        Me.navBarControl1.Location = New System.Drawing.Point(0, 146)
        Me.navBarControl1.LookAndFeel.SkinName = "Office 2010 Black"
        Me.navBarControl1.LookAndFeel.UseDefaultLookAndFeel = false
        Me.navBarControl1.Name = "navBarControl1"
        Me.navBarControl1.NavigationPaneGroupClientHeight = 160
        Me.navBarControl1.NavigationPaneMaxVisibleGroups = 5
        Me.navBarControl1.OptionsNavPane.ExpandedWidth = 241
        Me.navBarControl1.PaintStyleKind = DevExpress.XtraNavBar.NavBarViewKind.NavigationPane
        Me.navBarControl1.Size = New System.Drawing.Size(241, 380)
        Me.navBarControl1.SmallImages = Me.imageList2
        Me.navBarControl1.TabIndex = 23
        Me.navBarControl1.Text = "navBarControl1"
        Me.navBarControl1.View = New DevExpress.XtraNavBar.ViewInfo.StandardSkinNavigationPaneViewInfoRegistrator("DevExpress Dark Style")
        '
        'navBarGroup7
        '
        Me.navBarGroup7.Caption = "Menú Principal"
        Me.navBarGroup7.ControlContainer = Me.navBarGroupControlContainer3
        Me.navBarGroup7.DragDropFlags = DevExpress.XtraNavBar.NavBarDragDrop.None
        Me.navBarGroup7.Expanded = true
        Me.navBarGroup7.GroupCaptionUseImage = DevExpress.XtraNavBar.NavBarImage.Large
        Me.navBarGroup7.GroupClientHeight = 376
        Me.navBarGroup7.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.navBarGroup7.LargeImageIndex = 2
        Me.navBarGroup7.Name = "navBarGroup7"
        Me.navBarGroup7.SmallImageIndex = 2
        '
        'navBarGroupControlContainer3
        '
        Me.navBarGroupControlContainer3.Controls.Add(Me.SimpleButton2)
        Me.navBarGroupControlContainer3.Controls.Add(Me.ARBOL_MENU)
        Me.navBarGroupControlContainer3.Name = "navBarGroupControlContainer3"
        Me.navBarGroupControlContainer3.Size = New System.Drawing.Size(241, 305)
        Me.navBarGroupControlContainer3.TabIndex = 2
        '
        'ARBOL_MENU
        '
        Me.ARBOL_MENU.BackColor = System.Drawing.Color.DimGray
        Me.ARBOL_MENU.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ARBOL_MENU.Cursor = System.Windows.Forms.Cursors.Default
        Me.ARBOL_MENU.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ARBOL_MENU.ForeColor = System.Drawing.Color.White
        Me.ARBOL_MENU.FullRowSelect = true
        Me.ARBOL_MENU.ImageIndex = 0
        Me.ARBOL_MENU.ImageList = Me.ImageListARBOL
        Me.ARBOL_MENU.Location = New System.Drawing.Point(0, 0)
        Me.ARBOL_MENU.Name = "ARBOL_MENU"
        NodoMenuPrincipal.ImageIndex = 23
        NodoMenuPrincipal.Name = "Nodo0"
        NodoMenuPrincipal.SelectedImageIndex = 23
        NodoMenuPrincipal.Text = "Menú Principal"
        NodoProveedores.ImageIndex = 11
        NodoProveedores.Name = "Proveedores"
        NodoProveedores.SelectedImageIndex = 11
        NodoProveedores.Text = "Proveedores"
        NodoAnularComprobanteCompras.ImageIndex = 11
        NodoAnularComprobanteCompras.Name = "Anular Comprobante Compras"
        NodoAnularComprobanteCompras.SelectedImageIndex = 11
        NodoAnularComprobanteCompras.Text = "Anular Comprobante Compras"
        NodoAnularOrdenPago.ImageIndex = 11
        NodoAnularOrdenPago.Name = "Anular Orden de Pago"
        NodoAnularOrdenPago.SelectedImageIndex = 11
        NodoAnularOrdenPago.Text = "Anular Orden de Pago"
        NodoAnularAvisosCompras.ImageIndex = 11
        NodoAnularAvisosCompras.Name = "Anular Avisos de Crédito / Débito Compras"
        NodoAnularAvisosCompras.SelectedImageIndex = 11
        NodoAnularAvisosCompras.Text = "Anular Avisos de Crédito / Débito Compras"
        NodoComprobantesCompras.ImageIndex = 9
        NodoComprobantesCompras.Name = "Comprobantes Compras"
        NodoComprobantesCompras.SelectedImageIndex = 9
        NodoComprobantesCompras.Text = "Comprobantes Compras"
        NodoCompras.ImageIndex = 9
        NodoCompras.Name = "Compras"
        NodoCompras.SelectedImageIndex = 9
        NodoCompras.Text = "Compras"
        NodoClientes.ImageIndex = 11
        NodoClientes.Name = "Clientes"
        NodoClientes.SelectedImageIndex = 11
        NodoClientes.Text = "Clientes"
        NodoAnularComprobanteVentas.ImageIndex = 11
        NodoAnularComprobanteVentas.Name = "Anular Comprobante Ventas"
        NodoAnularComprobanteVentas.SelectedImageIndex = 11
        NodoAnularComprobanteVentas.Text = "Anular Comprobante Ventas"
        NodoAnularRecibo.ImageIndex = 11
        NodoAnularRecibo.Name = "Anular Recibo"
        NodoAnularRecibo.SelectedImageIndex = 11
        NodoAnularRecibo.Text = "Anular Recibo"
        NodoAnularAvisosVentas.ImageIndex = 11
        NodoAnularAvisosVentas.Name = "Anular Avisos de Crédito / Débito Ventas"
        NodoAnularAvisosVentas.SelectedImageIndex = 11
        NodoAnularAvisosVentas.Text = "Anular Avisos de Crédito / Débito Ventas"
        NodoComprobantesVentas.ImageIndex = 9
        NodoComprobantesVentas.Name = "Comprobantes Ventas"
        NodoComprobantesVentas.SelectedImageIndex = 9
        NodoComprobantesVentas.Text = "Comprobantes Ventas"
        NodoVentas.ImageIndex = 9
        NodoVentas.Name = "Ventas"
        NodoVentas.SelectedImageIndex = 9
        NodoVentas.Text = "Ventas"
        NodoArticulos.ImageIndex = 11
        NodoArticulos.Name = "Articulos"
        NodoArticulos.SelectedImageIndex = 11
        NodoArticulos.Text = "Articulos"
        NodoDepositos.ImageIndex = 11
        NodoDepositos.Name = "Depósitos"
        NodoDepositos.SelectedImageIndex = 11
        NodoDepositos.Text = "Depósitos"
        NodoRubros.ImageKey = "aim_away.png"
        NodoRubros.Name = "Rubros"
        NodoRubros.SelectedImageIndex = 11
        NodoRubros.Text = "Rubros"
        NodoSubrubros.ImageIndex = 11
        NodoSubrubros.Name = "Subrubros"
        NodoSubrubros.SelectedImageIndex = 11
        NodoSubrubros.Text = "Subrubros"
        NodoMarcas.ImageIndex = 11
        NodoMarcas.Name = "Marcas"
        NodoMarcas.SelectedImageIndex = 11
        NodoMarcas.Text = "Marcas"
        NodoModelos.ImageIndex = 11
        NodoModelos.Name = "Modelos"
        NodoModelos.SelectedImageIndex = 11
        NodoModelos.Text = "Modelos"
        NodoUnidadesMedidaStock.ImageIndex = 11
        NodoUnidadesMedidaStock.Name = "Unidades de Medida"
        NodoUnidadesMedidaStock.SelectedImageIndex = 11
        NodoUnidadesMedidaStock.Text = "Unidades de Medida"
        NodoTablasStock.ImageIndex = 9
        NodoTablasStock.Name = "Tablas"
        NodoTablasStock.SelectedImageIndex = 9
        NodoTablasStock.Text = "Tablas"
        NodoCargaInicial.ImageIndex = 0
        NodoCargaInicial.Name = "Carga Inicial"
        NodoCargaInicial.SelectedImageIndex = 0
        NodoCargaInicial.Text = "Carga Inicial"
        NodoIngresosStock.ImageIndex = 14
        NodoIngresosStock.Name = "Ingresos de Stock"
        NodoIngresosStock.SelectedImageIndex = 14
        NodoIngresosStock.Text = "Ingresos de Stock"
        NodoEgresosStock.ImageIndex = 14
        NodoEgresosStock.Name = "Egresos de Stock"
        NodoEgresosStock.SelectedImageIndex = 14
        NodoEgresosStock.Text = "Egresos de Stock"
        NodoTransferencias.ImageIndex = 0
        NodoTransferencias.Name = "Transferencias entre Depósitos"
        NodoTransferencias.SelectedImageIndex = 0
        NodoTransferencias.Text = "Transferencias entre Depósitos"
        NodoAjustesInventario.ImageIndex = 0
        NodoAjustesInventario.Name = "Ajustes de Inventario"
        NodoAjustesInventario.SelectedImageIndex = 0
        NodoAjustesInventario.Text = "Ajustes de Inventario"
        NodoConsultaMovimientos.ImageIndex = 22
        NodoConsultaMovimientos.Name = "Consulta de Movimientos"
        NodoConsultaMovimientos.SelectedImageIndex = 22
        NodoConsultaMovimientos.Text = "Consulta de Movimientos"
        NodoAnularComprobanteStock.ImageIndex = 24
        NodoAnularComprobanteStock.Name = "Anular Comprobante de Stock"
        NodoAnularComprobanteStock.SelectedImageIndex = 24
        NodoAnularComprobanteStock.Text = "Anular Comprobante de Stock"
        NodoListadoAnulados.ImageIndex = 17
        NodoListadoAnulados.Name = "Listado de Comprobantes Anulados"
        NodoListadoAnulados.SelectedImageIndex = 17
        NodoListadoAnulados.Text = "Listado de Comprobantes Anulados"
        NodoRegistroAnulaciones.ImageIndex = 9
        NodoRegistroAnulaciones.Name = "Registro de Anulaciones"
        NodoRegistroAnulaciones.SelectedImageIndex = 9
        NodoRegistroAnulaciones.Text = "Registro de Anulaciones"
        NodoMovimientos.ImageIndex = 9
        NodoMovimientos.Name = "Movimientos"
        NodoMovimientos.SelectedImageIndex = 9
        NodoMovimientos.Text = "Movimientos"
        NodoRptMovimientosStock.ImageIndex = 17
        NodoRptMovimientosStock.Name = "Movimientos Stock"
        NodoRptMovimientosStock.SelectedImageIndex = 17
        NodoRptMovimientosStock.Text = "Movimientos Stock"
        NodoListadoArticulos.ImageIndex = 17
        NodoListadoArticulos.Name = "Listado de Artículos"
        NodoListadoArticulos.SelectedImageIndex = 17
        NodoListadoArticulos.Text = "Listado de Artículos"
        NodoStockFaltante.ImageIndex = 17
        NodoStockFaltante.Name = "Stock Faltante"
        NodoStockFaltante.SelectedImageIndex = 17
        NodoStockFaltante.Text = "Stock Faltante"
        NodoStockValorizado.ImageIndex = 17
        NodoStockValorizado.Name = "Stock Valorizado"
        NodoStockValorizado.SelectedImageIndex = 17
        NodoStockValorizado.Text = "Stock Valorizado"
        NodoArticulosPPM.ImageIndex = 17
        NodoArticulosPPM.Name = "Artículos en PPM"
        NodoArticulosPPM.SelectedImageIndex = 17
        NodoArticulosPPM.Text = "Artículos en PPM"
        NodoStockSinDetallar.ImageIndex = 17
        NodoStockSinDetallar.Name = "Stock Sin Detallar"
        NodoStockSinDetallar.SelectedImageIndex = 17
        NodoStockSinDetallar.Text = "Stock Sin Detallar"
        NodoListaPreciosRubro.ImageIndex = 17
        NodoListaPreciosRubro.Name = "Lista de Precios agrupado por Rubro"
        NodoListaPreciosRubro.SelectedImageIndex = 17
        NodoListaPreciosRubro.Text = "Lista de Precios agrupado por Rubro"
        NodoKardex.ImageIndex = 17
        NodoKardex.Name = "Kardex"
        NodoKardex.SelectedImageIndex = 17
        NodoKardex.Text = "Kardex"
        NodoReportesStock.ImageIndex = 9
        NodoReportesStock.Name = "Reportes"
        NodoReportesStock.SelectedImageIndex = 9
        NodoReportesStock.Text = "Reportes"
        NodoRecomposicionSaldos.ImageIndex = 11
        NodoRecomposicionSaldos.Name = "Recomposición de Saldos"
        NodoRecomposicionSaldos.SelectedImageIndex = 11
        NodoRecomposicionSaldos.Text = "Recomposición de Saldos"
        NodoAjustesPrecios.ImageIndex = 11
        NodoAjustesPrecios.Name = "Ajustes de Precios"
        NodoAjustesPrecios.SelectedImageIndex = 11
        NodoAjustesPrecios.Text = "Ajustes de Precios"
        NodoCargaMercaderia.ImageIndex = 11
        NodoCargaMercaderia.Name = "Carga de Mercadería"
        NodoCargaMercaderia.SelectedImageIndex = 11
        NodoCargaMercaderia.Text = "Carga de Mercadería"
        NodoProcesosPeriodicos.ImageIndex = 9
        NodoProcesosPeriodicos.Name = "Procesos Períodicos"
        NodoProcesosPeriodicos.SelectedImageIndex = 9
        NodoProcesosPeriodicos.Text = "Procesos Períodicos"
        NodoStock.ImageIndex = 9
        NodoStock.Name = "Stock"
        NodoStock.SelectedImageIndex = 9
        NodoStock.Text = "Stock"
        NodoMovimientosCaja.ImageIndex = 11
        NodoMovimientosCaja.Name = "Movimientos de Caja"
        NodoMovimientosCaja.SelectedImageIndex = 11
        NodoMovimientosCaja.Text = "Movimientos de Caja"
        NodoCuentasCaja.ImageIndex = 11
        NodoCuentasCaja.Name = "Cuentas de Caja"
        NodoCuentasCaja.SelectedImageIndex = 11
        NodoCuentasCaja.Text = "Cuentas de Caja"
        NodoBancos.ImageIndex = 11
        NodoBancos.Name = "Bancos"
        NodoBancos.SelectedImageIndex = 11
        NodoBancos.Text = "Bancos"
        NodoTipoCuentasBancarias.ImageIndex = 11
        NodoTipoCuentasBancarias.Name = "Tipo de Cuentas Bancarias"
        NodoTipoCuentasBancarias.SelectedImageIndex = 11
        NodoTipoCuentasBancarias.Text = "Tipo de Cuentas Bancarias"
        NodoChequeras.ImageIndex = 11
        NodoChequeras.Name = "Chequeras"
        NodoChequeras.SelectedImageIndex = 11
        NodoChequeras.Text = "Chequeras"
        NodoTitularBancoPropio.ImageIndex = 11
        NodoTitularBancoPropio.Name = "Titular Banco Propio"
        NodoTitularBancoPropio.SelectedImageIndex = 11
        NodoTitularBancoPropio.Text = "Titular Banco Propio"
        NodoConceptosBancos.ImageIndex = 11
        NodoConceptosBancos.Name = "Conceptos Bancos"
        NodoConceptosBancos.SelectedImageIndex = 11
        NodoConceptosBancos.Text = "Conceptos Bancos"
        NodoTipoRetenciones.ImageIndex = 11
        NodoTipoRetenciones.Name = "Tipo de Retenciones"
        NodoTipoRetenciones.SelectedImageIndex = 11
        NodoTipoRetenciones.Text = "Tipo de Retenciones"
        NodoRecibos.ImageIndex = 9
        NodoRecibos.Name = "Recibos"
        NodoRecibos.SelectedImageIndex = 9
        NodoRecibos.Text = "Recibos"
        NodoTablasCajaBancos.ImageIndex = 9
        NodoTablasCajaBancos.Name = "Tablas Caja y Bancos"
        NodoTablasCajaBancos.SelectedImageIndex = 9
        NodoTablasCajaBancos.Text = "Tablas Caja y Bancos"
        NodoCajaBancos.ImageIndex = 9
        NodoCajaBancos.Name = "Caja y Bancos"
        NodoCajaBancos.SelectedImageIndex = 9
        NodoCajaBancos.Text = "Caja y Bancos"
        NodoTasasIva.ImageIndex = 11
        NodoTasasIva.Name = "Tasas de Iva"
        NodoTasasIva.SelectedImageIndex = 11
        NodoTasasIva.Text = "Tasas de Iva"
        NodoTablasImpuestos.ImageIndex = 9
        NodoTablasImpuestos.Name = "Tablas Impuestos"
        NodoTablasImpuestos.SelectedImageIndex = 9
        NodoTablasImpuestos.Text = "Tablas Impuestos"
        NodoLocalidades.ImageIndex = 11
        NodoLocalidades.Name = "Nodo28"
        NodoLocalidades.SelectedImageIndex = 11
        NodoLocalidades.Text = "Localidades"
        NodoPaises.ImageIndex = 11
        NodoPaises.Name = "Nodo29"
        NodoPaises.SelectedImageIndex = 11
        NodoPaises.Text = "Paises"
        NodoProvincias.ImageIndex = 11
        NodoProvincias.Name = "Nodo31"
        NodoProvincias.SelectedImageIndex = 11
        NodoProvincias.Text = "Provincias"
        NodoContactos.ImageIndex = 11
        NodoContactos.Name = "Contactos"
        NodoContactos.SelectedImageIndex = 11
        NodoContactos.Text = "Contactos"
        NodoCategoriasContacto.ImageIndex = 11
        NodoCategoriasContacto.Name = "Nodo15"
        NodoCategoriasContacto.SelectedImageIndex = 11
        NodoCategoriasContacto.Text = "Categorías de Contacto"
        NodoTiposDocumento.ImageIndex = 11
        NodoTiposDocumento.Name = "Nodo1"
        NodoTiposDocumento.SelectedImageIndex = 11
        NodoTiposDocumento.Text = "Tipos de Documento"
        NodoCategoriasProveedores.ImageKey = "aim_away.png"
        NodoCategoriasProveedores.Name = "Categorías Proveedores"
        NodoCategoriasProveedores.SelectedImageIndex = 11
        NodoCategoriasProveedores.Text = "Categorías Proveedores"
        NodoUnidadesMedida.ImageKey = "aim_away.png"
        NodoUnidadesMedida.Name = "Unidades de Medida"
        NodoUnidadesMedida.SelectedImageIndex = 11
        NodoUnidadesMedida.Text = "Unidades de Medida"
        NodoTarjetasCredito.ImageIndex = 11
        NodoTarjetasCredito.Name = "Tarjetas de Crédito"
        NodoTarjetasCredito.SelectedImageIndex = 11
        NodoTarjetasCredito.Text = "Tarjetas de Crédito"
        NodoTransportes.ImageIndex = 11
        NodoTransportes.Name = "Transportes"
        NodoTransportes.SelectedImageIndex = 11
        NodoTransportes.Text = "Transportes"
        NodoViajantes.ImageIndex = 11
        NodoViajantes.Name = "Viajantes"
        NodoViajantes.SelectedImageIndex = 11
        NodoViajantes.Text = "Viajantes"
        NodoTablasGenerales.ImageIndex = 9
        NodoTablasGenerales.Name = "Nodo1"
        NodoTablasGenerales.SelectedImageIndex = 9
        NodoTablasGenerales.Text = "Tablas"
        NodoCentrosCosto.ImageIndex = 11
        NodoCentrosCosto.Name = "Centros de Costo"
        NodoCentrosCosto.SelectedImageIndex = 11
        NodoCentrosCosto.Text = "Centros de Costo"
        NodoPlanCuentas.ImageIndex = 11
        NodoPlanCuentas.Name = "Plan de Cuentas"
        NodoPlanCuentas.SelectedImageIndex = 11
        NodoPlanCuentas.Text = "Plan de Cuentas"
        NodoConceptosCentroCostos.ImageIndex = 11
        NodoConceptosCentroCostos.Name = "Conceptos Centro Costos"
        NodoConceptosCentroCostos.SelectedImageIndex = 11
        NodoConceptosCentroCostos.Text = "Conceptos Centro Costos"
        NodoTablasContabilidad.ImageIndex = 9
        NodoTablasContabilidad.Name = "Tablas Contabilidad"
        NodoTablasContabilidad.SelectedImageIndex = 9
        NodoTablasContabilidad.Text = "Tablas Contabilidad"
        NodoSistemaContable.ImageIndex = 9
        NodoSistemaContable.Name = "Sistema Contable"
        NodoSistemaContable.SelectedImageIndex = 9
        NodoSistemaContable.Text = "Sistema Contable"
        NodoRetencionesIBEmitidas.ImageIndex = 17
        NodoRetencionesIBEmitidas.Name = "Retenciones IB Emitidas"
        NodoRetencionesIBEmitidas.SelectedImageIndex = 17
        NodoRetencionesIBEmitidas.Text = "Retenciones IB Emitidas"
        NodoPercepcionesCompras.ImageIndex = 17
        NodoPercepcionesCompras.Name = "Percepciones por Compras"
        NodoPercepcionesCompras.SelectedImageIndex = 17
        NodoPercepcionesCompras.Text = "Percepciones por Compras"
        NodoRptCompras.ImageIndex = 9
        NodoRptCompras.Name = "RPT Compras"
        NodoRptCompras.SelectedImageIndex = 9
        NodoRptCompras.Text = "RPT Compras"
        NodoPercepcionesVentas.ImageIndex = 17
        NodoPercepcionesVentas.Name = "Percepciones por Ventas"
        NodoPercepcionesVentas.SelectedImageIndex = 17
        NodoPercepcionesVentas.Text = "Percepciones por Ventas"
        NodoRetencionesSufridas.ImageIndex = 17
        NodoRetencionesSufridas.Name = "Retenciones Sufridas"
        NodoRetencionesSufridas.SelectedImageIndex = 17
        NodoRetencionesSufridas.Text = "Retenciones Sufridas"
        NodoRptVentas.ImageIndex = 9
        NodoRptVentas.Name = "RPT Ventas"
        NodoRptVentas.SelectedImageIndex = 9
        NodoRptVentas.Text = "RPT Ventas"
        NodoRptCaja.ImageIndex = 17
        NodoRptCaja.Name = "Caja"
        NodoRptCaja.SelectedImageIndex = 17
        NodoRptCaja.Text = "Caja"
        NodoMovimientosBancarios.ImageIndex = 17
        NodoMovimientosBancarios.Name = "Movimientos Bancarios"
        NodoMovimientosBancarios.SelectedImageIndex = 17
        NodoMovimientosBancarios.Text = "Movimientos Bancarios"
        NodoCanjeValores.ImageIndex = 17
        NodoCanjeValores.Name = "Canje de Valores"
        NodoCanjeValores.SelectedImageIndex = 17
        NodoCanjeValores.Text = "Canje de Valores"
        NodoChequesCartera.ImageIndex = 17
        NodoChequesCartera.Name = "Cheques en Cartera"
        NodoChequesCartera.SelectedImageIndex = 17
        NodoChequesCartera.Text = "Cheques en Cartera"
        NodoChequesRechazados.ImageIndex = 17
        NodoChequesRechazados.Name = "Cheques Rechazados"
        NodoChequesRechazados.SelectedImageIndex = 17
        NodoChequesRechazados.Text = "Cheques Rechazados"
        NodoChequesDepositados.ImageIndex = 17
        NodoChequesDepositados.Name = "Cheques Depositados pendientes de acreditar"
        NodoChequesDepositados.SelectedImageIndex = 17
        NodoChequesDepositados.Text = "Cheques Depositados pendientes de acreditar"
        NodoChequesAcreditados.ImageIndex = 17
        NodoChequesAcreditados.Name = "Cheques Acreditados"
        NodoChequesAcreditados.SelectedImageIndex = 17
        NodoChequesAcreditados.Text = "Cheques Acreditados"
        NodoChequesEndosados.ImageIndex = 17
        NodoChequesEndosados.Name = "Cheques Endosados"
        NodoChequesEndosados.SelectedImageIndex = 17
        NodoChequesEndosados.Text = "Cheques Endosados"
        NodoChequesCanjeados.ImageIndex = 17
        NodoChequesCanjeados.Name = "Cheques Canjeados"
        NodoChequesCanjeados.SelectedImageIndex = 17
        NodoChequesCanjeados.Text = "Cheques Canjeados"
        NodoValoresTerceros.ImageIndex = 9
        NodoValoresTerceros.Name = "Valores de Terceros"
        NodoValoresTerceros.SelectedImageIndex = 9
        NodoValoresTerceros.Text = "Valores de Terceros"
        NodoChequesEmitidos.ImageIndex = 17
        NodoChequesEmitidos.Name = "Cheques Emitidos"
        NodoChequesEmitidos.SelectedImageIndex = 17
        NodoChequesEmitidos.Text = "Cheques Emitidos"
        NodoChequesRechazadosPropios.ImageIndex = 17
        NodoChequesRechazadosPropios.Name = "Cheques Rechazados Propios"
        NodoChequesRechazadosPropios.SelectedImageIndex = 17
        NodoChequesRechazadosPropios.Text = "Cheques Rechazados Propios"
        NodoValoresPropios.ImageIndex = 9
        NodoValoresPropios.Name = "Valores Propios"
        NodoValoresPropios.SelectedImageIndex = 9
        NodoValoresPropios.Text = "Valores Propios"
        NodoRptCajaBancos.ImageIndex = 9
        NodoRptCajaBancos.Name = "RPT Caja y Bancos"
        NodoRptCajaBancos.SelectedImageIndex = 9
        NodoRptCajaBancos.Text = "RPT Caja y Bancos"
        NodoFlujoIngresosEgresos.ImageIndex = 17
        NodoFlujoIngresosEgresos.Name = "Flujo Ingresos/Egresos"
        NodoFlujoIngresosEgresos.SelectedImageIndex = 17
        NodoFlujoIngresosEgresos.Text = "Flujo Ingresos/Egresos"
        NodoRptContabilidad.ImageIndex = 9
        NodoRptContabilidad.Name = "RPT Contabilidad"
        NodoRptContabilidad.SelectedImageIndex = 9
        NodoRptContabilidad.Text = "RPT Contabilidad"
        NodoPercepcionesIBTxt.ImageIndex = 15
        NodoPercepcionesIBTxt.Name = "Percepciones IB Percibidas [txt]"
        NodoPercepcionesIBTxt.SelectedImageIndex = 15
        NodoPercepcionesIBTxt.Text = "Percepciones IB Percibidas [txt]"
        NodoRetencionesIBTxt.ImageIndex = 15
        NodoRetencionesIBTxt.Name = "Retenciones IB Emitidas [txt]"
        NodoRetencionesIBTxt.SelectedImageIndex = 15
        NodoRetencionesIBTxt.Text = "Retenciones IB Emitidas [txt]"
        NodoRptArba.ImageIndex = 9
        NodoRptArba.Name = "RPT ARBA"
        NodoRptArba.SelectedImageIndex = 9
        NodoRptArba.Text = "RPT ARBA"
        NodoRegimenInformacion.Name = "Régimen Información Compras y Ventas RG.3685"
        NodoRegimenInformacion.Text = "Régimen Información Compras y Ventas RG.3685"
        NodoRptAfip.ImageIndex = 9
        NodoRptAfip.Name = "RPT AFIP"
        NodoRptAfip.SelectedImageIndex = 9
        NodoRptAfip.Text = "RPT AFIP"
        NodoReportesAdministracion.ImageIndex = 9
        NodoReportesAdministracion.Name = "Nodo0"
        NodoReportesAdministracion.SelectedImageKey = "14_layer_lowerlayer.png"
        NodoReportesAdministracion.Text = "Reportes"
        NodoConsultarCAE.ImageIndex = 11
        NodoConsultarCAE.Name = "Consultar CAE"
        NodoConsultarCAE.SelectedImageIndex = 11
        NodoConsultarCAE.Text = "Consultar CAE"
        NodoSolicitarCAE.ImageIndex = 11
        NodoSolicitarCAE.Name = "Solicitar"
        NodoSolicitarCAE.SelectedImageIndex = 11
        NodoSolicitarCAE.Text = "Solicitar"
        NodoCAE.ImageIndex = 9
        NodoCAE.Name = "C.A.E."
        NodoCAE.SelectedImageIndex = 9
        NodoCAE.Text = "C.A.E."
        NodoEnvioComprobantes.ImageIndex = 11
        NodoEnvioComprobantes.Name = "Envío de Comprobantes Electrónicos"
        NodoEnvioComprobantes.SelectedImageIndex = 11
        NodoEnvioComprobantes.Text = "Envío de Comprobantes Electrónicos"
        NodoCorreoElectronico.ImageIndex = 9
        NodoCorreoElectronico.Name = "Correo Electrónico"
        NodoCorreoElectronico.SelectedImageIndex = 9
        NodoCorreoElectronico.Text = "Correo Electrónico"
        NodoParametrizacionAfip.ImageIndex = 11
        NodoParametrizacionAfip.Name = "Parametrización A.F.I.P."
        NodoParametrizacionAfip.SelectedImageIndex = 11
        NodoParametrizacionAfip.Text = "Parametrización A.F.I.P."
        NodoTestCertificado.Name = "Test Certificado Digital"
        NodoTestCertificado.Text = "Test Certificado Digital"
        NodoHerramientasFE.ImageIndex = 9
        NodoHerramientasFE.Name = "Herramientas"
        NodoHerramientasFE.SelectedImageIndex = 9
        NodoHerramientasFE.Text = "Herramientas"
        NodoFacturacionElectronica.ImageIndex = 9
        NodoFacturacionElectronica.Name = "Facturación Electrónica"
        NodoFacturacionElectronica.SelectedImageIndex = 9
        NodoFacturacionElectronica.Text = "Facturación Electrónica"
        NodoRetencionGanancias.ImageIndex = 11
        NodoRetencionGanancias.Name = "Tabla Retención de Ganancias"
        NodoRetencionGanancias.SelectedImageIndex = 11
        NodoRetencionGanancias.Text = "Tabla Retención de Ganancias"
        NodoAfip.ImageIndex = 9
        NodoAfip.Name = "AFIP"
        NodoAfip.SelectedImageIndex = 9
        NodoAfip.Text = "AFIP"
        NodoParametrizacion.ImageIndex = 9
        NodoParametrizacion.Name = "Parametrización"
        NodoParametrizacion.SelectedImageIndex = 9
        NodoParametrizacion.Text = "Parametrización"
        NodoImportarPadron.ImageIndex = 11
        NodoImportarPadron.Name = "Importar Padrón IB Pcia."
        NodoImportarPadron.SelectedImageIndex = 11
        NodoImportarPadron.Text = "Importar Padrón IB Pcia."
        NodoHerramientasAdministracion.ImageIndex = 9
        NodoHerramientasAdministracion.Name = "Herramientas"
        NodoHerramientasAdministracion.SelectedImageIndex = 9
        NodoHerramientasAdministracion.Text = "Herramientas"
        NodoAdministracionGeneral.ImageIndex = 13
        NodoAdministracionGeneral.Name = "Administración General"
        NodoAdministracionGeneral.SelectedImageIndex = 13
        NodoAdministracionGeneral.Text = "Administración General"
        NodoVehiculos.ImageIndex = 11
        NodoVehiculos.Name = "Vehículos"
        NodoVehiculos.SelectedImageIndex = 11
        NodoVehiculos.Text = "Vehículos"
        NodoMarcasVehiculos.ImageIndex = 11
        NodoMarcasVehiculos.Name = "Marcas Vehículos"
        NodoMarcasVehiculos.SelectedImageIndex = 11
        NodoMarcasVehiculos.Text = "Marcas Vehículos"
        NodoModelosVehiculos.ImageIndex = 11
        NodoModelosVehiculos.Name = "Modelos Vehículos"
        NodoModelosVehiculos.SelectedImageIndex = 11
        NodoModelosVehiculos.Text = "Modelos Vehículos"
        NodoVersionesVehiculos.ImageIndex = 11
        NodoVersionesVehiculos.Name = "Versiones Vehículos"
        NodoVersionesVehiculos.SelectedImageIndex = 11
        NodoVersionesVehiculos.Text = "Versiones Vehículos"
        NodoColoresVehiculos.ImageIndex = 11
        NodoColoresVehiculos.Name = "Colores Vehículos"
        NodoColoresVehiculos.SelectedImageIndex = 11
        NodoColoresVehiculos.Text = "Colores Vehículos"
        NodoVehiculosEstructura.ImageIndex = 11
        NodoVehiculosEstructura.Name = "Vehículos Estructura"
        NodoVehiculosEstructura.SelectedImageIndex = 11
        NodoVehiculosEstructura.Text = "Vehículos Estructura"
        NodoGestionVehiculos.ImageIndex = 9
        NodoGestionVehiculos.Name = "Gestión Vehículos"
        NodoGestionVehiculos.SelectedImageIndex = 9
        NodoGestionVehiculos.Text = "Gestión Vehículos"
        NodoPresupuestos.ImageIndex = 11
        NodoPresupuestos.Name = "Presupuestos"
        NodoPresupuestos.SelectedImageIndex = 11
        NodoPresupuestos.Text = "Presupuestos"
        NodoCausasOR.ImageIndex = 11
        NodoCausasOR.Name = "Causas OR"
        NodoCausasOR.SelectedImageIndex = 11
        NodoCausasOR.Text = "Causas OR"
        NodoAcciones.ImageIndex = 11
        NodoAcciones.Name = "Acciones"
        NodoAcciones.SelectedImageIndex = 11
        NodoAcciones.Text = "Acciones"
        NodoEstadosPresupuesto.ImageIndex = 11
        NodoEstadosPresupuesto.Name = "Estados Presupuesto"
        NodoEstadosPresupuesto.SelectedImageIndex = 11
        NodoEstadosPresupuesto.Text = "Estados Presupuesto"
        NodoGestionPresupuestos.ImageIndex = 9
        NodoGestionPresupuestos.Name = "Gestión Presupuestos"
        NodoGestionPresupuestos.SelectedImageIndex = 9
        NodoGestionPresupuestos.Text = "Gestión Presupuestos"
        NodoTurnos.ImageIndex = 11
        NodoTurnos.Name = "Turnos"
        NodoTurnos.SelectedImageIndex = 11
        NodoTurnos.Text = "Turnos"
        NodoGestionTurnos.ImageIndex = 9
        NodoGestionTurnos.Name = "Gestión Turnos"
        NodoGestionTurnos.SelectedImageIndex = 9
        NodoGestionTurnos.Text = "Gestión Turnos"
        NodoOrdenesTrabajo.ImageIndex = 11
        NodoOrdenesTrabajo.Name = "Ordenes de Trabajo"
        NodoOrdenesTrabajo.SelectedImageIndex = 11
        NodoOrdenesTrabajo.Text = "Ordenes de Trabajo"
        NodoChapistas.ImageIndex = 11
        NodoChapistas.Name = "Chapistas"
        NodoChapistas.SelectedImageIndex = 11
        NodoChapistas.Text = "Chapistas"
        NodoPintores.ImageIndex = 11
        NodoPintores.Name = "Pintores"
        NodoPintores.SelectedImageIndex = 11
        NodoPintores.Text = "Pintores"
        NodoEstadosOrdenesTrabajo.ImageIndex = 11
        NodoEstadosOrdenesTrabajo.Name = "Estados Ordenes de Trabajo"
        NodoEstadosOrdenesTrabajo.SelectedImageIndex = 11
        NodoEstadosOrdenesTrabajo.Text = "Estados Ordenes de Trabajo"
        NodoRepuestosPendientes.ImageIndex = 11
        NodoRepuestosPendientes.Name = "Repuestos Pendientes"
        NodoRepuestosPendientes.SelectedImageIndex = 11
        NodoRepuestosPendientes.Text = "Repuestos Pendientes"
        NodoControlVencimientosOT.ImageIndex = 11
        NodoControlVencimientosOT.Name = "Control Vencimientos OT"
        NodoControlVencimientosOT.SelectedImageIndex = 11
        NodoControlVencimientosOT.Text = "Control Vencimientos OT"
        NodoOperarios.ImageIndex = 11
        NodoOperarios.Name = "Operarios"
        NodoOperarios.SelectedImageIndex = 11
        NodoOperarios.Text = "Operarios"
        NodoEspecialidadesOperario.ImageIndex = 11
        NodoEspecialidadesOperario.Name = "Especialidades Operario"
        NodoEspecialidadesOperario.SelectedImageIndex = 11
        NodoEspecialidadesOperario.Text = "Especialidades Operario"
        NodoUnidadesTiempo.ImageIndex = 11
        NodoUnidadesTiempo.Name = "Unidades de Tiempo"
        NodoUnidadesTiempo.SelectedImageIndex = 11
        NodoUnidadesTiempo.Text = "Unidades de Tiempo"
        NodoGestionServicios.ImageIndex = 9
        NodoGestionServicios.Name = "Gestión Servicios"
        NodoGestionServicios.SelectedImageIndex = 9
        NodoGestionServicios.Text = "Gestión Servicios"
        NodoGestionOrdenesTrabajo.ImageIndex = 9
        NodoGestionOrdenesTrabajo.Name = "Gestión Ordenes Trabajo"
        NodoGestionOrdenesTrabajo.SelectedImageIndex = 9
        NodoGestionOrdenesTrabajo.Text = "Gestión Ordenes Trabajo"
        NodoPeritos.ImageIndex = 11
        NodoPeritos.Name = "Peritos"
        NodoPeritos.SelectedImageIndex = 11
        NodoPeritos.Text = "Peritos"
        NodoAgencias.ImageIndex = 11
        NodoAgencias.Name = "Agencias"
        NodoAgencias.SelectedImageIndex = 11
        NodoAgencias.Text = "Agencias"
        NodoGestionAdicionales.ImageIndex = 9
        NodoGestionAdicionales.Name = "Gestión Adicionales Facturación"
        NodoGestionAdicionales.SelectedImageIndex = 9
        NodoGestionAdicionales.Text = "Gestión Adicionales Facturación"
        NodoPanosPintor.ImageIndex = 17
        NodoPanosPintor.Name = "Paños por Pintor"
        NodoPanosPintor.SelectedImageIndex = 17
        NodoPanosPintor.Text = "Paños por Pintor"
        NodoDiasTaltedex.ImageIndex = 17
        NodoDiasTaltedex.Name = "Días Taltedex por Chapista"
        NodoDiasTaltedex.SelectedImageIndex = 17
        NodoDiasTaltedex.Text = "Días Taltedex por Chapista"
        NodoProductividadOperario.ImageIndex = 17
        NodoProductividadOperario.Name = "Productividad por Operario"
        NodoProductividadOperario.SelectedImageIndex = 17
        NodoProductividadOperario.Text = "Productividad por Operario"
        NodoReportesOT.ImageIndex = 11
        NodoReportesOT.Name = "Reportes OT"
        NodoReportesOT.SelectedImageIndex = 11
        NodoReportesOT.Text = "Reportes OT"
        NodoRepuestosExistencia.ImageIndex = 17
        NodoRepuestosExistencia.Name = "Repuestos con Existencia"
        NodoRepuestosExistencia.SelectedImageIndex = 17
        NodoRepuestosExistencia.Text = "Repuestos con Existencia"
        NodoStockValorizadoSimple.ImageIndex = 17
        NodoStockValorizadoSimple.Name = "Stock Valorizado Simple"
        NodoStockValorizadoSimple.SelectedImageIndex = 17
        NodoStockValorizadoSimple.Text = "Stock Valorizado Simple"
        NodoReportesStockTaller.ImageIndex = 11
        NodoReportesStockTaller.Name = "Reportes Stock"
        NodoReportesStockTaller.SelectedImageIndex = 11
        NodoReportesStockTaller.Text = "Reportes Stock"
        NodoVentasRepuestos.Name = "Ventas Repuestos / Servicios"
        NodoVentasRepuestos.Text = "Ventas Repuestos / Servicios"
        NodoReportesTaller.ImageIndex = 9
        NodoReportesTaller.Name = "Reportes Taller"
        NodoReportesTaller.SelectedImageIndex = 9
        NodoReportesTaller.Text = "Reportes Taller"
        NodoGestionTaller.ImageIndex = 13
        NodoGestionTaller.Name = "Gestión Taller"
        NodoGestionTaller.SelectedImageIndex = 13
        NodoGestionTaller.Text = "Gestión Taller"
        NodoReportesInformes.ImageIndex = 17
        NodoReportesInformes.Name = "Reportes e Informes"
        NodoReportesInformes.SelectedImageIndex = 17
        NodoReportesInformes.Text = "Reportes e Informes"
        NodoEmpresas.ImageIndex = 11
        NodoEmpresas.Name = "Empresas"
        NodoEmpresas.SelectedImageIndex = 11
        NodoEmpresas.Text = "Empresas"
        NodoSucursales.ImageIndex = 11
        NodoSucursales.Name = "Sucursales"
        NodoSucursales.SelectedImageIndex = 11
        NodoSucursales.Text = "Sucursales"
        NodoGestionUsuarios.ImageIndex = 11
        NodoGestionUsuarios.Name = "Gestión Usuarios"
        NodoGestionUsuarios.SelectedImageIndex = 11
        NodoGestionUsuarios.Text = "Gestión Usuarios"
        NodoCategoriasUsuarios.ImageIndex = 11
        NodoCategoriasUsuarios.Name = "Categorías Usuarios"
        NodoCategoriasUsuarios.SelectedImageIndex = 11
        NodoCategoriasUsuarios.Text = "Categorías Usuarios"
        NodoPerfilesUsuarios.ImageIndex = 11
        NodoPerfilesUsuarios.Name = "Perfiles Usuarios"
        NodoPerfilesUsuarios.SelectedImageIndex = 11
        NodoPerfilesUsuarios.Text = "Perfiles Usuarios"
        NodoUsuarios.ImageIndex = 9
        NodoUsuarios.Name = "Usuarios"
        NodoUsuarios.SelectedImageIndex = 9
        NodoUsuarios.Text = "Usuarios"
        NodoEmpresaCAI.ImageIndex = 11
        NodoEmpresaCAI.Name = "Empresa-CAI"
        NodoEmpresaCAI.SelectedImageIndex = 11
        NodoEmpresaCAI.Text = "Empresa-CAI"
        NodoParametrosSistema.ImageIndex = 11
        NodoParametrosSistema.Name = "Parámetros Sistema"
        NodoParametrosSistema.SelectedImageIndex = 11
        NodoParametrosSistema.Text = "Parámetros Sistema"
        NodoSetearPreOtFac.Name = "Setear Pre Ot Fac"
        NodoSetearPreOtFac.Text = "Setear Pre Ot Fac"
        NodoDepurarArticulos.Name = "Depurar base de Artículos"
        NodoDepurarArticulos.Text = "Depurar base de Artículos"
        NodoSetearCostoOt.Name = "Setear Costo Ot"
        NodoSetearCostoOt.Text = "Setear Costo Ot"
        NodoHerramientasSistema.ImageIndex = 9
        NodoHerramientasSistema.Name = "Herramientas"
        NodoHerramientasSistema.SelectedImageIndex = 9
        NodoHerramientasSistema.Text = "Herramientas"
        NodoSistema.ImageIndex = 13
        NodoSistema.Name = "Sistema"
        NodoSistema.SelectedImageIndex = 13
        NodoSistema.Text = "Sistema"
        NodoSalir.ImageIndex = 24
        NodoSalir.Name = "Salir"
        NodoSalir.SelectedImageIndex = 24
        NodoSalir.Text = "Salir"
        Me.ARBOL_MENU.Nodes.AddRange(New System.Windows.Forms.TreeNode() {NodoMenuPrincipal, NodoAdministracionGeneral, NodoGestionTaller, NodoReportesInformes, NodoSistema, NodoSalir})
        InitializeComponentBotonesRibbon()
        InitializeComponentPaginasRibbon()
        InitializeComponentPaginasInicioAyuda()

End Sub
End Class
