Imports LanraTro

''' <summary>
''' The stock reports and the general report centre: each runs to its report (Reportes, over the
''' Crystal stand-in) with the file, selection formula and parameters the program gives it.
''' </summary>
Public Class ReportesTests

    Private Shared ReadOnly Formularios As LanraTro.My.MyProject.MyForms = LanraTro.My.MyProject.Forms

    ''' <summary>What a report was asked for: its file, its selection formula and its parameters.</summary>
    Private Class Pedido
        Public Archivo, Formula As String
        Public ReadOnly Parametros As New Dictionary(Of String, String)
    End Class

    ''' <summary>Takes down the report the program opens (and closes it, as the user does).</summary>
    Private Shared Function Capturar(ByVal Pedidos As List(Of Pedido)) As AlAbrirse(Of Reportes)
        Return New AlAbrirse(Of Reportes)(
            Sub(f)
                Dim p As New Pedido With {.Archivo = Path.GetFileName(f.RPT_Name.Replace("\"c, "/"c)), .Formula = f.RPT_FiltroSQL}
                For Each Par In f.RPT_Parametros.Split("&"c)
                    Dim i = Par.IndexOf("="c)
                    If i > 0 Then p.Parametros(Par.Substring(0, i)) = Par.Substring(i + 1)
                Next
                Pedidos.Add(p)
                f.DialogResult = DialogResult.Cancel
            End Sub)
    End Function

    ''' <summary>The VAT sales book (the main window's button), with the filter Filtrar sets accepted.</summary>
    Private Shared Function LibroIvaVentas(ByVal Filtrar As Action(Of RPT_FiltroIva)) As Pedido
        Dim Pedidos As New List(Of Pedido)
        Using r As New RespuestasDeMensajes(), Filtro As New AlAbrirse(Of RPT_FiltroIva)(
                Sub(f)
                    Filtrar(f)
                    f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
                End Sub), Reporte = Capturar(Pedidos)
            Formularios.PantallaPrincipal.btnIVAVENTAS_ItemClick(Nothing, Nothing)
        End Using
        Return Assert.Single(Pedidos)
    End Function

    ''' <summary>Runs a node of the main window's menu tree, as a click on it does.</summary>
    Private Shared Sub Nodo(ByVal Texto As String)
        GetType(PantallaPrincipal).GetMethod("ARBOL_MENU_ACTUALIZA_NODO", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Formularios.PantallaPrincipal, {Texto})
    End Sub

    <Fact>
    Public Sub MovimientosDeStockDeUnDeposito()
        SesionDePrueba.Iniciar()
        SesionDePrueba.Consultar("INSERT INTO [DEPOSITOS] (CODIGO, DEPOSITO, ID_LOCALIDAD, ACTIVO_B) VALUES ('R01', 'REPORTES', 1, 1)")
        Dim Dep = CInt(SesionDePrueba.Consultar("SELECT ID_DEPOSITO FROM [DEPOSITOS] WHERE CODIGO='R01'").Rows(0)(0))
        Dim Pedidos As New List(Of Pedido)
        Using r As New RespuestasDeMensajes(), Filtro As New AlAbrirse(Of RPT_FiltroMovStock)(
                Sub(f)
                    f.txtDesde.Text = "01/12/2026"
                    f.txtHasta.Text = "15/12/2026"
                    f.GridLookUpEditDEPOSITOS.EditValue = Dep
                    f.RadioGroupDETALLE.SelectedIndex = 1
                    f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
                End Sub), Reporte = Capturar(Pedidos)
            Nodo("Movimientos Stock")
            Assert.Equal(1, Filtro.Veces)
        End Using
        Dim p = Assert.Single(Pedidos)
        Assert.Equal("KardexDepositos.rpt", p.Archivo)
        Assert.Equal("{VISTA_KARDEX.FECHA} in Date(2026,12,1 ) to Date(2026,12,15)  AND {VISTA_KARDEX.ID_DEPOSITO} = " & Dep, p.Formula)
        Assert.Equal("Movimientos detallado por Depósito", p.Parametros("TITULO"))
        Assert.Equal("(( 1/12/2026 hasta 15/12/2026;Depósito: R01 - REPORTES;)", p.Parametros("SUBTITULO"))
    End Sub
    <Fact>
    Public Sub LibroIvaComprasSinEntidadTomaTodosLosProveedores()
        SesionDePrueba.Iniciar()
        Dim Pedidos As New List(Of Pedido)
        Using r As New RespuestasDeMensajes(), Filtro As New AlAbrirse(Of RPT_FiltroIva)(
                Sub(f)
                    f.txtMesFiscal.EditValue = 12
                    f.txtAñoFiscal.EditValue = 2026
                    f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
                End Sub), Reporte = Capturar(Pedidos)
            Formularios.PantallaPrincipal.btnLibroIvaCompras_ItemClick(Nothing, Nothing)
            Assert.Equal(1, Filtro.Veces)
        End Using
        Dim p = Assert.Single(Pedidos)
        Assert.Equal("IvaCompras.rpt", p.Archivo)
        Assert.Equal("{VISTA_CP.PROVEEDOR_B} = TRUE AND {VISTA_CP.TC} <> 'CI' AND {VISTA_CP.TC} <> 'DI' AND {VISTA_CP.MES_FISCAL} = 12 AND {VISTA_CP.ANO_FISCAL} = 2026", p.Formula)
        Assert.Equal("(Sin Filtrar Entidad ;Período 12 / 2026)", p.Parametros("SUBTITULO"))
    End Sub

    ''' <summary>
    ''' The VAT sales book by dates: its header totals add up the invoices the report lists, the
    ''' ones of the end date included (the formula's "in Date(..) to Date(..)"); with a customer
    ''' chosen, the report lists its invoices only and the totals leave out another customer's.
    ''' </summary>
    <Fact>
    Public Sub LibroIvaVentasPorFechasSumaLasFacturasDelRangoConElUltimoDia()
        SesionDePrueba.Iniciar()
        SesionDePrueba.Consultar("INSERT INTO [ENTIDADES] (ENTIDAD, TIPO_ENTIDAD, CUIT, ID_COND_IVA, ID_LOCALIDAD, ACTIVO_B) VALUES ('CLIENTE IVA RANGO', 'Cliente', '20-12345678-6', 1, 1, 1)")
        Dim Cliente = CInt(SesionDePrueba.Consultar("SELECT ID_ENTIDAD FROM [ENTIDADES] WHERE ENTIDAD='CLIENTE IVA RANGO'").Rows(0)(0))
        For Each Factura In {New With {.Nro = 1, .Fecha = New Date(2031, 5, 10), .Gravado = 100D}, New With {.Nro = 2, .Fecha = New Date(2031, 5, 31), .Gravado = 1000D}}
            SesionDePrueba.Consultar("INSERT INTO [CP] (ID_ENTIDAD, ID_TC, CONTROL, REFERENCIA, FECHA, GRAVADO, IVA, TOTAL, LETRA, NRO, TALONARIO, PROVEEDOR_B) " &
                                     "VALUES (@p0, 1, CONCAT('FCC-A-0009-', @p1), CONCAT('FCC-A-0009-', @p1), @p2, @p3, 0, @p3, 'A', @p1, 9, 0)", Cliente, Factura.Nro, Factura.Fecha, Factura.Gravado)
        Next
        Dim p = LibroIvaVentas(Sub(f)
                                   f.GRUPO.SelectedIndex = 0
                                   f.txtDesde.EditValue = New Date(2031, 5, 1)
                                   f.txtHasta.EditValue = New Date(2031, 5, 31)
                               End Sub)
        Assert.Contains("{VISTA_CP.FECHA} in Date(2031,5,1 ) to Date(2031,5,31)", p.Formula)
        Assert.Equal({1100D, 1100D}, {CDec(p.Parametros("S1")), CDec(p.Parametros("S3"))})

        SesionDePrueba.Consultar("INSERT INTO [ENTIDADES] (ENTIDAD, TIPO_ENTIDAD, CUIT, ID_COND_IVA, ID_LOCALIDAD, ACTIVO_B) VALUES ('OTRO CLIENTE IVA RANGO', 'Cliente', '20-12345678-6', 1, 1, 1)")
        SesionDePrueba.Consultar("INSERT INTO [CP] (ID_ENTIDAD, ID_TC, CONTROL, REFERENCIA, FECHA, GRAVADO, IVA, TOTAL, LETRA, NRO, TALONARIO, PROVEEDOR_B) " &
                                 "SELECT MAX(ID_ENTIDAD), 1, 'FCC-A-0009-3', 'FCC-A-0009-3', '2031-05-20', 50, 0, 50, 'A', 3, 9, 0 FROM [ENTIDADES] WHERE ENTIDAD='OTRO CLIENTE IVA RANGO'")
        p = LibroIvaVentas(Sub(f)
                               f.GRUPO.SelectedIndex = 0
                               f.txtDesde.EditValue = New Date(2031, 5, 1)
                               f.txtHasta.EditValue = New Date(2031, 5, 31)
                               f.GridLookUpEditENTIDAD.EditValue = Cliente
                           End Sub)
        Assert.Contains("{VISTA_CP.ID_ENTIDAD} = " & Cliente, p.Formula)
        Assert.Equal({1100D, 1100D}, {CDec(p.Parametros("S1")), CDec(p.Parametros("S3"))})
    End Sub

    ''' <summary>
    ''' The VAT sales book by fiscal period: a credit note of the month takes off its amounts, as in
    ''' the book by dates.
    ''' </summary>
    <Fact>
    Public Sub LibroIvaVentasPorPeriodoFiscalRestaLasNotasDeCredito()
        SesionDePrueba.Iniciar()
        SesionDePrueba.Consultar("INSERT INTO [ENTIDADES] (ENTIDAD, TIPO_ENTIDAD, CUIT, ID_COND_IVA, ID_LOCALIDAD, ACTIVO_B) VALUES ('CLIENTE IVA PERIODO', 'Cliente', '20-12345678-6', 1, 1, 1)")
        Dim Cliente = CInt(SesionDePrueba.Consultar("SELECT ID_ENTIDAD FROM [ENTIDADES] WHERE ENTIDAD='CLIENTE IVA PERIODO'").Rows(0)(0))
        ' An invoice A of 1000 + 210 and a credit note A of 100 + 21 against it, both of period 7/2031.
        For Each c In {New With {.Tc = 1, .Ref = "FCC-A-0009-00000011", .Gravado = 1000D}, New With {.Tc = 2, .Ref = "NCC-A-0009-00000011", .Gravado = 100D}}
            SesionDePrueba.Consultar("INSERT INTO [CP] (ID_ENTIDAD, ID_TC, CONTROL, REFERENCIA, FECHA, MES_FISCAL, AÑO_FISCAL, GRAVADO, IVA, IVA21, TOTAL, LETRA, NRO, TALONARIO, PROVEEDOR_B) " &
                                     "VALUES (@p0, @p1, @p2, @p2, @p3, 7, 2031, @p4, @p5, @p5, @p6, 'A', 11, 9, 0)", Cliente, c.Tc, c.Ref, New Date(2031, 7, 10), c.Gravado, c.Gravado * 0.21D, c.Gravado * 1.21D)
        Next
        Dim p = LibroIvaVentas(Sub(f)
                                   f.GRUPO.SelectedIndex = 1
                                   f.txtMesFiscal.EditValue = 7
                                   f.txtAñoFiscal.EditValue = 2031
                               End Sub)
        Assert.Equal({900D, 189D, 1089D}, {CDec(p.Parametros("S1")), CDec(p.Parametros("S2")), CDec(p.Parametros("S3"))})
    End Sub

    ''' <summary>
    ''' The VAT sales book by dates: an exempt customer's credit note takes off its taxed amount (S10),
    ''' as it does its VAT and total.
    ''' </summary>
    <Fact>
    Public Sub LibroIvaVentasPorFechasRestaLaNotaDeCreditoDelExentoDeSuGravado()
        SesionDePrueba.Iniciar()
        SesionDePrueba.Consultar("INSERT INTO [ENTIDADES] (ENTIDAD, TIPO_ENTIDAD, CUIT, ID_COND_IVA, ID_LOCALIDAD, ACTIVO_B) VALUES ('CLIENTE IVA EXENTO', 'Cliente', '30-71111111-1', 3, 1, 1)")
        Dim Cliente = CInt(SesionDePrueba.Consultar("SELECT ID_ENTIDAD FROM [ENTIDADES] WHERE ENTIDAD='CLIENTE IVA EXENTO'").Rows(0)(0))
        ' An invoice B of 1000 + 210 and a credit note B of 100 + 21 against it, of 8/2031.
        For Each c In {New With {.Tc = 1, .Ref = "FCC-B-0009-00000012", .Gravado = 1000D}, New With {.Tc = 2, .Ref = "NCC-B-0009-00000012", .Gravado = 100D}}
            SesionDePrueba.Consultar("INSERT INTO [CP] (ID_ENTIDAD, ID_TC, CONTROL, REFERENCIA, FECHA, GRAVADO, IVA, TOTAL, LETRA, NRO, TALONARIO, PROVEEDOR_B) " &
                                     "VALUES (@p0, @p1, @p2, @p2, @p3, @p4, @p5, @p6, 'B', 12, 9, 0)", Cliente, c.Tc, c.Ref, New Date(2031, 8, 10), c.Gravado, c.Gravado * 0.21D, c.Gravado * 1.21D)
        Next
        Dim p = LibroIvaVentas(Sub(f)
                                   f.GRUPO.SelectedIndex = 0
                                   f.txtDesde.EditValue = New Date(2031, 8, 1)
                                   f.txtHasta.EditValue = New Date(2031, 8, 31)
                               End Sub)
        Assert.Equal({900D, 189D, 1089D}, {CDec(p.Parametros("S10")), CDec(p.Parametros("S11")), CDec(p.Parametros("S12"))})
    End Sub

    ''' <summary>
    ''' The account statement of every customer (FiltroCtaCtes, "Todas las Entidades"): the header's
    ''' balances are those of all the customers it lists, not of the hidden lookup's entity.
    ''' </summary>
    <Fact>
    Public Sub LaCuentaCorrienteDeTodosLosClientesLlevaElSaldoDeTodos()
        SesionDePrueba.Iniciar()
        SesionDePrueba.Consultar("INSERT INTO [ENTIDADES] (ENTIDAD, TIPO_ENTIDAD, CUIT, ID_COND_IVA, ID_LOCALIDAD, ACTIVO_B) VALUES ('CLIENTE CTACTE TODOS', 'Cliente', '20-12345678-6', 1, 1, 1)")
        Dim Cliente = CInt(SesionDePrueba.Consultar("SELECT ID_ENTIDAD FROM [ENTIDADES] WHERE ENTIDAD='CLIENTE CTACTE TODOS'").Rows(0)(0))
        SesionDePrueba.Consultar("INSERT INTO [CTACTE] (NRO_CUIT, FECHA_PAGO, FECHA_COMPROBANTE, CONCEPTO, DEBE, HABER, REFERENCIA, CONTROL, PROVEEDOR_B, ID_ENTIDAD, SALDADO_B, FECHA_VENCIMIENTO, REF_CTACTE) " &
                                 "VALUES ('', @p1, @p1, 'FCC-A-0008-00000001 Factura', 1210, 0, 'FCC-A-0008-00000001', 'FCC-A-0008-00000001', 0, @p0, 0, @p1, 'FCC-A-0008-00000001')", Cliente, New Date(2031, 6, 2))
        ' The entry stands alone, with no voucher of its own, so it goes when the test ends.
        Try
            USR_VariablesGlobalesProyecto.EsProveedor = False
            Dim Pedidos As New List(Of Pedido)
            Using r As New RespuestasDeMensajes(), Filtro As New AlAbrirse(Of FiltroCtaCtes)(
                    Sub(f)
                        f.txtDesde.EditValue = New Date(2031, 6, 1)
                        f.txtHasta.EditValue = New Date(2031, 6, 30)
                        f.RadioGroupENTIDAD.SelectedIndex = 0
                        f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons.Cast(Of DevExpress.XtraEditors.Controls.EditorButton).First(Function(b) b.Caption = "(F11) Guardar y Cerrar"))
                    End Sub), Reporte = Capturar(Pedidos)
                Formularios.FiltroCtaCtes.ShowDialog()
            End Using
            ' Each customer's rows carry its own balance at the end date.
            Dim Saldos = SesionDePrueba.Consultar("SELECT ENTIDAD, MAX(SALDO_TOTAL) FROM [RPT CTACTE] WHERE ID_USUARIO=@p0 GROUP BY ENTIDAD", USR_VariablesGlobalesProyecto.IdUsuarioActivo)
            Assert.Equal(Saldos.Rows.Cast(Of DataRow).Sum(Function(x) CDec(x(1))).ToString("C2"), Assert.Single(Pedidos).Parametros("TOTAL_SALDO"))
        Finally
            SesionDePrueba.Consultar("DELETE FROM [CTACTE] WHERE ID_ENTIDAD=@p0", Cliente)
        End Try
    End Sub

    ''' <summary>The purchases' voucher codes written for the withholdings (KRN_RetencionGanancias): a
    ''' type with no code, such as an internal debit, gets none, not the code of the row before it.</summary>
    <Fact>
    Public Sub LasRetencionesDeComprasNoDanAUnTipoSinCodigoElDeLaFilaAnterior()
        SesionDePrueba.Iniciar()
        Dim PathAnterior = USR_VariablesGlobalesProyecto.PathPRG
        USR_VariablesGlobalesProyecto.PathPRG = Path.Combine(Path.GetTempPath(), "ret-" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Dim Ids As New List(Of Integer)
        Try
            For Each Tc In {1, 7} ' FC A, then DI A (Débito Interno)
                SesionDePrueba.Consultar("INSERT INTO [CP] (ID_TC, LETRA, PROVEEDOR_B) VALUES (@p0, 'A', 1)", Tc)
                Ids.Add(CInt(SesionDePrueba.Consultar("SELECT MAX(ID_CP) FROM [CP]").Rows(0)(0)))
            Next
            Assert.True(KRN_RetencionGanancias.GENERAR_PERIODO_RETENCIONES_COMPRAS("RETENCIONES"))
            Dim Lineas = File.ReadAllLines(Path.Combine(USR_VariablesGlobalesProyecto.PathPRG, "Afip", "RETENCIONES.txt"))
            Assert.Equal(SesionDePrueba.Consultar("SELECT ID_CP FROM [CP] WHERE PROVEEDOR_B = 1").Rows.Count, Lineas.Length)
            Assert.Equal({"01", ""}, Lineas.Skip(Lineas.Length - 2))
        Finally
            USR_VariablesGlobalesProyecto.PathPRG = PathAnterior
            For Each Id In Ids
                SesionDePrueba.Consultar("DELETE FROM [CP] WHERE ID_CP=@p0", Id)
            Next
        End Try
    End Sub

    ''' <summary>F931 and ATP_CYLEBEX code each voucher by the type and letter of its reference (FCC-A-...
    ''' is FCCA): a debit note B, a letter C invoice and an electronic credit note A get their AFIP
    ''' codes too. Their input tables are given here the columns the two read.</summary>
    <Fact>
    Public Sub F931YAtpDanSuCodigoAfipALasNotasYALaLetraC()
        SesionDePrueba.Iniciar()
        For Each Tabla In {"RPT_F931", "ZZZ_ATP"}
            For Each Columna In {"ID", "A", "B", "C", "D", "E", "F"}
                SesionDePrueba.Consultar("ALTER TABLE [" & Tabla & "] ADD COLUMN IF NOT EXISTS [" & Columna & "] VARCHAR(255)")
            Next
            SesionDePrueba.Consultar("DELETE FROM [" & Tabla & "]")
            For Each Fila In {New With {.Id = 1, .B = "NDC-B-0001-00000007"}, New With {.Id = 2, .B = "FCC-C-0001-00000008"}, New With {.Id = 3, .B = "NCE-A-0001-00000009"}}
                SesionDePrueba.Consultar("INSERT INTO [" & Tabla & "] (ID, A, B, C, D, E, F) VALUES (@p0, @p1, @p2, '100', '21', '0', '121')", Fila.Id, "15/12/2026", Fila.B)
            Next
            Dim Pedidos As New List(Of Pedido)
            Using r As New RespuestasDeMensajes(), Reporte = Capturar(Pedidos)
                Assert.True(If(Tabla = "RPT_F931", USR_SQL.F931(), USR_SQL.ATP_CYLEBEX()))
                Assert.Empty(r.Textos)
            End Using
            Dim Salida = SesionDePrueba.Consultar("SELECT B FROM [" & If(Tabla = "RPT_F931", "RPT_F931_SAL", "RPT_ATP_CYLEBEX_SAL") & "] ORDER BY ID")
            Assert.Equal({"7", "11", "203"}, Salida.Rows.Cast(Of DataRow).Select(Function(x) CStr(x(0))))
        Next
    End Sub

    ''' <summary>A key the user presses: it goes to the window that has the focus (with none it is
    ''' lost), and the form's KeyPreview sees it first.</summary>
    Private Shared Sub Tecla(ByVal Destino As Control, ByVal Pulsada As Keys)
        If Not Destino.ContainsFocus Then Return
        Dim Hijo = Destino.Controls.Cast(Of Control).FirstOrDefault(Function(c) c.ContainsFocus)
        If Hijo IsNot Nothing Then Tecla(Hijo, Pulsada) : Return
        GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Destino, {Message.Create(Destino.Handle, &H100, New IntPtr(Pulsada), IntPtr.Zero)})
    End Sub

    ''' <summary>The VAT-book and balances filters take F12 and F11 as soon as they open (their
    ''' entity lookup, disabled or hidden there, is selected in Load); the VAT book's title-bar
    ''' close leaves it too.</summary>
    <Fact>
    Public Sub LosFiltrosDeIvaYDeSaldosTomanF12YF11AlAbrirse()
        SesionDePrueba.Iniciar()
        Dim Pedidos As New List(Of Pedido)
        Dim Vez = 0
        Using r As New RespuestasDeMensajes(), Iva As New AlAbrirse(Of RPT_FiltroIva)(Sub(f) If Vez = 0 Then Vez = 1 : Tecla(f, Keys.F12) Else f.Close()),
                Saldos As New AlAbrirse(Of FiltroComposicionSaldos)(Sub(f) Tecla(f, Keys.F11)), Reporte = Capturar(Pedidos)
            Formularios.PantallaPrincipal.btnLibroIvaCompras_ItemClick(Nothing, Nothing)
            Formularios.PantallaPrincipal.btnIVAVENTAS_ItemClick(Nothing, Nothing)
            Formularios.PantallaPrincipal.btnComposicionSaldos_ItemClick(Nothing, Nothing)
            Assert.Equal({2, 1}, {Iva.Veces, Saldos.Veces})
            Assert.False(Iva.Quedo Or Saldos.Quedo)
        End Using
        Assert.Equal("ComposicionSaldosResumido.rpt", Assert.Single(Pedidos).Archivo)
    End Sub
    <Fact>
    Public Sub ElCentroDeReportesListaLosSuyosYEmiteLaCuentaCorrienteDeUnCliente()
        SesionDePrueba.Iniciar()
        SesionDePrueba.Consultar("INSERT INTO [ENTIDADES] (ENTIDAD, TIPO_ENTIDAD, CUIT, ID_COND_IVA, ID_LOCALIDAD, ACTIVO_B) VALUES ('CLIENTE REPORTE', 'Cliente', '20-12345678-6', 1, 1, 1)")
        Dim Cliente = CInt(SesionDePrueba.Consultar("SELECT ID_ENTIDAD FROM [ENTIDADES] WHERE ENTIDAD='CLIENTE REPORTE'").Rows(0)(0))
        ' An invoice and its account entry, as ComprobantesItem writes them.
        SesionDePrueba.Consultar("INSERT INTO [CP] (ID_ENTIDAD, ID_TC, CONTROL, REFERENCIA, FECHA, TOTAL, LETRA, NRO, TALONARIO, PROVEEDOR_B) " &
                                 "VALUES (@p0, 1, 'FCC-A-0001-00000001', 'FCC-A-0001-00000001', @p1, 1210, 'A', 1, 1, 0)", Cliente, New Date(2026, 3, 2))
        SesionDePrueba.Consultar("INSERT INTO [CTACTE] (NRO_CUIT, FECHA_PAGO, FECHA_COMPROBANTE, CONCEPTO, DEBE, HABER, REFERENCIA, CONTROL, PROVEEDOR_B, ID_ENTIDAD, SALDADO_B, FECHA_VENCIMIENTO, REF_CTACTE) " &
                                 "VALUES ('', @p1, @p1, 'FCC-A-0001-00000001 Factura', 1210, 0, 'FCC-A-0001-00000001', 'FCC-A-0001-00000001', 0, @p0, 0, @p1, 'FCC-A-0001-00000001')", Cliente, New Date(2026, 3, 2))
        Dim p = Administracion("Administracion - CtaCte Cliente",
            Sub(f)
                Assert.Equal({"Desde", "Hasta", "Cliente", "Todos o sólo la entidad (T/E)"}, {f.Etiqueta0.Text, f.Etiqueta1.Text, f.Etiqueta2.Text, f.Etiqueta3.Text})
                f.GroupControlFILTROS.Controls.OfType(Of DevExpress.XtraEditors.GridLookUpEdit).Single().EditValue = Cliente
                f.GroupControlFILTROS.Controls.OfType(Of DevExpress.XtraEditors.TextEdit).Last(Function(c) c.GetType() Is GetType(DevExpress.XtraEditors.TextEdit)).Text = "E"
            End Sub)
        Assert.Equal("{RPT_CTACTE.ID_USUARIO}=" & USR_VariablesGlobalesProyecto.IdUsuarioActivo & " and {RPT_CTACTE.ENTIDAD}='CLIENTE REPORTE'", p.Formula)
        Assert.Equal("Período desde 1/1/2026 hasta 31/12/2026 Sólo Cliente CLIENTE REPORTE", p.Parametros("SUBTITULO"))
        ' The rows the report's formula selects.
        Dim Filas = SesionDePrueba.Consultar("SELECT REFERENCIA, DEBE FROM [RPT CTACTE] WHERE ENTIDAD='CLIENTE REPORTE'")
        Assert.Equal("FCC-A-0001-00000001", Assert.Single(Filas.Rows.Cast(Of DataRow))("REFERENCIA"))
    End Sub

    <Fact>
    Public Sub ResultadosListaLosMovimientosDeCajaDeOtrasCuentasQueReciboYOrdenDePago()
        SesionDePrueba.Iniciar()
        ' A cash exchange taken in and a cash deposit, booked as CanjeValores and DepositoBancos book them.
        Assert.True(KRN_Cajas.MOVIMIENTO_CAJA(USR_SQL.DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Canje Valores", True), USR_VariablesGlobalesProyecto.IdSucursalActiva, USR_VariablesGlobalesProyecto.IdUsuarioActivo, "RESULTADOS CANJE", True, 500, 1, 1, "EFECTIVO", "", "10/03/2026", "1"))
        Assert.True(KRN_Cajas.MOVIMIENTO_CAJA(USR_SQL.DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Deposito Efectivo", True), USR_VariablesGlobalesProyecto.IdSucursalActiva, USR_VariablesGlobalesProyecto.IdUsuarioActivo, "RESULTADOS DEPOSITO", False, 200, 1, 1, "EFECTIVO", "", "11/03/2026", "1"))
        ' Centro de costo N/A: every cost centre.
        Administracion("Administracion - Resultados", Sub(f) f.GroupControlFILTROS.Controls.OfType(Of DevExpress.XtraEditors.GridLookUpEdit).Single().EditValue = 1)
        Dim Filas = SesionDePrueba.Consultar("SELECT TIPO, CCC, IMPORTE FROM [RPT_RESULTADOS] WHERE DESCRIPCION LIKE 'RESULTADOS %' ORDER BY FECHA")
        ' Out of the cash balances of the tests that follow.
        SesionDePrueba.Consultar("DELETE FROM [MOV CAJAS] WHERE CONCEPTO LIKE 'RESULTADOS %'")
        Assert.Equal({"01 - Ingresos|Caja -> Canje Valores|500", "02 - Egresos|Caja -> Deposito Efectivo|200"},
                     Filas.Rows.Cast(Of DataRow).Select(Function(x) x("TIPO") & "|" & x("CCC") & "|" & CDec(x("IMPORTE")).ToString("0")).ToArray())
    End Sub

    ''' <summary>
    ''' Runs one of the report centre's (ReportesInformes) five "Administracion" reports from the
    ''' definitions the build puts in the program's Reportes folder (P_RPT; the report's DSN is
    ''' PathPRG &amp; "config2K5.dsn"), with the filters Filtrar sets, and returns what it hands to
    ''' the viewer. No message box is shown.
    ''' </summary>
    Private Shared Function Administracion(ByVal Reporte As String, ByVal Filtrar As Action(Of ReportesInformes)) As Pedido
        If Not USR_VariablesGlobalesProyecto.PathPRG.EndsWith(Path.DirectorySeparatorChar) Then USR_VariablesGlobalesProyecto.PathPRG &= Path.DirectorySeparatorChar
        Dim PathAnterior = USR_VariablesGlobalesProyecto.PathRPT
        USR_VariablesGlobalesProyecto.PathRPT = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Reportes") & Path.DirectorySeparatorChar
        Dim Pedidos As New List(Of Pedido)
        Try
            Using r As New RespuestasDeMensajes(), Visor = Capturar(Pedidos)
                Dim f = Formularios.ReportesInformes
                f.Show()
                f.ComboBoxEditTP.SelectedIndex = f.ComboBoxEditTP.Properties.Items.IndexOf("Administracion")
                Assert.Equal(5, f.Lista.Items.Count)
                f.Lista.SelectedIndex = f.Lista.Items.IndexOf(Reporte)
                GetType(ReportesInformes).GetMethod("Lista_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.Lista, EventArgs.Empty})
                Filtrar(f)
                f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons.Cast(Of DevExpress.XtraEditors.Controls.EditorButton).First(Function(b) b.Caption = "Previsualizar"))
                f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons.Cast(Of DevExpress.XtraEditors.Controls.EditorButton).First(Function(b) b.Caption = "(F12) Salir"))
                Assert.Equal(New String() {}, r.Textos.ToArray())
            End Using
        Finally
            USR_VariablesGlobalesProyecto.PathRPT = PathAnterior
        End Try
        Dim p = Assert.Single(Pedidos)
        Assert.Equal(Reporte & ".rpt", p.Archivo)
        Return p
    End Function
End Class
