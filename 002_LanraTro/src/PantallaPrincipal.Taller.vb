' Handles the main window's menu clicks for the workshop modules: vehicles, budgets, work orders,
' delivery notes, item lists, repair packages, current accounts, debit/credit notices and assorted
' tools. List handlers fill shared fields (TituloVentana, VistaSQL, NombreTablaGrillaPanel,
' ModoAddSimple, FiltrosGrilla, sometimes EsProveedor), then call ACTUALIZAR_GRILLA_PANEL and
' POSICIONAR_NODO, then enable the matching delete button from the grid's row count and preset the
' filter panel. Dialog handlers set mode flags, show a modal form and dispose it, so the next use
' of the default instance gets a new form. Each delete handler acts only when
' NombreTablaGrillaPanel names its own list.
#Region "libreria"
Imports System
Imports System.Text
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
#End Region

Partial Public Class PantallaPrincipal
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Clients"

    ''' <summary>
    ''' Deletes the active grid row only while the vehicles list is the one loaded, so this button
    ''' cannot remove a row from another list; no permission check is made here.
    ''' </summary>
    Private Sub btnDelVehiculo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDelVehiculo.ItemClick
        If NombreTablaGrillaPanel = "Vehículos" Then
            Call GrillaPanel.ELIMINAR_FILA_ACTIVA()
        End If
    End Sub

#End Region

