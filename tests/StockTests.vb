Imports LanraTro
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>Items, warehouses, stock vouchers and their processes (the Stock branch of the menu).</summary>
Public Class StockTests

    ''' <summary>
    ''' Each access through these properties returns the project's default instance of that form,
    ''' and VB builds a new one when the previous one was disposed, so every test disposes the forms
    ''' it opens and the next access starts from a freshly loaded form.
    ''' </summary>
    Private Shared ReadOnly Formularios As LanraTro.My.MyProject.MyForms = LanraTro.My.MyProject.Forms

    ''' <summary>A warehouse and an inventory part of the test database, stored as the screens store them.</summary>
    Private Shared Function NuevoDeposito(ByVal Codigo As String) As Integer
        ' The warehouse is active and tied to locality 1; its name is "DEPOSITO " followed by the
        ' code, so NuevoDeposito("D01") stores "DEPOSITO D01".
        SesionDePrueba.Consultar("INSERT INTO [DEPOSITOS] (CODIGO, DEPOSITO, ID_LOCALIDAD, ACTIVO_B) VALUES (@p0, @p1, 1, 1)", Codigo, "DEPOSITO " & Codigo)
        ' The id is read back by code; if two warehouses shared the code, the first row returned
        ' would be taken.
        Return CInt(SesionDePrueba.Consultar("SELECT ID_DEPOSITO FROM [DEPOSITOS] WHERE CODIGO=@p0", Codigo).Rows(0)(0))
    End Function

    Private Shared Function NuevoRepuesto(ByVal Codigo As String, ByVal Costo As Decimal) As Integer
        ' KARDEX_B = 1 makes the item one that moves the kardex, and BAJA_B = 0 leaves it active.
        ' Cost and sale price both get Costo. The stored name carries the "C-" prefix the item
        ' screen writes, so NuevoRepuesto("TOR1", 10) stores "C-TOR1" priced 10 / 10.
        SesionDePrueba.Consultar("INSERT INTO [ARTICULOS] (CODIGO, ARTICULO, DESCRIPCION, ID_RUBRO, ID_SR, ID_MARCA, ID_MODELO, ID_MONEDA, ID_UM, ID_UT, ID_TI, ID_PROVEEDOR, ID_CCC, KARDEX_B, BAJA_B, PRECIO_COSTO, PRECIO_VENTA) " &
                                 "VALUES (@p0, @p1, @p1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, @p2, @p2)", Codigo, "C-" & Codigo, Costo)
        ' Read back by code, like NuevoDeposito; the code passed in each test is unique to it.
        Return CInt(SesionDePrueba.Consultar("SELECT ID_ARTICULO FROM [ARTICULOS] WHERE CODIGO=@p0", Codigo).Rows(0)(0))
    End Function

    Private Shared Function Existencia(ByVal IdArticulo As Integer) As Decimal
        ' EXISTENCIA_REAL is the item's single stock total, not a per-warehouse figure, so a
        ' transfer between two warehouses leaves it unchanged.
        Return CDec(SesionDePrueba.Consultar("SELECT EXISTENCIA_REAL FROM [ARTICULOS] WHERE ID_ARTICULO=@p0", IdArticulo).Rows(0)(0))
    End Function

    ''' <summary>Types a value into a cell of the focused row, as the user does: editor, then leave.</summary>
    Private Shared Sub Cargar(ByVal Vista As GridView, ByVal Campo As String, ByVal Valor As Object)
        ' ShowEditor opens the editor of the focused cell, so the column has to be focused first.
        Vista.FocusedColumn = Vista.Columns(Campo)
        Vista.ShowEditor()
        ' Setting the editor's value stands for typing it; the row itself is not posted here, so
        ' callers still call UpdateCurrentRow.
        Vista.ActiveEditor.EditValue = Valor
        ' CloseEditor returns False when the column's validation rejects the value, which makes
        ' the test fail at that cell.
        Assert.True(Vista.CloseEditor())
    End Sub

    ''' <summary>
    ''' A stock voucher as the menu entry opens it (TipoMovimiento, ModoAddSimple): the warehouse,
    ''' one line per item (article, quantity and, for an adjustment, its movement), then
    ''' "(F11) Guardar y Cerrar". Returns the texts of the boxes it showed; the first tells the
    ''' voucher's reference.
    ''' </summary>
    Private Shared Function Emitir(ByVal Tipo As String, ByVal Deposito As Integer, ByVal Lineas As Object()(), Optional ByVal Destino As Integer = 0, Optional ByVal Valorizado As Boolean = False) As List(Of String)
        ' The form reads the voucher kind ("E", "S", "T", "C", "J") and the new-record mode from
        ' these globals when it loads, so both are set before the instance is taken and shown.
        USR_VariablesGlobalesProyecto.TipoMovimiento = Tipo
        USR_VariablesGlobalesProyecto.ModoAddSimple = True
        ' r gathers the texts of the message boxes shown while the voucher is open; they are what
        ' Emitir returns.
        Using r As New RespuestasDeMensajes()
            Dim f = Formularios.ComprobantesStock
            Try
            f.Show()
            f.GridLookUpEditDEP_ORIG.EditValue = Deposito
            ' A destination is only given for transfers; 0 means none is set and the form keeps
            ' its own default.
            If Destino <> 0 Then f.GridLookUpEditDEP_DEST.EditValue = Destino
            ' Only the valued initial load ("C") passes True, which is when the unit price in
            ' position 3 is entered.
            f.CheckBoxVALORIZADO.Checked = Valorizado
            For Each l In Lineas
                ' Focusing the new-item row makes each entry append a fresh line instead of
                ' overwriting the previous one.
                f.GridViewITEMS.FocusedRowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle
                Cargar(f.GridViewITEMS, "ID_ARTICULO", l(0))
                Cargar(f.GridViewITEMS, "CANTIDAD", l(1))
                ' Position 2 is the adjustment line's movement ("E" or "S"). Nothing skips it,
                ' which lets a line give a unit price in position 3 without a movement, as the
                ' valued load does.
                If l.Length > 2 AndAlso l(2) IsNot Nothing Then Cargar(f.GridViewITEMS, "TM_ITEM", l(2))
                If l.Length > 3 Then Cargar(f.GridViewITEMS, "PUNIT", l(3))
                ' Commits the line; a False result means the row's validation refused it.
                Assert.True(f.GridViewITEMS.UpdateCurrentRow())
            Next
            ' The first button saves and closes. When the form refuses to save, for example a
            ' transfer to the same warehouse, it stays open.
            f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
            ' A form left open after the save attempt is closed with the second button, so the
            ' refusal message ends up in the returned texts and nothing waits.
            If Not f.IsDisposed Then f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(1))
            Finally
                ' Disposed in Finally so that a failing assert still leaves no open voucher, and
                ' the next access builds a new form.
                f.Dispose()
            End Try
            ' For a saved voucher this is one text, "COMPROBANTE <reference> GENERADO", so Split("
            ' "c)(1) on it yields the reference, e.g. "ENT-X-0001-00000001".
            Return r.Textos
        End Using
    End Function

    ''' <summary>A new stock voucher of this kind opened and left with F12 unsaved; the number it showed.</summary>
    Private Shared Function Abandonar(ByVal Tipo As String) As String
        ' Same globals as Emitir: the kind picks the voucher series, and new mode makes the form
        ' take a number as it opens.
        USR_VariablesGlobalesProyecto.TipoMovimiento = Tipo
        USR_VariablesGlobalesProyecto.ModoAddSimple = True
        Using r As New RespuestasDeMensajes()
            Dim f = Formularios.ComprobantesStock
            Try
                f.Show()
                ' Assigning to the function's name sets its result before the form is left; the
                ' text is the number the new voucher showed.
                Abandonar = f.txtNroComprobante.Text
                ' Leaving with F12 saves nothing; the tests then check what the abandoned number
                ' and draft did to the stored vouchers.
                Pulsar(f.BOTONERA, "(F12) Salir")
            Finally
                f.Dispose()
            End Try
        End Using
    End Function

    ''' <summary>Presses the button of a form's button bar that has this caption.</summary>
    Private Shared Sub Pulsar(ByVal Botonera As DevExpress.XtraEditors.ButtonEdit, ByVal Caption As String)
        ' First throws when no button has exactly this caption, so a renamed caption fails the
        ' test instead of silently clicking nothing.
        Botonera.PerformClick(Botonera.Properties.Buttons.Cast(Of DevExpress.XtraEditors.Controls.EditorButton).First(Function(b) b.Caption = Caption))
    End Sub

    ''' <summary>Runs a private handler of a form as its event would (the keys its KeyPreview takes).</summary>
    Private Shared Sub Tecla(ByVal Formulario As Form, ByVal Handler As String, ByVal Key As Keys)
        ' Finds the private instance handler by name and calls it with the form as sender and a
        ' KeyEventArgs for the key, as the form's key preview would. A renamed handler makes
        ' GetMethod return Nothing and the call fail. Exceptions thrown by the handler come back
        ' wrapped by Invoke.
        Formulario.GetType().GetMethod(Handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Formulario, {Formulario, New KeyEventArgs(Key)})
    End Sub

    ''' <summary>Panel Stock's "Entrada Stock" (a dialog) with its warehouse, filled and saved by
    ''' Accion as it opens; it must not stay open.</summary>
    Private Shared Sub EntradaStock(ByVal Deposito As Integer, ByVal Accion As Action(Of ComprobantesStock))
        ' AlAbrirse watches for the ComprobantesStock dialog that the panel's button opens with
        ' ShowDialog. When it appears, the warehouse is set and the grid's new-item row focused
        ' before the test's own steps run.
        Using r As New RespuestasDeMensajes(), d As New AlAbrirse(Of ComprobantesStock)(
                Sub(c)
                    c.GridLookUpEditDEP_ORIG.EditValue = Deposito
                    c.GridViewITEMS.FocusedRowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle
                    Accion(c)
                End Sub)
            Dim p = Formularios.PanelStock
            p.Show()
            ' The click blocks inside the dialog's modal loop; AlAbrirse's timer ticks in that
            ' loop, runs the steps above and lets the call return once the dialog closes.
            p.SimpleButton1.PerformClick()
            p.Dispose()
            ' Quedo is set when the dialog was still open about a second after the steps; the
            ' message texts are attached to explain why the save did not close it.
            Assert.False(d.Quedo, String.Join(" | ", r.Textos))
        End Using
    End Sub

    <Fact>
    Public Sub UnRepuestoNuevoSeDaDeAltaDesdeElComprobanteDeStock()
        SesionDePrueba.Iniciar()
        ' A new Ingreso voucher: the kind and new mode the form reads on load.
        USR_VariablesGlobalesProyecto.TipoMovimiento = "E"
        USR_VariablesGlobalesProyecto.ModoAddSimple = True
        Dim Nuevo As Object = Nothing
        ' The item dialog opened from the voucher's article lookup is filled with code, name, cost
        ' and reorder point and saved with F11.
        Using r As New RespuestasDeMensajes(), d As New AlAbrirse(Of AbmItemsInventario)(
                Sub(a)
                    a.txtCodArticulo.Text = "BUJ1"
                    a.txtArticulo.Text = "BUJIA"
                    a.txtPrecioCosto.EditValue = 20
                    a.txtPuntoPedido.EditValue = 5
                    Pulsar(a.BOTONERA, "(F11) Guardar y Cerrar")
                End Sub)
            Dim f = Formularios.ComprobantesStock
            Try
                f.Show()
                Dim v = f.GridViewITEMS
                v.FocusedRowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle
                ' The article column is found by its editor, the articles lookup repository item,
                ' rather than by field name.
                v.FocusedColumn = v.Columns.Cast(Of DevExpress.XtraGrid.Columns.GridColumn).First(Function(c) c.ColumnEdit Is f.RepositoryItemGridLookUpEditARTICULOS)
                v.ShowEditor()
                Dim Editor = CType(v.ActiveEditor, DevExpress.XtraEditors.ButtonEdit)
                ' The lookup's second button opens the new-item dialog modally; the click returns
                ' after AlAbrirse has filled and saved it.
                Editor.PerformClick(Editor.Properties.Buttons(1))
                ' Exactly one item dialog must have opened and closed by itself after saving.
                Assert.Equal(1, d.Veces)
                Assert.False(d.Quedo, String.Join(" | ", r.Textos))
                ' After the dialog closes, the lookup holds the id of the item just created; it is
                ' compared with the stored row below.
                Nuevo = v.ActiveEditor.EditValue
                ' The voucher itself is left unsaved; only the item is checked.
                Pulsar(f.BOTONERA, "(F12) Salir")
            Finally
                f.Dispose()
            End Try
        End Using
        Dim Fila = SesionDePrueba.Consultar("SELECT ID_ARTICULO, ARTICULO, KARDEX_B, PRECIO_COSTO, PUNTO_PEDIDO FROM [ARTICULOS] WHERE CODIGO='BUJ1'").Rows(0)
        Assert.Equal(CStr(Fila("ID_ARTICULO")), CStr(Nuevo))
        ' The screen stores the name with the "C-" prefix, so "BUJIA" becomes "C-BUJIA".
        Assert.Equal("C-BUJIA", Fila("ARTICULO"))
        ' An item created from a stock voucher is one that moves the kardex.
        Assert.True(CBool(Fila("KARDEX_B")))
        Assert.Equal(20D, CDec(Fila("PRECIO_COSTO")))
        Assert.Equal(5D, CDec(Fila("PUNTO_PEDIDO")))
    End Sub

    <Fact>
    Public Sub UnCodigoDeBarrasDesconocidoDaDeAltaElArticuloConElProveedorNA()
        SesionDePrueba.Iniciar()
        ' Turns on barcode entry, which the codes lookup's key handler consults; the Finally below
        ' turns it back off even when an assert fails.
        SesionDePrueba.Consultar("UPDATE [PARAMETROS SISTEMA] SET VALOR='S' WHERE CODIGO='CODBARRAS'")
        USR_VariablesGlobalesProyecto.TipoMovimiento = "E"
        USR_VariablesGlobalesProyecto.ModoAddSimple = True
        Try
            Using r As New RespuestasDeMensajes(), d As New AlAbrirse(Of AbmArticulos)(
                    Sub(a)
                        ' The new-article dialog opens with the unknown code already filled in,
                        ' taken from the keys typed in the voucher.
                        Assert.Equal("779123", a.txtCodArticulo.Text)
                        a.txtArticulo.Text = "LAMPARA H4"
                        Pulsar(a.BOTONERA, "(F11) Guardar y Cerrar")
                    End Sub)
                Dim f = Formularios.ComprobantesStock
                Try
                    f.Show()
                    ' The digits are passed one by one to the codes lookup's KeyDown handler and
                    ' Enter ends the code; an unknown code then opens the new-article dialog.
                    For Each k In {Keys.D7, Keys.D7, Keys.D9, Keys.D1, Keys.D2, Keys.D3, Keys.Enter}
                        Tecla(f, "RepositoryItemGridLookUpEditCODIGOS_KeyDown", k)
                    Next
                    ' One article dialog opened, and it closed by itself once saved.
                    Assert.Equal(1, d.Veces)
                    Assert.False(d.Quedo, String.Join(" | ", r.Textos))
                    Pulsar(f.BOTONERA, "(F12) Salir")
                Finally
                    f.Dispose()
                End Try
            End Using
        Finally
            SesionDePrueba.Consultar("UPDATE [PARAMETROS SISTEMA] SET VALOR='N' WHERE CODIGO='CODBARRAS'")
        End Try
        ' The stored article is joined to the entity of its supplier id, to read which supplier
        ' the dialog assigned.
        Dim Fila = SesionDePrueba.Consultar("SELECT a.ARTICULO, e.ENTIDAD FROM [ARTICULOS] a JOIN [ENTIDADES] e ON e.ID_ENTIDAD = a.ID_PROVEEDOR WHERE a.CODIGO='779123'").Rows(0)
        Assert.Equal("C-LAMPARA H4", Fila(0))
        ' An article created from an unknown barcode gets the supplier named "N/A".
        Assert.Equal("N/A", Fila(1))
    End Sub

    <Fact>
    Public Sub LaListaDeArticulosFiltraPorTipoYAbreCadaItemEnLaPantallaDeSuTipo()
        SesionDePrueba.Iniciar()
        ' An ordinary item (subrubro 1) that the type filter has to leave out.
        NuevoRepuesto("FIL1", 5D)
        ' A second item with subrubro 2 and no prices; its name carries an "R-" prefix instead of
        ' "C-".
        SesionDePrueba.Consultar("INSERT INTO [ARTICULOS] (CODIGO, ARTICULO, DESCRIPCION, ID_RUBRO, ID_SR, ID_MARCA, ID_MODELO, ID_MONEDA, ID_UM, ID_UT, ID_TI, ID_PROVEEDOR, ID_CCC, KARDEX_B, BAJA_B) " &
                                 "VALUES ('MO1', 'R-CAMBIO DE ACEITE', 'CAMBIO DE ACEITE', 1, 2, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0)")
        SesionDePrueba.Consultar("UPDATE [ARTICULOS] SET ID_CC=1 WHERE CODIGO='MO1'")
        ' The workstation's ids, which LoginAccess reads from config.ini; the grid's edit locks the row with them.
        USR_VariablesGlobalesProyecto.PIDC = "527A3B02"
        USR_VariablesGlobalesProyecto.PIDS = "03A2"
        ' The tree's "Articulos" (PantallaPrincipal.ARBOL_MENU_ACTUALIZA_NODO).
        USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA ARTICULOS]"
        ' Not new mode: the grid opens existing records for editing.
        USR_VariablesGlobalesProyecto.ModoAddSimple = False
        ' With grid filters on, the panel shows the articles filter form, whose type option is set
        ' below.
        USR_VariablesGlobalesProyecto.FiltrosGrilla = True
        USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Articulos"
        Dim g = Formularios.GrillaPanel
        Try
            Using r As New RespuestasDeMensajes()
                g.Show()
                ' Choosing the second type option refilters the panel's grid, so only the
                ' subrubro-2 item is left.
                Formularios.FiltroGrillaArticulos.RadioGroupTIPO_ITEM.SelectedIndex = 1
                ' Cell values are read for every row handle up to RowCount, and Nothing values are
                ' dropped before comparing.
                Dim Filas = Enumerable.Range(0, g.GridView1.RowCount).Select(Function(h) g.GridView1.GetRowCellValue(h, "ARTICULO")).Where(Function(x) x IsNot Nothing).ToArray()
                Assert.Equal({"R-CAMBIO DE ACEITE"}, Filas)
                ' Handle 0 is the only row left after filtering, the item to open.
                g.GridView1.FocusedRowHandle = 0
                Using d As New AlAbrirse(Of AbmItemsManoDeObra)(
                        Sub(a)
                            a.txtArticulo.Text = "CAMBIO DE FILTRO"
                            Pulsar(a.BOTONERA, "(F11) Guardar y Cerrar")
                        End Sub)
                    ' The panel's private handler for opening the focused record is called by
                    ' reflection; for this item it opens AbmItemsManoDeObra, which the AlAbrirse
                    ' above fills and saves.
                    GetType(GrillaPanel).GetMethod("GESTIONAR_REGISTRO", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, Nothing)
                    Assert.Equal(1, d.Veces)
                    Assert.False(d.Quedo, String.Join(" | ", r.Textos))
                End Using
                ' Filtering, opening and saving showed no message box.
                Assert.Empty(r.Textos)
            End Using
        Finally
            g.Dispose()
        End Try
        ' The rename is stored with the "R-" prefix the screen adds, so "CAMBIO DE FILTRO" becomes
        ' "R-CAMBIO DE FILTRO".
        Assert.Equal(1, SesionDePrueba.Consultar("SELECT * FROM [ARTICULOS] WHERE CODIGO='MO1' AND ARTICULO='R-CAMBIO DE FILTRO'").Rows.Count)
    End Sub

    <Fact>
    Public Sub LosTablerosAbrenLaPantallaDeCadaBotonYUnComprobanteAbandonadoNoQueda()
        SesionDePrueba.Iniciar()
        ' The voucher count before, to show the two abandoned vouchers add no row.
        Dim Antes = SesionDePrueba.Consultar("SELECT * FROM [CS]").Rows.Count
        Dim Titulos As New List(Of String)
        ' Each voucher dialog the panel opens records its title and is left with F12.
        Using r As New RespuestasDeMensajes(), d As New AlAbrirse(Of ComprobantesStock)(
                Sub(c)
                    Titulos.Add(c.Text)
                    Pulsar(c.BOTONERA, "(F12) Salir")
                End Sub)
            Dim p = Formularios.PanelStock
            p.Show()
            ' The two buttons open an Ingreso and an Egreso in that order, as the titles below
            ' check.
            p.SimpleButton1.PerformClick()
            p.SimpleButton13.PerformClick()
            p.Dispose()
            Assert.False(d.Quedo)
        End Using
        Assert.Equal({"Ingreso de Stock - NUEVO", "Egreso de Stock - NUEVO"}, Titulos)
        Assert.Equal(Antes, SesionDePrueba.Consultar("SELECT * FROM [CS]").Rows.Count)

        ' Compras' "Consulta Comprobantes" is the ribbon's, for purchases.
        LanraTro.My.MyProject.Forms.ConsultaComprobantes2 = Nothing
        Dim Proveedor As Boolean
        Using r As New RespuestasDeMensajes(), d As New AlAbrirse(Of ConsultaComprobantes2)(
                Sub(c)
                    ' The flag is read when the dialog opens, because the panel's button sets it
                    ' before showing the form.
                    Proveedor = USR_VariablesGlobalesProyecto.EsProveedor
                    ' The exit click is posted to the dialog's message queue, so it runs after
                    ' this tick returns rather than inside the timer handler.
                    c.BeginInvoke(New MethodInvoker(Sub() Pulsar(c.BOTONERA, "(F12) Salir")))
                End Sub)
            Dim p = Formularios.PanelCompras
            p.Show()
            p.btnPresupuestos.PerformClick()
            p.Dispose()
            Assert.Equal(1, d.Veces)
            Assert.False(d.Quedo)
        End Using
        ' The purchases panel opens the consultation in supplier mode.
        Assert.True(Proveedor)
    End Sub

    <Fact>
    Public Sub UnDepositoSeModificaYSeEliminaDesdeSuListaYSigueHabilitado()
        SesionDePrueba.Iniciar()
        ' The grid's edit locks the row with these workstation ids, as in the articles list test.
        USR_VariablesGlobalesProyecto.PIDC = "527A3B02"
        USR_VariablesGlobalesProyecto.PIDS = "03A2"
        ' Two warehouses: one to edit and one to delete.
        Dim Modificado = NuevoDeposito("D91")
        Dim Borrado = NuevoDeposito("D92")
        ' The tree's "Depósitos".
        USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA DEPOSITOS] ORDER BY CODIGO"
        USR_VariablesGlobalesProyecto.ModoAddSimple = False
        USR_VariablesGlobalesProyecto.FiltrosGrilla = False
        USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Depósitos"
        Dim g = Formularios.GrillaPanel
        Try
            ' Every box is answered with OK, which confirms the deletion below.
            Using r As New RespuestasDeMensajes(DialogResult.OK)
                g.Show()
                ' LocateByValue gives the handle of the row with that code; focusing it chooses
                ' the record to open.
                g.GridView1.FocusedRowHandle = g.GridView1.LocateByValue("CODIGO", "D91")
                Using d As New AlAbrirse(Of AbmDepositos)(
                        Sub(a)
                            a.txtNombre.Text = "DEPOSITO SUR"
                            ' The first button saves and closes the warehouse dialog.
                            a.BOTONERA.PerformClick(a.BOTONERA.Properties.Buttons(0))
                        End Sub)
                    ' The same private record handler as in the articles list test, here opening
                    ' AbmDepositos.
                    GetType(GrillaPanel).GetMethod("GESTIONAR_REGISTRO", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, Nothing)
                    Assert.Equal(1, d.Veces)
                    Assert.False(d.Quedo)
                End Using
                g.GridView1.FocusedRowHandle = g.GridView1.LocateByValue("CODIGO", "D92")
                ' Deletes the focused row after the confirmation box, which r answers with OK.
                g.ELIMINAR_FILA_ACTIVA()
                ' The program has no integrity check of its own for warehouses and says so.
                Assert.Equal({"Desea eliminar el registro D92 ?", "Falta control de integridad...."}, r.Textos)
            End Using
        Finally
            g.Dispose()
        End Try
        ' AbmDepositos saves its check box as CInt(Checked), -1; the warehouse stays in the lists of enabled ones.
        Assert.Equal("DEPOSITO SUR", SesionDePrueba.Consultar("SELECT DEPOSITO FROM [VISTA DEPOSITOS HABILITADOS] WHERE ID_DEPOSITO=@p0", Modificado).Rows(0)(0))
        ' The deleted warehouse's row is gone.
        Assert.Equal(0, SesionDePrueba.Consultar("SELECT * FROM [DEPOSITOS] WHERE ID_DEPOSITO=@p0", Borrado).Rows.Count)
    End Sub

    <Fact>
    Public Sub IngresoYEgresoDeStockMuevenLaExistenciaYElKardexDelDeposito()
        SesionDePrueba.Iniciar()
        ' A fresh warehouse and item, with stock 0.
        Dim Dep = NuevoDeposito("D01")
        Dim Art = NuevoRepuesto("TOR1", 10D)

        ' In 5, then out 2: each Emitir saves one voucher and returns its single message.
        Dim Ingreso = Emitir("E", Dep, {New Object() {Art, 5}})
        Dim Egreso = Emitir("S", Dep, {New Object() {Art, 2}})
        ' Each series has its own prefix and an eight-digit number: ENT for Ingreso, SAL for
        ' Egreso.
        Assert.Matches("^COMPROBANTE ENT-X-0001-\d{8} GENERADO$", Assert.Single(Ingreso))
        Assert.Matches("^COMPROBANTE SAL-X-0001-\d{8} GENERADO$", Assert.Single(Egreso))
        ' The reference is the second word of "COMPROBANTE <reference> GENERADO".
        Dim RefEgreso = Egreso(0).Split(" "c)(1)

        ' 0 + 5 - 2 = 3.
        Assert.Equal(3D, Existencia(Art))
        Dim k = SesionDePrueba.Consultar("SELECT TIPO, CANTIDAD, EXISTENCIA, ID_DEPOSITO, REFERENCIA FROM [KARDEX] WHERE ID_ARTICULO=@p0 ORDER BY ID_KARDEX", Art)
        Assert.Equal({"I", "E"}, k.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("TIPO"))).ToArray())
        ' EXISTENCIA is the running balance after each row: 5, then 5 - 2 = 3.
        Assert.Equal({5D, 3D}, k.Rows.Cast(Of DataRow).Select(Function(x) CDec(x("EXISTENCIA"))).ToArray())
        Assert.All(k.Rows.Cast(Of DataRow), Sub(x) Assert.Equal(Dep, CInt(x("ID_DEPOSITO"))))
        ' The Egreso's kardex row carries the voucher's reference.
        Assert.Equal(RefEgreso, k.Rows(1)("REFERENCIA"))
        ' The voucher keeps its item's movement, which the balance recomposition adds up.
        Assert.Equal("S", SesionDePrueba.Consultar("SELECT TM_ITEM FROM [VISTA CS ITEMS] WHERE REFERENCIA=@p0", RefEgreso).Rows(0)(0))
    End Sub

    ''' <summary>
    ''' Panel Stock's "Entrada Stock" with two lines, saved by its button while the second line's
    ''' quantity is still in its editor: the click takes the focus from the grid, which posts that
    ''' line, so both are stored.
    ''' </summary>
    <Fact>
    Public Sub UnIngresoGuardadoConLaUltimaLineaEnSuEditorGuardaTodasLasLineas()
        SesionDePrueba.Iniciar()
        ' Two items on one warehouse; only the second line is left in its editor.
        Dim Dep = NuevoDeposito("D43")
        Dim Primero = NuevoRepuesto("TOR43", 10D)
        Dim Segundo = NuevoRepuesto("TOR44", 10D)
        EntradaStock(Dep, Sub(c)
                              Dim v = c.GridViewITEMS
                              Cargar(v, "ID_ARTICULO", Primero)
                              Cargar(v, "CANTIDAD", 2)
                              ' The first line is committed explicitly.
                              Assert.True(v.UpdateCurrentRow())
                              ' A new row for the second line; its article is posted, but its
                              ' quantity is only put in the editor.
                              v.FocusedRowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle
                              Cargar(v, "ID_ARTICULO", Segundo)
                              v.FocusedColumn = v.Columns("CANTIDAD")
                              v.ShowEditor()
                              ' Value typed but not closed or posted.
                              v.ActiveEditor.EditValue = 3
                              ' The click's mouse-down gives the button the focus, then the click saves.
                              c.BOTONERA.Controls.OfType(Of Button)().First(Function(b) b.Text = "(F11) Guardar y Cerrar").Select()
                              Pulsar(c.BOTONERA, "(F11) Guardar y Cerrar")
                          End Sub)
        ' Both lines must be stored, with quantities 2 and 3.
        Dim Lineas = SesionDePrueba.Consultar("SELECT CANTIDAD FROM [CS ITEMS] WHERE ID_ARTICULO IN (@p0, @p1) ORDER BY ID_ARTICULO", Primero, Segundo)
        Assert.Equal({2D, 3D}, Lineas.Rows.Cast(Of DataRow).Select(Function(x) CDec(x("CANTIDAD"))).ToArray())
        ' The second line moved stock, so its quantity reached the save.
        Assert.Equal(3D, Existencia(Segundo))
    End Sub

    ''' <summary>
    ''' A quantity typed key by key into Entrada Stock's selected Cantidad cell, with no editor open:
    ''' the first key opens the editor with just that key, so every digit is kept.
    ''' </summary>
    <Fact>
    Public Sub UnaCantidadTecleadaEnSuCeldaGuardaTodosSusDigitos()
        SesionDePrueba.Iniciar()
        Dim Dep = NuevoDeposito("D45")
        Dim Art = NuevoRepuesto("TOR45", 10D)
        ' The keys go to the active window, which a window manager (run.sh's openbox) activates.
        Dim Gestor = Process.Start(New ProcessStartInfo("openbox") With {.UseShellExecute = False})
        ' Gives the window manager a second to start before the dialog opens.
        Threading.Thread.Sleep(1000)
        Try
            EntradaStock(Dep, Sub(c)
                                  Dim v = c.GridViewITEMS
                                  Cargar(v, "ID_ARTICULO", Art)
                                  ' Only the quantity column is focused; no editor is opened, so
                                  ' the first key has to open it.
                                  v.FocusedColumn = v.Columns("CANTIDAD")
                                  ' Its activation first, which gives the focus to the grid again.
                                  ComprobantesTests.Esperar(50)
                                  ' The grid gets the focus back after the dialog's activation, so
                                  ' the keys reach the focused cell.
                                  v.GridControl.Focus()
                                  For Each Digito In "12"
                                      ' SendWait sends each digit and waits until it has been
                                      ' processed, so the second key reaches the editor the first
                                      ' opened.
                                      SendKeys.SendWait(Digito)
                                  Next
                                  ' Saving with the editor still open must keep both digits.
                                  Pulsar(c.BOTONERA, "(F11) Guardar y Cerrar")
                              End Sub)
        Finally
            ' Asks the window manager to exit and waits for that command; the started process then
            ' gets up to five seconds to end.
            Process.Start("openbox", "--exit").WaitForExit()
            Gestor.WaitForExit(5000)
        End Try
        ' Both keys kept: "1" then "2" stored as 12.
        Assert.Equal(12D, CDec(SesionDePrueba.Consultar("SELECT CANTIDAD FROM [CS ITEMS] WHERE ID_ARTICULO=@p0", Art).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub TransferenciaPasaDeUnDepositoAOtroYNoAlMismo()
        SesionDePrueba.Iniciar()
        Dim Origen = NuevoDeposito("D11")
        Dim Destino = NuevoDeposito("D12")
        Dim Art = NuevoRepuesto("TOR11", 10D)
        ' 4 units in the origin warehouse before transferring.
        Emitir("E", Origen, {New Object() {Art, 4}})

        ' A transfer whose origin and destination are the same warehouse is refused with a message
        ' and the form is closed by Emitir.
        Dim Mismo = Emitir("T", Origen, {New Object() {Art, 1}}, Origen)
        Assert.Contains("El depósito de origen debe ser distinto al depósito destino.", Mismo)
        ' The refused transfer saved no voucher of kind T.
        Assert.Equal(0, SesionDePrueba.Consultar("SELECT * FROM [CS] WHERE TM='T'").Rows.Count)

        ' A valid transfer of 3 to the other warehouse.
        Emitir("T", Origen, {New Object() {Art, 3}}, Destino)
        ' The item's single total stays 4: 3 leave one warehouse and 3 enter the other.
        Assert.Equal(4D, Existencia(Art))
        Dim k = SesionDePrueba.Consultar("SELECT TIPO, ID_DEPOSITO FROM [KARDEX] WHERE ID_ARTICULO=@p0 AND REFERENCIA LIKE 'TRA%' ORDER BY ID_KARDEX", Art)
        Assert.Equal({"E:" & Origen, "I:" & Destino}, k.Rows.Cast(Of DataRow).Select(Function(x) x("TIPO") & ":" & x("ID_DEPOSITO")).ToArray())
    End Sub

    <Fact>
    Public Sub AjusteMueveCadaItemSegunSuMovimientoYLaCargaInicialValorizadaFijaElCosto()
        SesionDePrueba.Iniciar()
        Dim Dep = NuevoDeposito("D21")
        Dim Falta = NuevoRepuesto("TOR21", 10D)
        Dim Sobra = NuevoRepuesto("TOR22", 10D)

        ' A valued initial load: 10 units at 7.5 and 1 unit at 4, with no movement in position 2.
        Emitir("C", Dep, {New Object() {Falta, 10, Nothing, 7.5}, New Object() {Sobra, 1, Nothing, 4}}, Valorizado:=True)
        ' The valued load replaces the item's cost with its unit price, 10 → 7.5.
        Assert.Equal(7.5D, CDec(SesionDePrueba.Consultar("SELECT PRECIO_COSTO FROM [ARTICULOS] WHERE ID_ARTICULO=@p0", Falta).Rows(0)(0)))

        ' An adjustment moves each line by its own movement: 2 out of the first item and 3 into
        ' the second.
        Emitir("J", Dep, {New Object() {Falta, 2, "S"}, New Object() {Sobra, 3, "E"}})
        ' 10 - 2 = 8 for the line marked "S".
        Assert.Equal(8D, Existencia(Falta))
        ' 1 + 3 = 4 for the line marked "E".
        Assert.Equal(4D, Existencia(Sobra))
    End Sub

    <Fact>
    Public Sub AnularUnIngresoDevuelveLaExistenciaYNoSeAnulaDosVeces()
        SesionDePrueba.Iniciar()
        Dim Dep = NuevoDeposito("D31")
        Dim Art = NuevoRepuesto("TOR31", 10D)
        ' Reference of a 6-unit Ingreso, e.g. "ENT-X-0001-00000001".
        Dim Ref = Emitir("E", Dep, {New Object() {Art, 6}})(0).Split(" "c)(1)
        ' Split on "-" gives type, letter, book and number, so Partes(3) is the eight-digit
        ' number.
        Dim Partes = Ref.Split("-"c)

        ' The same voucher is cancelled twice: the first time must work, the second must be
        ' refused.
        For Each Vez In {1, 2}
            ' Yes answers the confirmation box.
            Using r As New RespuestasDeMensajes(DialogResult.Yes)
                Dim f = Formularios.AnularComprobanteStock
                f.Show()
                ' Type, book and number identify the voucher to cancel.
                f.ComboBoxEditTC.Text = "ENT"
                f.txtNroTalonario.Text = "0001"
                f.txtNroComprobante.Text = Partes(3)
                ' The first button cancels; if the form is still open afterwards, the second
                ' closes it, as in Emitir.
                f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
                If Not f.IsDisposed Then f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(1))
                f.Dispose()
                If Vez = 1 Then
                    ' First pass: the confirmation, then the success message, both naming the
                    ' reference.
                    Assert.Equal({"Confirma la anulación del comprobante " & Ref & " ?", "El comprobante " & Ref & " se anuló correctamente."}, r.Textos)
                Else
                    ' Second pass: refused, with no confirmation asked.
                    Assert.Equal({"El comprobante que desea anular ya se encuentra anulado."}, r.Textos)
                End If
            End Using
        Next

        ' 6 in and 6 back out by the cancellation = 0.
        Assert.Equal(0D, Existencia(Art))
        Assert.True(CBool(SesionDePrueba.Consultar("SELECT ANULADO_B FROM [CS] WHERE REFERENCIA=@p0", Ref).Rows(0)(0)))
        Dim k = SesionDePrueba.Consultar("SELECT TIPO, COMENTARIO FROM [KARDEX] WHERE ID_ARTICULO=@p0 ORDER BY ID_KARDEX", Art)
        ' Two kardex rows: the Ingreso and its cancellation. The refused second pass added none.
        Assert.Equal(2, k.Rows.Count)
        Assert.Equal("E", k.Rows(1)("TIPO"))
        ' The cancellation's row is an exit whose comment names the cancelled reference.
        Assert.Equal("Anulación " & Ref, k.Rows(1)("COMENTARIO"))
    End Sub
    <Fact>
    Public Sub RecomposicionDeSaldosDevuelveAlArticuloElSaldoDelKardex()
        SesionDePrueba.Iniciar()
        Dim Dep = NuevoDeposito("D41")
        Dim Art = NuevoRepuesto("TOR41", 10D)
        ' The kardex ends at 5.
        Emitir("E", Dep, {New Object() {Art, 5}})
        ' The item's total is set out of step with the kardex, 9 against 5.
        SesionDePrueba.Consultar("UPDATE [ARTICULOS] SET EXISTENCIA_REAL=9 WHERE ID_ARTICULO=@p0", Art)

        Using r As New RespuestasDeMensajes(DialogResult.Yes)
            Dim f = Formularios.RecomponerSaldosStock
            f.Show()
            ' Yes answers the confirmation; recomposition recomputes each item's total from its
            ' kardex.
            Pulsar(f.BOTONERA, "(F11) Aceptar y Cerrar")
            f.Dispose()
            Assert.Equal("Confirma recomposición de saldos de stock ?", r.Textos.First())
            ' Its list of items names this one with the kardex balance 5 and its stored name.
            Assert.Contains("Id Articulo " & Art & " > 5 C-TOR41", r.Textos)
            Assert.Equal("Recomposición procesada correctamente.", r.Textos.Last())
        End Using
        ' The total is back to the kardex balance, 5.
        Assert.Equal(5D, Existencia(Art))
    End Sub

    <Fact>
    Public Sub CargaDeMercaderiaImprimeUnaEtiquetaPorUnidadEnElPuertoDeLaZebraYSumaStock()
        SesionDePrueba.Iniciar()
        Dim Art = NuevoRepuesto("TOR51", 10D)
        ' Turns on label printing for the goods entry form.
        SesionDePrueba.Consultar("UPDATE [PARAMETROS SISTEMA] SET VALOR='S' WHERE CODIGO='ETQ_BARR'")
        ' A new folder per run, so the file that stands for the printer port starts empty.
        Dim Carpeta = Path.Combine(Path.GetTempPath(), "zebra" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Carpeta)
        Dim Puerto = Path.Combine(Carpeta, "lp0")
        ' The port is an empty file, and the config.ini next to it points PUERTO at it, so every
        ' label the form sends is appended there.
        File.WriteAllText(Puerto, "")
        File.WriteAllText(Path.Combine(Carpeta, "config.ini"), "[ZEBRA]" & vbLf & "PUERTO=" & Puerto & vbLf)
        Dim Programa = USR_VariablesGlobalesProyecto.PathPRG
        ' The program folder is redirected to the temporary one; the previous value is restored in
        ' Finally.
        USR_VariablesGlobalesProyecto.PathPRG = Carpeta & Path.DirectorySeparatorChar
        Try
            ' What PantallaPrincipal_Load reads: a company that is not CYLEBEX prints on the Zebra.
            USR_VariablesGlobalesProyecto.msEmpresa = USR_SQL.PARAMETRO_SISTEMA("RAZONSOCIAL")
            ' The item code the form opens with.
            USR_VariablesGlobalesProyecto.TextoNexo = "TOR51"
            Using r As New RespuestasDeMensajes()
                Dim f = Formularios.CargaDeMercaderia
                f.Show()
                ' Focusing the code box and then the quantity box takes the code box through its
                ' leave, which loads the item.
                f.txtCodArticulo.Focus()
                f.txtCantidad.Focus()
                f.txtCantidad.Text = "2"
                f.txtReferencia.Text = "REMITO 77"
                ' The entry is to add stock as well as print.
                f.CheckEditTocaStock.Checked = True
                ' F10 with quantity 2: two labels and 2 units into stock.
                Tecla(f, "CargaDeMercaderia_KeyDown", Keys.F10)
                ' F10 again, with no code entered since: nothing is printed or stocked.
                Tecla(f, "CargaDeMercaderia_KeyDown", Keys.F10)
                ' The button takes the same path as the key: one more label on the Zebra.
                f.txtCodArticulo.Text = "TOR51"
                f.txtCodArticulo.Focus()
                f.txtCantidad.Focus()
                ' One more label and one more unit, for a total of 3 labels and stock 3.
                Pulsar(f.BOTONERA, "F10 Emitir Etiqueta")
                f.Dispose()
                ' The whole run showed no message box.
                Assert.Empty(r.Textos)
            End Using
        Finally
            USR_VariablesGlobalesProyecto.PathPRG = Programa
        End Try

        Dim Zpl = File.ReadAllText(Puerto)
        ' Each label starts with "^XA", so splitting and subtracting one counts them: 2 + 1 = 3.
        Assert.Equal(3, Zpl.Split({"^XA"}, StringSplitOptions.None).Length - 1)
        Assert.Contains("^FDREMITO 77^FS", Zpl)
        Assert.Contains("^BCN, 40, Y, N, N^FDTOR51^FS", Zpl)
        Assert.Equal(3D, Existencia(Art))
        ' The stock added by the form is a kardex row with this comment.
        Assert.Equal("Carga de Mercadería", SesionDePrueba.Consultar("SELECT COMENTARIO FROM [KARDEX] WHERE ID_ARTICULO=@p0", Art).Rows(0)(0))
    End Sub

    <Fact>
    Public Sub UnComprobanteNuevoQueSeAbandonaNoTomaNiBorraUnoGuardadoDeOtraClase()
        SesionDePrueba.Iniciar()
        Dim Dep = NuevoDeposito("D81")
        Dim Art = NuevoRepuesto("TOR81", 10D)
        ' A saved adjustment of +4; its reference comes from the message.
        Dim Ajuste = Emitir("J", Dep, {New Object() {Art, 4, "E"}})(0).Split(" "c)(1)
        ' The adjustment's id, so that any voucher saved after it can be detected.
        Dim IdAjuste = CInt(SesionDePrueba.Consultar("SELECT ID_CS FROM [CS] WHERE REFERENCIA=@p0", Ajuste).Rows(0)(0))
        ' A new Ingreso (its number may be the saved AJU's) opened with its default depot and left unsaved.
        Abandonar("E")
        ' The abandoned Ingreso stored no voucher after the adjustment.
        Assert.Equal(0, SesionDePrueba.Consultar("SELECT * FROM [CS] WHERE ID_CS > @p0", IdAjuste).Rows.Count)
        ' The adjustment still has the type id it was saved with, so the abandoned form did not
        ' take over its row.
        Assert.Equal(24, CInt(SesionDePrueba.Consultar("SELECT ID_TC FROM [CS] WHERE REFERENCIA=@p0", Ajuste).Rows(0)(0)))
        ' Its line is intact, quantity 4.
        Assert.Equal(4D, CDec(SesionDePrueba.Consultar("SELECT CANTIDAD FROM [VISTA CS ITEMS] WHERE REFERENCIA=@p0", Ajuste).Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' A new Ingreso closed from its title bar with nothing saved stays open with its draft, so F11
    ''' then stores the voucher with its line.
    ''' </summary>
    <Fact>
    Public Sub UnComprobanteNuevoCerradoDesdeSuBarraDeTituloQuedaAbiertoYSeGuarda()
        SesionDePrueba.Iniciar()
        Dim Dep = NuevoDeposito("D82")
        Dim Art = NuevoRepuesto("TOR82", 10D)
        EntradaStock(Dep, Sub(c)
                              ' Closing from code, as the title bar would, with a new voucher not
                              ' yet saved.
                              c.Close()
                              ' The form refuses to close, so the draft is still there.
                              Assert.True(c.Visible)
                              Cargar(c.GridViewITEMS, "ID_ARTICULO", Art)
                              Cargar(c.GridViewITEMS, "CANTIDAD", 6)
                              ' The line is committed, and F11 then stores the voucher with it.
                              Assert.True(c.GridViewITEMS.UpdateCurrentRow())
                              Pulsar(c.BOTONERA, "(F11) Guardar y Cerrar")
                          End Sub)
        ' The voucher saved after the refused close holds its line, quantity 6.
        Assert.Equal(6D, CDec(SesionDePrueba.Consultar("SELECT CANTIDAD FROM [VISTA CS ITEMS] WHERE ID_ARTICULO=@p0", Art).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub UnAjusteNuevoQueSeAbandonaDevuelveSuNumeroAlSiguiente()
        SesionDePrueba.Iniciar()
        ' The first abandoned adjustment gives its number back, so the second opening shows the
        ' same one.
        Assert.Equal(Abandonar("J"), Abandonar("J"))
    End Sub

    <Fact>
    Public Sub CargaDeMercaderiaEsUnaEntradaDelKardexQueLaRecomposicionConserva()
        SesionDePrueba.Iniciar()
        Dim Art = NuevoRepuesto("TOR52", 10D)
        ' Stock 10 from a voucher before the goods entry.
        Emitir("E", NuevoDeposito("D52"), {New Object() {Art, 10}})
        USR_VariablesGlobalesProyecto.msEmpresa = USR_SQL.PARAMETRO_SISTEMA("RAZONSOCIAL")
        USR_VariablesGlobalesProyecto.TextoNexo = "TOR52"
        ' Yes answers the recomposition's confirmation.
        Using r As New RespuestasDeMensajes(DialogResult.Yes)
            Dim f = Formularios.CargaDeMercaderia
            f.Show()
            f.txtCodArticulo.Focus()
            f.txtCantidad.Focus()
            f.txtCantidad.Text = "3"
            f.CheckEditTocaStock.Checked = True
            ' F10 with quantity 3 and stock checked: one kardex entry of 3.
            Tecla(f, "CargaDeMercaderia_KeyDown", Keys.F10)
            f.Dispose()
            Dim g = Formularios.RecomponerSaldosStock
            g.Show()
            ' Recomposition recomputes the total from the kardex, including the goods entry's row.
            Pulsar(g.BOTONERA, "(F11) Aceptar y Cerrar")
            g.Dispose()
        End Using
        ' 10 + 3 = 13 after recomposition, so the entry counted.
        Assert.Equal(13D, Existencia(Art))
        Dim k = SesionDePrueba.Consultar("SELECT TIPO, CANTIDAD, EXISTENCIA FROM [KARDEX] WHERE ID_ARTICULO=@p0 AND COMENTARIO='Carga de Mercadería'", Art).Rows(0)
        ' The goods entry's kardex row: type I, quantity 3 and running balance 10 + 3 = 13.
        Assert.Equal({"I", "3", "13"}, {CStr(k(0)), CDec(k(1)).ToString("0"), CDec(k(2)).ToString("0")})
    End Sub

    ''' <summary>Rows edited in the list are saved; an article of cost zero keeps its margin (no markup on nothing).</summary>
    <Fact>
    Public Sub AjusteDeArticulosEnListaGuardaLaFilaEditada()
        SesionDePrueba.Iniciar()
        ' Expected margins: for cost 10 and sale 12.5, (12.5 - 10) / 10 × 100 = 25; for cost 0 the
        ' margin stays 0.
        Dim Articulos = {New With {.Id = NuevoRepuesto("TOR61", 10D), .Margen = 25D}, New With {.Id = NuevoRepuesto("TOR63", 0D), .Margen = 0D}}
        For Each Art In Articulos
            ' Both items start at margin 0 with a cost date set.
            SesionDePrueba.Consultar("UPDATE [ARTICULOS] SET ULT_FECHA_COSTO='2024-01-02', MARGEN_UTILIDAD=0 WHERE ID_ARTICULO=@p0", Art.Id)
        Next
        Using r As New RespuestasDeMensajes()
            Dim f = Formularios.AjusteStockLista
            f.Show()
            Dim v = f.GridViewPARAMETROS
            For Each Art In Articulos
                ' Each row is found by its item id before it is edited.
                v.FocusedRowHandle = v.LocateByValue("ID_ARTICULO", Art.Id)
                Cargar(v, "EXISTENCIA_REAL", 7)
                Cargar(v, "PRECIO_VENTA", 12.5)
                ' Each edited row is committed, which the list saves.
                Assert.True(v.UpdateCurrentRow())
            Next
            f.Dispose()
            ' No message box was shown.
            Assert.Empty(r.Textos)
        End Using
        For Each Art In Articulos
            Dim a = SesionDePrueba.Consultar("SELECT EXISTENCIA_REAL, PRECIO_VENTA, MARGEN_UTILIDAD FROM [ARTICULOS] WHERE ID_ARTICULO=@p0", Art.Id).Rows(0)
            Assert.Equal(7D, CDec(a(0)))
            Assert.Equal(12.5D, CDec(a(1)))
            ' 25 for the item with cost 10, and 0 for the item with cost 0.
            Assert.Equal(Art.Margen, CDec(a(2)))
        Next
    End Sub

    ''' <summary>
    ''' The sale price typed in the list's grid: the real grid still holds the old price in the row
    ''' while it validates the editor's value, so the margin must come from the value typed.
    ''' </summary>
    <Fact>
    Public Sub AjusteDeArticulosEnListaCalculaElMargenConLaVentaTecleada()
        SesionDePrueba.Iniciar()
        Dim Art = NuevoRepuesto("TOR62", 10D)
        Using r As New RespuestasDeMensajes()
            Dim f = Formularios.AjusteStockLista
            Try
                f.Show()
                Dim v = f.GridViewPARAMETROS
                ' The item's row, with cost 10 and sale 10 still in it.
                v.FocusedRowHandle = v.LocateByValue("ID_ARTICULO", Art)
                ' The handler reads the focused column to know which field is being validated.
                v.FocusedColumn = v.Columns("PRECIO_VENTA")
                ' The private validating handler is called with the typed value 12.5 while the row
                ' still holds the old sale price of 10.
                f.GetType().GetMethod("GridViewPARAMETROS_ValidatingEditor", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {v, New DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs(12.5)})
                ' The margin comes from the typed value: (12.5 - 10) / 10 × 100 = 25; the old
                ' value would give 0.
                Assert.Equal(25D, CDec(v.GetRowCellValue(v.FocusedRowHandle, "MARGEN_UTILIDAD")))
            Finally
                f.Dispose()
            End Try
            Assert.Empty(r.Textos)
        End Using
    End Sub

    ''' <summary>An item published on the web opens (AbmItemsInventario and AbmArticulos) with its stored web text.</summary>
    <Fact>
    Public Sub UnArticuloPublicadoAbreConSuTextoWeb()
        SesionDePrueba.Iniciar()
        Dim Art = NuevoRepuesto("WEB1", 10D)
        ' Marks the item as published, with web text and a publication date.
        SesionDePrueba.Consultar("UPDATE [ARTICULOS] SET PUBLICAR_B=1, INFO_WEB='FILTRO ORIGINAL', FECHA_PUBLICACION='2024-01-02' WHERE ID_ARTICULO=@p0", Art)
        USR_VariablesGlobalesProyecto.ModoAddSimple = False
        ' The forms load the record whose id is in this global, as a string.
        USR_VariablesGlobalesProyecto.IdRegistroActual = Art.ToString()
        Using r As New RespuestasDeMensajes()
            ' Both item forms are opened on the same record in turn.
            For Each f In New Form() {Formularios.AbmItemsInventario, Formularios.AbmArticulos}
                f.Show()
                ' Controls.Find searches nested controls, so the web text box is found wherever it
                ' sits in each form.
                Assert.Equal("FILTRO ORIGINAL", f.Controls.Find("txtInfoWeb", True)(0).Text)
                f.Dispose()
            Next
            Assert.Empty(r.Textos)
        End Using
    End Sub

    <Fact>
    Public Sub AjusteDePreciosAumentaElCostoDeLosArticulosACambiarYRehaceLaVentaConSuMargen()
        SesionDePrueba.Iniciar()
        Dim Cambiar = NuevoRepuesto("TOR71", 100D)
        Dim Otro = NuevoRepuesto("TOR72", 100D)
        ' The item to change is given margin 30 and the subrubro named CAMBIAR.
        SesionDePrueba.Consultar("UPDATE [ARTICULOS] SET MARGEN_UTILIDAD=30, ID_SR=(SELECT ID_SR FROM [SUBRUBROS] WHERE SR='CAMBIAR') WHERE ID_ARTICULO=@p0", Cambiar)
        ' The other item goes in the subrubro named REPARAR and must stay unchanged.
        SesionDePrueba.Consultar("UPDATE [ARTICULOS] SET ID_SR=(SELECT ID_SR FROM [SUBRUBROS] WHERE SR='REPARAR') WHERE ID_ARTICULO=@p0", Otro)

        Using r As New RespuestasDeMensajes()
            Dim f = Formularios.AjusteListaPrecios
            f.Show()
            ' Applying with nothing entered is refused with one message, and the form stays open.
            Pulsar(f.BOTONERA, "(F11) Aplicar Ajuste")
            Assert.Equal({"Debe ingresar al menos un valor."}, r.Textos)
            ' The first option with 10: costs go up by ten percent.
            f.RadioGroup1.SelectedIndex = 0
            f.txtPorcentaje.EditValue = 10
            Pulsar(f.BOTONERA, "(F11) Aplicar Ajuste")
            ' A successful apply closes and disposes the form.
            Assert.True(f.IsDisposed)
        End Using
        Dim a = SesionDePrueba.Consultar("SELECT PRECIO_COSTO, PRECIO_VENTA FROM [ARTICULOS] WHERE ID_ARTICULO=@p0", Cambiar).Rows(0)
        ' Cost 100 × 1.10 = 110, and sale 110 × 1.30 = 143 with the margin of 30.
        Assert.Equal({110D, 143D}, {CDec(a(0)), CDec(a(1))})
        ' The REPARAR item keeps its cost of 100.
        Assert.Equal(100D, CDec(SesionDePrueba.Consultar("SELECT PRECIO_COSTO FROM [ARTICULOS] WHERE ID_ARTICULO=@p0", Otro).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub ListaDePreciosGuardaNombreYDescuentoYRechazaUnDescuentoNegativo()
        SesionDePrueba.Iniciar()
        Using r As New RespuestasDeMensajes()
            Dim f = Formularios.ListaDePrecios
            f.Show()
            Dim v = f.GridViewLISTAS
            ' List number "2" is the row edited.
            v.FocusedRowHandle = v.LocateByValue("NRO", "2")
            Cargar(v, "DESCUENTO", -1)
            ' A negative discount is refused at row level, and the row stays uncommitted.
            Assert.False(v.UpdateCurrentRow())
            ' The refusal is shown as an error on the discount column.
            Assert.Equal("Debe ingresar al menos un valor positivo.", v.GetColumnError(v.Columns("DESCUENTO")))
            Cargar(v, "LP", "Mayorista")
            Cargar(v, "DESCUENTO", 15)
            ' With a name and a positive discount, the row commits.
            Assert.True(v.UpdateCurrentRow())
            Pulsar(f.BOTONERA, "(F12) Salir")
            Assert.Empty(r.Textos)
        End Using
        ' The name and discount were stored.
        Dim l = SesionDePrueba.Consultar("SELECT LP, DESCUENTO FROM [LISTA PRECIOS] WHERE NRO='2'").Rows(0)
        Assert.Equal("Mayorista", l(0))
        Assert.Equal(15D, CDec(l(1)))
    End Sub
End Class

''' <summary>
''' Acts on the dialog of type T that the program's code opens with ShowDialog while the test runs,
''' as the user would (fills it and presses its buttons); counts the times it opened.
''' </summary>
Friend Class AlAbrirse(Of T As Form)
    Implements IDisposable

    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread whenever a message loop runs, including the
    ''' modal loop of a ShowDialog call, so it can act while the test is blocked inside that call.
    ''' </summary>
    Private WithEvents Reloj As New System.Windows.Forms.Timer With {.Interval = 50}
    Private ReadOnly Accion As Action(Of T)
    ''' <summary>
    ''' Dialogs already handled, so a dialog that stays open is not acted on a second time.
    ''' </summary>
    Private ReadOnly Vistos As New List(Of Form)
    ''' <summary>
    ''' How many dialogs of type T were acted on.
    ''' </summary>
    Friend Veces As Integer
    ''' <summary>
    ''' Set when a dialog was still open after the wait below and had to be disposed.
    ''' </summary>
    Friend Quedo As Boolean

    Friend Sub New(ByVal Accion As Action(Of T))
        Me.Accion = Accion
        ' Starts at construction, so the dialog is caught however soon after the Using block
        ' begins it opens.
        Reloj.Start()
    End Sub

    ''' <summary>
    ''' The dialog last acted on, watched until it closes.
    ''' </summary>
    Private Pendiente As Form
    ''' <summary>
    ''' Ticks since the action on Pendiente; more than 20 at 50 ms is about a second.
    ''' </summary>
    Private Espera As Integer

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        ' A dialog that stays open after its part is done would wait for a user forever.
        If Pendiente IsNot Nothing Then
            Espera += 1
            ' A dialog closed by its action releases the watch.
            If Pendiente.IsDisposed OrElse Not Pendiente.Visible Then
                Pendiente = Nothing
            ElseIf Espera > 20 Then
                ' Still open after 21 ticks: it is marked and disposed, which ends its ShowDialog
                ' so the test does not hang.
                Quedo = True
                Pendiente.Dispose()
                Pendiente = Nothing
            End If
            ' No new dialog is looked for while one is being watched.
            Return
        End If
        For Each f As Form In Application.OpenForms
            ' Only a visible modal dialog of type T not handled before is acted on.
            If TypeOf f Is T AndAlso f.Visible AndAlso f.Modal AndAlso Not Vistos.Contains(f) Then
                Vistos.Add(f)
                Veces += 1
                ' Stopped while the action runs: message boxes or dialogs opened by the action run
                ' their own loops, and a tick there would otherwise re-enter this handler.
                Reloj.Stop()
                ' Runs the test's steps on the dialog.
                Accion(CType(f, T))
                Pendiente = f
                Espera = 0
                Reloj.Start()
                ' Stops the scan after one dialog, because the action may have opened or closed
                ' forms while OpenForms was being enumerated.
                Exit For
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing the timer stops the ticks; Veces and Quedo stay readable after the Using
        ' block.
        Reloj.Dispose()
    End Sub
End Class
