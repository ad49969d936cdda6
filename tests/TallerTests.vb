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
        Return CInt(SesionDePrueba.Consultar("SELECT MAX(ID_ENTIDAD) FROM [ENTIDADES] WHERE ENTIDAD=@p0", Nombre).Rows(0)(0))
    End Function

    Private Shared Function NuevoVehiculo(ByVal Patente As String) As Integer
        SesionDePrueba.Consultar("INSERT INTO [MARCAS VEHICULOS] (MARCA) VALUES ('FIAT'); INSERT INTO [MODELOS VEHICULOS] (MODELO) VALUES ('PALIO'); INSERT INTO [VERSIONES] (VERSION) VALUES ('1.4'); INSERT INTO [COLORES] (COLOR) VALUES ('ROJO')")
        SesionDePrueba.Consultar("INSERT INTO [VEHICULOS-ESTRUCTURA] (ID_MARCA, ID_MODELO, ID_VERSION) SELECT MAX(ID_MARCA), MAX(ID_MODELO), MAX(ID_VERSION) FROM [MARCAS VEHICULOS], [MODELOS VEHICULOS], [VERSIONES]")
        SesionDePrueba.Consultar("INSERT INTO [VEHICULOS] (ID_VE, ID_COLOR, ID_MP, AÑO, PATENTE, CHASIS, PATH_FOTO, BARNIZ, PINTURA) SELECT MAX(ID_VE), (SELECT MAX(ID_COLOR) FROM [COLORES]), 1, 2020, @p0, '', '', 0, 0 FROM [VEHICULOS-ESTRUCTURA]", Patente)
        Return CInt(SesionDePrueba.Consultar("SELECT MAX(ID_VEHICULO) FROM [VEHICULOS] WHERE PATENTE=@p0", Patente).Rows(0)(0))
    End Function

    ''' <summary>
    ''' A budget with two lines, as a licensed copy of the program saves it (the unlicensed one
    ''' cannot add budgets): the number given, in pesos at the rate given.
    ''' </summary>
    Private Shared Function NuevoPresupuesto(ByVal Numero As Integer, ByVal Cotizacion As Decimal) As Integer
        Dim Cliente = NuevaEntidad("CLIENTE PRE", "Particular")
        Dim Seguro = NuevaEntidad("SEGURO PRE", "Seguro")
        Dim Vehiculo = NuevoVehiculo("AAA111")
        SesionDePrueba.Consultar("INSERT INTO [PRE] (ID_CAUSA, ID_ENTIDAD, ID_EP, ID_MONEDA, ID_SEGURO, ID_TC, ID_TI, ID_USUARIO, ID_VEHICULO, ANULADA_B, CERRADO_B, CONCEPTO_B, CONTROL, COT_FECHA, COT_MONEDA, " &
                                 "DESCUENTO, DESC_PORC_B, DIAS_TALTEDEX, EXENTO, FAC_B, FECHA, FECHA_VENC, GRAVADO, IMP_INT, IVA, IVA105, IVA21, IVA27, KMS, LETRA, NRO, NRO_PAÑOS, NRO_SINIESTRO, OBSERVACIONES, OT_B, " &
                                 "PER_IB, PER_IB_PCIA, PER_IVA, PLAZO_ENTREGA, PROVEEDOR_B, REFERENCIA, REP_SEGURO_B, SUBTOTAL, TALONARIO, TIENE_OR_B, TOTAL, TURNO_B) " &
                                 "VALUES (1, @p0, 1, 1, @p1, 9, 1, 1, @p2, 0, 0, 0, CONCAT('PRCLI-X-0001-', LPAD(@p4, 8, '0')), CURDATE(), @p3, 0, 0, 0, 0, 0, CURDATE(), DATE_ADD(CURDATE(), INTERVAL 15 DAY), " &
                                 "1000, 0, 210, 0, 210, 0, 0, 'X', @p4, 0, '', 'CHAPA Y PINTURA', 0, 0, 0, 0, 0, 0, CONCAT('PRC-X-0001-', LPAD(@p4, 8, '0')), 0, 1000, 1, 0, 1210, 0)", Cliente, Seguro, Vehiculo, Cotizacion, Numero)
        Dim Id = CInt(SesionDePrueba.Consultar("SELECT ID_PRE FROM [PRE] WHERE NRO=@p0", Numero).Rows(0)(0))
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

    ''' <summary>Clicks the button of a form's BOTONERA that has this caption.</summary>
    Private Shared Sub Pulsar(ByVal Botonera As DevExpress.XtraEditors.ButtonEdit, ByVal Texto As String)
        Botonera.PerformClick(Botonera.Properties.Buttons.Cast(Of DevExpress.XtraEditors.Controls.EditorButton)().First(Function(b) b.Caption = Texto))
    End Sub

    ''' <summary>Types a value into a cell of the focused row, as the user does: editor, then leave.</summary>
    Private Shared Sub Cargar(ByVal Vista As GridView, ByVal Campo As String, ByVal Valor As Object)
        Vista.FocusedColumn = Vista.Columns(Campo)
        Vista.ShowEditor()
        Vista.ActiveEditor.EditValue = Valor
        Assert.True(Vista.CloseEditor())
    End Sub

    ''' <summary>A key typed into the grid cell's open editor.</summary>
    Private Shared Sub TeclaEnEditor(ByVal Vista As GridView, ByVal Tecla As Keys)
        PulsarTecla(Vista.ActiveEditor, Tecla)
    End Sub

    ''' <summary>A key that reaches a control (a form with KeyPreview takes it before its controls).</summary>
    Private Shared Sub PulsarTecla(ByVal Destino As Control, ByVal Tecla As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Destino, {New KeyEventArgs(Tecla)})
    End Sub

    ''' <summary>
    ''' The budgets list opens a stored budget (adding and duplicating need the licence); Delete in
    ''' the open item editor removes that line at once and F11 saves the new total, with the rate
    ''' the budget was stored with (the currency handler's peso rate comes before it on load).
    ''' </summary>
    <Fact>
    Public Sub UnPresupuestoGuardadoSeAbreBorraUnaLineaYGuardaElTotal()
        SesionDePrueba.Iniciar()
        Dim Id = NuevoPresupuesto(1, 350D)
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

    ''' <summary>
    ''' "Generar OT" of a stored budget: the order takes the next work-order number, points at the
    ''' budget (CONTROL is the budget's reference) and copies its lines; the budget is marked.
    ''' </summary>
    <Fact>
    Public Sub UnPresupuestoGeneraSuOrdenConSusLineas()
        SesionDePrueba.Iniciar()
        Dim Id = NuevoPresupuesto(2, 1D)
        Using r As New RespuestasDeMensajes(DialogResult.Yes, DialogResult.No)
            Dim f = AbrirPresupuesto(Id)
            f.btnGenerarOT.PerformClick()
            Assert.Equal({"Desea generar la orden asociada a este presupuesto ?", "Orden generada correctamente. Desea ir a dicha orden ahora ?"}, r.Textos)
            Assert.Equal("Ver OT Asociada", f.btnGenerarOT.Text)
            f.Dispose()
        End Using
        Dim ot = SesionDePrueba.Consultar("SELECT o.NRO, o.REFERENCIA, o.CONTROL, i.DESCRIPCION FROM [OT] o JOIN [OT ITEMS] i ON i.ID_OT = o.ID_OT WHERE o.ID_PRE=@p0 ORDER BY i.ID_IC", Id)
        Assert.Equal(2, ot.Rows.Count)
        Assert.Equal("OTC-X-0001-" & CInt(ot.Rows(0)("NRO")).ToString("00000000"), ot.Rows(0)("REFERENCIA"))
        Assert.Equal("PRC-X-0001-00000002", ot.Rows(0)("CONTROL"))
        Assert.Equal("ALINEACION", ot.Rows(1)("DESCRIPCION"))
        Assert.True(CBool(SesionDePrueba.Consultar("SELECT OT_B FROM [PRE] WHERE ID_PRE=@p0", Id).Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' "Generar OT" of a budget whose second line was stored without an action (the column allows
    ''' it): that line cannot be copied, so the error is shown and no order is left with the
    ''' first line only, which the budget would later open as its order.
    ''' </summary>
    <Fact>
    Public Sub UnaLineaQueNoPasaALaOrdenNoDejaUnaOrdenAMedias()
        SesionDePrueba.Iniciar()
        Dim Id = NuevoPresupuesto(7, 1D)
        SesionDePrueba.Consultar("UPDATE [PRE ITEMS] SET ID_ACCION=NULL WHERE ID_PRE=@p0 AND DESCRIPCION='ALINEACION'", Id)
        Using r As New RespuestasDeMensajes(DialogResult.Yes)
            Dim f = AbrirPresupuesto(Id)
            f.btnGenerarOT.PerformClick()
            Assert.Equal(3, r.Textos.Count)
            Assert.Equal("Hubo errores al generar la orden, comuníquese con el administrador .", r.Textos(2))
            Assert.Equal("Generar OT", f.btnGenerarOT.Text)
            f.Dispose()
        End Using
        Assert.Equal(0, SesionDePrueba.Consultar("SELECT ID_OT FROM [OT] WHERE ID_PRE=@p0", Id).Rows.Count)
    End Sub

    ''' <summary>
    ''' Workshop reports, "Paños por Pintor": the filter hands the report the closed orders of the
    ''' painter chosen, delivered within the dates (both included), and names him in the subtitle.
    ''' </summary>
    <Fact>
    Public Sub ElFiltroDePanosPorPintorSeleccionaSusOrdenesCerradasDelPeriodo()
        SesionDePrueba.Iniciar()
        SesionDePrueba.Consultar("INSERT INTO [PINTORES] (PINTOR) VALUES ('GARCIA')")
        Dim Pintor = CInt(SesionDePrueba.Consultar("SELECT ID_PINTOR FROM [PINTORES] WHERE PINTOR='GARCIA'").Rows(0)(0))
        USR_VariablesGlobalesProyecto.NombreReporte = "Paños Pintor"
        Using r As New RespuestasDeMensajes()
            Dim f = LanraTro.My.MyProject.Forms.RPT_FiltroOT
            f.Show()
            f.GridLookUpEditPINTORES.EditValue = Pintor.ToString()
            f.txtDesde.EditValue = #3/1/2026#
            f.txtHasta.EditValue = #3/31/2026#
            Pulsar(f.BOTONERA, "(F11) Guardar y Cerrar")
            Assert.Empty(r.Textos)
            Assert.False(USR_VariablesGlobalesProyecto.mbCancelar)
            Assert.Equal("{VISTA_OT.ID_OT} > 0 and {VISTA_OT.CERRADA_B}=TRUE AND {VISTA_OT.ID_PINTOR} = " & Pintor & " AND {VISTA_OT.FECHA_ENTREGA} in Date(2026,3,1 ) to Date(2026,3,31) ", f.txtFiltro.Text)
            Assert.Equal("(Pintor: GARCIA;)", f.txtSubtitulo.Text)
            f.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' Statistics, "Paños por Pintor": the chart gives each painter the paños of his orders of the
    ''' period added up (orders of 2 and 3 paños give 5).
    ''' </summary>
    <Fact>
    Public Sub ElGraficoDePanosPorPintorSumaLosPanosDeSusOrdenes()
        SesionDePrueba.Iniciar()
        SesionDePrueba.Consultar("INSERT INTO [PINTORES] (PINTOR) VALUES ('LOPEZ')")
        SesionDePrueba.Consultar("INSERT INTO [OT] (ID_PINTOR, NRO_PAÑOS, FECHA) SELECT MAX(ID_PINTOR), 2, '2025-03-10' FROM [PINTORES] WHERE PINTOR='LOPEZ'; " &
                                 "INSERT INTO [OT] (ID_PINTOR, NRO_PAÑOS, FECHA) SELECT MAX(ID_PINTOR), 3, '2025-03-20' FROM [PINTORES] WHERE PINTOR='LOPEZ'")
        USR_VariablesGlobalesProyecto.NroGraficoEstadistico = 1
        USR_VariablesGlobalesProyecto.DesdeEstadistico = #3/1/2025#
        USR_VariablesGlobalesProyecto.HastaEstadistico = #3/31/2025#
        Using r As New RespuestasDeMensajes()
            Dim f = LanraTro.My.MyProject.Forms.Grafico
            f.Show()
            Assert.Empty(r.Textos)
            Assert.Equal({5.0}, f.ChartControlGRAFICO.Series(0).Points.Single(Function(x) x.Argument = "LOPEZ").Values)
            f.Dispose()
        End Using
    End Sub
    ''' <summary>
    ''' Vehicles' "Nuevo": plate, model and colour are stored with the paint brand left as N/A, and
    ''' the list opens the stored vehicle again with its paint brand lookup loaded.
    ''' </summary>
    <Fact>
    Public Sub UnVehiculoNuevoSeGuardaYSeVuelveAAbrir()
        SesionDePrueba.Iniciar()
        NuevoVehiculo("OTR000")
        Dim Ve = CInt(SesionDePrueba.Consultar("SELECT MAX(ID_VE) FROM [VEHICULOS-ESTRUCTURA]").Rows(0)(0))
        Dim Color = CInt(SesionDePrueba.Consultar("SELECT MAX(ID_COLOR) FROM [COLORES]").Rows(0)(0))
        Using r As New RespuestasDeMensajes()
            USR_VariablesGlobalesProyecto.ModoAddSimple = True
            Dim f = LanraTro.My.MyProject.Forms.AbmVehiculos
            f.Show()
            f.txtPatente.EditValue = "ABC123"
            f.GridLookUpEditVEHICULOS.EditValue = Ve.ToString()
            f.GridLookUpEditCOLORES.EditValue = Color.ToString()
            Pulsar(f.BOTONERA, "(F11) Guardar y Cerrar")
            Assert.Empty(r.Textos)
        End Using
        USR_VariablesGlobalesProyecto.ModoAddSimple = False
        Dim v = SesionDePrueba.Consultar("SELECT v.ID_VEHICULO, v.ID_VE, mp.MP FROM [VEHICULOS] v JOIN [MARCAS PINTURA] mp ON mp.ID_MP = v.ID_MP WHERE v.PATENTE='ABC123'").Rows(0)
        Assert.Equal(Ve, CInt(v("ID_VE")))
        Assert.Equal("N/A", v("MP"))

        Using r As New RespuestasDeMensajes()
            USR_VariablesGlobalesProyecto.IdRegistroActual = v("ID_VEHICULO").ToString()
            Dim f = LanraTro.My.MyProject.Forms.AbmVehiculos
            f.Show()
            Assert.Empty(r.Textos)
            Assert.Equal("N/A", f.GridLookUpEditMP.Text)
            f.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' A vehicle's colour "+" opens the simple record (RegistroSimple): F11 with no name saves
    ''' nothing and leaves it open, so F12 leaves it and the vehicle screen answers again.
    ''' </summary>
    <Fact>
    Public Sub UnColorSinNombreNoSeGuardaYLaPantallaSigueUsable()
        SesionDePrueba.Iniciar()
        Dim Colores = CInt(SesionDePrueba.Consultar("SELECT COUNT(*) FROM [COLORES]").Rows(0)(0))
        Using r As New RespuestasDeMensajes(), d As New DialogosDePrueba()
            d.Al(Of RegistroSimple)("RegistroSimple", Sub(s)
                                                          Pulsar(s.BOTONERA, "(F11) Guardar y Cerrar")
                                                          If s.Visible Then Pulsar(s.BOTONERA, "(F12) Salir")
                                                      End Sub)
            USR_VariablesGlobalesProyecto.ModoAddSimple = True
            Dim f = LanraTro.My.MyProject.Forms.AbmVehiculos
            f.Show()
            f.GridLookUpEditCOLORES.PerformClick(f.GridLookUpEditCOLORES.Properties.Buttons(1))
            Assert.Equal({"RegistroSimple"}, d.Vistos)
            Assert.True(f.Enabled)
            Assert.Empty(r.Textos)
            f.Dispose()
        End Using
        USR_VariablesGlobalesProyecto.ModoAddSimple = False
        Assert.Equal(Colores, CInt(SesionDePrueba.Consultar("SELECT COUNT(*) FROM [COLORES]").Rows(0)(0)))
    End Sub

    ''' <summary>OrdenTrabajo's "Nuevo" with its customer, insurer and vehicle, and article 2 in its new line.</summary>
    Private Shared Function OrdenNueva(ByVal Cliente As Integer, ByVal Seguro As Integer, ByVal Vehiculo As Integer) As OrdenTrabajo
        USR_VariablesGlobalesProyecto.ModoAddSimple = True
        USR_VariablesGlobalesProyecto.EsProveedor = False
        Dim f = LanraTro.My.MyProject.Forms.OrdenTrabajo
        f.Show()
        f.GridLookUpEditEntidades.EditValue = Cliente.ToString()
        f.GridLookUpEditSEGUROS.EditValue = Seguro.ToString()
        f.GridLookUpEditVEHICULOS.EditValue = Vehiculo.ToString()
        Cargar(f.GridViewITEMS, "ID_ARTICULO", "2")
        Return f
    End Function

    ''' <summary>
    ''' Work orders' "Nuevo": customer, insurer, vehicle and a line; F11 (the button, then the key)
    ''' stores each order with its line under the next number of the series (its first is CONTROL
    ''' CLAVE's NRO_OT, not 0). Before the key, the title bar's X keeps the second order open and stored.
    ''' </summary>
    <Fact>
    Public Sub UnaOrdenNuevaSeGuardaConSuNumeroYSusLineas()
        SesionDePrueba.Iniciar()
        Dim Cliente = NuevaEntidad("CLIENTE OT", "Particular")
        Dim Seguro = NuevaEntidad("SEGURO OT", "Seguro")
        Dim Vehiculo = NuevoVehiculo("OTA111")
        For Orden As Integer = 1 To 2
            Using r As New RespuestasDeMensajes(DialogResult.No)
                Dim f = OrdenNueva(Cliente, Seguro, Vehiculo)
                Cargar(f.GridViewITEMS, "DESCRIPCION", "PARAGOLPES " & Orden)
                Assert.True(f.GridViewITEMS.UpdateCurrentRow())
                If Orden = 2 Then
                    f.Close()
                    Assert.True(f.Visible)
                    Assert.Empty(r.Textos)
                End If
                If Orden = 1 Then Pulsar(f.BOTONERA, "(F11) Confirmar y Cerrar") Else PulsarTecla(f, Keys.F11)
                Assert.Equal({"Desea imprimir la orden solicitada ?"}, r.Textos)
                f.Dispose()
            End Using
        Next
        USR_VariablesGlobalesProyecto.ModoAddSimple = False
        Dim ot = SesionDePrueba.Consultar("SELECT o.NRO, o.REFERENCIA, i.DESCRIPCION FROM [OT] o JOIN [OT ITEMS] i ON i.ID_OT = o.ID_OT WHERE o.ID_ENTIDAD=@p0 ORDER BY o.NRO", Cliente)
        Assert.Equal(2, ot.Rows.Count)
        Assert.Equal("OTC-X-0001-" & CInt(ot.Rows(0)("NRO")).ToString("00000000"), ot.Rows(0)("REFERENCIA"))
        Assert.Equal("PARAGOLPES 1", ot.Rows(0)("DESCRIPCION"))
        Assert.Equal(CInt(ot.Rows(0)("NRO")) + 1, CInt(ot.Rows(1)("NRO")))
    End Sub

    ''' <summary>
    ''' With advanced tracking (OT_SEG_AVANZ), the quantity of a stored line that has not been
    ''' ordered can be changed; once it is in the order note (NPD, PEDIR_B=1), it cannot.
    ''' </summary>
    <Fact>
    Public Sub LaCantidadDeUnaLineaSeBloqueaSoloSiEstaPedida()
        SesionDePrueba.Iniciar()
        Dim Cliente = NuevaEntidad("CLIENTE NPD", "Particular")
        Dim Seguro = NuevaEntidad("SEGURO NPD", "Seguro")
        Dim Vehiculo = NuevoVehiculo("OTB222")
        SesionDePrueba.Consultar("UPDATE [PARAMETROS SISTEMA] SET VALOR='S' WHERE CODIGO='OT_SEG_AVANZ'")
        Try
            Using r As New RespuestasDeMensajes()
                Dim f = OrdenNueva(Cliente, Seguro, Vehiculo)
                Assert.True(f.GridViewITEMS.UpdateCurrentRow())
                For Each Pedida In {False, True}
                    If Pedida Then SesionDePrueba.Consultar("INSERT INTO [NPD] (ID_ARTICULO, PEDIR_B, REFERENCIA) VALUES (2, 1, @p0)", "OTC-X-" & f.txtNroTalonario.Text & "-" & f.txtNroComprobante.Text)
                    f.GridViewITEMS.FocusedRowHandle = 0
                    f.GridViewITEMS.FocusedColumn = f.GridViewITEMS.Columns("CANTIDAD")
                    f.GridViewITEMS.ShowEditor()
                    f.GridViewITEMS.ActiveEditor.EditValue = 2D
                    Dim e As New System.ComponentModel.CancelEventArgs()
                    GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.GridViewITEMS.ActiveEditor, {e})
                    Assert.Equal(Pedida, e.Cancel)
                    f.GridViewITEMS.HideEditor()
                Next
                Assert.Equal({"La cantidad no se puede modificar, ya se encuentra en la Nota de Pedido."}, r.Textos)
                f.Dispose()
            End Using
        Finally
            USR_VariablesGlobalesProyecto.ModoAddSimple = False
            SesionDePrueba.Consultar("UPDATE [PARAMETROS SISTEMA] SET VALOR='N' WHERE CODIGO='OT_SEG_AVANZ'")
        End Try
    End Sub

    ''' <summary>A work order made with "Nuevo" (no budget) is deleted from the orders' list.</summary>
    <Fact>
    Public Sub UnaOrdenSinPresupuestoSeEliminaDeSuLista()
        SesionDePrueba.Iniciar()
        USR_VariablesGlobalesProyecto.PIDC = "527A3B02"
        USR_VariablesGlobalesProyecto.PIDS = "03A2"
        ' As OrdenTrabajo's "Nuevo" stores it: the number first, then its data (no budget).
        SesionDePrueba.Consultar("INSERT INTO [OT] (NRO) VALUES (907); UPDATE [OT] SET REFERENCIA='OTC-X-0001-00000907', FECHA=CURDATE() WHERE NRO=907")
        USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA OT]"
        USR_VariablesGlobalesProyecto.ModoAddSimple = False
        USR_VariablesGlobalesProyecto.FiltrosGrilla = False
        USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Ot"
        Dim g = LanraTro.My.MyProject.Forms.GrillaPanel
        Try
            Using r As New RespuestasDeMensajes(DialogResult.OK)
                g.Show()
                g.GridView1.FocusedRowHandle = g.GridView1.LocateByValue("REFERENCIA", "OTC-X-0001-00000907")
                g.ELIMINAR_FILA_ACTIVA()
                Assert.Equal({"Desea eliminar la orden de trabajo [ OTC-X-0001-00000907 ] - OTC-X-0001-00000907 ?"}, r.Textos)
            End Using
        Finally
            g.Dispose()
        End Try
        Assert.Equal(0, SesionDePrueba.Consultar("SELECT ID_OT FROM [OT] WHERE NRO=907").Rows.Count)
    End Sub

    ''' <summary>
    ''' An order's "Peritaje" opened while the order had none, whose row another session stores
    ''' before F11: the save updates that order's row only, and another order's peritaje stays.
    ''' </summary>
    <Fact>
    Public Sub ElPeritajeGuardadoTrasOtraSesionSoloCambiaSuOrden()
        SesionDePrueba.Iniciar()
        SesionDePrueba.Consultar("DELETE FROM [OT-PERITAJE] WHERE NRO_OT IN (901, 902); INSERT INTO [OT-PERITAJE] (NRO_OT, OTROS, COMBUSTIBLE) VALUES (901, 'OTRA ORDEN', 3)")
        Dim o = LanraTro.My.MyProject.Forms.OrdenTrabajo
        o.txtNroComprobante.Text = "902"
        Try
            Using r As New RespuestasDeMensajes()
                Dim f = LanraTro.My.MyProject.Forms.Peritaje
                f.Show()
                SesionDePrueba.Consultar("INSERT INTO [OT-PERITAJE] (NRO_OT, OTROS, COMBUSTIBLE) VALUES (902, '', 0)")
                Pulsar(f.BOTONERA, "(F11) Guardar y Cerrar")
                Assert.Empty(r.Textos)
                f.Dispose()
            End Using
        Finally
            o.Dispose()
        End Try
        Dim Otra = SesionDePrueba.Consultar("SELECT OTROS, COMBUSTIBLE FROM [OT-PERITAJE] WHERE NRO_OT=901").Rows(0)
        SesionDePrueba.Consultar("DELETE FROM [OT-PERITAJE] WHERE NRO_OT IN (901, 902)")
        Assert.Equal("OTRA ORDEN", Otra("OTROS"))
        Assert.Equal(3, CInt(Otra("COMBUSTIBLE")))
    End Sub

    ''' <summary>
    ''' Repair packages' "Nuevo": the name and a line are stored under the number the form took,
    ''' not its placeholder "-" number; the package is in force. A second line, removed with
    ''' Delete in its item cell, is not stored.
    ''' </summary>
    <Fact>
    Public Sub UnPaqueteNuevoGuardaSusLineas()
        SesionDePrueba.Iniciar()
        Dim Numero As Integer
        Using r As New RespuestasDeMensajes()
            USR_VariablesGlobalesProyecto.ModoAddSimple = True
            Dim f = LanraTro.My.MyProject.Forms.AbmPaquetes
            f.Show()
            Numero = CInt(f.txtCONTROL.Text)
            f.txtPaquete.Text = "PUERTA DELANTERA"
            Cargar(f.GridViewITEMS, "ID_ARTICULO", "2")
            Cargar(f.GridViewITEMS, "DESCRIPCION", "CHAPA PUERTA")
            Cargar(f.GridViewITEMS, "PUNIT", 5000D)
            Assert.True(f.GridViewITEMS.UpdateCurrentRow())
            f.GridViewITEMS.AddNewRow()
            Cargar(f.GridViewITEMS, "ID_ARTICULO", "4")
            Assert.True(f.GridViewITEMS.UpdateCurrentRow())
            f.GridViewITEMS.FocusedRowHandle = 1
            f.GridViewITEMS.FocusedColumn = f.GridViewITEMS.Columns("ID_ARTICULO")
            f.GridViewITEMS.ShowEditor()
            TeclaEnEditor(f.GridViewITEMS, Keys.Delete)
            Pulsar(f.BOTONERA, "(F11) Guardar y Salir")
            Assert.Equal({"Desea eliminar el registro ?"}, r.Textos)
            f.Dispose()
        End Using
        USR_VariablesGlobalesProyecto.ModoAddSimple = False
        Dim p = SesionDePrueba.Consultar("SELECT q.VIGENTE_B, q.NRO, i.DESCRIPCION, i.PUNIT FROM [PAQ] q JOIN [PAQ ITEMS] i ON i.ID_PAQ = q.ID_PAQ WHERE q.PAQ='PUERTA DELANTERA'")
        Assert.Equal(1, p.Rows.Count)
        Assert.Equal(Numero, CInt(p.Rows(0)("NRO")))
        Assert.Equal("CHAPA PUERTA", p.Rows(0)("DESCRIPCION"))
        Assert.Equal(5000D, CDec(p.Rows(0)("PUNIT")))
    End Sub

    ''' <summary>
    ''' Repair packages' "Nuevo": after F11 is refused (no name), the close box tries the save again
    ''' and stays open, and F12 then drops the new package and its stored line.
    ''' </summary>
    <Fact>
    Public Sub UnPaqueteNuevoSinNombreNoQuedaAlCerrarlo()
        SesionDePrueba.Iniciar()
        Dim Id As Integer
        Using r As New RespuestasDeMensajes()
            USR_VariablesGlobalesProyecto.ModoAddSimple = True
            Dim f = LanraTro.My.MyProject.Forms.AbmPaquetes
            f.Show()
            Id = CInt(SesionDePrueba.Consultar("SELECT ID_PAQ FROM [PAQ] WHERE NRO=@p0", "-" & f.txtCONTROL.Text).Rows(0)(0))
            Cargar(f.GridViewITEMS, "ID_ARTICULO", "2")
            Cargar(f.GridViewITEMS, "PUNIT", 5000D)
            Assert.True(f.GridViewITEMS.UpdateCurrentRow())
            Pulsar(f.BOTONERA, "(F11) Guardar y Salir")
            f.Close()
            Assert.False(f.IsDisposed)
            Pulsar(f.BOTONERA, "(F12) Salir")
            Assert.Equal({"Falta ingresar el nombre del paquete.", "Falta ingresar el nombre del paquete."}, r.Textos)
        End Using
        USR_VariablesGlobalesProyecto.ModoAddSimple = False
        Assert.Equal(0, SesionDePrueba.Consultar("SELECT ID_PAQ FROM [PAQ] WHERE ID_PAQ=@p0 UNION ALL SELECT ID_PAQ FROM [PAQ ITEMS] WHERE ID_PAQ=@p0", Id).Rows.Count)
    End Sub

    ''' <summary>Runs once, on the test's thread, what a modal dialog of type T asks when it shows.</summary>
    Private Class EnDialogo(Of T As Form)
        Implements IDisposable
        Private WithEvents Reloj As New System.Windows.Forms.Timer With {.Interval = 50}
        Private ReadOnly Accion As Action(Of T)
        Friend Sub New(ByVal Accion As Action(Of T))
            Me.Accion = Accion
            Reloj.Start()
        End Sub
        Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
            Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
            If f Is Nothing Then Return
            Reloj.Stop()
            Accion(f)
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            Reloj.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' The work-order panel: a right click on a tile other than the first customises that tile (its
    ''' state is stored in [ESTADOS OT PANEL] under the tile's number) and the tile takes its name.
    ''' </summary>
    <Fact>
    Public Sub ElClicDerechoEnUnaCasillaDelPanelLeAsignaUnEstado()
        SesionDePrueba.Iniciar()
        SesionDePrueba.Consultar("INSERT INTO [ESTADOS OT] (EO) VALUES ('EN CHAPA')")
        Dim Estado = CInt(SesionDePrueba.Consultar("SELECT ID_EO FROM [ESTADOS OT] WHERE EO='EN CHAPA'").Rows(0)(0))
        Dim f = LanraTro.My.MyProject.Forms.PanelOT
        f.Show()
        Using d As New EnDialogo(Of CustomizarItemPanelOt)(Sub(c)
                                                               c.GridLookUpEditEO.EditValue = Estado.ToString()
                                                               Pulsar(c.BOTONERA, "(F11) Guardar y Cerrar")
                                                           End Sub)
            GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.btn05, {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})
        End Using
        Assert.Equal(Estado, CInt(SesionDePrueba.Consultar("SELECT ID_EO FROM [ESTADOS OT PANEL] WHERE INDICE=5").Rows(0)(0)))
        Assert.Equal(1, CInt(SesionDePrueba.Consultar("SELECT ID_EO FROM [ESTADOS OT PANEL] WHERE INDICE=1").Rows(0)(0)))
        Assert.Equal("EN CHAPA", f.tit05.Text)
        f.Dispose()
    End Sub

    ''' <summary>Workshop staff: the list opens a stored worker and F11 stores the new rate.</summary>
    <Fact>
    Public Sub UnOperarioGuardadoCambiaSuValorHora()
        SesionDePrueba.Iniciar()
        SesionDePrueba.Consultar("INSERT INTO [ESPECIALIDADES] (ES) VALUES ('CHAPISTA'); INSERT INTO [OPERARIOS] (ID_ES, ID_UT, OPERARIO, VALOR_UNIDAD, VIGENTE_B) SELECT MAX(ID_ES), 1, 'PEREZ JUAN', 1500, 1 FROM [ESPECIALIDADES]")
        Dim Id = CInt(SesionDePrueba.Consultar("SELECT ID_OPERARIO FROM [OPERARIOS] WHERE OPERARIO='PEREZ JUAN'").Rows(0)(0))
        Using r As New RespuestasDeMensajes()
            USR_VariablesGlobalesProyecto.ModoAddSimple = False
            USR_VariablesGlobalesProyecto.IdRegistroActual = Id.ToString()
            Dim f = LanraTro.My.MyProject.Forms.AbmOperarios
            f.Show()
            f.txtValorUnidad.EditValue = 1800D
            Pulsar(f.BOTONERA, "(F11) Guardar y Cerrar")
            Assert.Empty(r.Textos)
        End Using
        Assert.Equal(1800D, CDec(SesionDePrueba.Consultar("SELECT VALOR_UNIDAD FROM [OPERARIOS] WHERE ID_OPERARIO=@p0", Id).Rows(0)(0)))
    End Sub

    ''' <summary>Online proformas: a downloaded request opened from its list is marked as quoted.</summary>
    <Fact>
    Public Sub UnaProformaDescargadaSeMarcaPresupuestada()
        SesionDePrueba.Iniciar()
        SesionDePrueba.Consultar("INSERT INTO [PROFORMAS] (ID_PRO, FECHA_PRO, FECHA_RECEP, REFERENCIA, PATENTE, INTERESADO, SEGURO, PRESUPUESTADA) VALUES (77, NOW(), NOW(), 'PRO-X-0001-00000077', 'AAA111', 'GOMEZ ANA', 'SEGURO PRE', 0)")
        Using r As New RespuestasDeMensajes()
            USR_VariablesGlobalesProyecto.IdRegistroActual = "77"
            Dim f = LanraTro.My.MyProject.Forms.Proformas
            f.Show()
            Assert.Equal("GOMEZ ANA", f.txtInteresado.Text)
            f.CheckEditPRESUPUESTADA.Checked = True
            Pulsar(f.BOTONERA, "(F11) Guardar y Cerrar")
            Assert.Empty(r.Textos)
        End Using
        Assert.Equal(1, CInt(SesionDePrueba.Consultar("SELECT PRESUPUESTADA FROM [PROFORMAS] WHERE ID_PRO=77").Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' Online proformas: the download's timer (DescargaProformas, on the web database, here the test
    ''' database through MariaDB) meets a request it cannot store, with no date, then with no plate,
    ''' then with no year (the local insert fails), then stored but without its photos (the FTP server
    ''' can't be reached): the error is shown once, the request stays pending online, not stored
    ''' locally, and the window closes.
    ''' </summary>
    <Fact>
    Public Sub UnaProformaOnlineQueNoSeGuardaQuedaPendienteYLaDescargaTermina()
        SesionDePrueba.Iniciar()
        Dim Web = "Server=127.0.0.1;Port=3306;Database=" & SesionDePrueba.BaseDePrueba & ";Uid=" & USR_VariablesGlobalesProyecto.UserSQL & ";Pwd=" & USR_VariablesGlobalesProyecto.PasswordSQL & ";"
        Dim WebAnterior = {KRN_MySQLWS.CadenaConexionMySQLWS, KRN_MySQLLanratro.CadenaConexionMySQLLanraTro}
        KRN_MySQLWS.CadenaConexionMySQLWS = Web
        KRN_MySQLLanratro.CadenaConexionMySQLLanraTro = Web
        ' The web tables go straight to MariaDB: through the SQL Server stand-in [proformas] is the local [PROFORMAS].
        Assert.True(KRN_MySQLLanratro.MODIFICAR_DATOS_LANRATRO("CREATE TABLE seguros (ID_SEGURO INT, SEGURO VARCHAR(50)); INSERT INTO seguros VALUES (1, 'SEGURO WEB'); " &
            "CREATE TABLE proformas (ID_PRO INT, DESCARGADA INT, FECHA_PRO DATETIME NULL, ID_SEGURO INT, PATENTE VARCHAR(20), INTERESADO VARCHAR(50), TELEFONOS VARCHAR(50), EMAIL VARCHAR(50), " &
            "CODTALLER VARCHAR(20), ASESOR VARCHAR(50), COBERTURA VARCHAR(50), MONTOFRANQUICIA DECIMAL(18,2), MARCA VARCHAR(50), MODELO VARCHAR(50), ANIO VARCHAR(10)); " &
            "INSERT INTO proformas VALUES (501, 0, NULL, 1, 'AB123CD', 'PEREZ JUAN', '', '', '" & USR_SQL.LEER_VARIABLE("WS") & "', '', '', 0, 'FIAT', 'PALIO', '2020')"))
        Try
            For Each Cambio In {"", "UPDATE proformas SET FECHA_PRO=NOW(), PATENTE=NULL", "UPDATE proformas SET PATENTE='AB123CD', ANIO=''", "UPDATE proformas SET ANIO='2020'"}
                If Cambio <> "" Then Assert.True(KRN_MySQLLanratro.MODIFICAR_DATOS_LANRATRO(Cambio))
                Dim f As New DescargaProformas()
                f.TimerDESCARGA.Enabled = False
                Using r As New RespuestasDeMensajes()
                    f.GetType().GetMethod("TimerDESCARGA_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
                    Assert.Single(r.Textos)
                End Using
                Assert.True(f.IsDisposed)
                Assert.Equal(0, SesionDePrueba.Consultar("SELECT ID_PRO FROM [PROFORMAS] WHERE ID_PRO=501").Rows.Count)
                Assert.Equal(1L, KRN_MySQLLanratro.CANTIDAD_REGISTROS_MYSQL_LANRATRO("SELECT COUNT(*) FROM proformas WHERE ID_PRO=501 AND DESCARGADA=0"))
            Next
        Finally
            KRN_MySQLLanratro.MODIFICAR_DATOS_LANRATRO("DROP TABLE proformas, seguros")
            KRN_MySQLWS.CadenaConexionMySQLWS = WebAnterior(0)
            KRN_MySQLLanratro.CadenaConexionMySQLLanraTro = WebAnterior(1)
        End Try
    End Sub

    ''' <summary>
    ''' The car diagram's import of the web catalogue (ITEMS, on the web database, here the test
    ''' database through MariaDB) meets an item whose local insert fails (a name of 255 characters,
    ''' too long once it takes its type's prefix): the error is shown, not a success.
    ''' </summary>
    <Fact>
    Public Sub LaImportacionDeUnItemWebQueNoSeGuardaMuestraElError()
        SesionDePrueba.Iniciar()
        Dim WebAnterior = KRN_MySQLLanratro.CadenaConexionMySQLLanraTro
        KRN_MySQLLanratro.CadenaConexionMySQLLanraTro = "Server=127.0.0.1;Port=3306;Database=" & SesionDePrueba.BaseDePrueba & ";Uid=" & USR_VariablesGlobalesProyecto.UserSQL & ";Pwd=" & USR_VariablesGlobalesProyecto.PasswordSQL & ";"
        Assert.True(KRN_MySQLLanratro.MODIFICAR_DATOS_LANRATRO("CREATE TABLE ITEMS (ID INT, TIPO VARCHAR(5), CODIGO VARCHAR(20), ARTICULO VARCHAR(255), DESCRIPCION VARCHAR(255)); " &
            "INSERT INTO ITEMS VALUES (1, 'P', '12', 'PARAGOLPE', ''), (2, 'P', '13', REPEAT('A', 255), '')"))
        Dim f As New EsquemaAuto()
        Try
            f.Show()
            Using r As New RespuestasDeMensajes()
                f.GetType().GetMethod("btnBajada2_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
                Assert.Contains("BAJAR_ARTICULOS", Assert.Single(r.Textos))
            End Using
        Finally
            f.Dispose()
            KRN_MySQLLanratro.MODIFICAR_DATOS_LANRATRO("DROP TABLE ITEMS")
            KRN_MySQLLanratro.CadenaConexionMySQLLanraTro = WebAnterior
        End Try
    End Sub

    ''' <summary>
    ''' Online proformas: refreshing the pending list asks CloudConnect (PathPRG CloudConnect\, from the
    ''' working folder) for a sync and reads the list once it has answered (WS_PRO back to 0). The
    ''' stand-in works on the program's own database LanraTro, so the session here works there too.
    ''' </summary>
    <Fact>
    Public Sub ElRefrescoDeLasProformasPendientesLeeLaListaTrasLaSincronizacion()
        SesionDePrueba.Iniciar()
        USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows = SesionDePrueba.CadenaDePrueba.Replace("Database=" & SesionDePrueba.BaseDePrueba & ";", "Database=LanraTro;")
        ' The request's variable, as a site with online proformas has it (the seed has none).
        Dim Crear As Boolean = USR_SQL.CANTIDAD_REGISTROS("SELECT ID_CLAVE FROM [VARIABLES] WHERE ID_CLAVE='WS_PRO'") = 0
        If Crear Then Assert.True(USR_SQL.EJECUTAR_SQL("INSERT INTO [VARIABLES] (ID_CLAVE, VALOR) VALUES ('WS_PRO', '0')"))
        Dim Carpeta = Path.Combine(Path.GetTempPath(), "cloud" & Guid.NewGuid().ToString("N"))
        Dim Programa = Path.Combine(Carpeta, "C:", "SistemasObrinia", "LanraTro")
        Directory.CreateDirectory(Path.Combine(Programa, "CloudConnect"))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CloudConnect", "CloudConnect.exe"), Path.Combine(Programa, "CloudConnect", "CloudConnect.exe"))
        File.WriteAllText(Path.Combine(Programa, "config.ini"), "[CONFIG]" & vbLf & "IP SERVER=127.0.0.1" & vbLf & "INSTANCIA=SQLEXPRESS" & vbLf)
        Dim CarpetaAnterior = Environment.CurrentDirectory
        Environment.CurrentDirectory = Carpeta
        USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [PROFORMAS] WHERE PRESUPUESTADA = 0 ORDER BY REFERENCIA DESC"
        USR_VariablesGlobalesProyecto.ModoAddSimple = False
        USR_VariablesGlobalesProyecto.FiltrosGrilla = False
        USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "PROFORMAS"
        Dim g = LanraTro.My.MyProject.Forms.GrillaPanel
        Try
            g.Show()
            LanraTro.My.MyProject.Forms.FiltroGrillaProformas.RadioGroup1.SelectedIndex = 0
            g.Refrescar.PerformClick()
            Assert.Equal("0", USR_SQL.LEER_VARIABLE("WS_PRO"))
        Finally
            g.Dispose()
            Environment.CurrentDirectory = CarpetaAnterior
            Directory.Delete(Carpeta, True)
            If Crear Then USR_SQL.EJECUTAR_SQL("DELETE FROM [VARIABLES] WHERE ID_CLAVE='WS_PRO'")
        End Try
    End Sub

    ''' <summary>Parts follow-up: merchandise in transit opens on the pending parts (its first option).</summary>
    <Fact>
    Public Sub LaMercaderiaEnTransitoMuestraLosRepuestosPendientes()
        SesionDePrueba.Iniciar()
        SesionDePrueba.Consultar("INSERT INTO [MET] (ID_ARTICULO, CANT_PEDIDA, CANT_RECIBIDA, CUMPLIDO_B, FECHA_PED, PLAZO_ENTREGA, REFERENCIA) VALUES " &
                                 "(2, 4, 0, 0, CURDATE(), CURDATE(), 'OTC-X-0001-00000009'), (4, 1, 1, 1, CURDATE(), CURDATE(), 'OTC-X-0001-00000009')")
        Using r As New RespuestasDeMensajes()
            Dim f = LanraTro.My.MyProject.Forms.MercaderiaEnTransito
            f.Show()
            Assert.Empty(r.Textos)
            Assert.Equal(0, f.RadioGroupMET.SelectedIndex)
            Assert.Equal(4D, CDec(f.GridViewITEMS.GetRowCellValue(0, "CANT_PEDIDA")))
            Assert.False(f.GridViewITEMS.IsValidRowHandle(1))
            f.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' Appointments: the panel loads the branch's appointments and one deleted there leaves the
    ''' table through the adapter's SqlCommandBuilder commands.
    ''' </summary>
    <Fact>
    Public Sub UnTurnoBorradoEnElPanelSaleDeLaTabla()
        SesionDePrueba.Iniciar()
        USR_VariablesGlobalesProyecto.msCalendarioUsuario = 0
        SesionDePrueba.Consultar("INSERT INTO [Appointments] (Type, StartDate, EndDate, AllDay, Subject, Location, Status, Label, USUARIO, ID_VEHICULO, ID_PRE, PAÑOS, PATENTE) VALUES " &
                                 "(0, DATE_ADD(CURDATE(), INTERVAL 1 DAY), DATE_ADD(CURDATE(), INTERVAL 1 DAY), 0, 'AAA111 - Paño/s: 2', 'Turno Taller Directo', 0, 0, 'SUPERVISOR', 0, 0, 2, 'AAA111')")
        Using r As New RespuestasDeMensajes()
            Dim f = LanraTro.My.MyProject.Forms.PanelTurnos
            f.Show()
            Assert.Equal(1, f.SchedulerStorage1.Appointments.Count)
            f.SchedulerStorage1.Appointments.Items(0).Delete()
            Assert.Empty(r.Textos)
            f.Dispose()
        End Using
        Assert.Equal(0, SesionDePrueba.Consultar("SELECT UniqueID FROM [Appointments]").Rows.Count)
    End Sub

    ''' <summary>
    ''' Appointments: a new one on a slot of the panel opens AsignarTurno, and F11 there stores one
    ''' appointment at that slot with the vehicle and paños chosen; with no vehicle chosen it makes
    ''' none and shows no error.
    ''' </summary>
    <Fact>
    Public Sub UnTurnoAsignadoEnElPanelSeGuardaEnSuHorario()
        SesionDePrueba.Iniciar()
        USR_VariablesGlobalesProyecto.msCalendarioUsuario = 0
        USR_VariablesGlobalesProyecto.TurnosViaPre = False
        Dim Vehiculo = NuevoVehiculo("TUR111")
        Dim Horario = Date.Today.AddDays(1).AddHours(14)
        Using r As New RespuestasDeMensajes()
            Dim f = LanraTro.My.MyProject.Forms.PanelTurnos
            f.Show()
            f.SchedulerControl1.SelectedInterval = New DevExpress.XtraScheduler.TimeInterval(Horario, Horario.AddMinutes(30))
            Using d As New EnDialogo(Of AsignarTurno)(Sub(a) Pulsar(a.BOTONERA, "(F11) Guardar y Cerrar"))
                f.SchedulerControl1.CreateAppointment()
            End Using
            Assert.Equal(0, f.SchedulerStorage1.Appointments.Count)
            Using d As New EnDialogo(Of AsignarTurno)(Sub(a)
                                                          a.GridLookUpEditVEHICULOS.EditValue = Vehiculo.ToString()
                                                          a.txtNroPaños.EditValue = 2D
                                                          Pulsar(a.BOTONERA, "(F11) Guardar y Cerrar")
                                                      End Sub)
                f.SchedulerControl1.CreateAppointment()
            End Using
            Assert.Empty(r.Textos)
            Assert.Equal(1, f.SchedulerStorage1.Appointments.Count)
            f.Dispose()
        End Using
        Dim t = SesionDePrueba.Consultar("SELECT StartDate, ID_VEHICULO, PAÑOS FROM [Appointments]")
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal(Horario, CDate(t.Rows(0)("StartDate")))
        Assert.Equal(Vehiculo, CInt(t.Rows(0)("ID_VEHICULO")))
        Assert.Equal(2D, CDec(t.Rows(0)("PAÑOS")))
        SesionDePrueba.Consultar("DELETE FROM [Appointments]")
    End Sub

    ''' <summary>
    ''' Appointments from a budget ("Turnos", over budget Id): Cambio runs once the budget is open, then a
    ''' new appointment is asked for at Hora tomorrow, as a click on that slot does. None may be made, in
    ''' the calendar or the table; gives the messages shown.
    ''' </summary>
    Private Shared Function TurnoDelPresupuesto(ByVal Id As Integer, ByVal Hora As Integer, ByVal Cambio As Action) As List(Of String)
        Dim Horario = Date.Today.AddDays(1).AddHours(Hora)
        Dim Textos As List(Of String)
        Using r As New RespuestasDeMensajes()
            Dim p = AbrirPresupuesto(Id)
            Cambio()
            Dim f = LanraTro.My.MyProject.Forms.Turnos
            f.Show()
            f.SchedulerControl1.SelectedInterval = New DevExpress.XtraScheduler.TimeInterval(Horario, Horario.AddMinutes(30))
            f.SchedulerControl1.CreateAppointment()
            Assert.Equal(0, f.SchedulerStorage1.Appointments.Count)
            f.Dispose()
            p.Dispose()
            Textos = r.Textos
        End Using
        Assert.Equal(0, SesionDePrueba.Consultar("SELECT UniqueID FROM [Appointments]").Rows.Count)
        Return Textos
    End Function

    ''' <summary>
    ''' Appointments from a budget ("Turnos"): a new one for a budget with more paños than the week
    ''' allows (PAÑOS 10) is refused with one warning, and no appointment is made.
    ''' </summary>
    <Fact>
    Public Sub UnTurnoDeUnPresupuestoConDemasiadosPanosSeAvisaUnaVez()
        SesionDePrueba.Iniciar()
        Dim Id = NuevoPresupuesto(5, 1D)
        SesionDePrueba.Consultar("UPDATE [PRE] SET NRO_PAÑOS=12 WHERE ID_PRE=@p0", Id)
        Assert.Equal({"El número de paños por semana es superado, cambie la cantidad de paños y reintente la operación."}, TurnoDelPresupuesto(Id, 11, Sub() Return))
    End Sub

    ''' <summary>
    ''' Appointments from a budget ("Turnos"): an appointment with no vehicle (ID_VEHICULO NULL),
    ''' shown in the week the calendar opens on, is drawn like the others.
    ''' </summary>
    <Fact>
    Public Sub UnTurnoSinVehiculoSeDibujaEnElCalendarioDelPresupuesto()
        SesionDePrueba.Iniciar()
        Dim Id = NuevoPresupuesto(9, 1D)
        Dim Horario = Date.Today.AddDays(1).AddHours(10)
        SesionDePrueba.Consultar("INSERT INTO [Appointments] (Type, StartDate, EndDate, Subject, Label, ResourceID, ID_VEHICULO, ID_PRE, PAÑOS) VALUES (0, @p0, @p1, 'REUNION', 0, 1, NULL, 0, 1)", Horario, Horario.AddMinutes(30))
        Try
            Using r As New RespuestasDeMensajes()
                Dim p = AbrirPresupuesto(Id)
                Dim f = LanraTro.My.MyProject.Forms.Turnos
                f.Show()
                f.SchedulerControl1.Start = Horario.Date
                Using b As New System.Drawing.Bitmap(f.SchedulerControl1.Width, f.SchedulerControl1.Height)
                    f.SchedulerControl1.DrawToBitmap(b, New System.Drawing.Rectangle(0, 0, b.Width, b.Height))
                End Using
                f.Dispose()
                p.Dispose()
                Assert.Empty(r.Textos)
            End Using
        Finally
            SesionDePrueba.Consultar("DELETE FROM [Appointments]")
        End Try
    End Sub

    ''' <summary>
    ''' Appointments from a budget: "Gestión Turnos" on a budget whose paños field was left empty
    ''' asks for at least one paño, as it does for 0, and the calendar does not open.
    ''' </summary>
    <Fact>
    Public Sub UnPresupuestoSinPanosPideUnPanoParaSusTurnos()
        SesionDePrueba.Iniciar()
        Dim Id = NuevoPresupuesto(11, 1D)
        Using r As New RespuestasDeMensajes()
            Dim f = AbrirPresupuesto(Id)
            f.txtNroPaños.Text = ""
            f.btnGestionTurnos.PerformClick()
            Assert.Equal({"Debe ingresar al menos un paño para continuar."}, r.Textos)
            f.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' Appointments from a budget ("Turnos") that another workstation deleted after it was opened:
    ''' a new appointment finds no budget, so none is made, and the screen goes on.
    ''' </summary>
    <Fact>
    Public Sub UnTurnoDeUnPresupuestoBorradoNoSeAsigna()
        SesionDePrueba.Iniciar()
        Dim Id = NuevoPresupuesto(6, 1D)
        Assert.Empty(TurnoDelPresupuesto(Id, 12, Sub() SesionDePrueba.Consultar("DELETE FROM [PRE ITEMS] WHERE ID_PRE=@p0; DELETE FROM [PRE] WHERE ID_PRE=@p0", Id)))
    End Sub

    ''' <summary>
    ''' Appointments: a panel whose refresh timer sees a change another workstation marked in
    ''' [REFRESCOS] after the panel's last reload reloads, and leaves that shared mark as it was,
    ''' so the other panels do not reload in turn (and so on without end).
    ''' </summary>
    <Fact>
    Public Sub UnPanelDeTurnosQueRecargaNoVuelveAMarcarUnCambio()
        SesionDePrueba.Iniciar()
        USR_VariablesGlobalesProyecto.msCalendarioUsuario = 0
        SesionDePrueba.Consultar("UPDATE [PARAMETROS SISTEMA] SET VALOR='1' WHERE CODIGO='REF_TUR'")
        SesionDePrueba.Consultar("UPDATE [REFRESCOS] SET ULTIMO=DATE_SUB(NOW(), INTERVAL 1 MINUTE) WHERE NOMBRE='TURNOS'")
        Call New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG & "config.ini").WriteString("CLOCK", "ULTIMO", "01/01/2013 00:00:00")
        Try
            Dim Marca = CDate(SesionDePrueba.Consultar("SELECT ULTIMO FROM [REFRESCOS] WHERE NOMBRE='TURNOS'").Rows(0)(0))
            Using r As New RespuestasDeMensajes()
                Dim f = LanraTro.My.MyProject.Forms.PanelTurnos
                f.Show()
                f.Refrescar.Visible = True
                GetType(PanelTurnos).GetMethod("TimerREFRESH_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.TimerREFRESH, EventArgs.Empty})
                Assert.Empty(r.Textos)
                f.Dispose()
            End Using
            Assert.Equal(Marca, CDate(SesionDePrueba.Consultar("SELECT ULTIMO FROM [REFRESCOS] WHERE NOMBRE='TURNOS'").Rows(0)(0)))
        Finally
            SesionDePrueba.Consultar("UPDATE [PARAMETROS SISTEMA] SET VALOR='60' WHERE CODIGO='REF_TUR'")
            SesionDePrueba.Consultar("UPDATE [REFRESCOS] SET ULTIMO=NOW() WHERE NOMBRE='TURNOS'")
        End Try
    End Sub

    ''' <summary>
    ''' With the search mode (SISBUS "S") the budget's vehicle lookup holds only its own vehicle;
    ''' editing it (the lookup's button 3) and leaving the vehicle screen keeps it listed and shown.
    ''' </summary>
    <Fact>
    Public Sub ConElBuscadorElVehiculoEditadoSigueEnElPresupuesto()
        SesionDePrueba.Iniciar()
        Dim Id = NuevoPresupuesto(4, 1D)
        SesionDePrueba.Consultar("UPDATE [PARAMETROS SISTEMA] SET VALOR='S' WHERE CODIGO='SISBUS'")
        Try
            Using r As New RespuestasDeMensajes()
                Dim f = AbrirPresupuesto(Id)
                Using d As New EnDialogo(Of AbmVehiculos)(Sub(v) Pulsar(v.BOTONERA, "(F12) Salir"))
                    f.GridLookUpEditVEHICULOS.PerformClick(f.GridLookUpEditVEHICULOS.Properties.Buttons(3))
                End Using
                Dim Lista = CType(f.GridLookUpEditVEHICULOS.Properties.DataSource, DataTable)
                Assert.Equal({"AAA111"}, Lista.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("PATENTE"))).ToArray())
                Assert.Empty(r.Textos)
                f.Dispose()
            End Using
        Finally
            SesionDePrueba.Consultar("UPDATE [PARAMETROS SISTEMA] SET VALOR='N' WHERE CODIGO='SISBUS'")
        End Try
    End Sub

    ''' <summary>
    ''' A budget's appointment with the subject the panel gives it ("plate - Paño/s: n", four
    ''' words): "Enviar Turno" opens the reminder email, which names the plate.
    ''' </summary>
    <Fact>
    Public Sub ElRecordatorioDeUnTurnoConAsuntoCortoSeAbreConSuPatente()
        SesionDePrueba.Iniciar()
        Dim Id = NuevoPresupuesto(3, 1D)
        Dim Horario = Date.Today.AddDays(1).AddHours(10)
        SesionDePrueba.Consultar("INSERT INTO [Appointments] (Type, StartDate, EndDate, Subject, Label, ResourceID, ID_VEHICULO, ID_PRE, PAÑOS, PATENTE) " &
                                 "SELECT 0, @p1, @p2, 'AAA111 - Paño/s: 2', 1, 1, MAX(ID_VEHICULO), @p0, 2, 'AAA111' FROM [VEHICULOS]", Id, Horario, Horario.AddMinutes(30))
        Dim Mensaje As String = Nothing
        Using r As New RespuestasDeMensajes()
            Dim f = AbrirPresupuesto(Id)
            Assert.True(f.btnEnviarTurno.Visible)
            Using d As New EnDialogo(Of EnviarMailTurno)(Sub(m)
                                                             Mensaje = m.txtMensaje.Text
                                                             Pulsar(m.BOTONERA, "(F12) Salir")
                                                         End Sub)
                f.btnEnviarTurno.PerformClick()
            End Using
            Assert.Empty(r.Textos)
            f.Dispose()
        End Using
        Assert.Contains("Datos de la reserva : Patente AAA111 ", Mensaje)
        SesionDePrueba.Consultar("DELETE FROM [Appointments]")
    End Sub

    ''' <summary>
    ''' A budget's "Enviar Email" whose mail dialog is left with Salir: nothing was sent, so the
    ''' budget's events log no email.
    ''' </summary>
    <Fact>
    Public Sub UnEmailDelPresupuestoCanceladoNoQuedaEnSusSucesos()
        SesionDePrueba.Iniciar()
        Dim Id = NuevoPresupuesto(8, 1D)
        Dim Fotos = USR_VariablesGlobalesProyecto.PathIMGFOTOS
        USR_VariablesGlobalesProyecto.PathIMGFOTOS = Path.Combine(Path.GetTempPath(), "fotos-" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Try
            Using r As New RespuestasDeMensajes()
                Dim f = AbrirPresupuesto(Id)
                Using d As New EnDialogo(Of EnviarEmailPresupuesto)(Sub(m) Pulsar(m.BOTONERA, "(F12) Salir"))
                    Pulsar(f.BOTONERA, "Enviar Email")
                End Using
                Assert.Empty(r.Textos)
                f.Dispose()
            End Using
        Finally
            If Directory.Exists(USR_VariablesGlobalesProyecto.PathIMGFOTOS) Then Directory.Delete(USR_VariablesGlobalesProyecto.PathIMGFOTOS, True)
            USR_VariablesGlobalesProyecto.PathIMGFOTOS = Fotos
        End Try
        Assert.Equal(0, SesionDePrueba.Consultar("SELECT ID FROM [SUCESOS] WHERE REFERENCIA='PRC-X-0001-00000008' AND DESCRIPCION LIKE 'Envío%'").Rows.Count)
    End Sub
End Class
