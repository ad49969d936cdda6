-- LanraTro database: the rows the program needs to start and work. Load last, with
--   SET SESSION sql_mode='MSSQL,NO_BACKSLASH_ESCAPES,STRICT_TRANS_TABLES';
-- Each group names the code that reads it. The program creates some rows itself and they are not
-- here: FAC_MON, LIMITE_CF and FAC_MODO (PantallaPrincipal_Load), the WS_* variables
-- (EXISTE_VARIABLE_CREAR), the ARBOL PERMISOS rows of other profiles (SINCRONIZAR_PERFIL).
--
-- First user: ALIAS 'SUPERVISOR' (the login name, msUsuarioActivo), password 'supervisor'
-- (USUARIOS.CLAVE), profile SUPERVISOR, branch 'Casa Central' of workstation PIDC=527A3B02,
-- PIDS=03A2 (config.ini [CONFIG] PIDC/PIDS; the values AbmSucursales gives every branch).
SET NAMES utf8mb4;
SET SESSION sql_mode='MSSQL,NO_BACKSLASH_ESCAPES,STRICT_TRANS_TABLES';

-- ---------------------------------------------------------------- system parameters
-- LoginAccess reads P_HLP, P_RPT, P_IMG, R_TAS and M_TAS; PantallaPrincipal_Load the company data
-- (RAZONSOCIAL, TITULOEMPRESA, CUIT, IVA, LN1-LN3, FECHACIERREIVA, DOMICILIOEMP, STK_CDM, FCE_*);
-- the rest are the switches the screens test (S/N) and the texts they print.
INSERT INTO [PARAMETROS SISTEMA] (SISTEMA, CODIGO, PARAMETRO, TIPO, VALOR, LISTA) VALUES
('SIS', 'P_HLP', 'Directorio de ayuda', 'C', 'C:\SistemasObrinia\LanraTro\Ayuda\', 'EDITABLE'),
('SIS', 'P_RPT', 'Directorio de reportes', 'C', 'C:\SistemasObrinia\LanraTro\Reportes\', 'EDITABLE'),
('SIS', 'P_IMG', 'Directorio de imágenes', 'C', 'C:\SistemasObrinia\LanraTro\Imagenes\', 'EDITABLE'),
('SIS', 'R_TAS', 'Refresco de conexión (minutos)', 'N', '1', 'EDITABLE'),
('SIS', 'M_TAS', 'Conexión inactiva (minutos)', 'N', '2', 'EDITABLE'),
('SIS', 'RPT_PERSONAL', 'Reportes personalizados', 'C', 'LANRATRO', 'EDITABLE'),
('SIS', 'NOTESTART', 'Mostrar notas al iniciar', 'C', 'N', 'LISTA:S;N'),
('SIS', 'SYNCWS', 'Sincronizar con el servicio web', 'C', 'N', 'LISTA:S;N'),
('SIS', 'SISBUS', 'Buscador de entidades', 'C', 'N', 'LISTA:S;N'),
('SIS', 'SISCTACTE', 'Cuenta corriente al facturar', 'C', 'N', 'LISTA:S;N'),
('SIS', 'SMTP_USR', 'Usuario SMTP', 'C', '', 'EDITABLE'),
('SIS', 'FEEMAILUSR', 'Correo: usuario', 'C', '', 'EDITABLE'),
('SIS', 'FEEMAILPASS', 'Correo: clave', 'C', '', 'EDITABLE'),
('SIS', 'FEEMAILSMTP', 'Correo: servidor SMTP', 'C', '', 'EDITABLE'),
('SIS', 'FEEMAILPORT', 'Correo: puerto', 'N', '587', 'EDITABLE'),
('SIS', 'FEEMAILSMSSL', 'Correo: SSL', 'C', 'S', 'LISTA:S;N'),
('SIS', 'FEEMAILFIN', 'Correo: texto final', 'C', '', 'EDITABLE'),
('SIS', 'FEEMAILBKP', 'Correo: copia a', 'C', '', 'EDITABLE'),
('EMP', 'RAZONSOCIAL', 'Razón social', 'C', 'EMPRESA DE PRUEBA S.A.', 'EDITABLE'),
('EMP', 'TITULOEMPRESA', 'Título de la empresa', 'C', 'EMPRESA DE PRUEBA', 'EDITABLE'),
('EMP', 'CUIT', 'CUIT de la empresa', 'C', '30-71234567-8', 'EDITABLE'),
('EMP', 'IVA', 'Condición de IVA', 'C', 'Responsable Inscripto', 'LISTA:Responsable Inscripto;Monotributo;Exento'),
('EMP', 'IB', 'Ingresos brutos', 'C', '901-123456-7', 'EDITABLE'),
('EMP', 'INIACT', 'Inicio de actividades', 'C', '01/01/2020', 'EDITABLE'),
('EMP', 'DOMICILIOEMP', 'Domicilio', 'C', 'Av. Siempre Viva 123 - Buenos Aires', 'EDITABLE'),
('EMP', 'LN1', 'Leyenda línea 1', 'C', 'EMPRESA DE PRUEBA S.A.', 'EDITABLE'),
('EMP', 'LN2', 'Leyenda línea 2', 'C', 'Av. Siempre Viva 123', 'EDITABLE'),
('EMP', 'LN3', 'Leyenda línea 3', 'C', 'IVA Responsable Inscripto', 'EDITABLE'),
('EMP', 'EMP_TIT', 'Titular de cuentas', 'C', 'EMPRESA DE PRUEBA S.A.', 'EDITABLE'),
('EMP', 'DOM_TIT', 'Domicilio del titular', 'C', 'Av. Siempre Viva 123', 'EDITABLE'),
('FISC', 'FECHACIERREIVA', 'Fecha de cierre de IVA', 'C', '10', 'EDITABLE'),
('FISC', 'LEYENDAFISC', 'Leyenda fiscal', 'C', '', 'EDITABLE'),
('FISC', 'AGPERIB', 'Agente de percepción IB', 'C', 'N', 'LISTA:S;N'),
('FISC', 'AGRETIB', 'Agente de retención IB', 'C', 'N', 'LISTA:S;N'),
('FISC', 'AGRETIVA', 'Agente de retención IVA', 'C', 'N', 'LISTA:S;N'),
('FISC', 'AGRETGANANCIAS', 'Agente de retención Ganancias', 'C', 'N', 'LISTA:S;N'),
('FISC', 'RET_MG', 'Mínimo de retención de Ganancias', 'N', '0', 'EDITABLE'),
('FISC', 'FCE_SITUACION', 'FCE MiPyMEs: situación (E/A/N)', 'C', 'N', 'LISTA:E;A;N'),
('FISC', 'FCE_CBU', 'FCE MiPyMEs: CBU', 'C', '', 'EDITABLE'),
('FISC', 'FCE_MONTO', 'FCE MiPyMEs: monto mínimo', 'N', '0', 'EDITABLE'),
('FISC', 'FEPPDF', 'Factura electrónica: guardar PDF', 'C', 'N', 'LISTA:S;N'),
('FISC', 'CAJ_FE_MAN', 'Caja en factura manual', 'C', 'N', 'LISTA:S;N'),
('FISC', 'FAC_RIM', 'Facturar a RI con letra M', 'C', 'N', 'LISTA:S;N'),
('FISC', 'FAC_SE_CL', 'Facturar servicios a clientes', 'C', 'N', 'LISTA:S;N'),
('FISC', 'FAC_SE_PR', 'Facturar servicios a proveedores', 'C', 'N', 'LISTA:S;N'),
('FISC', 'FAC_ICER', 'Facturar importes en cero', 'C', 'S', 'LISTA:S;N'),
('FISC', 'FAC_DPL', 'Facturar por duplicado', 'C', 'N', 'LISTA:S;N'),
('FISC', 'NRO_FCA', 'Comprobante sugerido Factura A', 'C', '', 'EDITABLE'),
('FISC', 'NRO_FCB', 'Comprobante sugerido Factura B', 'C', '', 'EDITABLE'),
('FISC', 'NRO_FCC', 'Comprobante sugerido Factura C', 'C', '', 'EDITABLE'),
('FISC', 'NRO_NCA', 'Comprobante sugerido NC A', 'C', '', 'EDITABLE'),
('FISC', 'NRO_NCB', 'Comprobante sugerido NC B', 'C', '', 'EDITABLE'),
('FISC', 'NRO_NCC', 'Comprobante sugerido NC C', 'C', '', 'EDITABLE'),
('FISC', 'NRO_NDA', 'Comprobante sugerido ND A', 'C', '', 'EDITABLE'),
('FISC', 'NRO_NDB', 'Comprobante sugerido ND B', 'C', '', 'EDITABLE'),
('FISC', 'NRO_NDC', 'Comprobante sugerido ND C', 'C', '', 'EDITABLE'),
('VTA', 'CONTADO', 'Ventas de contado', 'C', 'S', 'LISTA:S;N'),
('VTA', 'ENTCNTADO', 'Entidad de contado', 'C', 'N', 'LISTA:S;N'),
('VTA', 'EMITRECFAC', 'Emitir recibo al facturar', 'C', 'N', 'LISTA:S;N'),
('VTA', 'EMITOPFAC', 'Emitir orden de pago al facturar', 'C', 'N', 'LISTA:S;N'),
('VTA', 'CANOPVEN', 'Cancelar OP de ventas', 'C', 'N', 'LISTA:S;N'),
('VTA', 'CLIEMAILOBLIG', 'Correo de cliente obligatorio', 'C', 'N', 'LISTA:S;N'),
('VTA', 'CTRLNC', 'Controlar notas de crédito', 'C', 'N', 'LISTA:S;N'),
('VTA', 'CRPR', 'Crédito de proveedores', 'C', 'N', 'LISTA:S;N'),
('VTA', 'CRM_USR_SEG', 'Seguimientos por usuario', 'C', 'S', 'LISTA:S;N'),
('VTA', 'REC_CH3', 'Recibos: cheques de terceros', 'C', 'N', 'LISTA:S;N'),
('STK', 'STK_CDM', 'Carga de mercadería', 'C', 'N', 'LISTA:S;N'),
('STK', 'CTACTESTK', 'Mover stock desde cuenta corriente', 'C', 'N', 'LISTA:S;N'),
('STK', 'CODBARRAS', 'Código de barras', 'C', 'N', 'LISTA:S;N'),
('STK', 'ETQ_BARR', 'Etiquetas de código de barras', 'C', 'N', 'LISTA:S;N'),
('STK', 'ETQT', 'Impresora de etiquetas', 'C', '', 'EDITABLE'),
('STK', 'ARTMAR', 'Margen de artículos', 'N', '0', 'EDITABLE'),
('STK', 'COSTOPROV', 'Costo desde proveedor', 'C', 'S', 'LISTA:S;N'),
('STK', 'VCOSTOVTA', 'Ver costo en ventas', 'C', 'N', 'LISTA:S;N'),
('STK', 'ADD_AUTO', 'Alta automática de artículos', 'C', 'N', 'LISTA:S;N'),
('TAL', 'PAÑOS', 'Paños por día', 'N', '10', 'EDITABLE'),
('TAL', 'D_PRE', 'Días de validez del presupuesto', 'N', '15', 'EDITABLE'),
('TAL', 'PRE_RENGLON', 'Renglones del presupuesto', 'N', '30', 'EDITABLE'),
('TAL', 'PRE_MAX', 'Presupuesto: máximo de renglones', 'C', 'N', 'LISTA:S;N'),
('TAL', 'PRE_MOCR', 'Presupuesto: mano de obra por rubro', 'C', 'N', 'LISTA:S;N'),
('TAL', 'OBSPRE', 'Observaciones del presupuesto', 'C', '', 'EDITABLE'),
('TAL', 'TERMINOS', 'Términos de la orden de trabajo', 'C', '', 'EDITABLE'),
('TAL', 'OT2PRE', 'Presupuesto desde la OT', 'C', 'N', 'LISTA:S;N'),
('TAL', 'OT_LEGAL', 'OT: datos legales', 'C', 'N', 'LISTA:S;N'),
('TAL', 'OT_SEGREP', 'OT: seguimiento de repuestos', 'C', 'N', 'LISTA:S;N'),
('TAL', 'OT_SEG_AVANZ', 'OT: seguimiento avanzado', 'C', 'N', 'LISTA:S;N'),
('TAL', 'TUR_D', 'Turnos: hora desde', 'N', '8', 'EDITABLE'),
('TAL', 'TUR_H', 'Turnos: hora hasta', 'N', '18', 'EDITABLE'),
('TAL', 'TUR_WP', 'Turnos: aviso por WhatsApp', 'C', 'N', 'LISTA:S;N'),
('TAL', 'REF_TUR', 'Turnos: refresco (segundos)', 'N', '60', 'EDITABLE'),
('TAL', 'DEL_TUR', 'Turnos: borrar al cerrar el presupuesto', 'C', 'N', 'LISTA:S;N');

-- USR_SQL.LEER_VARIABLE("VERSION") at start; LEER_VARIABLE("WS") for the web service.
INSERT INTO [VARIABLES] (ID_CLAVE, VALOR) VALUES ('VERSION', '1.0'), ('WS', '0');

-- Voucher numbering (USR_SQL.CONTROL_CLAVE): TAL_* is the point of sale (talonario) of each
-- voucher kind, NRO_* the last number used; work orders, budgets, packages, receipts, payment orders,
-- advices, compensations, withholding certificates, bank movements and delivery notes
-- (DEVOLUCION_PROXIMO_OT, _PRESUPUESTO, _PAQ, _RECIBO, _SP, _OP, _NP, _AD, _AC, _MI, _MN, _RET, _MOV,
-- _REMITO) and the sales vouchers of each letter (DEVOLUCION_PROX_NRO_COMPROBANTE: NRO_FC*, NC*, ND*,
-- DI*, CI*, AT) take their NRO_* as the first number while their series has none.
INSERT INTO [CONTROL CLAVE] (ID_CLAVE_T, NRO_N) VALUES
('TAL_FCA', '00000001'), ('TAL_FCB', '00000001'), ('TAL_NCA', '00000001'), ('TAL_NCB', '00000001'),
('TAL_NDA', '00000001'), ('TAL_NDB', '00000001'), ('TAL_FCEA', '00000001'), ('TAL_FCEB', '00000001'),
('TAL_NCEA', '00000001'), ('TAL_NCEB', '00000001'), ('TAL_NDEA', '00000001'), ('TAL_NDEB', '00000001'),
('TAL_CIA', '00000001'), ('TAL_CIB', '00000001'), ('TAL_DIA', '00000001'), ('TAL_DIB', '00000001'),
('TAL_AC', '00000001'), ('TAL_AD', '00000001'), ('TAL_AT', '00000001'), ('TAL_MI', '00000001'),
('TAL_MN', '00000001'), ('TAL_NP', '00000001'), ('TAL_OP', '00000001'), ('TAL_OT', '00000001'),
('TAL_PRE', '00000001'), ('TAL_PRO', '00000001'), ('TAL_REC', '00000001'), ('TAL_REM', '00000001'),
('TAL_RET', '00000001'), ('TAL_SP', '00000001'), ('TAL_CIN', '00000001'), ('TAL_SAL', '00000001'),
('TAL_ENT', '00000001'), ('TAL_TRA', '00000001'), ('TAL_AJU', '00000001'),
('NRO_FCA', '00000001'), ('NRO_FCB', '00000001'), ('NRO_NCA', '00000001'), ('NRO_NCB', '00000001'),
('NRO_NDA', '00000001'), ('NRO_NDB', '00000001'), ('NRO_CIA', '00000001'), ('NRO_CIB', '00000001'),
('NRO_DIA', '00000001'), ('NRO_DIB', '00000001'), ('NRO_AC', '00000001'), ('NRO_AD', '00000001'),
('NRO_AJUSTE_B', '00000000'), ('NRO_ANC', '00000000'), ('NRO_AT', '00000001'), ('NRO_CP', '00000000'),
('NRO_ENTIDAD', '00000000'), ('NRO_MI', '00000001'), ('NRO_MN', '00000001'), ('NRO_MOV', '00000001'),
('NRO_NP', '00000001'), ('NRO_OP', '00000001'), ('NRO_OT', '00000001'), ('NRO_PAQ', '00000001'),
('NRO_PRE', '00000001'), ('NRO_REC', '00000001'), ('NRO_REM', '00000001'), ('NRO_RET', '00000001'),
('NRO_SP', '00000001'),
-- The stock vouchers' NRO_* is their first number (Sis_ControlNum.DEVOLUCION_PROXIMO_NRO_COMPROBANTE).
('NRO_CIN', '00000001'), ('NRO_SAL', '00000001'), ('NRO_ENT', '00000001'),
('NRO_TRA', '00000001'), ('NRO_AJU', '00000001');

-- ---------------------------------------------------------------- company, branch, user, profile
INSERT INTO [PAISES] (ID_PAIS, PAIS) VALUES (1, 'ARGENTINA');
INSERT INTO [PROVINCIAS] (ID_PROVINCIA, PROVINCIA) VALUES (1, 'N/A'), (2, 'BUENOS AIRES');
INSERT INTO [LOCALIDADES] (ID_LOCALIDAD, LOCALIDAD, COD_POSTAL, ID_PROVINCIA, ID_PAIS) VALUES
(1, 'N/A', '0000', 1, 1), (2, 'CIUDAD AUTONOMA DE BUENOS AIRES', '1000', 2, 1);

INSERT INTO [EMPRESAS] (ID_EMPRESA, EMPRESA, CUIT, PUNTO_VENTA) VALUES
(1, 'EMPRESA DE PRUEBA S.A.', '30-71234567-8', 1), (2, 'N/A', NULL, 0);
INSERT INTO [SUCURSALES] (ID_SUCURSAL, ID_EMPRESA, SUCURSAL, PIDC, PIDS, ID_LOCALIDAD, COLCALENDARIO, CALENDARIO) VALUES
(1, 1, 'Casa Central', '527A3B02', '03A2', 2, -16776961, 0);

INSERT INTO [PERFILES USUARIOS] (ID_PERFIL, PERFIL) VALUES (1, 'SUPERVISOR');
INSERT INTO [CATEGORIAS USUARIO] (ID_CAT_USUARIO, CAT_USUARIO) VALUES (1, 'N/A');
INSERT INTO [USUARIOS] (ID_USUARIO, USUARIO, ALIAS, CLAVE, ID_PERFIL, ID_CAT_USUARIO, ID_SUCURSAL, CALENDARIO, SUSPENDIDO_B, BAJA_B) VALUES
(1, 'Supervisor', 'SUPERVISOR', 'supervisor', 1, 1, 1, 0, 0, 0);

-- Every permission the code asks for (USR_SQL.AUTORIZAR_PERMISO), granted to SUPERVISOR; its rows
-- are the list SINCRONIZAR_PERFIL copies (unchecked) to every other profile.
INSERT INTO [ARBOL PERMISOS] (ID_PERFIL, TAG, CHECK_B) VALUES
(1, 'ADD_SUC_OT', 1), (1, 'ADD_SUC_PRE', 1), (1, 'AD_CERRRAR_IVA', 1), (1, 'AJU_ART_PA', 1), (1, 'CP_ADD_COMPR', 1),
(1, 'CP_ADD_PROV', 1), (1, 'CP_AJU_AUTO', 1), (1, 'CP_ANUL_COMP', 1), (1, 'CP_CAI', 1), (1, 'CP_COMP_SALDOS', 1),
(1, 'CP_CTACTE', 1), (1, 'CP_GET_CB', 1), (1, 'CP_MOD_PROV', 1), (1, 'CP_REIM_COMP', 1), (1, 'DEL_SUC_PRE', 1),
(1, 'MOD_PREPA', 1), (1, 'MOD_SUC_OT', 1), (1, 'MOD_SUC_PRE', 1), (1, 'SIS_CATUSU', 1), (1, 'SIS_GESTUS', 1),
(1, 'SIS_PERUSU', 1), (1, 'TABLEROADM', 1), (1, 'TABLEROTALLER', 1), (1, 'TBL_ADD', 1), (1, 'TBL_DEL', 1), (1, 'TBL_MOD', 1), (1, 'SIS_GESPER', 1), (1, 'CP_IVA_COMPRAS', 1),
(1, 'VER_SUC_OT', 1),
(1, 'VER_SUC_PRE', 1), (1, 'VE_ADD_CLIE', 1), (1, 'VE_ADD_FAC', 1), (1, 'VE_ADD_OT', 1), (1, 'VE_ADD_PRE', 1),
(1, 'VE_ANUL_COMP', 1), (1, 'VE_ANUL_OT', 1), (1, 'VE_ANUL_PRE', 1), (1, 'VE_CAI', 1), (1, 'VE_CERR_PRE', 1),
(1, 'VE_CLOSE_OT', 1), (1, 'VE_COMP_SALDOS', 1), (1, 'VE_CONS_PRE', 1), (1, 'VE_CTACTE', 1), (1, 'VE_DEL_OT', 1),
(1, 'VE_DEL_PRE', 1), (1, 'VE_GET_CB', 1), (1, 'VE_ING_INS', 1), (1, 'VE_IVA_VENTAS', 1), (1, 'VE_LIM_CRED', 1),
(1, 'VE_MOD_CLIE', 1), (1, 'VE_REA_OT', 1), (1, 'VE_REA_PRE', 1), (1, 'VE_REIM_COMP', 1), (1, 'VE_REIM_OT', 1),
(1, 'VE_REIM_PRE', 1);

-- The printers screen lists one row per report (SINCRONIZAR_IMPRESORAS); receipts and payment
-- orders read theirs by these names (KRN_impresion.SETEA_IMPRESORA_SUCURSAL), here for branch 1.
INSERT INTO [REPORTES] (REPORTE) VALUES ('Factura'), ('Nota de Crédito'), ('Nota de Débito'), ('Presupuesto'),
('Orden de Trabajo'), ('Remito'), ('Recibos'), ('Ordenes de Pago');
INSERT INTO [IMPRESORAS] (REPORTE, IMPRESORA, COPIAS, VIA_IMPRESION, ID_SUCURSAL)
SELECT REPORTE, '', 1, 'Impresión por Pantalla', 1 FROM [REPORTES];

-- ---------------------------------------------------------------- tax, currency, voucher types
INSERT INTO [CONDICIONES IVA] (ID_COND_IVA, COND_IVA) VALUES
(1, 'Responsable Inscripto'), (2, 'Monotributo'), (3, 'Exento'), (4, 'Consumidor Final');
INSERT INTO [CONDICIONES IB] (ID_IB, IB) VALUES (1, 'N/A'), (2, 'Convenio Multilateral'), (3, 'Local');
-- TI is the rate; 99 is the code's mark for "no VAT" (ComprobantesItem tests TI = "99").
INSERT INTO [TASAS IVA] (ID_TI, TI) VALUES (1, 21), (2, 10.5), (3, 27), (4, 0), (5, 99);
INSERT INTO [MONEDAS] (ID_MONEDA, MONEDA, NOMBRE, CODIGO, SIMBOLO, COTIZACION) VALUES
(1, 'PESOS', '1-Pesos', 'P', '$', 1), (2, 'DOLARES', '2-Dólares', 'D', 'U$S', 1);
-- The dollar rate LEER_COT_DOLAR reads (Dolar enters new ones); vouchers take its date.
INSERT INTO [DOLAR] (FECHA, HORA, VALOR) VALUES ('2024-01-02', '09:00 AM', 1000);

INSERT INTO [TIPO COMPROBANTES] (ID_TC, TC, DESCRIPCION) VALUES
(1, 'FC', 'Factura'), (2, 'NC', 'Nota de Crédito'), (3, 'ND', 'Nota de Débito'),
(4, 'FCE', 'FCE Factura'), (5, 'NCE', 'FCE Nota de Crédito'), (6, 'NDE', 'FCE Nota de Débito'),
(7, 'DI', 'Débito Interno'), (8, 'CI', 'Crédito Interno'), (9, 'PRE', 'Presupuesto'), (10, 'REM', 'Remito'),
(11, 'OT', 'Orden de Trabajo'), (12, 'AD', 'Aviso de Débito'), (13, 'AC', 'Aviso de Crédito'),
-- stock vouchers: ComprobantesStock uses these IDs as constants
(20, 'CIN', 'Carga Inicial'), (21, 'SAL', 'Egreso'), (22, 'ENT', 'Ingreso'), (23, 'TRA', 'Transferencia'), (24, 'AJU', 'Ajuste');

-- Receipts (RECIBO_B 1) and payment orders (0) act on these names; an order's third-party cheque is 'Cheque'.
INSERT INTO [TIPOS PAGO ENTIDAD] (TPE, RECIBO_B) VALUES
('Efectivo', 1), ('Cheque', 1), ('Cheque Tercero', 1), ('Transferencia', 1), ('Tarjeta Crédito', 1),
('Retención', 1), ('Retención IVA', 1), ('Retención Ganancias', 1), ('Retención SUSS', 1), ('Documento', 1),
('Acred. Banc.', 1), ('Recaudadora', 1),
('Efectivo', 0), ('Cheque Propio', 0), ('Cheque', 0), ('Transferencia', 0), ('Debito Automático', 0),
('Retención IVA', 0), ('Retención Ganancias', 0), ('Documento', 0), ('Préstamo', 0), ('Financiación', 0);
-- CanjeValores takes in Efectivo and Cheque and gives out Efectivo and Cheque Tercero (by these names).
INSERT INTO [TIPOS CANJE] (TC, INGRESO_B) VALUES
('Efectivo', 1), ('Cheque', 1), ('Transferencia', 1), ('Efectivo', 0), ('Cheque Tercero', 0), ('Transferencia', 0);
-- The kinds of value a bank deposit takes, by the names DepositoBancos acts on.
INSERT INTO [TIPOS VALORES DEPOSITO] (TD) VALUES ('Efectivo Caja Diaria'), ('Efectivo Caja'), ('Cheque Tercero'), ('Cheque Propio');
INSERT INTO [TIPO DOCUMENTOS] (TD) VALUES ('CUIT'), ('DNI');

-- ---------------------------------------------------------------- cash and banks
INSERT INTO [TIPOS PAGO CAJA] (ID_TP, TP) VALUES (1, 'EFECTIVO'), (2, 'CHEQUE'), (3, 'TARJETA');
INSERT INTO [CUENTAS CAJA] (CC) VALUES ('Recibo'), ('Orden de Pago'), ('Canje Valores'), ('Deposito Efectivo');
INSERT INTO [CONCEPTOS CAJA] (CC) VALUES ('EFECTIVO'), ('AJUSTE BANCOS');
INSERT INTO [CONCEPTOS BANCOS] (CB) VALUES ('N/A');
INSERT INTO [CENTRO COSTO] (CC, GRUPO, GESTION) VALUES ('N/A', 'N/A', 'N/A');
INSERT INTO [BANCOS] (BANCO, ID_LOCALIDAD) VALUES ('N/A', 1);
INSERT INTO [TIPO CUENTAS BANCO] (TCB) VALUES ('Cuenta Corriente'), ('Caja de Ahorro');
INSERT INTO [TIPO CUENTAS] (TIP_CTA) VALUES ('N/A');
-- The delivery note's default carrier (Remitos: its combo takes the 'N/A' row when new).
INSERT INTO [TRANSPORTES] (TRANSPORTE) VALUES ('N/A');
-- The entities' default account (AbmEntidades: customers by PLAN_NRO, suppliers by PLAN_NOMBRE);
-- its combo lists the accounts that take entries.
INSERT INTO [PLAN CUENTAS] (PLAN_NRO, PLAN_NOMBRE, PLAN_SUMA, RECIBE_B) VALUES ('999999999', 'ACTIVO', '0', 1);

-- ---------------------------------------------------------------- entities
-- The 'N/A' supplier the article screens fall back to ('N/A (00-00000000-0)').
INSERT INTO [ENTIDADES] (ENTIDAD, NRO_ENTIDAD, TIPO_ENTIDAD, CLASE_ENTIDAD, TP, CUIT, ID_LOCALIDAD, ID_COND_IVA, ACTIVO_B) VALUES
('N/A', '00000000', 'Proveedor', 'N/A', 'Articulos', '00-00000000-0', 1, 4, 1);
INSERT INTO [VIAJANTES] (VIAJANTE) VALUES ('N/A');
INSERT INTO [RET GAN] (RG) VALUES ('SIN RETENC');
INSERT INTO [CATEGORIAS CNT] (CAT_CNT) VALUES ('N/A');
INSERT INTO [LISTA PRECIOS] (NRO, LP, DESCUENTO) VALUES
('1', 'Lista 1', 0), ('2', 'Lista 2', 0), ('3', 'Lista 3', 0), ('4', 'Lista 4', 0), ('5', 'Lista 5', 0),
('6', 'Lista 6', 0), ('7', 'Lista 7', 0), ('8', 'Lista 8', 0), ('9', 'Lista 9', 0);

-- ---------------------------------------------------------------- articles and stock
INSERT INTO [RUBROS] (RUBRO) VALUES ('N/A'), ('PRE\OT'), ('PRE'), ('OT');
INSERT INTO [SUBRUBROS] (SR) VALUES ('CAMBIAR'), ('REPARAR'), ('SERVICIOS'), ('MECANICA'), ('OTROS');
INSERT INTO [MARCAS] (MARCA) VALUES ('N/A');
INSERT INTO [MODELOS] (MODELO) VALUES ('N/A');
INSERT INTO [UNIDADES MEDIDA] (UM) VALUES ('N/A');
INSERT INTO [UNIDADES TIEMPO] (UT) VALUES ('N/A');
INSERT INTO [CCC] (CCC) VALUES ('N/A');
INSERT INTO [ACCIONES] (ACCION) VALUES ('N/A'), ('SEGUN OT');
INSERT INTO [DEPOSITOS] (CODIGO, DEPOSITO, ID_LOCALIDAD, ACTIVO_B) VALUES ('000', 'N/A', 1, 1);
-- A stock voucher (ComprobantesStock) is saved ABIERTO and, where no customer is asked for, to
-- the 'N/A' customer.
INSERT INTO [ESTADOS COMPROBANTE] (EC) VALUES ('ABIERTO');
INSERT INTO [ENTIDADES] (ENTIDAD, NRO_ENTIDAD, TIPO_ENTIDAD, CLASE_ENTIDAD, TP, CUIT, ID_LOCALIDAD, ID_COND_IVA, ACTIVO_B) VALUES
('N/A', '00000000', 'Cliente', 'N/A', 'N/A', '00-00000000-0', 1, 4, 1);
-- The fixed items the code looks up by CODIGO: adjustment lines, services and rentals. Each has
-- a last cost date, as the item screens give a new item (a purchase compares it with its own date).
INSERT INTO [ARTICULOS] (CODIGO, ARTICULO, DESCRIPCION, ID_RUBRO, ID_SR, ID_MARCA, ID_MODELO, ID_MONEDA, ID_UM, ID_UT, ID_TI, ID_PROVEEDOR, ID_CCC, KARDEX_B, BAJA_B, ULT_FECHA_COSTO) VALUES
('N/A', 'N/A', 'N/A', 1, 5, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, CURDATE()),
('SV', 'SERVICIOS', 'SERVICIOS', 1, 3, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, CURDATE()),
('CAJ', 'AJUSTE CHAPA', 'AJUSTE CHAPA', 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, CURDATE()),
('MAJ', 'AJUSTE MECANICA', 'AJUSTE MECANICA', 1, 4, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, CURDATE()),
('RAJ', 'AJUSTE REPUESTOS', 'AJUSTE REPUESTOS', 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, CURDATE()),
('SAJ', 'AJUSTE SERVICIOS', 'AJUSTE SERVICIOS', 1, 3, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, CURDATE()),
('OAJ', 'AJUSTE OTROS', 'AJUSTE OTROS', 1, 5, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, CURDATE()),
('ALQUILER', 'ALQUILER', 'ALQUILER', 1, 5, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, CURDATE());

-- ---------------------------------------------------------------- workshop
INSERT INTO [ESTADOS PRE] (EP, RGB, TXTBN, SISTEMA_B) VALUES ('N/A', -1, 0, 1);
INSERT INTO [ESTADOS OT] (EO) VALUES ('N/A');
INSERT INTO [CAUSAS] (CAUSA) VALUES ('N/A');
INSERT INTO [CHAPISTAS] (CHAPISTA) VALUES ('N/A');
INSERT INTO [PINTORES] (PINTOR) VALUES ('N/A');
INSERT INTO [PERITOS] (PERITO) VALUES ('N/A');
INSERT INTO [AGENCIAS] (AGENCIA) VALUES ('N/A');
INSERT INTO [MARCAS PINTURA] (MP) VALUES ('N/A');
INSERT INTO [REFRESCOS] (NOMBRE, ULTIMO) VALUES ('TURNOS', NOW());
-- PanelOT shows one status tile per row (INDICE 1..28, CustomizarItemPanelOt edits them).
INSERT INTO [ESTADOS OT PANEL] (INDICE, ID_EO, RGB) VALUES
(1, 1, -1), (2, 1, -1), (3, 1, -1), (4, 1, -1), (5, 1, -1), (6, 1, -1), (7, 1, -1),
(8, 1, -1), (9, 1, -1), (10, 1, -1), (11, 1, -1), (12, 1, -1), (13, 1, -1), (14, 1, -1),
(15, 1, -1), (16, 1, -1), (17, 1, -1), (18, 1, -1), (19, 1, -1), (20, 1, -1), (21, 1, -1),
(22, 1, -1), (23, 1, -1), (24, 1, -1), (25, 1, -1), (26, 1, -1), (27, 1, -1), (28, 1, -1);
INSERT INTO [resources] (ResourceID, ResourceName) VALUES (1, 'Casa Central');
