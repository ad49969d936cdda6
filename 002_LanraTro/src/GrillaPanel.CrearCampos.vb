' Maps the table name held in the shared global
' USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel to the ordered list of column names used
' for that table in the grid panel. Whoever sets that global must do so before CreateCampos is
' called, because the function reads it fresh each time and has no fallback list. A name with no
' matching case gives Nothing.
Imports DevExpress.XtraPrinting
Imports LanraTro.USR_FuncionesGlobales
Imports LanraTro.USR_VariablesGlobales
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports LanraTro.LibFunciones

Partial Public Class GrillaPanel
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each case builds a new String array, so a caller may change the returned array without
    ''' affecting later calls. The array is returned as Object() through .NET array covariance, so
    ''' storing a non-String element into it would throw ArrayTypeMismatchException. Every list
    ''' starts with an ID_ column name.
    ''' </summary>
    Public Function CreateCampos() As Object()
        ' Each table name must match one of the case labels below exactly, including accents and
        ' capitalisation as written there. For example, "Depósitos" matches, while "Depositos"
        ' falls through to Nothing.
        Select Case USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel
            Case "Usuarios"
                Return New String() {"ID_USUARIO", "USUARIO", "PERFIL", "EMPRESASUCURSAL", "SUSPENDIDO_B", "BAJA_B"}
            Case "Localidades"
                Return New String() {"ID_LOCALIDAD", "LOCALIDAD", "COD_POSTAL", "PROVINCIA", "PAIS"}
            Case "Movimientos"
                Return New String() {"ID_CS", "FECHA", "USUARIO", "REFERENCIA", "DEPOSITO_COMPLETO_ORIGEN", "DEPOSITO_COMPLETO_DESTINO", "OBSERVACIONES", "ANULADO_B", "VALORIZADO_B", "TM", "ENTIDAD_COMPLETA"}
            ' This label and "Depósitos", "Vehículos Estructura" and "Vehículos" contain accented
            ' characters, but "Articulos" does not. A caller must supply exactly the spelling used
            ' in each label.
            Case "Tarjetas de Crédito"
                Return New String() {"ID_TARJETA", "TARJETA", "NRO_COMERCIO", "BANCO_COMPLETO"}
            Case "Monedas"
                Return New String() {"ID_MONEDA", "MONEDA", "SIMBOLO", "COTIZACION"}
            Case "Bancos"
                Return New String() {"ID_BANCO", "BANCO", "LOCALIDAD_COMPLETA"}
            Case "Contactos"
                Return New String() {"ID_CONTACTO", "CONTACTO", "CAT_CNT", "DIRECCION", "TEL_PAR", "TEL_CEL", "TEL_TRA", "LOCALIDAD", "EMAIL"}
            Case "Proveedores"
                Return New String() {"ID_PROVEEDOR", "RAZON_SOCIAL", "CONTACTO", "DIRECCION", "LOCALIDAD", "TEL_TRA", "TEL_CEL", "FAX", "EMAIL", "CUIT", "ACTIVO_B", "OBSERVACIONES"}
            Case "Clientes"
                Return New String() {"ID_CLIENTE", "CLIENTE", "CONTACTO", "DIRECCION", "LOCALIDAD", "TEL_TRA", "TEL_CEL", "FAX", "EMAIL", "CUIT", "ACTIVO_B", "OBSERVACIONES"}
            Case "Depósitos"
                Return New String() {"ID_DEPOSITO", "CODIGO", "DEPOSITO", "DIRECCION", "LOCALIDAD_COMPLETA", "ACTIVO_B"}
            Case "Sucursales"
                Return New String() {"ID_SUCURSAL", "SUCURSAL", "EMPRESA", "LOCALIDAD_COMPLETA"}
            Case "Articulos"
                Return New String() {"ID_ARTICULO", "CODIGO", "ARTICULO", "DESCRIPCION", "RAZON_SOCIAL", "RUBRO", "UM", "MARCA", "MODELO", "UBICACION", "EXISTENCIA_REAL", "PRECIO_VENTA", "SR", "ULT_FECHA_COSTO", "PUBLICAR_B", "BAJA_B", "KARDEX_B"}
            Case "Operarios"
                Return New String() {"ID_OPERARIO", "OPERARIO", "ES", "UT", "VALOR_UNIDAD", "VIGENTE_B"}
            Case "Alquileres"
                Return New String() {"ID_PA", "NRO_PA", "FECHA_ALTA", "FECHA_VENCIMIENTO", "CLIENTE", "CLIENTE_FAC", "OBSERVACIONES", "CERRADO_B", "FECHA_PROX_LECT", "VALOR"}
            Case "Entidades"
                Return New String() {"ID_ENTIDAD", "ENTIDAD", "CONTACTO", "DIRECCION", "LOCALIDAD", "TEL_TRA", "TEL_CEL", "FAX", "EMAIL", "CUIT", "ACTIVO_B", "OBSERVACIONES", "TIPO_ENTIDAD", "CLASE_ENTIDAD", "TP"}
            ' "Vehículos Estructura" and "Vehículos" are separate labels with different lists. The
            ' first starts with ID_VE and has four columns; the second starts with ID_VEHICULO and
            ' has six.
            Case "Vehículos Estructura"
                Return New String() {"ID_VE", "MARCA", "MODELO", "VERSION"}
            Case "Vehículos"
                Return New String() {"ID_VEHICULO", "PATENTE", "VEHICULO", "COLOR", "AÑO", "CHASIS"}
            Case "Presupuestos"
                Return New String() {"ID_PRE", "ANULADA_B", "FECHA", "REFERENCIA", "PATENTE", "VEHICULO", "ENTIDAD", "SEGURO", "NRO_PAÑOS", "TURNO_B", "CERRADO_B", "TURNO", "USUARIO", "NRO_SINIESTRO", "COLOR", "DIAS_TALTEDEX", "TEL_TRA", "TEL_CEL", "FECHA_VENC", "FAC_B", "OT_B", "EP", "RGB", "TXTBN", "TOTAL"}
            ' "Vencimientos OT" and "Ot" both begin with ID_OT but return different column sets.
            ' So the same key column is used with two distinct layouts.
            Case "Vencimientos OT"
                Return New String() {"ID_OT", "FECHA_VENC", "FECHA", "ENTIDAD", "PATENTE", "VEHICULO", "CONTROL", "REFERENCIA", "SEGURO", "NRO_PAÑOS", "CHAPISTA", "PINTOR", "EO"}
            Case "Ot"
                Return New String() {"ID_OT", "ANULADA_B", "CERRADA_B", "FECHA", "REFERENCIA", "PATENTE", "VEHICULO", "ENTIDAD", "SEGURO", "CHAPISTA", "PINTOR", "NRO_PAÑOS", "TIENE_OR_B", "EO", "COLOR", "NRO_SINIESTRO", "FECHA_ENTREGA", "FECHA_VENC", "DIAS_TALTEDEX", "COSTOS"}
            Case "Paquetes"
                Return New String() {"ID_PAQ", "PAQ", "VIGENTE_B"}
            ' This list starts with several ID_ columns (ID_IC, ID_OT, ID_PRE, ID_ARTICULO) before
            ' its other fields, unlike most lists, which start with a single ID_ column.
            Case "Repuestos Pendientes"
                Return New String() {"ID_IC", "ID_OT", "ID_PRE", "ID_ARTICULO", "OT", "ENTIDAD", "PRE", "CODIGO", "DESCRIPCION", "PINTOR", "CHAPISTA", "MODELO", "VEHICULOFULL"}
            Case "Seguimientos"
                Return New String() {"ID_SEG", "FECHA_SEG", "TITULO", "ALIAS", "DET_LLAMADA", "RES_LLAMADA", "SUSPENDIDO_B", "ORIGEN", "ID_REF", "CONCRETADO_B", "ID_ATIENDE", "REFERENCIA", "ENTIDAD"}
            Case "Recibos"
                Return New String() {"ID_REC", "ANULADO_B", "FECHA_REC", "REFERENCIA", "ENTIDAD", "TOTAL_REC"}
            Case "OP"
                Return New String() {"ID_OP", "ANULADO_B", "FECHA_OP", "REFERENCIA", "ENTIDAD", "TOTAL_OP"}
            Case "EP"
                Return New String() {"ID_EP", "EP", "RGB", "TXTBN", "SISTEMA_B"}
            ' Unlike most other labels, this one is all capitals. So "Proformas" written in mixed
            ' case does not select this list.
            Case "PROFORMAS"
                Return New String() {"ID_PRO", "PRESUPUESTADA", "FECHA_PRO", "FECHA_RECEP", "REFERENCIA", "PATENTE", "INTERESADO", "TELEFONOS", "EMAIL", "SEGURO"}
            Case "Inspecciones"
                Return New String() {"ID_INS", "PRESUPUESTADA", "FECHA_INS", "FECHA_RECEP", "REFERENCIA", "PATENTE", "INTERESADO", "DOMICILIO", "TELEFONOS", "EMAIL", "SEGURO", "OTRO_SEGURO", "MARCA", "MODELO", "VERSION", "ANIO", "KMS", "COLOR"}
        End Select
        ' Reached only when no case label matched. Callers must check for Nothing before using the
        ' result as an array.
        Return Nothing
    End Function

End Class