#Region "VE Presupuestos"

    ''' <summary>
    ''' Opens the budget dialog in add mode. If the dialog leaves IdPreDuplicado set to something
    ''' other than "-1", the budget is opened a second time in edit mode on that id. The budget grid
    ''' is then refreshed only if it is the list on screen.
    ''' </summary>
    Private Sub btnAddPre_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddPre.ItemClick
        If AUTORIZAR_PERMISO("VE_ADD_PRE") = True Then
            ' ModoAddSimple and EsProveedor are shared fields, so they are set before ShowDialog
            ' to be in place when the dialog runs.
            ModoAddSimple = True
            EsProveedor = False
            Presupuestos.ShowDialog()
            ' Disposing the default instance makes the next Presupuestos reference below create a
            ' new form instead of reusing the closed one.
            Presupuestos.Dispose()
            If IdPreDuplicado <> "-1" Then
                ModoAddSimple = False
                EsProveedor = False
                ' The second opening is in edit mode (ModoAddSimple False) and targets the id held
                ' in IdPreDuplicado.
                IdRegistroActual = IdPreDuplicado
                Presupuestos.ShowDialog()
                Presupuestos.Dispose()
            End If
            ' Other lists are left untouched; refreshing them would replace whatever the user is
            ' viewing.
            If NombreTablaGrillaPanel = "Presupuestos" Then ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
        Else
            XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Loads every budget into the shared grid panel. Field assignments come first because
    ''' ACTUALIZAR_GRILLA_PANEL and the filter panel run after them.
    ''' </summary>
    Private Sub btnPresupuestos_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPresupuestos.ItemClick
        TituloVentana = "Presupuestos - Todos"
        VistaSQL = "SELECT * FROM [VISTA PRE]"
        ModoAddSimple = False
        NombreTablaGrillaPanel = "Presupuestos"
        EsProveedor = False
        FiltrosGrilla = True

        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
        POSICIONAR_NODO("Presupuestos")

        ' This check must follow the refresh: the delete button is enabled only when the newly
        ' loaded list has at least one row, for example 0 rows leaves it disabled.
        If GrillaPanel.GridView1.RowCount > 0 Then
            btnDelPre.Enabled = True
        Else
            btnDelPre.Enabled = False
        End If

        ' Resetting IdPreDuplicado to "-1" means a later add in btnAddPre will not reopen a budget
        ' left over from an earlier duplication.
        IdPreDuplicado = "-1"
        FiltroGrillaPresupuestos.RadioGroup1.SelectedIndex = 0 'todos
        FiltroGrillaPresupuestos.RadioGroup2.SelectedIndex = 0 'todos
        FiltroGrillaPresupuestos.RadioGroup3.SelectedIndex = 2 'todos
        ' Runs only after all three radio groups are preset, so the query it builds starts from
        ' the "all" selections.
        FiltroGrillaPresupuestos.ARMAR_CONSULTA()

    End Sub

    ''' <summary>
    ''' Two gates apply: the loaded list must be the budgets list, and the VE_DEL_PRE permission
    ''' must be granted. When the list does not match, nothing happens and no message is shown.
    ''' </summary>
    Private Sub btnDelPre_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDelPre.ItemClick
        If NombreTablaGrillaPanel = "Presupuestos" Then
            If AUTORIZAR_PERMISO("VE_DEL_PRE") = True Then
                Call GrillaPanel.ELIMINAR_FILA_ACTIVA()
            Else
                XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

#End Region

#Region "VE OT"

    ''' <summary>
    ''' The same two-gate delete as budgets, keyed on the "Ot" list name and the VE_DEL_OT
    ''' permission. The "Vencimientos OT" list uses a different name, so this button does nothing
    ''' there.
    ''' </summary>
    Private Sub btnDelOT_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDelOT.ItemClick
        If NombreTablaGrillaPanel = "Ot" Then
            If AUTORIZAR_PERMISO("VE_DEL_OT") = True Then
                Call GrillaPanel.ELIMINAR_FILA_ACTIVA()
            Else
                XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the work order dialog in add mode. Unlike the budget and delivery note add handlers,
    ''' the grid is not refreshed afterwards.
    ''' </summary>
    Private Sub btnAddOT_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddOT.ItemClick
        If AUTORIZAR_PERMISO("VE_ADD_OT") = True Then
            ModoAddSimple = True
            EsProveedor = False
            OrdenTrabajo.ShowDialog()
            OrdenTrabajo.Dispose()
        Else
            XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Loads every work order. EsProveedor is set to True here, while the budget list sets it to
    ''' False.
    ''' </summary>
    Private Sub btnOT_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOT.ItemClick
        TituloVentana = "Ordenes de Trabajo - Todas"
        VistaSQL = "SELECT * FROM [VISTA OT]"
        ModoAddSimple = False
        NombreTablaGrillaPanel = "Ot"
        EsProveedor = True
        FiltrosGrilla = True

        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
        POSICIONAR_NODO("Ot")

        ' Enables the delete button from the row count of the list just loaded, so it follows the
        ' refresh.
        If GrillaPanel.GridView1.RowCount > 0 Then
            btnDelOT.Enabled = True
        Else
            btnDelOT.Enabled = False
        End If


        ' Presets the order filters to their "all" options (index 3 on RadioGroup4) before
        ' ARMAR_CONSULTA builds the query from them.
        FiltroGrillaOrdenes.RadioGroup1.SelectedIndex = 0 'todos
        FiltroGrillaOrdenes.RadioGroup2.SelectedIndex = 0 'todos
        FiltroGrillaOrdenes.RadioGroup4.SelectedIndex = 3 'TODAS
        FiltroGrillaOrdenes.ARMAR_CONSULTA()

    End Sub


#End Region

#Region "VARIOS"
    Public Sub btnReportesFiscales_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReportesFiscales.ItemClick
        ReportesFiscales.ShowDialog()
        ReportesFiscales.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the appointments panel in the menu tree and puts the cursor in its search box.
    ''' </summary>
    Private Sub btnTurnos_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTurnos.ItemClick
        TurnosViaPre = False 'si pasa por aca, no tiene seteado el valor uno para pasar directamente en modo turnos

        MOSTRAR_FORM("PanelTurnos")
        POSICIONAR_NODO("Turnos")

        PanelTurnos.txtCriterio.Select()
    End Sub

#End Region

#Region "General"

    ''' <summary>
    ''' Keeps the licence banner panel and label as wide as the window at every resize.
    ''' </summary>
    Private Sub PantallaPrincipal_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        'accion para licencia
        PanelControlLICENCIA.Width = Me.Width
        LabelControlLICENCIA.Width = Me.Width
    End Sub

