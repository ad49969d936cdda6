' Holds program-wide state as public module fields, so every form and routine reads and writes the
' same single copy of each value: company and license data, SQL connection settings with one
' shared SqlConnection, the logged-in user and branch, folder paths, and many working values any
' code may set and later read. The structures group a record's fields into one value; being value
' types, assigning one copies it, so a change made to a copy must be assigned back to the global
' to be seen elsewhere. The registry paths name where grid layouts are kept, one per grid, with
' only the quotation form path built per user. Nothing here enforces an order of calls; each field
' holds whatever the last code to set it left.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress
Imports System.Drawing

Module USR_VariablesGlobalesProyecto

    '10-12-013
    Public Const msProducto As String = "LanraTro - Sistema de Gestión Administrativa"
    ''' <summary>
    ''' Every String field without an initializer starts as Nothing; &amp; concatenation treats that
    ''' as an empty string, but calling a method on it, such as Trim, throws NullReferenceException.
    ''' </summary>
    Public msEmpresa As String
    Public msTituloEmpresa As String
    Public msCuitEmpresa As String
    Public msIvaEmpresa As String
    Public msDomicilioEmpresa As String
    Public msLinea1 As String
    Public msLinea2 As String
    Public msLinea3 As String
    Public UpdateLAN As String
    '11-02-015
    Public msVersionBaseDatos As String

    '10-09-014
    Public TipoLicencia As String
    ''' <summary>
    ''' Holds the default Date value until some code assigns the real expiry; a Long counter of days
    ''' sits beside it and is not computed from it here.
    ''' </summary>
    Public VenceLicencia As Date
    Public DiasVencimientoLicencia As Long

    '06-11-014
    Public Const NombreBaseNucleoSQL As String = "LanraTro"
    ''' <summary>
    ''' The program's own SQL login; LoginAccess takes config.ini [CONFIG] USER SQL and PASSWORD SQL
    ''' instead where they are set.
    ''' </summary>
    Public UserSQL As String = "LanraTro"
    Public PasswordSQL As String = "<SQL_PASSWORD>"
    '08-11-014
    Public msNombreServidorSQL As String
    ''' <summary>
    ''' None of these three strings is derived from another or from msNombreServidorSQL in this
    ''' module, so changing the server means rebuilding each one.
    ''' </summary>
    Public CadenaConexionSQLWindows As String
    Public CadenaConexionSQLWindowsOleDB As String
    Public CadenaConexionSQLWindowsODBC As String

    '15-03-014
    Public msServidorIP As String
    Public msPortSQL As String
    Public IDTS As Long
    Public mbIntranet As Boolean

    '23-03-013
    Public mbModoDebug As Boolean = False
    Public mbModoConsulta As Boolean = False

    '28-02-013
    Public PIDC As String
    Public PIDS As String
    Public IDPC As String
    Public UID As String
    Public NroGUID As String
    Public msPuestoActual As String
    '15-03-015
    Public FV As String
    Public FVSERVER As String
    Public FVLOCAL As String
    Public FVSETUP As String
    Public CARGADO As Boolean

    '28-01-013
    Public CierreOK As Boolean
    ''' <summary>
    ''' Ends with a backslash; keep it if folder or file names are appended directly. Under Mono it
    ''' is the program's own folder, where it is installed: Mono's File.Exists and Process.Start do
    ''' not find a "C:\..." path (MONO_IOMAP maps it only when a file is opened).
    ''' </summary>
    Public PathPRG As String = If(Environment.OSVersion.Platform = PlatformID.Unix, AppDomain.CurrentDomain.BaseDirectory, "C:\SistemasObrinia\LanraTro\")
    ''' <summary>
    ''' Unlike PathPRG these folders get no value here and stay Nothing until assigned.
    ''' </summary>
    Public PathHLP As String
    Public PathRPT As String
    Public PathIMG As String
    Public PathBKP As String
    '07-03-013
    Public MinutosTAS As Integer
    Public RefreshTAS As Integer
    '21-02-013
    Public mbActivate As Boolean
    Public sError As String
    Public msUsuarioActivo As String
    Public msUsuarioCompleto As String
    Public msPerfilUsuario As String
    Public msSucursalUsuario As String
    Public msEntidad As String
    Public IdPerfilUsuario As String
    ''' <summary>
    ''' The user and branch ids are kept as strings; regKeysFormPre reads IdUsuarioActivo on every
    ''' access, so changing it moves that form's saved layout to another key.
    ''' </summary>
    Public IdUsuarioActivo As String
    Public IdSucursalActiva As String
    Public FormularioActual As String
    Public VistaSQL As String
    ''' <summary>
    ''' Both start False, so closing or restarting happens only after code sets them.
    ''' </summary>
    Public CerrarSistema As Boolean = False
    Public mbReiniciar As Boolean = False

    ''' <summary>
    ''' A Const is fixed at compile time, unlike the elapsed-seconds counter below, which is an
    ''' ordinary Long starting at 0.
    ''' </summary>
    Public Const MinutosRefrescoGrillaSU As Integer = 1
    Public SegundosTranscurridosSU As Long
    Public IdRegistroActual As String
    Public UsuarioBloqueador As String
    Public PuestoBloqueador As String
    Public TablaSimple As String
    Public DescripcionTablaSimple As String
    Public TituloColSimple As String
    Public NombreColSimpleID As String
    Public NombreColSimple As String
    Public ModoAddSimple As Boolean
    Public ModoEdicionSimple As Boolean = False
    Public ValorNuevoSimple As String
    Public NombreTablaGrillaPanel As String

    Public mbEsPerfilCliente As Boolean = False '08-06-011

    ''' <summary>
    ''' Starts with every member Nothing; as a structure it is copied on assignment, so setting one
    ''' member through a local copy leaves this global unchanged.
    ''' </summary>
    Public mRegistroSimple As FORM_STRUCT

    Public TituloVentana As String
    Public NombreTablaGrillaPanelBAK As String
    '16-04-013
    Public VistaSQLBAK As String
    Public TituloVentanaBAK As String

    Public AgregaItem As Boolean
    Public IdNexoItem As String
    Public TextoNexo As String

    ''' <summary>
    ''' Date fields such as this start at the default Date value, so a date check run before
    ''' assignment compares against that value.
    ''' </summary>
    Public FechaDesde As Date
    Public IdCtaCte As Integer
    Public ClienteCtaCte As String
    Public ProveedorCtaCte As String
    ''' <summary>
    ''' Balances and the tax totals further down are Double, so sums of money can carry small binary
    ''' rounding errors; round before comparing or printing.
    ''' </summary>
    Public mdSaldoAnterior As Double
    Public mdSaldoActual As Double

    '26-08-011
    Public cdFecha As String
    Public cdHora As String
    Public cdValorDolar As Double

    '15-10-011
    Public mbCancelar As Boolean '18-10-011

    '22-02-012
    Public MesIvaCompra As Integer
    Public AñoIvaCompra As Integer

    '18-02-012 factura electronica
    Public g_CUIT As String
    Public g_IDENTIDAD As String
    Public g_REFERENCIA As String

    '22-01-013
    Public EsProveedor As Boolean
    Public msRazonSocial As String
    Public RefCompras As String
    Public TipoTitular As String

    '13-07-013
    Public SaldoActualCtaCte As Double
    Public SaldoTotalCtaCte As Double
    '13-08-013
    Public mEntidad As Entidad
    Public EsCajaChica As Boolean

    Public NroCbu As String

    '01-10-013
    Public ComprobanteVenta As String
    '30-10-013
    Public mItemVenta As ItemVenta

    Public mEntidadBancaria As EntidadBancaria
    Public FacturaDirecta As Boolean
    Public IdTPE As String
    Public IdTD As String
    '01-10-013
    Public msCierreIva As String
    Public TipoEntidad As String
    '22-04-014
    Public mChequeraPropia As ChequeraPropia
    '12-05-014
    Public NombreReporte As String

    '17-04-015 (PRODUCTOS Y PEDIDOS)
    Public mArticulo As Articulo

    '26-09-014
    Public IdTipoIngreso As String
    Public IdTipoEgreso As String

    '05-11-014 ZAPATEROS
    Public PuntoVenta As String '24-02-015 (punto de venta)
    Public ModeloFiscal As String

    '17-12-014
    Public mbViaOT As Boolean = False '04-05-015

    Public msIdCP As String
    Public IdVehiculoViaPre As String

    '21-05-015
    Public IdPreDuplicado As String
    Public IdRepuestoBusqueda As String

    '02-06-015
    Public TurnosViaPre As Boolean '18-07-016

    '09/08/2016
    Public CancelaCambiosTurno As Boolean
    Public PañosPermitidos As Integer


    '05-09-015
    Public IdPreFacturas As String
    Public ValidesPresupuesto As Integer
    Public CancelaFacturacion As Boolean
    Public SeguroViaPre As Boolean '15-04-016
    Public FilaEnfocadaSaldos As Integer
    Public IdPreRepuestos As String
    '22-12-015
    Public mControlFactura As String
    Public PathIMGFOTOS As String
    ''' <summary>
    ''' Fixed at 50 and compiled into each use.
    ''' </summary>
    Public Const FotosMaximoPorCarpeta As Integer = 50

    '17-02-016
    Public NroPropiedad As String

    '12-01-017
    Public mbConcepto As Boolean

    '28-10-017
    Public IdOTablaServicios As Integer

    Public TipoMovimiento As String
    Public mComprobanteStock As CompStock
    Public mPatente As String
    Public mSiniestro As String
    Public mRefSuceso As String


    ''' <summary>
    ''' Quantities and prices are Double, so fractional units are allowed; IdUT is the only integer
    ''' key in the item.
    ''' </summary>
    Public Structure ItemVenta
        Public Articulo As String
        Public Descripcion As String
        Public PorcIva As Double
        Public PUnitario As Double
        Public PCosto As Double
        Public Codigo As String
        Public Rubro As String
        Public IdUT As Integer
        Public CantUnidades As Double
    End Structure

    Public Structure Entidad
        Public NombreEntidad As String
        Public Direccion As String
        Public Localidad As String
        Public CatIva As String
        Public Cuit As String
        Public Dni As String
        Public TipoEntidad As String
        Public Provincia As String
        Public ClaseEntidad As String
        Public IB As String
    End Structure


    Public Structure CodBarrasBMP
        Public Codigo As String
    End Structure

    Public Structure FORM_STRUCT
        Public frmCaption As String
        Public frmLabel As String
        Public frmNombreTabla As String
        Public frmNombreRegistro As String
        Public frmNombreIdRegistro As String
    End Structure

    Public Structure EntidadBancaria
        Public Banco As String
        Public TipoCuenta As String
        Public IdBanco As String
    End Structure


    '22-04-014
    Public Structure ChequeraPropia
        Public IdCH As String
        Public IdBP As String
        Public Tipo As String
        Public Desde As String
        Public Hasta As String
        Public Proximo As String
        Public NumAut As String
        Public Usada As String
    End Structure

    '26-09-014
    Public Structure CompStock
        ''' <summary>
        ''' A stock document reduces to a reference plus a flag for whether it carries values.
        ''' </summary>
        Public Referencia As String
        Public Valorizado As Boolean
    End Structure

    '17-04-014 PRODUCTOS Y PEDIDOS
    Public Structure Articulo
        Public Descripcion As String
        Public Existencia As Double
        '26-01-015 ARS
        Public Moneda As String
        Public Precio As Double
        Public Pcosto As Double
        Public Rubro As String
        Public ExistenciaInicial As String
        Public CostoReposicion As String
        '23-02-015
        Public IdArticulo As String
        '31-03-015
        Public LabelDescripcion As String
        Public Piva As Double
        Public IdUnidadMedida As String
    End Structure
    '02-05-015
    Public Structure ItemPedido
        Public Codigo As String
        Public Descripcion As String
        Public Pventa As Double
        Public Existencia As Double
    End Structure
    '03-05-015
    Public Structure ItemEsquema
        Public Codigo As String
        Public Rubro As String
        Public Descripcion As String
    End Structure

    ''' <summary>
    ''' Starts at 0 and keeps whatever value code last stored in it.
    ''' </summary>
    Public ErrorSQL As Integer = 0
    ''' <summary>
    ''' A single connection object created when the module initializes, with no connection string;
    ''' it must receive ConnectionString before Open, or Open throws InvalidOperationException, and
    ''' everything that uses it shares its open or closed state.
    ''' </summary>
    Public ConexionSQL As New SqlConnection()

    Public IntervaloSegundosLicencia As Long = 0 'verificar que no se adelanten fechas

    ''' <summary>
    ''' Both objects are created by the module's shared initializer on the first access to any
    ''' member here, so an exception in either constructor appears as a TypeInitializationException
    ''' at that first access.
    ''' </summary>
    Public FORMULARIOS As New FrmItems

    Public LOG As New ArchivoLog


    Public NroGraficoEstadistico As Integer
    Public DesdeEstadistico As Date
    Public HastaEstadistico As Date
    Public CodBarras As String

    '06-01-016
    Public TotalIva21 As Double
    ''' <summary>
    ''' Separate totals are kept per tax rate alongside an overall comprehensive total; nothing here
    ''' keeps the sum of the parts equal to that total.
    ''' </summary>
    Public TotalIva105 As Double
    Public TotalIva27 As Double
    Public TotalIvaOtros As Double
    Public TotalIvaComprobante As Double


    Public TotalIva21Electronico As Double
    Public TotalIva105Electronico As Double
    Public TotalIva27Electronico As Double
    Public TotalIvaComprobanteElectronico As Double
    Public TotalGravadoElectronico As Double

    '07-11-017 con este valor controlo en que formularios puedo cargar imagenes en ventas
    Public SalidaDatos As String

    Public mbCargandoGrilla As Boolean = False '22-08-018

    'Colores del sistema
    Public ColorFondo As Color
    Public ColorTexto As Color

    Public ModoBusquedaGrilla As Boolean = False

    '02-05-015
    Public mItemPedido As ItemPedido

    '03-05-015
    Public SeleccionItemEsquema As String
    Public mItemEsquema As ItemEsquema

    '09-05-015
    Public mbRefrescarItemsOt As Boolean


    '06-05-015 turnos
    Public mFechaTurno As Date
    Public mHoraTurno As Integer
    Public mMinutosTurno As Integer

    '29-03-016 al iniciar no registradaFCE
    Public SituacionFCE As String
    Public CbuFCE As String
    Public MontoFCE As Double
    Public EsEmisorFCE As Boolean
    Public SuperaMontoFCE As Boolean

    '14-06-016
    Public ZebraPatente As String

    Public ComprobanteAnterior As String '20-06-019
    Public ArchivoFotoPreSeleccionado As String

    '25-05-017
    Public msOtRepuesto As String
    Public msOtRepuestoSeg As String
    Public msOtRepuestoSegIdArticulo As String
    Public msIdOtRepuestoSeg As String

    '30-06-017
    Public RepLanratro As Boolean
    Public ExtenderDiasVencRep As Integer
    Public IdPreAjusteRep As Integer


    Public FiltrosGrilla As Boolean = False
    Public EnNegro As Boolean = False
    Public mbFiscal As Boolean = False
    Public mbFacManual As Boolean = False
    Public mbAvisoDebito As Boolean = False

    ''' <summary>
    ''' VB bounds are inclusive, so S(16) has 17 elements, indexed 0 through 16.
    ''' </summary>
    Public S(16) As Double

    ''' <summary>
    ''' An Integer that starts at 0 and is separate from the string IdSucursalActiva; nothing in
    ''' this module keeps the two in step.
    ''' </summary>
    Public IdSucursalActual As Integer = 0

    '15-08-019
    Public TiempoRefrescoProformas As Integer = 0
    Public TiempoRefrescoInspecciones As Integer = 0

    Public VerNroFoto As Integer = 0
    ''' <summary>
    ''' Inclusive bounds again: VerFotos holds 11 paths (0 to 10) and VerFotosPre 61 (0 to 60); the
    ''' counters beside them start at 0 and nothing here limits them to those bounds.
    ''' </summary>
    Public VerFotos(10) As String
    Public VerNroFotoMax As Integer = 0

    Public VerNroFotoPre As Integer = 0
    Public VerFotosPre(60) As String
    Public VerNroFotoMaxPre As Integer = 0

    Public mbPiracy As Boolean = True
    Public FotoSeleccionadaVisor As Integer = 0

    Public msCalendarioUsuario As Integer
    Public msTurnoCalendario As Integer
    ''' <summary>
    ''' Starts at 1 rather than 0, unlike the other indexes in this module.
    ''' </summary>
    Public IndiceItemPanelOt As Integer = 1


    Public PathRegistro As String = ""
    ''' <summary>
    ''' Each grid gets its own fixed relative key under one shared prefix; these are variables, not
    ''' constants, so any code can repoint one at run time.
    ''' </summary>
    Public regKeysProveedores As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\Proveedores"
    Public regKeysClientes As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\Clientes"
    Public regKeysArticulos As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\Articulos"
    Public regKeysContactos As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\Contactos"
    Public regKeysLocalidades As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\Localidades"
    Public regKeysAlquileres As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\Alquileres"
    Public regKeysEntidades As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\Entidades"
    Public regKeysTarjetasCredito As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\TarjetasCredito"
    Public regKeysParametrosSistema As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysParametrosSistema"
    Public regKeysChequesTerceros As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysChequesTerceros"
    Public regKeysChequesPropios As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysChequesPropios"
    Public regKeysVehiculos As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysVehiculos"
    Public regKeysVehiculosEstructura As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysVehiculosEstructura"
    Public regKeysPresupuestos As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysPresupuestos"
    Public regKeysOt As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysOt"
    Public regKeysBusquedaRepuestos As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysBusquedaRepuestos"
    Public regKeysTurnos As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysTurnos"
    Public regKeysTurnosViaPre As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysTurnosViaPre"
    Public regKeysRepuestosPendientes As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysRepuestosPendientes"
    Public regKeysRepuestosWeb As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysRepuestosWeb"
    Public regKeysVencimientosOT As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysVencimientosOT"
    Public regKeysOperarios As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysOperarios"
    ''' <summary>
    ''' Rebuilt on every read from IdUsuarioActivo, so each user keeps a separate layout; with
    ''' IdUsuarioActivo "7" it yields "...\7\regKeysFormPre", and while the id is Nothing, &amp;
    ''' inserts an empty string, giving two backslashes in a row before regKeysFormPre.
    ''' </summary>
    Public ReadOnly Property regKeysFormPre As String
        Get
            Return "DevExpress\Utils\Layouts\Appearance\LanraTro\" & IdUsuarioActivo & "\regKeysFormPre"
        End Get
    End Property
    Public regKeysFormOt As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysFormOt"
    Public regKeysPaquetes As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysPaquetes"
    Public regKeysRecibos As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysRecibos"
    Public regKeysOP As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysOP"
    Public regKeysPRO As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysPRO"
    Public regKeysPROFORMAS As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysPROFORMAS"
    Public regKeysEP As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysEP"
    Public regKeysInspecciones As String = "DevExpress\Utils\Layouts\Appearance\LanraTro\regKeysInspecciones"

    Public mbFormClientes As Boolean


    ''' <summary>
    ''' False only while the item menu entries set several filter options in a row ("esto evita que
    ''' se ejecute el click"); otherwise a filter option the user picks searches at once.
    ''' </summary>
    Public mbBuscaGrillaRepuestos As Boolean = True

End Module
