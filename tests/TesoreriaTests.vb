Imports LanraTro
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Receipts, payment orders, debit and credit advices, compensation, voucher cancellation and
''' query, balances, cash, banks, cheques, accounts and the dollar rate (the treasury jobs).
''' </summary>
Public Class TesoreriaTests

    ''' <summary>The session, with the workstation values LoginAccess reads from config.ini (the locks carry them).</summary>
    Private Shared Sub Iniciar()
        SesionDePrueba.Iniciar()
        USR_VariablesGlobalesProyecto.PIDC = "527A3B02"
        USR_VariablesGlobalesProyecto.PIDS = "03A2"
        USR_VariablesGlobalesProyecto.msPuestoActual = "PRUEBA"
        USR_VariablesGlobalesProyecto.IDPC = "PRUEBA"
    End Sub

    ''' <summary>A customer or supplier of the test database, as AbmEntidades stores it.</summary>
    Private Shared Function NuevaEntidad(ByVal Nombre As String, ByVal Tipo As String) As Integer
        SesionDePrueba.Consultar("INSERT INTO [ENTIDADES] (ENTIDAD, TIPO_ENTIDAD, CUIT, ID_COND_IVA, ID_IB, ID_LOCALIDAD, ID_LP, ID_PLAN, ID_RG, ID_VIAJANTE, ACTIVO_B, FECHA_ALTA, MODALIDAD_PAGO) " &
                                 "VALUES (@p0, @p1, '20-12345678-9', 1, 1, 1, 1, 1, 1, 1, 1, NOW(), '30')", Nombre, Tipo)
        Return CInt(SesionDePrueba.Consultar("SELECT ID_ENTIDAD FROM [ENTIDADES] WHERE ENTIDAD=@p0", Nombre).Rows(0)(0))
    End Function

    ''' <summary>An open voucher of the entity's current account (DEBE for a customer's debt, HABER for a supplier's).</summary>
    Private Shared Function NuevoSaldo(ByVal Entidad As Integer, ByVal Referencia As String, ByVal Debe As Decimal, ByVal Haber As Decimal, ByVal Proveedor As Boolean) As Integer
        SesionDePrueba.Consultar("INSERT INTO [CTACTE] (ID_ENTIDAD, CONCEPTO, CONTROL, REFERENCIA, REF_CTACTE, DEBE, HABER, FECHA_COMPROBANTE, FECHA_VENCIMIENTO, FECHA_PAGO, PROVEEDOR_B, SALDADO_B) " &
                                 "VALUES (@p0, @p1, @p1, @p1, @p1, @p2, @p3, NOW(), NOW(), NOW(), @p4, 0)", Entidad, Referencia, Debe, Haber, Proveedor)
        Return CInt(SesionDePrueba.Consultar("SELECT ID_CTACTE FROM [CTACTE] WHERE REFERENCIA=@p0", Referencia).Rows(0)(0))
    End Function

    ''' <summary>Types a value into a cell of the focused row, as the user does: editor, then leave.</summary>
    Private Shared Sub Cargar(ByVal Vista As GridView, ByVal Campo As String, ByVal Valor As Object)
        Vista.FocusedColumn = Vista.Columns(Campo)
        Vista.ShowEditor()
        Vista.ActiveEditor.EditValue = Valor
        Vista.CloseEditor()
    End Sub

    <Fact>
    Public Sub ReciboCobraElSaldoDelClienteYLoAsientaEnCaja()
        Iniciar()
        Dim Cliente = NuevaEntidad("CLIENTE RECIBO", "Cliente")
        Dim Deuda = NuevoSaldo(Cliente, "ADC-X-0001-00000001", 1500D, 0D, False)

        USR_VariablesGlobalesProyecto.ModoAddSimple = True
        USR_VariablesGlobalesProyecto.EsProveedor = False
        USR_VariablesGlobalesProyecto.EnNegro = False
        USR_VariablesGlobalesProyecto.IdRegistroActual = -1
        Using r As New RespuestasDeMensajes(DialogResult.OK), d As New DialogosDePrueba()
            ' Aplicar Saldos: the customer's open voucher, ticked; Efectivo: the amount it proposes.
            d.Al("SaldosRecibos2", Sub(s As SaldosRecibos2)
                                       s.GridView6.FocusedRowHandle = 0
                                       Cargar(s.GridView6, "SELECCION_B", True)
                                       s.BOTONERA.PerformClick(s.BOTONERA.Properties.Buttons(0))
                                   End Sub)
            d.Al("ReciboEfectivo", Sub(v As ReciboEfectivo) v.BOTONERA.PerformClick(v.BOTONERA.Properties.Buttons(0)))
            d.Al("Reportes", Sub(p As Form) p.Close())

            Dim f = LanraTro.My.MyProject.Forms.Recibos
            f.Show()
            Assert.Equal("00000001", f.txtNroRecibo.Text)
            f.GridLookUpEditENTIDADES.EditValue = Cliente
            f.btnAplicarSaldos.PerformClick()
            Assert.Equal(1500D, CDec(f.txtTotalSaldos.EditValue))
            Cargar(f.GridViewValores, "ID_TPE", 1)
            Assert.Equal(1500D, CDec(f.txtTotalRecibo.EditValue))
            f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
            Assert.Contains("Aliste la impresora para impresión del comprobante.", r.Textos)
            Assert.Equal({"SaldosRecibos2", "ReciboEfectivo", "Reportes"}, d.Vistos)
        End Using

        Dim Recibo = SesionDePrueba.Consultar("SELECT NRO_REC, REFERENCIA, TOTAL_REC, ANULADO_B FROM [RECIBOS] WHERE ID_CLIENTE=@p0", Cliente)
        Assert.Equal(1, Recibo.Rows.Count)
        Assert.Equal("RC-X-0001-00000001", Recibo.Rows(0)("REFERENCIA"))
        Assert.Equal(1500D, CDec(Recibo.Rows(0)("TOTAL_REC")))
        Dim Cuenta = SesionDePrueba.Consultar("SELECT DEBE, HABER, SALDADO_B FROM [CTACTE] WHERE ID_ENTIDAD=@p0 ORDER BY ID_CTACTE", Cliente)
        Assert.Equal(2, Cuenta.Rows.Count)
        Assert.Equal(1500D, CDec(Cuenta.Rows(1)("HABER")))
        Assert.True(CBool(Cuenta.Rows(0)("SALDADO_B")))
        Dim Caja = SesionDePrueba.Consultar("SELECT INGRESO, EGRESO FROM [MOV CAJAS] WHERE CONCEPTO LIKE 'Cobro Recibo RC-X-0001-00000001%'")
        Assert.Equal(1500D, CDec(Caja.Rows(0)("INGRESO")))
        Assert.Equal(0, SesionDePrueba.Consultar("SELECT * FROM [BLOQUEOS] WHERE TABLA='RECIBOS'").Rows.Count)
    End Sub
End Class

''' <summary>
''' Drives the dialogs that the program's code opens with ShowDialog while a test runs: when a
''' visible form of the named class appears, its action runs once, inside the dialog's own loop.
''' </summary>
Friend Class DialogosDePrueba
    Implements IDisposable

    Private ReadOnly Acciones As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly Atendidos As New HashSet(Of Form)
    Private WithEvents Reloj As New System.Windows.Forms.Timer With {.Interval = 50}
    Friend ReadOnly Vistos As New List(Of String)

    Friend Sub New()
        Reloj.Start()
    End Sub

    Friend Sub Al(Of T As Form)(ByVal Nombre As String, ByVal Accion As Action(Of T))
        Acciones(Nombre) = Sub(f) Accion(DirectCast(f, T))
    End Sub

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso Not Atendidos.Contains(f) AndAlso Acciones.ContainsKey(f.GetType().Name) Then
                Atendidos.Add(f)
                Vistos.Add(f.GetType().Name)
                Reloj.Stop()
                Try
                    Acciones(f.GetType().Name)(f)
                Finally
                    Reloj.Start()
                End Try
                Exit For
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Reloj.Dispose()
    End Sub
End Class