#End Region

#Region "Admin Facturacion"

    ''' <summary>
    ''' Opens manual voucher entry only when the VE_ADD_FAC permission is granted. Otherwise the
    ''' same warning as the other gated actions is shown.
    ''' </summary>
    Private Sub btnFacManual_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFacManual.ItemClick
        If AUTORIZAR_PERMISO("VE_ADD_FAC") = True Then
            IngresoComprobanteManual.ShowDialog()
            IngresoComprobanteManual.Dispose()
        Else
            XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

#End Region

#Region "Admin Cuenta corriente"
    ''' <summary>
    ''' The pending balances dialog serves both sides. The customer and supplier entries differ only
    ''' in the EsProveedor value set before it opens.
    ''' </summary>
    Private Sub btnSaldosPendientes_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSaldosPendientes.ItemClick
        EsProveedor = False
        SaldosPendientes.ShowDialog()
        SaldosPendientes.Dispose()
    End Sub

    Private Sub btnSaldosPendientesProv_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSaldosPendientesProv.ItemClick
        EsProveedor = True
        SaldosPendientes.ShowDialog()
        SaldosPendientes.Dispose()
    End Sub

#End Region

#Region "Informes"

    ''' <summary>
    ''' Lists pending spare parts ordered by the OT column. FiltrosGrilla is not changed here, so
    ''' the value left by the previous list stays in effect.
    ''' </summary>
    Private Sub btnRepPend_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRepPend.ItemClick
        TituloVentana = "Repuestos Pendientes - Todos"
        VistaSQL = "SELECT * FROM [VISTA REPUESTOS PENDIENTES] ORDER BY OT"
        ModoAddSimple = False
        NombreTablaGrillaPanel = "Repuestos Pendientes"

        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)

        POSICIONAR_NODO("Repuestos Pendientes")

    End Sub

    ''' <summary>
    ''' Opens the RepuestosWeb dialog modally and disposes it afterwards.
    ''' </summary>
    Private Sub btnRepTallAsoc_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRepTallAsoc.ItemClick
        RepuestosWeb.ShowDialog()
        RepuestosWeb.Dispose()
    End Sub

#End Region


#Region "Soporte"

    Private Sub btnSoporteOperativo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSoporteOperativo.ItemClick
        ' Opens the fixed operational support address through ABRIR_DIRECCION.
        ABRIR_DIRECCION("http://soporte.example/operativo")
    End Sub

#End Region

#Region "Credito DEbito AD"
    ''' <summary>
    ''' The four notice handlers share the AvisoDebitoCredito dialog and differ only in two flags.
    ''' This one sets customer credit (mbAvisoDebito False, EsProveedor False); debit sets
    ''' mbAvisoDebito True; the purchase variants set EsProveedor True. EnNegro is always False.
    ''' </summary>
    Public Sub btnAvisoCredito_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAvisoCredito.ItemClick
        ModoAddSimple = True
        mbAvisoDebito = False
        EsProveedor = False 'indica a cliente o proveedor
        EnNegro = False

        AvisoDebitoCredito.ShowDialog()
        AvisoDebitoCredito.Dispose()
    End Sub

    Public Sub btnAvisoDebito_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAvisoDebito.ItemClick
        ModoAddSimple = True
        mbAvisoDebito = True
        EsProveedor = False 'indica a cliente o proveedor
        EnNegro = False

        AvisoDebitoCredito.ShowDialog()
        AvisoDebitoCredito.Dispose()
    End Sub

    ''' <summary>
    ''' Supplier debit notice: mbAvisoDebito True with EsProveedor True.
    ''' </summary>
    Public Sub btnAvisoDebitoCompras_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAvisoDebitoCompras.ItemClick
        ModoAddSimple = True
        mbAvisoDebito = True
        EsProveedor = True 'indica a proveedoro
        EnNegro = False

        AvisoDebitoCredito.ShowDialog()
        AvisoDebitoCredito.Dispose()
    End Sub

    ''' <summary>
    ''' Supplier credit notice: mbAvisoDebito False with EsProveedor True.
    ''' </summary>
    Public Sub btnAvisoCreditoCompras_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAvisoCreditoCompras.ItemClick
        ModoAddSimple = True
        mbAvisoDebito = False
        EsProveedor = True 'indica a proveedor
        EnNegro = False

        AvisoDebitoCredito.ShowDialog()
        AvisoDebitoCredito.Dispose()
    End Sub



