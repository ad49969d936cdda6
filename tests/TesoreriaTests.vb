Imports LanraTro
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Receipts, payment orders, debit and credit advices, compensation, voucher cancellation and
''' query, balances, cash, banks, cheques, accounts and the dollar rate (the treasury jobs).
''' </summary>
Public Class TesoreriaTests

    ''' <summary>The session, with the workstation values LoginAccess reads from config.ini (the locks carry them).</summary>
    Private Shared Sub Iniciar()
        ' SesionDePrueba.Iniciar runs first and the workstation globals are set after it, so these
        ' values are the ones in force when a test then shows a form. Every test calls Iniciar, so
        ' the whole method must stay safe to run many times in one process.
        SesionDePrueba.Iniciar()
        USR_VariablesGlobalesProyecto.PIDC = "527A3B02"
        USR_VariablesGlobalesProyecto.PIDS = "03A2"
        USR_VariablesGlobalesProyecto.msPuestoActual = "PRUEBA"
        USR_VariablesGlobalesProyecto.IDPC = "PRUEBA"
        ' The program's folder, as the program has it: the runner's base folder comes without the
        ' final separator (the reports' DSN is PathPRG & "config2K5.dsn").
        If Not USR_VariablesGlobalesProyecto.PathPRG.EndsWith(IO.Path.DirectorySeparatorChar) Then
            ' The EndsWith check keeps repeated Iniciar calls from adding one separator per test.
            ' With a base folder of C:\run\bin, PathPRG becomes C:\run\bin\ and the reports' DSN
            ' path becomes C:\run\bin\config2K5.dsn, where it would otherwise be
            ' C:\run\binconfig2K5.dsn.
            USR_VariablesGlobalesProyecto.PathPRG &= IO.Path.DirectorySeparatorChar
        End If
    End Sub

    ''' <summary>A customer or supplier of the test database, as AbmEntidades stores it.</summary>
    Private Shared Function NuevaEntidad(ByVal Nombre As String, ByVal Tipo As String) As Integer
        ' Every foreign key and the CUIT take fixed values, so the test database needs rows with
        ' id 1 in each referenced table. The name and type are passed as parameters, so a name
        ' holding a quote, such as PROVEEDOR D'ENDOSO, goes in as it stands.
        SesionDePrueba.Consultar("INSERT INTO [ENTIDADES] (ENTIDAD, TIPO_ENTIDAD, CUIT, ID_COND_IVA, ID_IB, ID_LOCALIDAD, ID_LP, ID_PLAN, ID_RG, ID_VIAJANTE, ACTIVO_B, FECHA_ALTA, MODALIDAD_PAGO) " &
                                 "VALUES (@p0, @p1, '20-12345678-6', 1, 1, 1, 1, 1, 1, 1, 1, NOW(), '30')", Nombre, Tipo)
        ' The new id is read back by name, and Rows(0) takes the first match. Each caller
        ' therefore passes a name no other test uses, or it could get another entity's id.
        Return CInt(SesionDePrueba.Consultar("SELECT ID_ENTIDAD FROM [ENTIDADES] WHERE ENTIDAD=@p0", Nombre).Rows(0)(0))
    End Function

    ''' <summary>Types a value into a cell of the focused row, as the user does: editor, then leave.</summary>
    Private Shared Sub Cargar(ByVal Vista As GridView, ByVal Campo As String, ByVal Valor As Object)
        ' Cargar edits only the focused row, so callers set FocusedRowHandle first. Focusing the
        ' column and then opening its in-place editor makes the value pass through the editor,
        ' which lets the grid's edit and validation events run as they would for typing.
        Vista.FocusedColumn = Vista.Columns(Campo)
        Vista.ShowEditor()
        ' ActiveEditor is Nothing when the column cannot be edited, and this line then throws, so
        ' a column that turns read-only fails the test here.
        Vista.ActiveEditor.EditValue = Valor
        ' CloseEditor posts the editor's value to the row. The row itself is saved only by a later
        ' UpdateCurrentRow or by leaving the row.
        Vista.CloseEditor()
    End Sub

    ''' <summary>Clicks the button of a button bar (BOTONERA) that has this caption.</summary>
    Private Shared Sub Pulsar(ByVal Botonera As DevExpress.XtraEditors.ButtonEdit, ByVal Texto As String)
        ' First throws when no button has the caption, so a renamed button stops the test here
        ' instead of silently clicking nothing. Captions include their key prefix, as in "(F12)
        ' Salir".
        Botonera.PerformClick(Botonera.Properties.Buttons.Cast(Of DevExpress.XtraEditors.Controls.EditorButton)().First(Function(b) b.Caption = Texto))
    End Sub

    ''' <summary>Leaves a field, as the user's Tab does (its LostFocus handlers run; an editor's box is its inner control).</summary>
    Private Shared Sub Salir(ByVal Campo As Control)
        ' A plain TextBox has no child controls, so it is passed on as itself.
        Dim Caja = If(Campo.Controls.Count > 0, Campo.Controls(0), Campo)
        ' OnLostFocus is protected, so reflection on Control calls it on the box. This runs the
        ' LostFocus handlers without moving real focus, which a form shown under a test runner may
        ' not have. Each call runs the handlers again, which the dollar receipt relies on when it
        ' calls Salir twice.
        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Caja, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' A receipt as the ribbon's Recibo issues it: the customer, Aplicar Saldos with every open
    ''' voucher ticked, one Efectivo value for what is due (filled in by Efectivo, if given), then
    ''' F11 and the printout. Gives the texts of the boxes it showed.
    ''' </summary>
    Private Shared Function EmitirRecibo(ByVal Cliente As Integer, Optional ByVal Efectivo As Action(Of ReciboEfectivo) = Nothing) As List(Of String)
        ' The Recibos form reads these shared globals when it is shown, so they must be set before
        ' Show. Earlier helpers may have left other values: EmitirAviso, for example, sets
        ' EsProveedor to True for supplier advices.
        USR_VariablesGlobalesProyecto.ModoAddSimple = True
        USR_VariablesGlobalesProyecto.EsProveedor = False
        USR_VariablesGlobalesProyecto.EnNegro = False
        USR_VariablesGlobalesProyecto.IdRegistroActual = -1
        ' The answers listed are given to the form's message boxes in order, and their texts
        ' collect in r.Textos. The receipt shows one box, the printer prompt, so one OK is enough.
        ' Disposing d at the end of the block stops its timer.
        Using r As New RespuestasDeMensajes(DialogResult.OK), d As New DialogosDePrueba()
            ' Each row is focused before Cargar, because Cargar writes to the focused row.
            ' Visiting index 0 to RowCount − 1 ticks every open voucher the customer has, so the
            ' receipt covers the whole balance.
            d.Al("SaldosRecibos2", Sub(s As SaldosRecibos2)
                                       For i = 0 To s.GridView6.RowCount - 1
                                           s.GridView6.FocusedRowHandle = i
                                           Cargar(s.GridView6, "SELECCION_B", True)
                                       Next
                                       ' Buttons(0) is the dialog's first button. Clicking it
                                       ' closes the modal dialog, so btnAplicarSaldos.PerformClick
                                       ' below can return.
                                       s.BOTONERA.PerformClick(s.BOTONERA.Properties.Buttons(0))
                                   End Sub)
            d.Al("ReciboEfectivo", Sub(v As ReciboEfectivo)
                                       ' The caller's action runs before the value is confirmed,
                                       ' so it can change the currency or leave the amount box.
                                       ' With no action, the value goes through as the dialog
                                       ' filled it.
                                       If Efectivo IsNot Nothing Then Efectivo(v)
                                       v.BOTONERA.PerformClick(v.BOTONERA.Properties.Buttons(0))
                                   End Sub)
            ' The printout preview is closed as soon as it appears, which lets the saving code
            ' that opened it finish.
            d.Al("Reportes", Sub(p As Form) p.Close())

            ' My.Forms gives the form's default instance. Show, unlike ShowDialog, returns at
            ' once, so the test goes on driving the form while the dialogs it opens modally are
            ' handled by d's timer inside their own loops.
            Dim f = LanraTro.My.MyProject.Forms.Recibos
            f.Show()
            f.GridLookUpEditENTIDADES.EditValue = Cliente
            ' Aplicar Saldos opens SaldosRecibos2 modally, and PerformClick returns only after the
            ' registered action has ticked the rows and closed it.
            f.btnAplicarSaldos.PerformClick()
            ' The payment type chosen here is the one whose dialog is ReciboEfectivo, as the check
            ' on d.Vistos confirms. Setting it through the cell editor is what makes the form open
            ' that dialog.
            Cargar(f.GridViewValores, "ID_TPE", 1)
            ' Clicking the first button saves the receipt, which then shows ReciboEfectivo, the
            ' printer prompt and the Reportes preview, in that order.
            f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
            ' The exact list proves each dialog opened once and in this order. An extra dialog, a
            ' missing one or a changed order fails here.
            Assert.Equal({"SaldosRecibos2", "ReciboEfectivo", "Reportes"}, d.Vistos)
            ' The texts are taken while r is still in scope. Callers compare them with the
            ' expected printer prompt or ignore them.
            Return r.Textos
        End Using
    End Function

    <Fact>
    Public Sub ReciboCobraElSaldoDelClienteYLoAsientaEnCaja()
        Iniciar()
        Dim Cliente = NuevaEntidad("CLIENTE RECIBO", "Cliente")
        ' The receipt needs an open debit to apply. The 1500 debit advice gives the customer one
        ' unsettled account entry, which Aplicar Saldos lists.
        EmitirAviso(Cliente, True, False, 1500D)

        ' A single printer prompt means the receipt raised no error box on its way to being saved.
        Assert.Equal({"Aliste la impresora para impresión del comprobante."}, EmitirRecibo(Cliente))

        Dim Recibo = SesionDePrueba.Consultar("SELECT NRO_REC, REFERENCIA, TOTAL_REC, ANULADO_B FROM [RECIBOS] WHERE ID_CLIENTE=@p0", Cliente)
        Assert.Equal(1, Recibo.Rows.Count)
        ' The reference is the fixed prefix followed by NRO_REC padded to eight digits. For
        ' example, NRO_REC 12 gives RC-X-0001-00000012.
        Assert.Equal("RC-X-0001-" & CInt(Recibo.Rows(0)("NRO_REC")).ToString("00000000"), Recibo.Rows(0)("REFERENCIA"))
        Assert.Equal(1500D, CDec(Recibo.Rows(0)("TOTAL_REC")))
        ' Ordered by ID_CTACTE, row 0 is the advice's debit and row 1 the receipt's credit. The
        ' debit is marked settled because the receipt paid all 1500 of it.
        Dim Cuenta = SesionDePrueba.Consultar("SELECT DEBE, HABER, SALDADO_B FROM [CTACTE] WHERE ID_ENTIDAD=@p0 ORDER BY ID_CTACTE", Cliente)
        Assert.Equal(2, Cuenta.Rows.Count)
        Assert.Equal(1500D, CDec(Cuenta.Rows(1)("HABER")))
        Assert.True(CBool(Cuenta.Rows(0)("SALDADO_B")))
        ' The cash concept begins with "Cobro Recibo " and the reference, and the trailing % lets
        ' any further text follow. INGRESO 1500 matches the receipt's total.
        Dim Caja = SesionDePrueba.Consultar("SELECT INGRESO, EGRESO FROM [MOV CAJAS] WHERE CONCEPTO LIKE @p0", "Cobro Recibo " & CStr(Recibo.Rows(0)("REFERENCIA")) & "%")
        Assert.Equal(1500D, CDec(Caja.Rows(0)("INGRESO")))
        ' No RECIBOS lock is left once the receipt is saved, so locks taken while the form worked
        ' have been released.
        Assert.Equal(0, SesionDePrueba.Consultar("SELECT * FROM [BLOQUEOS] WHERE TABLA='RECIBOS'").Rows.Count)

        ' Paid in dollars at the day's rate (Dolar enters it): the balance is turned into dollars
        ' once, however often the user tabs out of the amount box. 1500.00 / 4.00 = 375.00 U$S.
        SesionDePrueba.Consultar("INSERT INTO [DOLAR] (FECHA, HORA, VALOR) VALUES (NOW(), '09:00 AM', 4)")
        ' A new customer is used so that the join below finds this receipt's value row and no
        ' other.
        Dim ClienteDolares = NuevaEntidad("CLIENTE RECIBO DOLARES", "Cliente")
        EmitirAviso(ClienteDolares, True, False, 1500D)
        ' The currency is switched to dollars and then the amount box is left twice. The first
        ' leave turns 1500 into 1500 / 4 = 375; a second conversion would give 375 / 4 = 93.75.
        ' CANTIDAD 375 therefore shows that the second leave changed nothing.
        EmitirRecibo(ClienteDolares, Sub(v)
                                         v.GridLookUpEditMONEDAS.EditValue = 2
                                         Salir(v.txtImporte)
                                         Salir(v.txtImporte)
                                     End Sub)
        ' The rate of 4 is removed so later tests do not see it. The receipt has already stored
        ' its own copy of the rate in COTIZACION.
        SesionDePrueba.Consultar("DELETE FROM [DOLAR] WHERE VALOR=4")
        ' Rows(0) is the receipt's one value row, since this customer has exactly one receipt paid
        ' with one value.
        Dim Dolares = SesionDePrueba.Consultar("SELECT v.CANTIDAD, v.IMPORTE, v.COTIZACION FROM [RECIBOS-VALORES] v JOIN [RECIBOS] r ON r.NRO_REC=v.NRO_REC WHERE r.ID_CLIENTE=@p0", ClienteDolares).Rows(0)
        Assert.Equal(375D, CDec(Dolares("CANTIDAD")))
        ' IMPORTE holds the peso amount: CANTIDAD 375 × COTIZACION 4 = 1500, the balance that was
        ' due.
        Assert.Equal(1500D, CDec(Dolares("IMPORTE")))
        Assert.Equal(4D, CDec(Dolares("COTIZACION")))
    End Sub

    <Fact>
    Public Sub AnularReciboDevuelveElSaldoYLaCaja()
        Iniciar()
        Dim Cliente = NuevaEntidad("CLIENTE ANULA", "Cliente")
        EmitirAviso(Cliente, True, False, 700D)
        EmitirRecibo(Cliente)
        ' The reference is read from the database so that its talonario and number can be typed
        ' into the cancellation screen.
        Dim Referencia = CStr(SesionDePrueba.Consultar("SELECT REFERENCIA FROM [RECIBOS] WHERE ID_CLIENTE=@p0", Cliente).Rows(0)(0))

        ' Yes answers the cancellation prompt and OK the success box. The texts asserted below
        ' show that exactly these two boxes appeared.
        Using r As New RespuestasDeMensajes(DialogResult.Yes, DialogResult.OK), d As New DialogosDePrueba()
            ' AlValidar drives the Validación InputBox that the screen shows before cancelling.
            d.AlValidar()
            Dim f = LanraTro.My.MyProject.Forms.AnularREC
            f.Show()
            ' In a reference such as RC-X-0001-00000001, Substring(5, 4) takes "0001", the
            ' talonario, and Substring(10) takes "00000001", the number.
            f.txtNroTalonario.Text = Referencia.Substring(5, 4)
            f.txtNroComprobante.Text = Referencia.Substring(10)
            ' Leaving the number box runs the screen's search for the voucher, which has to happen
            ' before the cancel button has anything to cancel.
            Salir(f.txtNroComprobante)
            f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
            Assert.Equal({"Confirma ANULAR el comprobante ?, este proceso NO se puede revertir.", "Comprobante anulado correctamente."}, r.Textos)
            Assert.Equal({"Form:Validación"}, d.Vistos)
        End Using

        Assert.True(CBool(SesionDePrueba.Consultar("SELECT ANULADO_B FROM [RECIBOS] WHERE ID_CLIENTE=@p0", Cliente).Rows(0)(0)))
        Dim Cuenta = SesionDePrueba.Consultar("SELECT SALDADO_B FROM [CTACTE] WHERE ID_ENTIDAD=@p0", Cliente)
        ' Cancelling removes the receipt's credit entry, so only the advice's debit is left, and
        ' that debit is open again.
        Assert.Equal(1, Cuenta.Rows.Count)
        Assert.False(CBool(Cuenta.Rows(0)(0)))
        ' The reversal's cash row has the concept "Anulación " plus the reference, matched
        ' exactly, and puts the 700 back out as EGRESO.
        Dim Caja = SesionDePrueba.Consultar("SELECT INGRESO, EGRESO FROM [MOV CAJAS] WHERE CONCEPTO=@p0", "Anulación " & Referencia)
        Assert.Equal(700D, CDec(Caja.Rows(0)("EGRESO")))
    End Sub

    ''' <summary>
    ''' A payment order as the ribbon's Orden de Pago issues it: the supplier, Aplicar Saldos with
    ''' every open voucher ticked, one Efectivo value for what is due, then F11 and the printout.
    ''' </summary>
    Private Shared Function EmitirOrdenDePago(ByVal Proveedor As Integer) As List(Of String)
        ' Same set-up as for receipts, but EsProveedor is True so the form works on the supplier
        ' side.
        USR_VariablesGlobalesProyecto.ModoAddSimple = True
        USR_VariablesGlobalesProyecto.EsProveedor = True
        USR_VariablesGlobalesProyecto.EnNegro = False
        USR_VariablesGlobalesProyecto.IdRegistroActual = -1
        Using r As New RespuestasDeMensajes(DialogResult.OK), d As New DialogosDePrueba()
            d.Al("SaldosOP2", Sub(s As SaldosOP2)
                                  For i = 0 To s.GridView6.RowCount - 1
                                      s.GridView6.FocusedRowHandle = i
                                      Cargar(s.GridView6, "SELECCION_B", True)
                                  Next
                                  s.BOTONERA.PerformClick(s.BOTONERA.Properties.Buttons(0))
                              End Sub)
            ' The cash dialog is confirmed as it opens, with the amount the order filled in.
            d.Al("OrdenPagoEfectivo", Sub(v As OrdenPagoEfectivo) v.BOTONERA.PerformClick(v.BOTONERA.Properties.Buttons(0)))
            d.Al("Reportes", Sub(p As Form) p.Close())

            Dim f = LanraTro.My.MyProject.Forms.OrdenDePago
            f.Show()
            f.GridLookUpEditENTIDADES.EditValue = Proveedor
            f.btnAplicarSaldos.PerformClick()
            ' The Efectivo payment type is looked up by name and RECIBO_B = 0 rather than by a
            ' fixed id, so the row picked does not depend on the ids in the test database.
            Cargar(f.GridViewValores, "ID_TPE", CInt(SesionDePrueba.Consultar("SELECT ID_TPE FROM [TIPOS PAGO ENTIDAD] WHERE TPE='Efectivo' AND RECIBO_B=0").Rows(0)(0)))
            f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
            Assert.Equal({"SaldosOP2", "OrdenPagoEfectivo", "Reportes"}, d.Vistos)
            Return r.Textos
        End Using
    End Function

    <Fact>
    Public Sub OrdenDePagoCancelaLaDeudaConElProveedorYLaPagaDeCaja()
        Iniciar()
        Dim Proveedor = NuevaEntidad("PROVEEDOR PAGO", "Proveedor")
        ' For a supplier, the debit advice books the debt as HABER, as the advices test below
        ' checks, and the payment order then settles it.
        EmitirAviso(Proveedor, True, True, 2000D)

        Assert.Equal({"Aliste la impresora para impresión del comprobante."}, EmitirOrdenDePago(Proveedor))

        Dim Orden = SesionDePrueba.Consultar("SELECT REFERENCIA, TOTAL_OP FROM [OP] WHERE ID_PROVEEDOR=@p0", Proveedor)
        Assert.Equal(1, Orden.Rows.Count)
        Assert.Equal(2000D, CDec(Orden.Rows(0)("TOTAL_OP")))
        Dim Cuenta = SesionDePrueba.Consultar("SELECT DEBE, SALDADO_B FROM [CTACTE] WHERE ID_ENTIDAD=@p0 ORDER BY ID_CTACTE", Proveedor)
        Assert.Equal(2, Cuenta.Rows.Count)
        ' Row 1 is the order's entry: it pays 2000 as DEBE against the advice's 2000 HABER, and
        ' this settles row 0.
        Assert.Equal(2000D, CDec(Cuenta.Rows(1)("DEBE")))
        Assert.True(CBool(Cuenta.Rows(0)("SALDADO_B")))
        ' The cash concept begins with "Pago Orden " and the order's reference, and the 2000
        ' leaves the cash as EGRESO.
        Dim Caja = SesionDePrueba.Consultar("SELECT EGRESO FROM [MOV CAJAS] WHERE CONCEPTO LIKE @p0", "Pago Orden " & CStr(Orden.Rows(0)("REFERENCIA")) & "%")
        Assert.Equal(2000D, CDec(Caja.Rows(0)("EGRESO")))
    End Sub

    <Fact>
    Public Sub AnularOrdenDePagoDevuelveLaDeudaYLaCaja()
        Iniciar()
        Dim Proveedor = NuevaEntidad("PROVEEDOR ANULA", "Proveedor")
        EmitirAviso(Proveedor, True, True, 900D)
        EmitirOrdenDePago(Proveedor)
        Dim Referencia = CStr(SesionDePrueba.Consultar("SELECT REFERENCIA FROM [OP] WHERE ID_PROVEEDOR=@p0", Proveedor).Rows(0)(0))

        Using r As New RespuestasDeMensajes(DialogResult.Yes, DialogResult.OK), d As New DialogosDePrueba()
            d.AlValidar()
            Dim f = LanraTro.My.MyProject.Forms.AnularOP
            f.Show()
            ' The same offsets as for receipts: the order's reference also has its talonario at
            ' positions 5 to 8 and its number from position 10.
            f.txtNroTalonario.Text = Referencia.Substring(5, 4)
            f.txtNroComprobante.Text = Referencia.Substring(10)
            Salir(f.txtNroComprobante)
            f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
            Assert.Equal({"Confirma ANULAR el comprobante ?, este proceso NO se puede revertir.", "Comprobante anulado correctamente."}, r.Textos)
            Assert.Equal({"Form:Validación"}, d.Vistos)
        End Using

        Assert.True(CBool(SesionDePrueba.Consultar("SELECT ANULADO_B FROM [OP] WHERE ID_PROVEEDOR=@p0", Proveedor).Rows(0)(0)))
        Dim Cuenta = SesionDePrueba.Consultar("SELECT SALDADO_B FROM [CTACTE] WHERE ID_ENTIDAD=@p0", Proveedor)
        ' Cancelling removes the order's DEBE entry, so the advice's entry is left alone and open
        ' again.
        Assert.Equal(1, Cuenta.Rows.Count)
        Assert.False(CBool(Cuenta.Rows(0)(0)))
        Dim Caja = SesionDePrueba.Consultar("SELECT INGRESO FROM [MOV CAJAS] WHERE CONCEPTO=@p0", "Anulación " & Referencia)
        ' The reversal gives the 900 back to the cash as INGRESO, the mirror of the receipt's
        ' reversal.
        Assert.Equal(900D, CDec(Caja.Rows(0)("INGRESO")))

        ' An order whose cash cannot be given back (the cash account Orden de Pago was renamed in
        ' the tables screen) is not annulled: the order and the debt it paid stay as they were.
        Dim SinCaja = NuevaEntidad("PROVEEDOR ANULA SIN CAJA", "Proveedor")
        EmitirAviso(SinCaja, True, True, 300D)
        EmitirOrdenDePago(SinCaja)
        Dim Orden = CStr(SesionDePrueba.Consultar("SELECT REFERENCIA FROM [OP] WHERE ID_PROVEEDOR=@p0", SinCaja).Rows(0)(0))
        ' The cash account is renamed only after the order has been issued, so the payment was
        ' posted normally and only the cancellation misses the account.
        SesionDePrueba.Consultar("UPDATE [CUENTAS CAJA] SET CC='Pagos' WHERE CC='Orden de Pago'")
        ' Finally puts the name back even when an assertion fails, so later tests still find the
        ' 'Orden de Pago' cash account.
        Try
            ' Only the confirmation gets an answer here. The cancellation then stops with the cash
            ' error, and no success box follows.
            Using r As New RespuestasDeMensajes(DialogResult.Yes), d As New DialogosDePrueba()
                d.AlValidar()
                Dim f = LanraTro.My.MyProject.Forms.AnularOP
                f.Show()
                f.txtNroTalonario.Text = Orden.Substring(5, 4)
                f.txtNroComprobante.Text = Orden.Substring(10)
                Salir(f.txtNroComprobante)
                f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
                Assert.Equal("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", r.Textos.Last())
                ' After the failure the screen stays open, so it is closed with F12 before the
                ' Using block ends.
                Pulsar(f.BOTONERA, "(F12) Salir")
            End Using
        Finally
            SesionDePrueba.Consultar("UPDATE [CUENTAS CAJA] SET CC='Orden de Pago' WHERE CC='Pagos'")
        End Try
        Assert.False(CBool(SesionDePrueba.Consultar("SELECT ANULADO_B FROM [OP] WHERE REFERENCIA=@p0", Orden).Rows(0)(0)))
        Dim Pagada = SesionDePrueba.Consultar("SELECT SALDADO_B FROM [CTACTE] WHERE ID_ENTIDAD=@p0 ORDER BY ID_CTACTE", SinCaja)
        ' Both entries remain and the advice's debt is still settled, so the failed cancellation
        ' did not undo the order's effect on the account.
        Assert.Equal(2, Pagada.Rows.Count)
        Assert.True(CBool(Pagada.Rows(0)(0)))
    End Sub

    ''' <summary>An advice as the ribbon's Aviso de Débito / de Crédito (Ventas or Compras) enters it. Gives its reference.</summary>
    Private Shared Function EmitirAviso(ByVal Entidad As Integer, ByVal Debito As Boolean, ByVal Proveedor As Boolean, ByVal Importe As Decimal) As String
        USR_VariablesGlobalesProyecto.ModoAddSimple = True
        ' The globals choose debit or credit and the customer or supplier side. The form reads
        ' them when it is shown, so they are set before Show.
        USR_VariablesGlobalesProyecto.mbAvisoDebito = Debito
        USR_VariablesGlobalesProyecto.EsProveedor = Proveedor
        USR_VariablesGlobalesProyecto.EnNegro = False
        ' No answers are given because a correct advice shows no message box, and Assert.Empty
        ' checks that none did.
        Using r As New RespuestasDeMensajes()
            Dim f = LanraTro.My.MyProject.Forms.AvisoDebitoCredito
            f.Show()
            f.GridLookUpEditENTIDADES.EditValue = Entidad
            f.txtImporte.EditValue = Importe
            f.txtObservaciones.Text = "AVISO DE PRUEBA"
            f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
            Assert.Empty(r.Textos)
            ' After saving, the form is expected to be either disposed or hidden. Either state
            ' counts as closed.
            Assert.True(f.IsDisposed OrElse Not f.Visible)
        End Using
        ' ORDER BY ID_DC DESC takes the newest advice of the entity, so repeated calls for the
        ' same entity each return their own reference.
        Return CStr(SesionDePrueba.Consultar("SELECT REFERENCIA FROM [AVISOS DC] WHERE ID_ENTIDAD=@p0 ORDER BY ID_DC DESC", Entidad).Rows(0)(0))
    End Function

    <Fact>
    Public Sub AvisosDeDebitoYCreditoAsientanLaCuentaCorriente()
        Iniciar()
        Dim Cliente = NuevaEntidad("CLIENTE AVISO", "Cliente")
        Dim Proveedor = NuevaEntidad("PROVEEDOR AVISO", "Proveedor")

        Dim Debito = EmitirAviso(Cliente, True, False, 1200D)
        Dim Credito = EmitirAviso(Cliente, False, False, 200D)
        Dim Compra = EmitirAviso(Proveedor, True, True, 300D)
        ' The prefixes differ by kind: ADC for a customer debit, ACC for a customer credit, ADP
        ' for a supplier debit. All three use talonario 0001.
        Assert.StartsWith("ADC-X-0001-", Debito)
        Assert.StartsWith("ACC-X-0001-", Credito)
        Assert.StartsWith("ADP-X-0001-", Compra)

        Dim Cuenta = SesionDePrueba.Consultar("SELECT REFERENCIA, DEBE, HABER, PROVEEDOR_B FROM [CTACTE] WHERE ID_ENTIDAD IN (@p0, @p1) ORDER BY ID_CTACTE", Cliente, Proveedor)
        ' Ordering by ID_CTACTE gives the entries in the order the advices were issued, so the
        ' references line up with the calls above.
        Assert.Equal({Debito, Credito, Compra}, Cuenta.Rows.Cast(Of DataRow).Select(Function(c) CStr(c("REFERENCIA"))))
        Assert.Equal({1200D, 0D, 0D}, Cuenta.Rows.Cast(Of DataRow).Select(Function(c) CDec(c("DEBE"))))
        ' The customer's debit goes to DEBE and its credit to HABER, while the supplier's debit
        ' goes to HABER: 1200, then 200, then 300.
        Assert.Equal({0D, 200D, 300D}, Cuenta.Rows.Cast(Of DataRow).Select(Function(c) CDec(c("HABER"))))
        ' Only the supplier's entry, row 2, is checked for the supplier flag.
        Assert.True(CBool(Cuenta.Rows(2)("PROVEEDOR_B")))

        ' A customer's debit entry booked on the supplier side, another note's, does not refuse
        ' the notes that come after it.
        SesionDePrueba.Consultar("INSERT INTO [CTACTE] (REFERENCIA, CONTROL, REF_CTACTE, PROVEEDOR_B, ID_ENTIDAD, DEBE, HABER, SALDADO_B) " &
                                 "VALUES ('ADC-X-0009-00000001', 'ADC-X-0009-00000001', 'ADC-X-0009-00000001', 1, @p0, 10, 0, 0)", Proveedor)
        Try
            Assert.StartsWith("ADC-X-0001-", EmitirAviso(Cliente, True, False, 50D))
        Finally
            ' The planted entry is deleted in Finally so it cannot affect the supplier's entries
            ' in later tests.
            SesionDePrueba.Consultar("DELETE FROM [CTACTE] WHERE REFERENCIA='ADC-X-0009-00000001'")
        End Try
    End Sub

    <Fact>
    Public Sub AnularAvisoBorraElAvisoYSuDeuda()
        Iniciar()
        Dim Cliente = NuevaEntidad("CLIENTE AVISO ANULADO", "Cliente")
        Dim Referencia = EmitirAviso(Cliente, True, False, 450D)

        ' ValorNuevoSimple selects the Ventas circuit for the cancellation screen, and it is
        ' cleared afterwards so later forms do not read it.
        USR_VariablesGlobalesProyecto.ValorNuevoSimple = "Ventas"
        Using r As New RespuestasDeMensajes(DialogResult.Yes, DialogResult.OK), d As New DialogosDePrueba()
            d.AlValidar()
            Dim f = LanraTro.My.MyProject.Forms.AnularAvisosDebitoCredito
            f.Show()
            f.txtTC.Text = "Aviso de Débito"
            ' In ADC-X-0001-00000001 the prefix is six characters, so Substring(6, 4) gives "0001"
            ' and Substring(11) gives the eight-digit number.
            f.txtNroTalonario.Text = Referencia.Substring(6, 4)
            f.txtNroComprobante.Text = Referencia.Substring(11)
            Salir(f.txtNroComprobante)
            ' The customer's name in the detail label shows that leaving the number box found the
            ' advice before the cancel button is pressed.
            Assert.StartsWith("CLIENTE AVISO ANULADO", f.lblDetalleEntidad.Text)
            f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
            Assert.Equal({"Confirma ANULAR el comprobante ?, este proceso NO se puede revertir.", "Anulación realizada correctamente."}, r.Textos)
            Assert.Equal({"Form:Validación"}, d.Vistos)
        End Using
        USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""

        Assert.Equal(0, SesionDePrueba.Consultar("SELECT * FROM [AVISOS DC] WHERE REFERENCIA=@p0", Referencia).Rows.Count)
        ' The customer had only this advice, so once the advice and its account entry are deleted
        ' the customer has no account rows at all.
        Assert.Equal(0, SesionDePrueba.Consultar("SELECT * FROM [CTACTE] WHERE ID_ENTIDAD=@p0", Cliente).Rows.Count)
    End Sub

    <Fact>
    Public Sub CompensacionSaldaElDebitoConElCreditoDelCliente()
        Iniciar()
        Dim Cliente = NuevaEntidad("CLIENTE COMPENSA", "Cliente")
        ' An equal debit and credit of 500 each let the compensation settle both without anything
        ' left over.
        Dim Debito = EmitirAviso(Cliente, True, False, 500D)
        Dim Credito = EmitirAviso(Cliente, False, False, 500D)

        USR_VariablesGlobalesProyecto.ModoAddSimple = True
        USR_VariablesGlobalesProyecto.EsProveedor = False
        USR_VariablesGlobalesProyecto.EnNegro = False
        USR_VariablesGlobalesProyecto.IdRegistroActual = -1
        ' Compensation shows no message box when it succeeds, so no answers are given and
        ' Assert.Empty checks the texts.
        Using r As New RespuestasDeMensajes(), d As New DialogosDePrueba()
            d.Al("SaldosCompensacion", Sub(s As SaldosCompensacion)
                                           For i = 0 To s.GridView6.RowCount - 1
                                               s.GridView6.FocusedRowHandle = i
                                               Cargar(s.GridView6, "SELECCION_B", True)
                                           Next
                                           s.BOTONERA.PerformClick(s.BOTONERA.Properties.Buttons(0))
                                       End Sub)
            Dim f = LanraTro.My.MyProject.Forms.CompensacionComprobantes
            f.Show()
            f.GridLookUpEditENTIDADES.EditValue = Cliente
            f.btnAplicarSaldos.PerformClick()
            ' With both vouchers ticked, the selected balances cancel out: 500 − 500 = 0.
            Assert.Equal(0D, CDec(f.txtTotalSaldos.EditValue))
            f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
            Assert.Empty(r.Textos)
            Assert.Equal({"SaldosCompensacion"}, d.Vistos)
        End Using

        Dim Cuenta = SesionDePrueba.Consultar("SELECT REFERENCIA, SALDADO_B FROM [CTACTE] WHERE ID_ENTIDAD=@p0 AND (REFERENCIA=@p1 OR REFERENCIA=@p2)", Cliente, Debito, Credito)
        Assert.Equal(2, Cuenta.Rows.Count)
        ' Both the debit and the credit are marked settled by the compensation.
        Assert.All(Cuenta.Rows.Cast(Of DataRow), Sub(c) Assert.True(CBool(c("SALDADO_B"))))
        Dim Minuta = SesionDePrueba.Consultar("SELECT REFERENCIA FROM [MI] WHERE ID_ENTIDAD=@p0", Cliente)
        Assert.Equal(1, Minuta.Rows.Count)
        ' The compensation writes one minuta for the customer. The exact number 00000001 expects
        ' it to be the first minuta the database holds.
        Assert.Equal("MIC-X-0001-00000001", Minuta.Rows(0)(0))
    End Sub

    ''' <summary>A supplier's invoice by concept, as ComprobantesConcepto stores it (voucher, concept line, account entry), dated today.</summary>
    Private Shared Function NuevaFacturaCompra(ByVal Proveedor As Integer, ByVal Referencia As String, ByVal Total As Decimal) As Integer
        ' The invoice uses letter A, talonario 1 and number 1, which is what the cancellation test
        ' types to find it. CONTROL and REFERENCIA both take the reference, and GRAVADO and TOTAL
        ' both take the total.
        SesionDePrueba.Consultar("INSERT INTO [CP] (ID_CC, ID_ENTIDAD, ID_MONEDA, ID_TC, ID_USUARIO, AÑO_FISCAL, MES_FISCAL, CONCEPTO_B, CONTROL, REFERENCIA, FECHA, FECHA_VENC, GRAVADO, TOTAL, LETRA, NRO, TALONARIO, PROVEEDOR_B, ANULADA_B) " &
                                 "VALUES (1, @p0, 1, 1, 1, YEAR(NOW()), MONTH(NOW()), 1, @p1, @p1, NOW(), NOW(), @p2, @p2, 'A', 1, 1, 1, 0)", Proveedor, Referencia, Total)
        Dim Id = CInt(SesionDePrueba.Consultar("SELECT ID_CP FROM [CP] WHERE REFERENCIA=@p0", Referencia).Rows(0)(0))
        ' The concept line holds only the voucher's id, which is enough to link it to the invoice.
        SesionDePrueba.Consultar("INSERT INTO [CP ITEMS CONCEPTO] (ID_CP) VALUES (@p0)", Id)
        ' The supplier's account entry takes the total as HABER, with the reference also used as
        ' CONTROL, concept and REF_CTACTE.
        SesionDePrueba.Consultar("INSERT INTO [CTACTE] (ID_ENTIDAD, CONCEPTO, CONTROL, REFERENCIA, REF_CTACTE, HABER, FECHA_COMPROBANTE, FECHA_VENCIMIENTO, PROVEEDOR_B) " &
                                 "VALUES (@p0, @p1, @p1, @p1, @p1, @p2, NOW(), NOW(), 1)", Proveedor, Referencia, Total)
        Return Id
    End Function

    ''' <summary>Cancelling a purchase deletes it with its account entry, and takes its items' stock
    ''' back with a kardex row that carries the supplier (AJUSTAR_STOCK_POR_ANULACION).</summary>
    <Fact>
    Public Sub AnularComprobanteDeCompraLoBorraConSuCuentaCorriente()
        Iniciar()
        Dim Proveedor = NuevaEntidad("PROVEEDOR FACTURA ANULADA", "Proveedor")
        Dim Art = ComprobantesTests.NuevoArticulo("ANU1", 10D, 20D, 5D)
        Dim Id = NuevaFacturaCompra(Proveedor, "FCP-A-0001-00000001", 1210D)
        ' A fractional quantity: the stock goes back to 3.5, a decimal that the kardex update writes too.
        SesionDePrueba.Consultar("INSERT INTO [CP ITEMS] (ID_CP, ID_ARTICULO, CANTIDAD) VALUES (@p0, @p1, 1.5)", Id, Art)

        ' The Compras circuit and the supplier side are set before Show, since the form reads them
        ' when it opens.
        USR_VariablesGlobalesProyecto.ValorNuevoSimple = "Compras"
        USR_VariablesGlobalesProyecto.EsProveedor = True
        Using r As New RespuestasDeMensajes(DialogResult.Yes, DialogResult.OK), d As New DialogosDePrueba()
            d.AlValidar()
            Dim f = LanraTro.My.MyProject.Forms.AnularComprobante
            f.Show()
            ' The circuit box shows the value that came from ValorNuevoSimple.
            Assert.Equal("Compras", f.txtCircuito.Text)
            ' The lookup is given the supplier's id as a string, not as an integer.
            f.GridLookUpEditENTIDADES.EditValue = CStr(Proveedor)
            f.txtTC.Text = "Factura"
            f.txtLETRA.Text = "A"
            f.txtNroTalonario.Text = "1"
            ' The talonario box is left before the number is typed, so each box's LostFocus runs
            ' in the order a user's Tab would run it.
            Salir(f.txtNroTalonario)
            f.txtNroComprobante.Text = "1"
            Salir(f.txtNroComprobante)
            f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
            Assert.Equal({"Confirma ANULAR el comprobante ?, este proceso NO se puede revertir.", "Anulación realizada correctamente."}, r.Textos)
            Assert.Equal({"Form:Validación"}, d.Vistos)
        End Using
        USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""

        Assert.Equal(0, SesionDePrueba.Consultar("SELECT * FROM [CP] WHERE ID_ENTIDAD=@p0", Proveedor).Rows.Count)
        Assert.Equal(0, SesionDePrueba.Consultar("SELECT * FROM [CTACTE] WHERE ID_ENTIDAD=@p0", Proveedor).Rows.Count)
        Dim k = SesionDePrueba.Consultar("SELECT TIPO, EXISTENCIA, ID_ENTIDAD, DEPOSITO_COMPLETO FROM [KARDEX] WHERE ID_ARTICULO=@p0", Art).Rows
        Assert.Equal(1, k.Count)
        ' EXISTENCIA is formatted with the invariant culture so that "3.5" compares the same under
        ' any culture. CStr throws on a database null, so this check also requires
        ' DEPOSITO_COMPLETO to be stored as an empty string rather than as null.
        Assert.Equal({"E", "3.5", CStr(Proveedor), ""}, {CStr(k(0)(0)), CDec(k(0)(1)).ToString("0.0", Globalization.CultureInfo.InvariantCulture), CStr(k(0)(2)), CStr(k(0)(3))})
        Assert.Equal(3.5D, CDec(SesionDePrueba.Consultar("SELECT EXISTENCIA_REAL FROM [ARTICULOS] WHERE ID_ARTICULO=@p0", Art).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub ConsultaComprobantesListaLosDelClienteYFiltraPorNumero()
        Iniciar()
        Dim Cliente = NuevaEntidad("CLIENTE CONSULTA", "Cliente")
        Dim Debito = EmitirAviso(Cliente, True, False, 100D)
        Dim Credito = EmitirAviso(Cliente, False, False, 40D)
        Dim Otro = EmitirAviso(Cliente, True, False, 60D)

        USR_VariablesGlobalesProyecto.EsProveedor = False
        Using r As New RespuestasDeMensajes()
            Dim f = LanraTro.My.MyProject.Forms.ConsultaComprobantes2
            f.Show()
            ' With the entities box unchecked, the query is limited to the customer in the lookup.
            ' The first check expects exactly this customer's three advices.
            f.CheckBoxENTIDADES.Checked = False
            f.GridLookUpEditENTIDADES.EditValue = Cliente
            f.btnConsultar.PerformClick()
            ' The references are sorted before comparing, so the grid's own order does not matter.
            ' ACC sorts before ADC, and the two debits sort by their numbers.
            Dim Lista = Function() Enumerable.Range(0, f.GridViewCOMPROBANTES.RowCount).Select(Function(i) CStr(f.GridViewCOMPROBANTES.GetRowCellValue(i, "REFERENCIA"))).OrderBy(Function(c) c).ToArray()
            Assert.Equal({Credito, Debito, Otro}, Lista())

            ' Substring(11) is the eight-digit number. Both debits share talonario 0001, so the
            ' number alone is what singles out the third advice.
            f.txtNroComprobante.Text = Otro.Substring(11)
            f.btnConsultar.PerformClick()
            Assert.Equal({Otro}, Lista())
            Assert.Empty(r.Textos)
            ' Closing and then disposing drops the form's default instance, so the next use of
            ' My.Forms creates a fresh ConsultaComprobantes2.
            f.Close()
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub MovimientoDeCajaManualSeAsientaYSumaEnElPeriodo()
        Iniciar()
        Using r As New RespuestasDeMensajes()
            Dim f = LanraTro.My.MyProject.Forms.MovCajas
            f.Show()
            ' The cash account is looked up by its name, 'Recibo', rather than by a fixed id.
            Dim Cuenta = CInt(SesionDePrueba.Consultar("SELECT ID_CC FROM [CUENTAS CAJA] WHERE CC='Recibo'").Rows(0)(0))
            f.GridLookUpEditCC_ADD.EditValue = Cuenta
            f.txtConceptoADD.Text = "CAJA MANUAL APORTE"
            f.txtIngresoADD.EditValue = 800D
            f.btnAgregar.PerformClick()
            ' The account is set again for the second movement instead of relying on what the
            ' first add leaves in the lookup.
            f.GridLookUpEditCC_ADD.EditValue = Cuenta
            f.txtConceptoADD.Text = "CAJA MANUAL LUZ"
            f.txtEgresoADD.EditValue = 300D
            f.btnAgregar.PerformClick()
            Assert.Equal({"Registro en caja EFECTIVO generado correctamente.", "Registro en caja EFECTIVO generado correctamente."}, r.Textos)

            ' Filtering on the shared concept prefix keeps movements from other tests out of the
            ' list and out of the totals.
            f.txtFiltroConcepto.Text = "CAJA MANUAL"
            f.btnConsultar.PerformClick()
            Assert.Equal({"CAJA MANUAL APORTE", "CAJA MANUAL LUZ"}, Enumerable.Range(0, f.GridViewITEMS.RowCount).Select(Function(i) CStr(f.GridViewITEMS.GetRowCellValue(i, "CONCEPTO"))))
            ' The totals are compared as the form shows them, with comma decimals. The balance is
            ' 800 − 300 = 500,00.
            Assert.Equal("800,00", f.txtFinalIngresos.Text)
            Assert.Equal("300,00", f.txtFinalEgresos.Text)
            Assert.Equal("500,00", f.txtSaldoFinal.Text)
            f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(1))
        End Using
        Dim Caja = SesionDePrueba.Consultar("SELECT INGRESO, EGRESO, TP, OBSERVACIONES FROM [MOV CAJAS] WHERE CONCEPTO='CAJA MANUAL LUZ'")
        Assert.Equal(300D, CDec(Caja.Rows(0)("EGRESO")))
        ' A movement entered by hand on this screen is stored with OBSERVACIONES "Ajuste Manual".
        Assert.Equal("Ajuste Manual", Caja.Rows(0)("OBSERVACIONES"))
    End Sub

    ''' <summary>
    ''' A petty-cash movement (as ComprobantesConcepto and AjusteBancos post it) stores the running
    ''' balance: the SALDO of the last row plus this movement, and its date as given (5 March).
    ''' </summary>
    <Fact>
    Public Sub MovimientoDeCajaChicaGuardaElSaldoAcumulado()
        Iniciar()
        ' Both calls pass the same date, 5 March 2024, and amounts of 123.45 and 10.0. The True
        ' results show each movement was recorded.
        Assert.True(SIS_FuncionesCaja.INGRESAR_MOVIMIENTO_CAJA(True, "CAJA CHICA UNO", 1, True, 1, New Date(2024, 3, 5), 1, 1.0, 123.45, "PRUEBA"))
        Assert.True(SIS_FuncionesCaja.INGRESAR_MOVIMIENTO_CAJA(True, "CAJA CHICA DOS", 1, True, 1, New Date(2024, 3, 5), 1, 1.0, 10.0, "PRUEBA"))
        Dim Filas = SesionDePrueba.Consultar("SELECT SALDO, FECHA_MOV FROM [CAJA CHICA] WHERE CONCEPTO LIKE 'CAJA CHICA %' ORDER BY ID_CAJACHICA")
        Assert.Equal(2, Filas.Rows.Count)
        ' The check is relative to row 0's SALDO, so it holds whatever balance earlier rows left.
        ' For example, with a prior balance of 0, row 0 holds 123.45 and row 1 holds 133.45.
        Assert.Equal(CDec(Filas.Rows(0)("SALDO")) + 10D, CDec(Filas.Rows(1)("SALDO")))
        ' Only the date part is compared, since FECHA_MOV may carry a time.
        Assert.Equal(New Date(2024, 3, 5), CDate(Filas.Rows(1)("FECHA_MOV")).Date)
    End Sub

    ''' <summary>
    ''' Titular Banco Propio, F11 Cuentas Bancarias: a new account of the company, in a bank added
    ''' by the Banco column's "+" (AbmBancos). Gives the account's ID_BC.
    ''' </summary>
    Private Shared Function NuevaCuentaPropia(ByVal Banco As String, ByVal Cbu As String) As Integer
        Using r As New RespuestasDeMensajes(), d As New DialogosDePrueba()
            ' The action runs inside BancosCuentas's own loop. Its "+" click opens AbmBancos
            ' modally, and the timer drives that dialog from within this action, which is why
            ' Vistos lists BancosCuentas first.
            d.Al("BancosCuentas", Sub(c As BancosCuentas)
                                      Dim v = c.GridViewBC
                                      ' Focusing NewItemRowHandle moves to the grid's new-item
                                      ' row, so the Cargar calls that follow fill a new account
                                      ' rather than an existing one.
                                      v.FocusedRowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle
                                      Cargar(v, "TITULAR", "EMPRESA DE PRUEBA S.A.")
                                      v.FocusedColumn = v.Columns("ID_BANCO")
                                      v.ShowEditor()
                                      Dim Lookup = DirectCast(v.ActiveEditor, DevExpress.XtraEditors.ButtonEdit)
                                      ' Buttons(1) is the lookup's "+" button. PerformClick
                                      ' returns only after AbmBancos has saved the bank and
                                      ' closed.
                                      Lookup.PerformClick(Lookup.Properties.Buttons(1))
                                      v.CloseEditor()
                                      Cargar(v, "NRO_CUENTA", "123/4")
                                      Cargar(v, "NRO_CBU", Cbu)
                                      Cargar(v, "ID_TCB", 1)
                                      ' UpdateCurrentRow returns False when the grid's validation
                                      ' refuses the row, so True means the account was saved.
                                      Assert.True(v.UpdateCurrentRow())
                                      Pulsar(c.BOTONERA, "(F12) Salir")
                                  End Sub)
            d.Al("AbmBancos", Sub(a As AbmBancos)
                                  a.txtBanco.Text = Banco
                                  Pulsar(a.BOTONERA, "(F11) Guardar y Cerrar")
                              End Sub)
            Dim f = LanraTro.My.MyProject.Forms.TitularesBancoPropio
            f.Show()
            Pulsar(f.BOTONERA, "(F11) Cuentas Bancarias")
            Assert.Equal({"BancosCuentas", "AbmBancos"}, d.Vistos)
            Assert.Empty(r.Textos)
            Pulsar(f.BOTONERA, "(F12) Salir")
        End Using
        ' The account is found again by its CBU, so each caller passes a CBU that no other test
        ' uses.
        Return CInt(SesionDePrueba.Consultar("SELECT ID_BC FROM [VISTA BANCO-CUENTA-PROPIAS] WHERE NRO_CBU=@p0", Cbu).Rows(0)(0))
    End Function

    <Fact>
    Public Sub CuentaPropiaEnUnBancoNuevo()
        Iniciar()
        Dim Cuenta = NuevaCuentaPropia("BANCO DE PRUEBA", "0110000000000000000001")
        ' The view is joined with BANCO-CUENTA to reach the columns the view does not show.
        Dim Fila = SesionDePrueba.Consultar("SELECT v.BANCO, b.TITULAR, b.TIPO, b.ID_ENTIDAD FROM [VISTA BANCO-CUENTA-PROPIAS] v JOIN [BANCO-CUENTA] b ON b.ID_BC=v.ID_BC WHERE v.ID_BC=@p0", Cuenta).Rows(0)
        Assert.Equal("BANCO DE PRUEBA", Fila("BANCO"))
        Assert.Equal("U", Fila("TIPO"))
        Assert.Equal(1, CInt(Fila("ID_ENTIDAD")))
    End Sub

    ''' <summary>
    ''' Titular Banco Propio: a stored company renamed to the name another company already has is
    ''' refused, and the stored name stays.
    ''' </summary>
    <Fact>
    Public Sub UnTitularRenombradoNoTomaElNombreDeOtro()
        Iniciar()
        Using r As New RespuestasDeMensajes()
            Dim f = LanraTro.My.MyProject.Forms.TitularesBancoPropio
            f.Show()
            Dim v = f.GridViewTITULARES
            ' LocateByValue finds the grid row whose EMPRESA is "N/A", and focusing it makes
            ' Cargar edit that company.
            v.FocusedRowHandle = v.LocateByValue("EMPRESA", "N/A")
            Cargar(v, "EMPRESA", "EMPRESA DE PRUEBA S.A.")
            ' The refusal shows up both as a False result from UpdateCurrentRow and as the
            ' duplicate message.
            Assert.False(v.UpdateCurrentRow())
            Assert.Equal({"El registro ya se encuentra ingresado, debe verificar dicha información."}, r.Textos)
            ' Cancelling the edit restores the row in the grid, so F12 does not try to save the
            ' refused name again.
            v.CancelUpdateCurrentRow()
            Pulsar(f.BOTONERA, "(F12) Salir")
        End Using
        ' The row with ID_EMPRESA 2 is expected to be the one edited above, and it still reads N/A
        ' in the database.
        Assert.Equal("N/A", SesionDePrueba.Consultar("SELECT EMPRESA FROM [EMPRESAS] WHERE ID_EMPRESA=2").Rows(0)(0))
    End Sub

    ''' <summary>A bank of the test database, as AbmBancos stores it.</summary>
    Private Shared Function NuevoBanco(ByVal Banco As String) As Integer
        SesionDePrueba.Consultar("INSERT INTO [BANCOS] (BANCO, ID_LOCALIDAD) VALUES (@p0, 1)", Banco)
        ' The id is read back by name, so each bank name must be unique.
        Return CInt(SesionDePrueba.Consultar("SELECT ID_BANCO FROM [BANCOS] WHERE BANCO=@p0", Banco).Rows(0)(0))
    End Function

    ''' <summary>
    ''' A receipt of the customer's open vouchers paid with one deferred cheque of another bank
    ''' (ReciboCheque). Gives the cheque's number.
    ''' </summary>
    Private Shared Function CobrarConCheque(ByVal Cliente As Integer, ByVal Banco As Integer, ByVal Numero As String, ByVal Emision As Date, ByVal Vencimiento As Date) As String
        USR_VariablesGlobalesProyecto.ModoAddSimple = True
        USR_VariablesGlobalesProyecto.EsProveedor = False
        USR_VariablesGlobalesProyecto.EnNegro = False
        USR_VariablesGlobalesProyecto.IdRegistroActual = -1
        Using r As New RespuestasDeMensajes(DialogResult.OK), d As New DialogosDePrueba()
            d.Al("SaldosRecibos2", Sub(s As SaldosRecibos2)
                                       For i = 0 To s.GridView6.RowCount - 1
                                           s.GridView6.FocusedRowHandle = i
                                           Cargar(s.GridView6, "SELECCION_B", True)
                                       Next
                                       ' This helper clicks by caption, where EmitirRecibo clicks
                                       ' the first button; both confirm the balances dialog.
                                       Pulsar(s.BOTONERA, "(F11) Guardar y Cerrar")
                                   End Sub)
            d.Al("ReciboCheque", Sub(c As ReciboCheque)
                                     c.GridLookUpEditBANCOS.EditValue = Banco
                                     c.txtNroCheque.Text = Numero
                                     ' The account number is the same fixed value for every cheque
                                     ' these tests take in.
                                     c.txtNroCta.Text = "9999"
                                     c.txtFechaEmision.EditValue = Emision
                                     c.txtFechaVencimiento.EditValue = Vencimiento
                                     Pulsar(c.BOTONERA, "(F11) Ingresar y Cerrar")
                                 End Sub)
            d.Al("Reportes", Sub(p As Form) p.Close())
            Dim f = LanraTro.My.MyProject.Forms.Recibos
            f.Show()
            f.GridLookUpEditENTIDADES.EditValue = Cliente
            f.btnAplicarSaldos.PerformClick()
            ' This payment type is the one whose dialog is ReciboCheque, as the check on d.Vistos
            ' confirms.
            Cargar(f.GridViewValores, "ID_TPE", 2)
            f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
            Assert.Equal({"SaldosRecibos2", "ReciboCheque", "Reportes"}, d.Vistos)
            Assert.Equal({"Aliste la impresora para impresión del comprobante."}, r.Textos)
        End Using
        Return Numero
    End Function

    <Fact>
    Public Sub ChequeCobradoQuedaEnCarteraDeValoresDeTerceros()
        Iniciar()
        Dim Cliente = NuevaEntidad("CLIENTE CHEQUE", "Cliente")
        Dim Deuda = EmitirAviso(Cliente, True, False, 950D)
        Dim Banco = NuevoBanco("BANCO DEL CHEQUE")
        ' The cheque is dated today and falls due in 10 days, which makes it a deferred cheque.
        CobrarConCheque(Cliente, Banco, "00012345", Date.Today, Date.Today.AddDays(10))

        Dim Cheque = SesionDePrueba.Consultar("SELECT TIPO, BANCO, IMPORTE, LIBRADOR, FECHA_DEPOSITO FROM [VDT] WHERE NRO_COMPROBANTE='00012345'")
        Assert.Equal(1, Cheque.Rows.Count)
        Assert.Equal("BANCO DEL CHEQUE", Cheque.Rows(0)("BANCO"))
        ' The cheque's amount is the whole 950 debt, because the receipt applied every open
        ' voucher.
        Assert.Equal(950D, CDec(Cheque.Rows(0)("IMPORTE")))
        Assert.True(CBool(SesionDePrueba.Consultar("SELECT SALDADO_B FROM [CTACTE] WHERE REFERENCIA=@p0", Deuda).Rows(0)(0)))

        Using r As New RespuestasDeMensajes()
            Dim f = LanraTro.My.MyProject.Forms.ValoresDeTerceros
            f.Show()
            ' The third-party values screen opens on its first status option, and under that
            ' option the new cheque is listed.
            Assert.Equal(0, f.RadioGroupESTADO.SelectedIndex)
            Dim Nros = Enumerable.Range(0, f.GridViewCHEQUES.RowCount).Select(Function(i) CStr(f.GridViewCHEQUES.GetRowCellValue(i, "NRO_COMPROBANTE"))).ToArray()
            Assert.Contains("00012345", Nros)
            Assert.Empty(r.Textos)
            f.Close()
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub DepositoDeUnChequeDeTercerosEnLaCuentaPropia()
        Iniciar()
        Dim Cliente = NuevaEntidad("CLIENTE DEPOSITO", "Cliente")
        EmitirAviso(Cliente, True, False, 700D)
        ' The cheque was issued five days ago and falls due today, so it can be deposited today.
        CobrarConCheque(Cliente, NuevoBanco("BANCO LIBRADO"), "00054321", Date.Today.AddDays(-5), Date.Today)
        Dim Cuenta = NuevaCuentaPropia("BANCO DEPOSITARIO", "0110000000000000000031")
        Dim Cheque = CInt(SesionDePrueba.Consultar("SELECT ID FROM [VDT] WHERE NRO_COMPROBANTE='00054321'").Rows(0)(0))

        Using r As New RespuestasDeMensajes(), d As New DialogosDePrueba()
            d.Al("ConsultaChequesTerceros", Sub(c As ConsultaChequesTerceros)
                                                For i = 0 To c.GridViewCHEQUES.RowCount - 1
                                                    ' The cheque is ticked by its ID with
                                                    ' SetRowCellValue, not through Cargar, so other
                                                    ' cheques in the list stay unticked.
                                                    If CInt(c.GridViewCHEQUES.GetRowCellValue(i, "ID")) = Cheque Then c.GridViewCHEQUES.SetRowCellValue(i, "SELECCION_B", True)
                                                Next
                                                Pulsar(c.BOTONERA, "(F11) Ingresar y Cerrar")
                                            End Sub)
            Dim f = LanraTro.My.MyProject.Forms.DepositoBancos
            f.Show()
            ' A title-bar close the form refuses leaves it whole: the deposit date still follows the interval.
            f.Close()
            ' Choosing "24 Horas" moves the deposit date to tomorrow. Choosing "Hoy" afterwards
            ' brings it back to today, the date checked at the end.
            f.txtIntervalo.Text = "24 Horas"
            Assert.Equal(Date.Today.AddDays(1), CDate(f.txtFechaDeposito.EditValue).Date)
            f.txtIntervalo.Text = "Hoy"
            f.GridLookUpEditBP.EditValue = Cuenta
            f.txtComprobante.Text = "BOLETA 77"
            f.txtImporte.EditValue = 700D
            ' Choosing the 'Cheque Tercero' deposit type opens ConsultaChequesTerceros from the
            ' grid edit itself, before F11, as the Vistos check just below shows.
            Cargar(f.GridViewValores, "ID_TD", CInt(SesionDePrueba.Consultar("SELECT ID_TD FROM [TIPOS VALORES DEPOSITO] WHERE TD='Cheque Tercero'").Rows(0)(0)))
            Assert.Equal({"ConsultaChequesTerceros"}, d.Vistos)
            Pulsar(f.BOTONERA, "(F11) Ingresar y Cerrar")
            Assert.Equal({"Depósito realizado correctamente."}, r.Textos)
        End Using

        Dim Depositado = SesionDePrueba.Consultar("SELECT ID_BC, FECHA_DEPOSITO FROM [VDT] WHERE ID=@p0", Cheque).Rows(0)
        Assert.Equal(Cuenta, CInt(Depositado("ID_BC")))
        ' The deposit writes the chosen account and today's date onto the cheque's VDT row.
        Assert.Equal(Date.Today, CDate(Depositado("FECHA_DEPOSITO")).Date)
        Dim Boleta = SesionDePrueba.Consultar("SELECT ID_BP, IMPORTE FROM [MOV] WHERE COMPROBANTE='BOLETA 77'").Rows(0)
        Assert.Equal(700D, CDec(Boleta("IMPORTE")))

        ' A cash deposit with the cost centre left empty is not recorded, and neither are its
        ' cash and bank movements.
        Using r As New RespuestasDeMensajes(), d As New DialogosDePrueba()
            d.Al("DepositoEfectivo", Sub(v As DepositoEfectivo) Pulsar(v.BOTONERA, "(F11) Ingresar y Cerrar"))
            Dim f = LanraTro.My.MyProject.Forms.DepositoBancos
            f.Show()
            f.GridLookUpEditBP.EditValue = Cuenta
            ' The cost centre is cleared so that the cash deposit cannot be recorded.
            f.GridLookUpEditCC.EditValue = Nothing
            f.txtComprobante.Text = "BOLETA 78"
            f.txtImporte.EditValue = 300D
            Cargar(f.GridViewValores, "ID_TD", CInt(SesionDePrueba.Consultar("SELECT ID_TD FROM [TIPOS VALORES DEPOSITO] WHERE TD='Efectivo Caja'").Rows(0)(0)))
            Assert.Equal({"DepositoEfectivo"}, d.Vistos)
            Pulsar(f.BOTONERA, "(F11) Ingresar y Cerrar")
            ' Assert.Single requires exactly one box: the error text, which starts with
            ' "EJECUTAR_SQL // ".
            Assert.StartsWith("EJECUTAR_SQL // ", Assert.Single(r.Textos))
            Pulsar(f.BOTONERA, "(F12) Salir")
        End Using
        ' None of the three tables got a row for BOLETA 78, so the failed deposit left no partial
        ' movement behind.
        Assert.Equal(0, SesionDePrueba.Consultar("SELECT * FROM [MOV] WHERE COMPROBANTE='BOLETA 78'").Rows.Count)
        Assert.Equal(0, SesionDePrueba.Consultar("SELECT * FROM [MOV CAJAS] WHERE CONCEPTO LIKE '%BOLETA 78%'").Rows.Count)
        Assert.Equal(0, SesionDePrueba.Consultar("SELECT * FROM [CTACTE BANCOS] WHERE CONCEPTO LIKE '%BOLETA 78%'").Rows.Count)
    End Sub

    <Fact>
    Public Sub OrdenDePagoEntregaUnChequeDeTercerosAlProveedor()
        Iniciar()
        Dim Cliente = NuevaEntidad("CLIENTE ENDOSA", "Cliente")
        EmitirAviso(Cliente, True, False, 400D)
        CobrarConCheque(Cliente, NuevoBanco("BANCO ENDOSADO"), "00077777", Date.Today, Date.Today.AddDays(20))
        Dim Cheque = CInt(SesionDePrueba.Consultar("SELECT ID FROM [VDT] WHERE NRO_COMPROBANTE='00077777'").Rows(0)(0))
        ' The supplier's name contains an apostrophe, and the check at the end expects it
        ' unchanged in ENTREGADOA.
        Dim Proveedor = NuevaEntidad("PROVEEDOR D'ENDOSO", "Proveedor")
        EmitirAviso(Proveedor, True, True, 400D)

        USR_VariablesGlobalesProyecto.ModoAddSimple = True
        USR_VariablesGlobalesProyecto.EsProveedor = True
        USR_VariablesGlobalesProyecto.EnNegro = False
        USR_VariablesGlobalesProyecto.IdRegistroActual = -1
        Using r As New RespuestasDeMensajes(DialogResult.OK), d As New DialogosDePrueba()
            d.Al("SaldosOP2", Sub(s As SaldosOP2)
                                  For i = 0 To s.GridView6.RowCount - 1
                                      s.GridView6.FocusedRowHandle = i
                                      Cargar(s.GridView6, "SELECCION_B", True)
                                  Next
                                  Pulsar(s.BOTONERA, "(F11) Guardar y Cerrar")
                              End Sub)
            d.Al("ChequesDisponiblesOP", Sub(c As ChequesDisponiblesOP)
                                             For i = 0 To c.GridViewCHEQUES.RowCount - 1
                                                 ' Only the cheque taken in above is ticked, so the
                                                 ' order is paid with that single 400 cheque.
                                                 If CInt(c.GridViewCHEQUES.GetRowCellValue(i, "ID")) = Cheque Then c.GridViewCHEQUES.SetRowCellValue(i, "SELECCION_B", True)
                                             Next
                                             Pulsar(c.BOTONERA, "(F11) Ingresar y Cerrar")
                                         End Sub)
            d.Al("Reportes", Sub(p As Form) p.Close())
            Dim f = LanraTro.My.MyProject.Forms.OrdenDePago
            f.Show()
            f.GridLookUpEditENTIDADES.EditValue = Proveedor
            f.btnAplicarSaldos.PerformClick()
            Cargar(f.GridViewValores, "ID_TPE", CInt(SesionDePrueba.Consultar("SELECT ID_TPE FROM [TIPOS PAGO ENTIDAD] WHERE TPE='Cheque' AND RECIBO_B=0").Rows(0)(0)))
            ' The order's total is the supplier's whole 400 debt, which equals the cheque's
            ' amount.
            Assert.Equal(400D, CDec(f.txtTotalOP.EditValue))
            f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
            Assert.Equal({"SaldosOP2", "ChequesDisponiblesOP", "Reportes"}, d.Vistos)
            Assert.Equal({"Aliste la impresora para impresión del comprobante."}, r.Textos)
        End Using

        Dim Orden = CStr(SesionDePrueba.Consultar("SELECT REFERENCIA FROM [OP] WHERE ID_PROVEEDOR=@p0", Proveedor).Rows(0)(0))
        Dim Entregado = SesionDePrueba.Consultar("SELECT ENTREGADOA, NRO_OP FROM [VDT] WHERE ID=@p0", Cheque).Rows(0)
        Assert.Equal("PROVEEDOR D'ENDOSO", Entregado("ENTREGADOA"))
        ' The handed-over cheque records the supplier's name and the order's reference.
        Assert.Equal(Orden, Entregado("NRO_OP"))
    End Sub

    <Fact>
    Public Sub ChequeraYPagoConChequePropioPendienteDeDebito()
        Iniciar()
        Dim Cuenta = NuevaCuentaPropia("BANCO CHEQUERA", "0110000000000000000041")
        Using r As New RespuestasDeMensajes()
            Dim c = LanraTro.My.MyProject.Forms.Chequeras
            c.Show()
            Dim v = c.GridViewCHEQUERAS
            v.FocusedRowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle
            Cargar(v, "ID_BC", Cuenta)
            Cargar(v, "DESCRIPCION", "CHEQUERA 100-150")
            Cargar(v, "DESDE", 100)
            Cargar(v, "HASTA", 150)
            Cargar(v, "TIPO", "Común")
            ' The first checkbook covers numbers 100 to 150 and starts at 100.
            Cargar(v, "PROXIMO", 100)
            Assert.True(v.UpdateCurrentRow())
            ' A second checkbook of the account whose range overlaps the first one's is refused.
            v.FocusedRowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle
            Cargar(v, "ID_BC", Cuenta)
            Cargar(v, "DESCRIPCION", "CHEQUERA 120-200")
            Cargar(v, "DESDE", 120)
            Cargar(v, "HASTA", 200)
            Cargar(v, "TIPO", "Común")
            Cargar(v, "PROXIMO", 120)
            ' The range 120 to 200 shares the numbers 120 to 150 with the first checkbook, so the
            ' row is refused. Assert.Empty below shows the refusal raised no message box.
            Assert.False(v.UpdateCurrentRow())
            v.CancelUpdateCurrentRow()
            Pulsar(c.BOTONERA, "(F12) Salir")
            Assert.Empty(r.Textos)
        End Using
        ' Rows(0) is the account's only checkbook, since the overlapping one was refused.
        Dim Chequera = CInt(SesionDePrueba.Consultar("SELECT ID_CH FROM [CHEQUERAS] WHERE ID_BC=@p0", Cuenta).Rows(0)(0))

        Dim Proveedor = NuevaEntidad("PROVEEDOR CHEQUE PROPIO", "Proveedor")
        EmitirAviso(Proveedor, True, True, 1800D)
        USR_VariablesGlobalesProyecto.ModoAddSimple = True
        USR_VariablesGlobalesProyecto.EsProveedor = True
        USR_VariablesGlobalesProyecto.EnNegro = False
        USR_VariablesGlobalesProyecto.IdRegistroActual = -1
        Using r As New RespuestasDeMensajes(DialogResult.OK), d As New DialogosDePrueba()
            d.Al("SaldosOP2", Sub(s As SaldosOP2)
                                  For i = 0 To s.GridView6.RowCount - 1
                                      s.GridView6.FocusedRowHandle = i
                                      Cargar(s.GridView6, "SELECCION_B", True)
                                  Next
                                  Pulsar(s.BOTONERA, "(F11) Guardar y Cerrar")
                              End Sub)
            d.Al("OrdenPagoChequePropio", Sub(p As OrdenPagoChequePropio)
                                              p.GridLookUpEditBP.EditValue = Cuenta
                                              ' The checkbook lookup is given its id as a string.
                                              p.GridLookUpEditChequeras.EditValue = CStr(Chequera)
                                              ' Cheque number 100 is the first number of the
                                              ' checkbook's range.
                                              p.txtNumero.EditValue = 100
                                              Pulsar(p.BOTONERA, "(F11) Confirmar y Cerrar")
                                          End Sub)
            d.Al("Reportes", Sub(p As Form) p.Close())
            Dim f = LanraTro.My.MyProject.Forms.OrdenDePago
            f.Show()
            f.GridLookUpEditENTIDADES.EditValue = Proveedor
            f.btnAplicarSaldos.PerformClick()
            Cargar(f.GridViewValores, "ID_TPE", CInt(SesionDePrueba.Consultar("SELECT ID_TPE FROM [TIPOS PAGO ENTIDAD] WHERE TPE='Cheque Propio'").Rows(0)(0)))
            Assert.Equal(1800D, CDec(f.txtTotalOP.EditValue))
            f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
            Assert.Equal({"SaldosOP2", "OrdenPagoChequePropio", "Reportes"}, d.Vistos)
            Assert.Equal({"Aliste la impresora para impresión del comprobante."}, r.Textos)
        End Using

        Dim Cheque = SesionDePrueba.Consultar("SELECT NRO_COMPROBANTE, IMPORTE, ID_BP, DEPOSITADO_B FROM [VP] WHERE ID_CH=@p0", Chequera).Rows(0)
        ' The cheque is stored with number "100", the 1800 amount of the order and the checkbook's
        ' id.
        Assert.Equal("100", CStr(Cheque("NRO_COMPROBANTE")))
        Assert.Equal(1800D, CDec(Cheque("IMPORTE")))
        Using r As New RespuestasDeMensajes()
            Dim f = LanraTro.My.MyProject.Forms.ValoresPropios
            f.Show()
            f.GridLookUpEditBP.EditValue = Cuenta
            ' Filtered by the account, the own-values screen lists only cheque 100.
            Assert.Equal({"100"}, Enumerable.Range(0, f.GridViewCHEQUES.RowCount).Select(Function(i) CStr(f.GridViewCHEQUES.GetRowCellValue(i, "NRO_COMPROBANTE"))))
            Assert.Empty(r.Textos)
            f.Close()
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub AjusteBancarioConF11()
        Iniciar()
        Dim Cuenta = NuevaCuentaPropia("BANCO AJUSTE", "0110000000000000000051")
        Using r As New RespuestasDeMensajes()
            Dim f = LanraTro.My.MyProject.Forms.AjusteBancos
            f.Show()
            f.GridLookUpEditTITULARES.EditValue = Cuenta
            f.txtImporte.EditValue = 250D
            f.txtObservaciones.Text = "AJUSTE F11"
            ' The protected OnKeyDown is called through reflection with F11, so the form's KeyDown
            ' handlers run as if the key had been pressed on it.
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.F11)})
            Assert.Equal({"Ajuste realizado correctamente."}, r.Textos)
            ' After the F11 adjustment the form hides itself, the "y Cerrar" behaviour.
            Assert.False(f.Visible)
            f.Dispose()
        End Using
        Dim Mov = SesionDePrueba.Consultar("SELECT INGRESO, EGRESO FROM [CTACTE BANCOS] WHERE ID_BC=@p0 AND OBSERVACIONES='AJUSTE F11'", Cuenta)
        ' Assert.Single requires exactly one bank movement for this account, and the 250 is booked
        ' as INGRESO.
        Assert.Equal(250D, CDec(Assert.Single(Mov.Rows)("INGRESO")))
    End Sub

    ''' <summary>An adjustment that cannot be posted (its account's type was left empty) says so, and the form stays open.</summary>
    <Fact>
    Public Sub UnAjusteBancarioQueNoSeAsientaLoDice()
        Iniciar()
        Dim Cuenta = NuevaCuentaPropia("BANCO AJUSTE SIN TIPO", "0110000000000000000053")
        ' Clearing the account's type leaves the adjustment unable to post.
        SesionDePrueba.Consultar("UPDATE [BANCO-CUENTA] SET ID_TCB=NULL WHERE ID_BC=@p0", Cuenta)
        Using r As New RespuestasDeMensajes()
            Dim f = LanraTro.My.MyProject.Forms.AjusteBancos
            f.Show()
            f.GridLookUpEditTITULARES.EditValue = Cuenta
            f.txtImporte.EditValue = 250D
            Pulsar(f.BOTONERA, "(F11) Ajustar y Cerrar")
            ' The only box is the error, whose text starts with "REALIZAR_AJUSTE // ".
            Assert.StartsWith("REALIZAR_AJUSTE // ", Assert.Single(r.Textos))
            Assert.True(f.Visible)
            f.Dispose()
        End Using
    End Sub

    ''' <summary>After "Realiza Ajuste y Nuevo" the title bar's close posts nothing more, as before the save.</summary>
    <Fact>
    Public Sub TrasAjustarYNuevoLaCruzNoRepiteElAjuste()
        Iniciar()
        Dim Cuenta = NuevaCuentaPropia("BANCO AJUSTE NUEVO", "0110000000000000000052")
        Using r As New RespuestasDeMensajes()
            Dim f = LanraTro.My.MyProject.Forms.AjusteBancos
            f.Show()
            f.GridLookUpEditTITULARES.EditValue = Cuenta
            f.txtImporte.EditValue = 250D
            ' "Realiza Ajuste y Nuevo" posts the adjustment and leaves the form open for another
            ' one.
            Pulsar(f.BOTONERA, "Realiza Ajuste y Nuevo")
            f.Close()
            ' Only the one success box appears, so the close posted nothing.
            Assert.Equal({"Ajuste realizado correctamente."}, r.Textos)
            Assert.True(f.Visible)
            f.Dispose()
        End Using
        ' Exactly one bank movement exists, which shows the close did not repeat the adjustment.
        Assert.Equal(1, SesionDePrueba.Consultar("SELECT INGRESO FROM [CTACTE BANCOS] WHERE ID_BC=@p0", Cuenta).Rows.Count)
    End Sub
End Class

''' <summary>
''' Drives the dialogs that the program's code opens with ShowDialog while a test runs: when a
''' visible form of the named class (or a plain Form of the title, "Form:title") appears, its
''' action runs once, inside the dialog's own loop.
''' </summary>
Friend Class DialogosDePrueba
    Implements IDisposable

    ''' <summary>
    ''' Actions are keyed by Clave, so a form's class name or "Form:" followed by its title picks
    ''' the action. Registering a key again replaces its action.
    ''' </summary>
    Private ReadOnly Acciones As New Dictionary(Of String, Action(Of Form))
    ''' <summary>
    ''' Form instances already handled are remembered so that a dialog still on screen at the next
    ''' tick is not driven twice. A new instance of the same class is handled again.
    ''' </summary>
    Private ReadOnly Atendidos As New HashSet(Of Form)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread only while a message loop is running, such as
    ''' the one inside ShowDialog. That is when the dialogs have to be driven.
    ''' </summary>
    Private WithEvents Reloj As New System.Windows.Forms.Timer With {.Interval = 50}
    ''' <summary>
    ''' The keys of the forms handled, in the order they were handled. Tests compare this list to
    ''' check which dialogs opened and in what order.
    ''' </summary>
    Friend ReadOnly Vistos As New List(Of String)

    Friend Sub New()
        Reloj.Start()
    End Sub

    Friend Sub Al(Of T As Form)(ByVal Nombre As String, ByVal Accion As Action(Of T))
        ' The typed action is wrapped so that the dictionary holds Action(Of Form). DirectCast
        ' throws if a form matching the key is not of type T.
        Acciones(Nombre) = Sub(f) Accion(DirectCast(f, T))
    End Sub

    ''' <summary>
    ''' The cancellation screens' InputBox ("Validación"): the number its prompt shows between
    ''' parentheses, typed back and accepted.
    ''' </summary>
    Friend Sub AlValidar()
        Al("Form:Validación", Sub(f As Form)
                                  Dim Pedido = f.Controls.OfType(Of Label)().First().Text
                                  ' The pattern needs a space inside each parenthesis. A prompt
                                  ' containing "( 4821 )", for example, gives 4821, which is typed
                                  ' into the first text box.
                                  f.Controls.OfType(Of TextBox)().First().Text = System.Text.RegularExpressions.Regex.Match(Pedido, "\( (\d+) \)").Groups(1).Value
                                  ' Clicking the accept button closes the InputBox as if the user
                                  ' had pressed OK.
                                  DirectCast(f.AcceptButton, Button).PerformClick()
                              End Sub)
    End Sub

    Private Shared Function Clave(ByVal f As Form) As String
        ' Only the exact Form type is keyed by its title. Every subclass is keyed by its class
        ' name, without its namespace.
        Return If(f.GetType() Is GetType(Form), "Form:" & f.Text, f.GetType().Name)
    End Function

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        For Each f As Form In Application.OpenForms
            ' A form qualifies only once it is visible, so an action never runs on a dialog that
            ' is still being set up.
            If f.Visible AndAlso Not Atendidos.Contains(f) AndAlso Acciones.ContainsKey(Clave(f)) Then
                Atendidos.Add(f)
                Vistos.Add(Clave(f))
                ' Run from the dialog's own loop, after this tick: a dialog that the action opens
                ' is then driven by a later tick.
                Dim Accion = Acciones(Clave(f))
                f.BeginInvoke(New MethodInvoker(Sub() Accion(f)))
                ' One form is handled per tick. Any other waiting form is picked up by a later
                ' tick.
                Exit For
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing the timer stops further ticks, so no dialog opened after the Using block ends
        ' is driven.
        Reloj.Dispose()
    End Sub
End Class
