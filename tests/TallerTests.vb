Imports LanraTro
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The workshop (Gestión Taller): vehicles, budgets, repair packages, work orders and their panel,
''' parts follow-up, appointments, staff, online proformas and the workshop reports.
''' </summary>
Public Class TallerTests

    ''' <summary>A customer, an insurer and a vehicle of the test database, as their screens store them.</summary>
    Private Shared Function NuevaEntidad(ByVal Nombre As String, ByVal Clase As String) As Integer
        SesionDePrueba.Consultar("INSERT INTO [ENTIDADES] (ID_COND_IVA, ID_LOCALIDAD, ID_LP, ACTIVO_B, CLASE_ENTIDAD, CUIT, ENTIDAD, NRO_ENTIDAD, LIMITE_CREDITO, PAGO_CONTADO_B, RECEPTOR_FCE_B, TIPO_ENTIDAD, MODALIDAD_PAGO) " &
                                 "VALUES (4, 1, 1, 1, @p1, '20-30111222-3', @p0, '1', 0, 0, 0, 'Cliente', 30)", Nombre, Clase)
        Return CInt(SesionDePrueba.Consultar("SELECT ID_ENTIDAD FROM [ENTIDADES] WHERE ENTIDAD=@p0", Nombre).Rows(0)(0))
    End Function

    Private Shared Function NuevoVehiculo(ByVal Patente As String) As Integer
        SesionDePrueba.Consultar("INSERT INTO [MARCAS VEHICULOS] (MARCA) VALUES ('FIAT'); INSERT INTO [MODELOS VEHICULOS] (MODELO) VALUES ('PALIO'); INSERT INTO [VERSIONES] (VERSION) VALUES ('1.4'); INSERT INTO [COLORES] (COLOR) VALUES ('ROJO')")
        SesionDePrueba.Consultar("INSERT INTO [VEHICULOS-ESTRUCTURA] (ID_MARCA, ID_MODELO, ID_VERSION) SELECT MAX(ID_MARCA), MAX(ID_MODELO), MAX(ID_VERSION) FROM [MARCAS VEHICULOS], [MODELOS VEHICULOS], [VERSIONES]")
        SesionDePrueba.Consultar("INSERT INTO [VEHICULOS] (ID_VE, ID_COLOR, ID_MP, AÑO, PATENTE, CHASIS, PATH_FOTO, BARNIZ, PINTURA) SELECT MAX(ID_VE), (SELECT MAX(ID_COLOR) FROM [COLORES]), 1, 2020, @p0, '', '', 0, 0 FROM [VEHICULOS-ESTRUCTURA]", Patente)
        Return CInt(SesionDePrueba.Consultar("SELECT ID_VEHICULO FROM [VEHICULOS] WHERE PATENTE=@p0", Patente).Rows(0)(0))
    End Function

    ''' <summary>
    ''' A budget with two lines, as a licensed copy of the program saves it (the unlicensed one
    ''' cannot add budgets): number 1, in pesos at the rate of its day.
    ''' </summary>
    Private Shared Function NuevoPresupuesto(ByVal Cotizacion As Decimal) As Integer
        Dim Cliente = NuevaEntidad("CLIENTE PRE", "Particular")
        Dim Seguro = NuevaEntidad("SEGURO PRE", "Seguro")
        Dim Vehiculo = NuevoVehiculo("AAA111")
        SesionDePrueba.Consultar("INSERT INTO [PRE] (ID_CAUSA, ID_ENTIDAD, ID_EP, ID_MONEDA, ID_SEGURO, ID_TC, ID_TI, ID_USUARIO, ID_VEHICULO, ANULADA_B, CERRADO_B, CONCEPTO_B, CONTROL, COT_FECHA, COT_MONEDA, " &
                                 "DESCUENTO, DESC_PORC_B, DIAS_TALTEDEX, EXENTO, FAC_B, FECHA, FECHA_VENC, GRAVADO, IMP_INT, IVA, IVA105, IVA21, IVA27, KMS, LETRA, NRO, NRO_PAÑOS, NRO_SINIESTRO, OBSERVACIONES, OT_B, " &
                                 "PER_IB, PER_IB_PCIA, PER_IVA, PLAZO_ENTREGA, PROVEEDOR_B, REFERENCIA, REP_SEGURO_B, SUBTOTAL, TALONARIO, TIENE_OR_B, TOTAL, TURNO_B) " &
                                 "VALUES (1, @p0, 1, 1, @p1, 9, 1, 1, @p2, 0, 0, 0, 'PRCLI-X-0001-00000001', CURDATE(), @p3, 0, 0, 0, 0, 0, CURDATE(), DATE_ADD(CURDATE(), INTERVAL 15 DAY), " &
                                 "1000, 0, 210, 0, 210, 0, 0, 'X', 1, 0, '', 'CHAPA Y PINTURA', 0, 0, 0, 0, 0, 0, 'PRC-X-0001-00000001', 0, 1000, 1, 0, 1210, 0)", Cliente, Seguro, Vehiculo, Cotizacion)
        Dim Id = CInt(SesionDePrueba.Consultar("SELECT ID_PRE FROM [PRE] WHERE NRO=1").Rows(0)(0))
        SesionDePrueba.Consultar("INSERT INTO [PRE ITEMS] (ID_ACCION, ID_ARTICULO, ID_PH, ID_PRE, CANTIDAD, DESCRIPCION, FUERA_B, IVA, PORC_IVA, PUNIT, TOTAL) VALUES " &
                                 "(1, 2, 0, @p0, 1, 'CHAPA PUERTA', 0, 210, 21, 1210, 1210), (1, 4, 0, @p0, 1, 'ALINEACION', 0, 0, 21, 500, 500)", Id)
        Return Id
    End Function

    ''' <summary>Opens a stored budget as the budgets list does on a double click.</summary>
    Private Shared Function AbrirPresupuesto(ByVal Id As Integer) As Presupuestos
        USR_VariablesGlobalesProyecto.ModoAddSimple = False
        USR_VariablesGlobalesProyecto.EsProveedor = False
        USR_VariablesGlobalesProyecto.IdPreDuplicado = "-1"
        USR_VariablesGlobalesProyecto.IdRegistroActual = Id
        Dim f = LanraTro.My.MyProject.Forms.Presupuestos
        f.Show()
        Return f
    End Function

    ''' <summary>A key typed into the grid cell's open editor.</summary>
    Private Shared Sub TeclaEnEditor(ByVal Vista As GridView, ByVal Tecla As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Vista.ActiveEditor, {New KeyEventArgs(Tecla)})
    End Sub

    ''' <summary>
    ''' The budgets list opens a stored budget (adding and duplicating need the licence); Delete in
    ''' the open item editor removes that line at once and F11 saves the new total, with the rate
    ''' the budget was stored with (the currency handler's peso rate comes before it on load).
    ''' </summary>
    <Fact>
    Public Sub UnPresupuestoGuardadoSeAbreBorraUnaLineaYGuardaElTotal()
        SesionDePrueba.Iniciar()
        Dim Id = NuevoPresupuesto(350D)
        Using r As New RespuestasDeMensajes(DialogResult.Yes)
            Dim f = AbrirPresupuesto(Id)
            Assert.Empty(r.Textos)
            Assert.Equal("00000001", f.txtNroComprobante.Text)
            Assert.Equal(350D, CDec(f.txtCotMoneda.Text))
            Assert.False(f.btnDuplPre.Enabled)
            Assert.False(f.btnGenerarFactura.Enabled)

            f.GridViewITEMS.FocusedRowHandle = 1
            f.GridViewITEMS.FocusedColumn = f.GridViewITEMS.Columns("ID_ARTICULO")
            f.GridViewITEMS.ShowEditor()
            TeclaEnEditor(f.GridViewITEMS, Keys.Delete)
            Assert.Equal({"Desea borrar el registro ( ALINEACION ) ?"}, r.Textos)
            Assert.Equal(1, SesionDePrueba.Consultar("SELECT ID_IC FROM [PRE ITEMS] WHERE ID_PRE=@p0", Id).Rows.Count)

            f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
            Assert.True(f.IsDisposed OrElse Not f.Visible)
        End Using
        Dim Pre = SesionDePrueba.Consultar("SELECT TOTAL, COT_MONEDA FROM [PRE] WHERE ID_PRE=@p0", Id).Rows(0)
        Assert.Equal(1210D, CDec(Pre("TOTAL")))
        Assert.Equal(350D, CDec(Pre("COT_MONEDA")))
    End Sub
End Class