#End Region

#Region "Importar Padrón"
    Private Sub btnImportarPadron_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnImportarPadron.ItemClick
    End Sub

#End Region


#Region "VenPend"
    ''' <summary>
    ''' Lists only open work orders, soonest due first. A row with ANULADA_B 0 and CERRADA_B 1 is
    ''' excluded, and only rows whose two flags both differ from 1 appear. EsProveedor and the
    ''' delete buttons are not changed.
    ''' </summary>
    Private Sub btnVencimOT_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnVencimOT.ItemClick
        TituloVentana = "Ordenes Pendientes - Todas"
        VistaSQL = "SELECT * FROM [VISTA OT] WHERE ANULADA_B <> 1 AND CERRADA_B <> 1 ORDER BY FECHA_VENC"
        ModoAddSimple = False
        FiltrosGrilla = True

        ' The list name "Vencimientos OT" is not the "Ot" checked by btnDelOT_ItemClick, so work
        ' orders cannot be deleted from this view.
        NombreTablaGrillaPanel = "Vencimientos OT"
        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
        POSICIONAR_NODO("Control Vencimientos OT")
    End Sub

    ''' <summary>
    ''' Rechecks the licence, then refreshes the ping state, in that order.
    ''' </summary>
    Private Sub SimpleButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        CONTROL_LICENCIA()
        Refrescar_Ping()

    End Sub
#End Region


    ''' <summary>
    ''' Reads key CAE in section FE of config.ini in the program folder, with an empty default, and
    ''' shows it in a message box.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        Dim sPath As String

        sPath = PathPRG & "config.ini"
        Dim rI As New KRN_INI.ArchivosIni(sPath)

        MsgBox(rI.GetString("FE", "CAE", ""))

        rI = Nothing

    End Sub

#Region "TESTING"
    Private Sub btnTesting_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTesting.ItemClick

        ' SETEO_FOTOS_WELLALIN runs only when the typed value matches. Any other input, including
        ' Cancel, does nothing.
        Dim sVal As String = InputBox("Pass:", "Validación", "0")
        If sVal = "CLAVE_PRUEBAS_PLACEHOLDER" Then

            SETEO_FOTOS_WELLALIN()
            Return

        End If

    End Sub

#End Region


#Region "Movimientos de Stock"
    ''' <summary>
    ''' Selects the stock movements node and then refreshes that same node.
    ''' </summary>
    Private Sub btnMovStock_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMovStock.ItemClick
        POSICIONAR_NODO("Movimientos Stock")
        ARBOL_MENU_ACTUALIZA_NODO("Movimientos Stock")
    End Sub

#End Region

#Region "Ajuste Precios"
    Private Sub btnAjustePrecios_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAjustePrecios.ItemClick
        AjusteListaPrecios.ShowDialog()
        AjusteListaPrecios.Dispose()
    End Sub

#End Region


#Region "Movimiento de Cajas"
    Private Sub btnMovCajas_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMovCajas.ItemClick
        MovCajas.ShowDialog()
        MovCajas.Dispose()
    End Sub

#End Region

#Region "cobro pagos"
    ''' <summary>
    ''' Opens a new payment order for a supplier. IdRegistroActual is set to -1 before the dialog
    ''' opens, together with add mode and EsProveedor True.
    ''' </summary>
    Public Sub btnCobroProveedores_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCobroProveedores.ItemClick

        ModoAddSimple = True
        EsProveedor = True
        EnNegro = False
        IdRegistroActual = -1
        OrdenDePago.ShowDialog()
        OrdenDePago.Dispose()
    End Sub

    ''' <summary>
    ''' Bound to two buttons (btnRecibosVentas and btnRecibo). Opens a new customer receipt in add
    ''' mode with IdRegistroActual set to -1.
    ''' </summary>
    Public Sub btnRecibosVentas_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRecibosVentas.ItemClick, btnRecibo.ItemClick

        ModoAddSimple = True
        EsProveedor = False
        EnNegro = False
        IdRegistroActual = -1
        Recibos.ShowDialog()
        Recibos.Dispose()
    End Sub
#End Region




#Region "Variacin taller"
    ''' <summary>
    ''' Shows the statistics panel through MOSTRAR_FORM, with no menu tree positioning.
    ''' </summary>
    Private Sub btnVarTaller_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnVarTaller.ItemClick
        MOSTRAR_FORM("PanelEstadisticas")
    End Sub

#End Region

#Region "Remitos"
    ''' <summary>
    ''' Opens a new delivery note, then resets add mode. The delivery notes grid is refreshed and
    ''' focused on a row only when it is on screen and ValorNuevoSimple is non-empty after the
    ''' dialog closes.
    ''' </summary>
    Private Sub btnAddRem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddRem.ItemClick
        ModoAddSimple = True
        EsProveedor = False
        EnNegro = False

        Remitos.ShowDialog()
        Remitos.Dispose()

        ' Resets add mode after the dialog, so a later screen that does not set the flag does not
        ' inherit add mode.
        ModoAddSimple = False

        ' Both conditions are evaluated with And; the refresh and FOCALIZAR_FILA run only when
        ' both hold.
        If NombreTablaGrillaPanel = "Remitos" And ValorNuevoSimple <> "" Then
            ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
            GrillaPanel.FOCALIZAR_FILA()

        End If

    End Sub

    ''' <summary>
    ''' Deletes the active delivery note row only while the delivery notes list is loaded; there is
    ''' no permission check.
    ''' </summary>
    Private Sub btnDelRem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDelRem.ItemClick
        If NombreTablaGrillaPanel = "Remitos" Then
            Call GrillaPanel.ELIMINAR_FILA_ACTIVA()
        End If
    End Sub


    ''' <summary>
    ''' Loads every delivery note, then enables btnDelRem only if the new list has rows.
    ''' </summary>
    Private Sub btnRemito_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRemito.ItemClick
        TituloVentana = "Remitos - Todos"
        VistaSQL = "SELECT * FROM [VISTA REM]"
        ModoAddSimple = False
        FiltrosGrilla = True
        NombreTablaGrillaPanel = "Remitos"

        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
        POSICIONAR_NODO("Remitos")

        If GrillaPanel.GridView1.RowCount > 0 Then
            btnDelRem.Enabled = True
        Else
            btnDelRem.Enabled = False
        End If

    End Sub


#End Region

#Region "Paquetes repuestos"
    ''' <summary>
    ''' Loads packages with a non-null PAQ, showing only the ID_PAQ, PAQ and VIGENTE_B columns, then
    ''' enables the package delete button from the row count.
    ''' </summary>
    Private Sub btnPaqueteReparaciones_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPaqueteReparaciones.ItemClick
        TituloVentana = "Paquetes de Reparaciones y Servicios - Todos"
        VistaSQL = "SELECT ID_PAQ,PAQ,VIGENTE_B FROM [PAQ] WHERE PAQ IS NOT NULL"
        ModoAddSimple = False
        NombreTablaGrillaPanel = "Paquetes"
        FiltrosGrilla = False 'para que muestre cartel carga filtro
        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
        POSICIONAR_NODO("Paquetes")

        If GrillaPanel.GridView1.RowCount > 0 Then
            btnDelPaquete.Enabled = True
        Else
            btnDelPaquete.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Opens the package editor in add mode, then reloads the packages grid if it is the list on
    ''' screen. ModoAddSimple is left True afterwards.
    ''' </summary>
    Private Sub btnAddPaquete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddPaquete.ItemClick
        ModoAddSimple = True
        AbmPaquetes.ShowDialog()
        AbmPaquetes.Dispose()

        If NombreTablaGrillaPanel = "Paquetes" Then
            ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
        End If
    End Sub


    ''' <summary>
    ''' Deletes the active package row only while the packages list is loaded.
    ''' </summary>
    Private Sub btnDelPaquete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDelPaquete.ItemClick
        If NombreTablaGrillaPanel = "Paquetes" Then
            Call GrillaPanel.ELIMINAR_FILA_ACTIVA()
        End If
    End Sub
#End Region

#Region "Composicion Ctas ctes"

    ''' <summary>
    ''' The same composition report serves suppliers here (EsProveedor True) and customers in the
    ''' handler below (EsProveedor False). The flag is set before RPT_COMPOSICION_SALDOS runs.
    ''' </summary>
    Public Sub btnComposicionSaldos_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnComposicionSaldos.ItemClick
        EsProveedor = True
        RPT_COMPOSICION_SALDOS()
    End Sub

    Public Sub btnComposicionSaldosClientes_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnComposicionSaldosClientes.ItemClick
        EsProveedor = False
        RPT_COMPOSICION_SALDOS()
    End Sub


    ''' <summary>
    ''' Opens the price list report dialog and disposes it afterwards.
    ''' </summary>
    Private Sub btnGenerarListaPrecios_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGenerarListaPrecios.ItemClick
        RPT_ListaPrecios.ShowDialog()
        RPT_ListaPrecios.Dispose()
    End Sub


#End Region

#Region "repuestos items"
    ''' <summary>
    ''' "Gestión Items (Todos)": the tree's Articulos.
    ''' </summary>
    Private Sub BarButtonItem49_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem49.ItemClick
        ARBOL_MENU_ACTUALIZA_NODO("Articulos")
    End Sub

    ''' <summary>
    ''' The item list handlers and CARGO_GRILLA_MANO_OBRA share one view and differ only in the
    ''' title and filter presets. Here RadioGroup_INVENTARIO is set to index 1, while the inventory
    ''' handler uses 0.
    ''' </summary>
    Private Sub btnItemNoInventario_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnItemNoInventario.ItemClick
        TituloVentana = "Items No de Inventario - Todos"

        ' With system parameter SISBUS equal to "S", the first load reads at most 10 rows; any
        ' other value reads the whole view.
        If PARAMETRO_SISTEMA("SISBUS") = "S" Then
            VistaSQL = "SELECT TOP 10 * FROM [VISTA ARTICULOS]"
        Else
            VistaSQL = "SELECT * FROM [VISTA ARTICULOS]"
        End If

        ModoAddSimple = False
        FiltrosGrilla = True

        NombreTablaGrillaPanel = "Articulos"

        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
        POSICIONAR_NODO("Articulos")

        If GrillaPanel.GridView1.RowCount > 0 Then
            BarButtonItem51.Enabled = True
        Else
            BarButtonItem51.Enabled = False
        End If


        ' The flag is cleared while the three radio groups change and set again just before
        ' btnBUSCAR_Click is called directly. The search therefore runs from that explicit call
        ' with every filter already in place.
        mbBuscaGrillaRepuestos = False 'esto evita que se ejecute el click

        FiltroGrillaArticulos.RadioGroup_VIGENTE.SelectedIndex = 0 'ignora vigente vs no
        FiltroGrillaArticulos.RadioGroupTIPO_ITEM.SelectedIndex = 2 'es para ignorar todos
        FiltroGrillaArticulos.RadioGroup_INVENTARIO.SelectedIndex = 1 'todos

        mbBuscaGrillaRepuestos = True
        FiltroGrillaArticulos.btnBUSCAR_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same flow as the non-inventory item list, except RadioGroup_INVENTARIO is set to index 0.
    ''' </summary>
    Public Sub btnItemInventario_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnItemInventario.ItemClick
        TituloVentana = "Items de Inventario - Todos"

        If PARAMETRO_SISTEMA("SISBUS") = "S" Then
            VistaSQL = "SELECT TOP 10 * FROM [VISTA ARTICULOS]"
        Else
            VistaSQL = "SELECT * FROM [VISTA ARTICULOS]"
        End If


        ModoAddSimple = False
        FiltrosGrilla = True

        NombreTablaGrillaPanel = "Articulos"

        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
        POSICIONAR_NODO("Articulos")

        ' The row count is checked after the refresh, so BarButtonItem51 is enabled only when the
        ' loaded list has rows.
        If GrillaPanel.GridView1.RowCount > 0 Then
            BarButtonItem51.Enabled = True
        Else
            BarButtonItem51.Enabled = False
        End If

        mbBuscaGrillaRepuestos = False 'esto evita que se ejecute el click

        FiltroGrillaArticulos.RadioGroup_VIGENTE.SelectedIndex = 0 'ignora vigente vs no
        FiltroGrillaArticulos.RadioGroupTIPO_ITEM.SelectedIndex = 2 'es para ignorar todos
        FiltroGrillaArticulos.RadioGroup_INVENTARIO.SelectedIndex = 0 'ignora inventario

        mbBuscaGrillaRepuestos = True
        FiltroGrillaArticulos.btnBUSCAR_Click(Nothing, Nothing)

    End Sub

    Private Sub btnItemManoDeObra_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnItemManoDeObra.ItemClick
        CARGO_GRILLA_MANO_OBRA()
    End Sub

    ''' <summary>
    ''' Public so other code can load the labour items list. It sets RadioGroupTIPO_ITEM to index 1
    ''' and leaves RadioGroup_INVENTARIO at whatever value it already holds.
    ''' </summary>
    Public Sub CARGO_GRILLA_MANO_OBRA()
        TituloVentana = "Items de Mano de Obra - Todos"
        If PARAMETRO_SISTEMA("SISBUS") = "S" Then
            VistaSQL = "SELECT TOP 10 * FROM [VISTA ARTICULOS] "
        Else
            VistaSQL = "SELECT * FROM [VISTA ARTICULOS] "
        End If

        ModoAddSimple = False
        FiltrosGrilla = True

        NombreTablaGrillaPanel = "Articulos"

        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
        POSICIONAR_NODO("Articulos")

        If GrillaPanel.GridView1.RowCount > 0 Then
            BarButtonItem51.Enabled = True
        Else
            BarButtonItem51.Enabled = False
        End If

        ' Clears the search flag while RadioGroup_VIGENTE and RadioGroupTIPO_ITEM are preset, then
        ' restores it before the explicit btnBUSCAR_Click call.
        mbBuscaGrillaRepuestos = False 'esto evita que se ejecute el click

        FiltroGrillaArticulos.RadioGroup_VIGENTE.SelectedIndex = 0 'ignora vigente vs no
        FiltroGrillaArticulos.RadioGroupTIPO_ITEM.SelectedIndex = 1 'mano de obra


        mbBuscaGrillaRepuestos = True
        FiltroGrillaArticulos.btnBUSCAR_Click(Nothing, Nothing)

    End Sub

#End Region

End Class
