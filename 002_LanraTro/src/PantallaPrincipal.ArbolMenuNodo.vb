' Routes a click on the main form's menu tree to the panel, grid listing, modal dialog or report
' that belongs to it, by matching the node text in one large Select Case. Most branches follow one
' of a few recipes: write shared values on USR_VariablesGlobalesProyecto and then call
' MOSTRAR_FORM or ACTUALIZAR_GRILLA_PANEL, open a form modally and dispose it, or show a filter
' dialog whose text boxes then feed the Reportes form. Those globals are the hand-off channel
' between this method and the forms it opens, so each branch writes them before showing the form
' or loading the grid. Every call first disables the grid buttons and clears FiltrosGrilla, and
' ends by returning focus to ARBOL_MENU unless a branch leaves early with Exit Sub.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class PantallaPrincipal
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Nodo has to match one of the Case labels exactly as written. Some labels carry accents
    ''' ('Depósitos', 'Categorías Proveedores') and some do not ('Articulos', 'Paises'), so the tree
    ''' text must be spelled the same way. A value that matches no label runs only the shared
    ''' prologue and epilogue: the five grid buttons are disabled, FiltrosGrilla is cleared and
    ''' focus goes back to the tree.
    ''' </summary>
    Private Sub ARBOL_MENU_ACTUALIZA_NODO(ByVal Nodo As String)

        'Actualiza el nodo seleccionado

        Dim NegFG As New KRN_FuncionesGenerales.FuncionesGenerales

        'Deshabilito los botones de la grilla, al entrar en cualquier item de menú
        BarButtonItem12.Enabled = False
        ' Of these five buttons, BarButtonItem16 is the only one switched back on within this
        ' method, in the Contactos branch. The other four stay disabled whatever node is chosen
        ' here.
        BarButtonItem14.Enabled = False
        BarButtonItem16.Enabled = False
        BarButtonItem18.Enabled = False
        BarButtonItem7.Enabled = False
        ' FiltrosGrilla is reset on every entry. Only Articulos, Presupuestos, Ordenes de Trabajo,
        ' Paquetes and Control Vencimientos OT set it back to True. Any other node therefore runs
        ' with False instead of inheriting the value left by the previous listing.
        USR_VariablesGlobalesProyecto.FiltrosGrilla = False

        'Busco el nodo y el form asociado
        Select Case Nodo

            ' Turnos, PanelCentral and PanelReportes only swap the visible panel through
            ' MOSTRAR_FORM. The key passed for Turnos is "PanelTurnos", which is not the node
            ' text, so the key and the node name must be kept in step by hand.
            Case "Turnos" 'Turnos
                MOSTRAR_FORM("PanelTurnos")

            Case "PanelCentral" 'Home Page
                MOSTRAR_FORM("PanelCentral")

            Case "PanelReportes" 'Pestaña Reportes
                MOSTRAR_FORM("PanelReportes")

            ' Menú Principal shows the same PanelCentral as the PanelCentral node. It also
            ' refreshes the panel's notifications and indicators, which the plain PanelCentral
            ' node does not do. The refresh calls follow MOSTRAR_FORM in that order.
            Case "Menú Principal" 'Inicio
                MOSTRAR_FORM("PanelCentral")
                PanelCentral.REFRESCAR_PANEL_NOTIFICACIONES()
                PanelCentral.ACTUALIZAR_MIS_INDICADORES()

            Case "Salir"

                ' The grid layout is saved only while ModoEdicionSimple is False. Within this
                ' method the flag is only ever set to True, by the simple-table branches. So once
                ' one of those has run, leaving through Salir skips the save unless some other
                ' code has cleared the flag.
                If USR_VariablesGlobalesProyecto.ModoEdicionSimple = False Then

                    ' SETEAR_PATH_REGISTRO is given the node text "Salir". SaveLayoutToRegistry
                    ' then writes GridView1's layout to the key that PathRegistro holds at that
                    ' moment, so the path has to be set on this line before the save runs.
                    SIS_FuncionesGenerales.SETEAR_PATH_REGISTRO(Nodo)
                    GrillaPanel.GridView1.SaveLayoutToRegistry(USR_VariablesGlobalesProyecto.PathRegistro)

                End If

                NegFG = Nothing

                ' Close returns control to this method. Execution then leaves the Select and still
                ' reaches NegFG = Nothing and ARBOL_MENU.Focus at the end.
                Me.Close()

            Case "Parámetros Sistema"

                ' This uses the VB default form instance. ShowDialog blocks until the user closes
                ' the form, and Dispose discards that instance, so the next reference to
                ' ParametrosSistema builds a new form with fresh fields. Plan de Cuentas, Titular
                ' Banco Propio, Centros de Costo, Chequeras and the other plain dialog entries
                ' below rely on the same pairing.
                With ParametrosSistema
                    .ShowDialog()
                    .Dispose()
                End With

            Case "Plan de Cuentas"
                With PlanDeCuentas
                    .ShowDialog()
                    .Dispose()
                End With

            ' This is the grid-listing recipe. The window title, the SELECT stored in VistaSQL,
            ' ModoAddSimple = False and the panel key are written to the shared globals, and
            ' ACTUALIZAR_GRILLA_PANEL is then called with that same key. Every listing branch
            ' assigns these four values before the call, and the key is handed over both as the
            ' global and as the argument.
            Case "Localidades"
                USR_VariablesGlobalesProyecto.TituloVentana = "Localidades - Todas"
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA LOCALIDADES] ORDER BY LOCALIDAD"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Localidades"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)

            Case "Tarjetas de Crédito"
                USR_VariablesGlobalesProyecto.TituloVentana = "Tarjetas de Crédito - Todas"
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA TARJETAS CREDITO] ORDER BY TARJETA"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Tarjetas de Crédito"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)


            ' This is the simple-table recipe for one-column catalogs. ModoEdicionSimple is
            ' raised, then the table, its ID column, its text column, a description and a column
            ' caption are stored, and MOSTRAR_FORM is called with a form key. For Provincias the
            ' values become [PROVINCIAS], ID_PROVINCIA, PROVINCIA, "Provincias" and "Provincias".
            ' Each branch assigns all six, because a global left out would still hold the previous
            ' catalog's setting.
            Case "Provincias"
                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                ' The table name carries its own square brackets, which is how Access-style SQL
                ' sent through OleDb quotes identifiers. Names with spaces, such as [TIPO
                ' DOCUMENTOS] or [CATEGORIAS CNT] further down, need them. A new catalog entry
                ' should store the bracketed form in the same way.
                USR_VariablesGlobalesProyecto.TablaSimple = "[PROVINCIAS]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_PROVINCIA"
                USR_VariablesGlobalesProyecto.NombreColSimple = "PROVINCIA"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Provincias"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Provincias"
                MOSTRAR_FORM("Provincias")

            Case "Paises"
                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[PAISES]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_PAIS"
                USR_VariablesGlobalesProyecto.NombreColSimple = "PAIS"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Paises"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Paises"
                MOSTRAR_FORM("Paises")

            Case "Conceptos Centro Costos"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[CCC]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_CCC"
                USR_VariablesGlobalesProyecto.NombreColSimple = "CCC"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Conceptos Centro Costos"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Concepto"
                ' The form key need not equal the node text. Here the node is "Conceptos Centro
                ' Costos" but the key is "CCC". Likewise "Especialidades Operario" further down
                ' passes "Especialidades".
                MOSTRAR_FORM("CCC")

            ' Contactos is a grid listing like Localidades. It is the one branch here that turns
            ' BarButtonItem16 back on after the prologue disabled it.
            Case "Contactos"

                USR_VariablesGlobalesProyecto.TituloVentana = "Contactos - Todos"
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA CONTACTOS] ORDER BY CONTACTO"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Contactos"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)

                If GrillaPanel.GridView1.RowCount > 0 Then
                    BarButtonItem16.Enabled = True
                Else
                    BarButtonItem16.Enabled = False
                End If
                BarButtonItem16.Enabled = True

            Case "Categorías de Contacto"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[CATEGORIAS CNT]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_CAT_CNT"
                USR_VariablesGlobalesProyecto.NombreColSimple = "CAT_CNT"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Categorías de Contacto"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Categorías de Contacto"
                MOSTRAR_FORM("Categorías de Contacto")

            Case "Tipos de Documento"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[TIPO DOCUMENTOS]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_TD"
                USR_VariablesGlobalesProyecto.NombreColSimple = "TD"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Tipo de Documento"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Tipo de Documento"
                MOSTRAR_FORM("Tipos de Documento")

            Case "Empresas"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[EMPRESAS]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_EMPRESA"
                USR_VariablesGlobalesProyecto.NombreColSimple = "EMPRESA"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Empresas"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Empresas"
                MOSTRAR_FORM("Empresas")

            Case "Tipo de Retenciones"
                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[TIPO RETENCION]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_TR"
                USR_VariablesGlobalesProyecto.NombreColSimple = "TR"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Tipo de Retenciones"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Tipo de Retención"
                MOSTRAR_FORM("Tipo de Retenciones")

            Case "Gestión Usuarios"

                ' This is the permission gate. The message and Exit Sub happen only when
                ' AUTORIZAR_PERMISO("SIS_GESTUS") returns False and the active user's name,
                ' upper-cased, is not "SUPERVISOR". Because VB's And does not short-circuit,
                ' AUTORIZAR_PERMISO is called even for the supervisor. For example, a user logged
                ' in as "supervisor" without the permission passes, because ToUpper gives
                ' "SUPERVISOR"; any other user without it is stopped. The early exit also skips
                ' the closing ARBOL_MENU.Focus.
                If USR_SQL.AUTORIZAR_PERMISO("SIS_GESTUS") = False And USR_VariablesGlobalesProyecto.msUsuarioActivo.ToUpper <> "SUPERVISOR" Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                USR_VariablesGlobalesProyecto.TituloVentana = "Usuarios - Todos"
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA USUARIOS] ORDER BY USUARIO"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Usuarios"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)

            Case "Categorías Usuarios"

                ' This is the same gate as Gestión Usuarios, checked with code "SIS_CATUSU";
                ' Perfiles Usuarios below uses "SIS_PERUSU". A denied user leaves this method with
                ' the grid buttons still disabled by the prologue.
                If USR_SQL.AUTORIZAR_PERMISO("SIS_CATUSU") = False And USR_VariablesGlobalesProyecto.msUsuarioActivo.ToUpper <> "SUPERVISOR" Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[CATEGORIAS USUARIO]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_CAT_USUARIO"
                USR_VariablesGlobalesProyecto.NombreColSimple = "CAT_USUARIO"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Categorías Usuarios"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Categoría"
                MOSTRAR_FORM("Categorías Usuarios")

            Case "Perfiles Usuarios"

                If USR_SQL.AUTORIZAR_PERMISO("SIS_PERUSU") = False And USR_VariablesGlobalesProyecto.msUsuarioActivo.ToUpper <> "SUPERVISOR" Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[PERFILES USUARIOS]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_PERFIL"
                USR_VariablesGlobalesProyecto.NombreColSimple = "PERFIL"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Perfiles Usuarios"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Perfil Usuario"
                MOSTRAR_FORM("Perfiles Usuarios")

            Case "Sucursales"

                USR_VariablesGlobalesProyecto.TituloVentana = "Sucursales - Todas"
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA SUCURSALES] ORDER BY SUCURSAL"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Sucursales"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)

            Case "Proveedores" 'OK

                ' Proveedores and Clientes share the panel key "Entidades" and the view [VISTA
                ' ENTIDADES]. The WHERE on TIPO_ENTIDAD picks the rows, and EsProveedor records
                ' which of the two is loaded: True here, False under Clientes. The flag is written
                ' before the grid loads.
                USR_VariablesGlobalesProyecto.EsProveedor = True
                USR_VariablesGlobalesProyecto.TituloVentana = "Proveedores - Todos"
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA ENTIDADES] WHERE TIPO_ENTIDAD='Proveedor' ORDER BY ENTIDAD"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Entidades"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                ' The ribbon page is switched after the grid is filled. Bancos, Articulos,
                ' Clientes, Vehículos and the OT-related listings choose their own pages the same
                ' way. Branches without such a line leave whichever page was already selected.
                RibbonControl1.SelectedPage = RibbonPage1

                ' btnCobroProveedores is enabled only when the freshly loaded grid has at least
                ' one row, so RowCount is read after ACTUALIZAR_GRILLA_PANEL. For example, an
                ' empty supplier list gives RowCount 0 and the button stays off. Bancos,
                ' Articulos, Clientes, Vehículos, Presupuestos and Ordenes de Trabajo gate their
                ' own buttons with the same test.
                If GrillaPanel.GridView1.RowCount > 0 Then
                    btnCobroProveedores.Enabled = True
                Else
                    btnCobroProveedores.Enabled = False
                End If

            Case "Categorías Proveedores"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[CATEGORIAS PROVEEDOR]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_CP"
                USR_VariablesGlobalesProyecto.NombreColSimple = "CP"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Categorías Proveedores"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Categoría Proveedor"
                MOSTRAR_FORM("Categorías Proveedores")

            Case "Bancos"

                USR_VariablesGlobalesProyecto.TituloVentana = "Bancos - Todos"
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA BANCOS] ORDER BY BANCO"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Bancos"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                ' Bancos selects RibbonPage8, and btnBancos follows the row count of the bank
                ' listing by the same rule as the supplier button.
                RibbonControl1.SelectedPage = RibbonPage8

                If GrillaPanel.GridView1.RowCount > 0 Then
                    btnBancos.Enabled = True
                Else
                    btnBancos.Enabled = False
                End If

            Case "Titular Banco Propio"
                With TitularesBancoPropio
                    .ShowDialog()
                    .Dispose()
                End With

            Case "Tipo de Cuentas Bancarias"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[TIPOS CUENTA]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_TC"
                USR_VariablesGlobalesProyecto.NombreColSimple = "TC"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Tipo de Cuentas Bancarias"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Tipo de Cuenta"
                MOSTRAR_FORM("Tipo de Cuentas Bancarias")

            Case "Conceptos Bancos"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[CONCEPTOS BANCOS]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_CB"
                USR_VariablesGlobalesProyecto.NombreColSimple = "CB"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Conceptos Bancos"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Conceptos Bancos"
                MOSTRAR_FORM("Conceptos Bancos")

            Case "Titulares"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[TITULARES]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_TITULAR"
                USR_VariablesGlobalesProyecto.NombreColSimple = "TITULAR"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Titulares"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Titulares"
                MOSTRAR_FORM("Titulares")

            Case "Unidades de Medida"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[UNIDADES MEDIDA]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_UM"
                USR_VariablesGlobalesProyecto.NombreColSimple = "UM"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Unidades de Medida"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Unidades de Medida"
                MOSTRAR_FORM("Unidades de Medida")

            Case "Estados Ordenes de Trabajo"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[ESTADOS OT]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_EO"
                USR_VariablesGlobalesProyecto.NombreColSimple = "EO"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Estados Ordenes de Trabajo"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Estados OT"
                MOSTRAR_FORM("Estados Ordenes de Trabajo")

            Case "Articulos"

                USR_VariablesGlobalesProyecto.TituloVentana = "Artículos - Todos"
                ' Unlike most listings, this query has no ORDER BY. Row order is therefore
                ' whatever [VISTA ARTICULOS] returns. Articulos also turns FiltrosGrilla back on
                ' after the prologue cleared it.
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA ARTICULOS]"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.FiltrosGrilla = True
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Articulos"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                RibbonControl1.SelectedPage = RibbonPage5
                If GrillaPanel.GridView1.RowCount > 0 Then
                    BarButtonItem51.Enabled = True
                Else
                    BarButtonItem51.Enabled = False
                End If


            Case "Clientes" 'OK

                ' Clientes sets EsProveedor to False before loading the same "Entidades" panel
                ' key. It then selects RibbonPage4 and gates BarButtonItem41 on the row count.
                USR_VariablesGlobalesProyecto.EsProveedor = False
                USR_VariablesGlobalesProyecto.TituloVentana = "Clientes - Todos"
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA ENTIDADES] WHERE TIPO_ENTIDAD='Cliente' ORDER BY ENTIDAD"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Entidades"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                RibbonControl1.SelectedPage = RibbonPage4

                If GrillaPanel.GridView1.RowCount > 0 Then
                    BarButtonItem41.Enabled = True
                Else
                    BarButtonItem41.Enabled = False
                End If

            Case "Transportes"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[TRANSPORTES]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_TRANSPORTE"
                USR_VariablesGlobalesProyecto.NombreColSimple = "TRANSPORTE"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Transportes"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Transportes"
                MOSTRAR_FORM("Transportes")

            Case "Rubros"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[RUBROS]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_RUBRO"
                USR_VariablesGlobalesProyecto.NombreColSimple = "RUBRO"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Rubros"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Rubros"
                MOSTRAR_FORM("Rubros")

            Case "Peritos"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[PERITOS]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_PERITO"
                USR_VariablesGlobalesProyecto.NombreColSimple = "PERITO"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Peritos"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Peritos"
                MOSTRAR_FORM("Peritos")

            Case "Agencias"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[AGENCIAS]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_AGENCIA"
                USR_VariablesGlobalesProyecto.NombreColSimple = "AGENCIA"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Agencias"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Agencias"
                MOSTRAR_FORM("Agencias")

            Case "Marcas"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[MARCAS]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_MARCA"
                USR_VariablesGlobalesProyecto.NombreColSimple = "MARCA"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Marcas"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Marcas"
                MOSTRAR_FORM("Marcas")

            Case "Modelos"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[MODELOS]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_MODELO"
                USR_VariablesGlobalesProyecto.NombreColSimple = "MODELO"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Modelos"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Modelos"
                MOSTRAR_FORM("Modelos")

            Case "Viajantes"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[VIAJANTES]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_VIAJANTE"
                USR_VariablesGlobalesProyecto.NombreColSimple = "VIAJANTE"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Viajantes"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Viajantes"
                MOSTRAR_FORM("Viajantes")

            ' Centros de Costo opens its own dialog rather than the simple-table recipe, even
            ' though Conceptos Centro Costos above goes through MOSTRAR_FORM with [CCC].
            Case "Centros de Costo"
                With CentroDeCostos
                    .ShowDialog()
                    .Dispose()
                End With

            Case "Monedas"
                USR_VariablesGlobalesProyecto.TituloVentana = "Monedas - Todas"
                ' Monedas reads the [MONEDAS] table directly instead of a VISTA view, ordered by
                ' MONEDA.
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [MONEDAS] ORDER BY MONEDA"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Monedas"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)

            Case "Empresa-CAI"
                With EmpresasCAI
                    .ShowDialog()
                    .Dispose()
                End With

            ' This is the report recipe. A filter dialog is shown modally; if the user cancels,
            ' the node is repositioned, the dialog disposed and the method left. Otherwise the
            ' dialog's txtFiltro and txtSubtitulo are copied into the Reportes form along with the
            ' .rpt path, the parameter string, dialog print mode and one copy. The report is shown
            ' and disposed, and only then is the filter dialog disposed. "Stock Valorizado"
            ' further down opens the same StockValorizado.rpt but through RPT_StockValorizado
            ' instead of RPT_FiltroStock.
            Case "Stock Valorizado2"

                Dim Subtitulo As String
                Dim oRPT As Reportes

                ' DoEvents processes the window messages already queued before the modal filter
                ' dialog takes over the message loop.
                Application.DoEvents()
                With RPT_FiltroStock
                    .ShowDialog()
                    ' mbCancelar is read after ShowDialog returns. On the cancel path
                    ' POSICIONAR_NODO runs and the dialog is disposed before Exit Sub, so the next
                    ' stock report starts with a new RPT_FiltroStock. This path also skips the
                    ' closing ARBOL_MENU.Focus.
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                ' The wait cursor is set only after the filter dialog has been answered. It goes
                ' back to Default after the report closes.
                Cursor = Cursors.WaitCursor

                ' POSICIONAR_NODO is called with the same node text before the report is built and
                ' again after it closes.
                POSICIONAR_NODO(Nodo)

                ' oRPT is just a second reference to the Reportes default instance. The With block
                ' sets its properties, shows it modally and disposes it, and oRPT = Nothing then
                ' drops the local reference.
                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "StockValorizado.rpt"
                    ' The filter dialog has been closed but not disposed, so its text boxes still
                    ' hold what the user entered. That is why RPT_FiltroStock.Dispose waits until
                    ' the end of the branch.
                    Subtitulo = RPT_FiltroStock.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroStock.txtFiltro.Text
                    ' RPT_Parametros is one string of NAME=value pairs joined by '&'. With
                    ' msEmpresa "A", msTituloEmpresa "B" and subtitle "S" it becomes
                    ' EMPRESA=A&TITULO_EMPRESA=B&TITULO=Listado de Stock Valorizado&SUBTITULO=S.
                    ' The other report branches that set it use the same four names and change
                    ' only the TITULO text. Movimientos Bancarios appends two more pairs.
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Listado de Stock Valorizado" & "&" & "SUBTITULO" & "=" & Subtitulo
                    ' Reports here are opened in ModoDeImpresion.Dialogo with RPT_CopiasImpresion
                    ' set to 1.
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1

                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)
                RPT_FiltroStock.Dispose()

            ' This uses the same filter dialog and parameter names as Stock Valorizado2 but points
            ' to StockValorizadoSinDetallar.rpt under its own title. The properties are assigned
            ' in a different order inside the With, but all are set before ShowDialog.
            Case "Stock Sin Detallar"

                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()
                With RPT_FiltroStock
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "StockValorizadoSinDetallar.rpt"
                    Subtitulo = RPT_FiltroStock.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroStock.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Listado de Stock Valorizado Sin Detallar" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)
                RPT_FiltroStock.Dispose()

            Case "Artículos en PPM"

                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()

                Cursor = Cursors.WaitCursor
                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Articulos02.rpt"
                    Subtitulo = "(Todos)"
                    .RPT_FiltroSQL = ""
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Stock en Punto de Pedido Mínimo" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)

            ' Comprob. por Fecha opens no filter dialog of its own. Inside the With it sets only
            ' RPT_Name to CompCompras.rpt before showing Reportes; filter, parameters, print mode
            ' and copies are not assigned in this branch.
            Case "Comprob. por Fecha"
                Application.DoEvents()

                If USR_VariablesGlobalesProyecto.mbCancelar = True Then
                    POSICIONAR_NODO(Nodo)
                    Exit Sub
                End If

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                Dim oRPT As Reportes

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "CompCompras.rpt"

                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)


            Case "Anular Comprobante Ventas"

                ' ValorNuevoSimple carries "Ventas" here, or "Compras" in the next branch, into
                ' the shared AnularComprobante form. It is cleared to "" once the dialog is
                ' disposed, so a later reader of the global does not find the word left over from
                ' this call.
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = "Ventas"
                With AnularComprobante
                    .ShowDialog()
                    .Dispose()
                End With
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""

            Case "Anular Comprobante Compras"

                USR_VariablesGlobalesProyecto.ValorNuevoSimple = "Compras"
                With AnularComprobante
                    .ShowDialog()
                    .Dispose()
                End With
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""

            Case "Chequeras"

                With Chequeras
                    .ShowDialog()
                    .Dispose()
                End With

            ' Flujo Ingresos/Egresos hands off entirely to ARMA_RPT_FLUJO_IE. Retenciones IB
            ' Emitidas, Retenciones Sufridas and the two Percepciones entries further down do the
            ' same with their own routines.
            Case "Flujo Ingresos/Egresos"

                ARMA_RPT_FLUJO_IE()

            Case "Cheques Rechazados"
                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()

                ' The cheque reports share RPT_FiltroFechas. NombreReporte, written before
                ' ShowDialog, is the only value this branch sets for the dialog. Its value differs
                ' per report: "Rechazados" here, then "Acreditar", "Acreditados", "Endosados",
                ' "Canjeados", "Canje Valores", "Rechazados Propios" and "Emitidos Propios" below.
                ' The report title in TITULO differs from that key.
                USR_VariablesGlobalesProyecto.NombreReporte = "Rechazados"
                With RPT_FiltroFechas
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "ChequesRechazados.rpt"
                    Subtitulo = RPT_FiltroFechas.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Cheques Rechazados de Terceros" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)

                ' RPT_FiltroFechas is disposed only after the report closes, because its
                ' txtSubtitulo and txtFiltro were read while the report was being configured.
                RPT_FiltroFechas.Dispose()

            Case "Cheques Depositados pendientes de acreditar"

                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()

                ' The key "Acreditar" goes with ChequesDepPendAcred.rpt. Apart from the key, file
                ' and title, the branch matches Cheques Rechazados step for step.
                USR_VariablesGlobalesProyecto.NombreReporte = "Acreditar"
                With RPT_FiltroFechas
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor
                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "ChequesDepPendAcred.rpt"
                    Subtitulo = RPT_FiltroFechas.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Cheques depositados pendientes de acreditar" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)
                RPT_FiltroFechas.Dispose()

            Case "Cheques Acreditados"

                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()

                ' The key "Acreditados" goes with ChequesAcreditados.rpt and the title "Cheques
                ' acreditados".
                USR_VariablesGlobalesProyecto.NombreReporte = "Acreditados"
                With RPT_FiltroFechas
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "ChequesAcreditados.rpt"
                    Subtitulo = RPT_FiltroFechas.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Cheques acreditados" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)
                RPT_FiltroFechas.Dispose()

            Case "Cheques Endosados"
                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()

                ' The key "Endosados" goes with ChequesEndosados.rpt. Cancel handling and the
                ' closing dispose of RPT_FiltroFechas follow the Rechazados branch.
                USR_VariablesGlobalesProyecto.NombreReporte = "Endosados"
                With RPT_FiltroFechas
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "ChequesEndosados.rpt"
                    Subtitulo = RPT_FiltroFechas.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Cheques endosados" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)
                RPT_FiltroFechas.Dispose()

            Case "Lista de Precios agrupado por Rubro"

                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()
                ' Lista de Precios agrupado por Rubro uses its own filter form,
                ' RPT_FiltroArticulos. That form is read and disposed in the same order as the
                ' date filter: its text boxes are read for the report, and it is disposed last.
                With RPT_FiltroArticulos
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "ArticulosPorRubro.rpt"
                    Subtitulo = RPT_FiltroArticulos.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroArticulos.txtFiltro.Text

                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Listado de Precios Agrupado por Rubro" & "&" & "SUBTITULO" & "=" & Subtitulo

                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1

                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)
                RPT_FiltroArticulos.Dispose()

            Case "Cheques en Cartera"
                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "ChequesEnCartera.rpt"
                    Subtitulo = ""
                    ' There is no filter dialog here. The record selection is a fixed Crystal
                    ' Reports formula: fields in braces, date literals between # marks, and
                    ' clauses joined by " and ". It keeps rows whose {VDT.TIPO} is 'C' and whose
                    ' FECHA_EGRESO and FECHA_RECHAZO both equal the same fixed date literal. The
                    ' concatenated pieces rely on their trailing spaces to stay separate. The
                    ' subtitle is empty.
                    .RPT_FiltroSQL = "{VDT.TIPO}='C' and " & _
"{VDT.FECHA_EGRESO}=#01/01/1900# and " & _
"{VDT.FECHA_RECHAZO}=#01/01/1900#"
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Cheques en Cartera" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)

            Case "Stock Valorizado"

                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()
                ' This second Stock Valorizado entry opens RPT_StockValorizado and reads its
                ' txtFiltro and txtSubtitulo. It produces the same StockValorizado.rpt and title
                ' as Stock Valorizado2.
                With RPT_StockValorizado
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "StockValorizado.rpt"
                    Subtitulo = RPT_StockValorizado.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_StockValorizado.txtFiltro.Text

                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Listado de Stock Valorizado" & "&" & "SUBTITULO" & "=" & Subtitulo

                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1

                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)
                RPT_StockValorizado.Dispose()

            Case "Kardex"

                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    ' Kardex opens Kardex.rpt with an empty filter and subtitle and no dialog
                    ' beforehand. The cursor and POSICIONAR_NODO calls follow the usual order.
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Kardex.rpt"
                    Subtitulo = ""
                    .RPT_FiltroSQL = ""
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Kardex" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1

                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)

            Case "Cheques Canjeados"
                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()

                ' The key "Canjeados" goes with ChequesCanjeados.rpt. The date dialog is disposed
                ' after the report, as in the other cheque branches.
                USR_VariablesGlobalesProyecto.NombreReporte = "Canjeados"
                With RPT_FiltroFechas
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "ChequesCanjeados.rpt"
                    Subtitulo = RPT_FiltroFechas.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Cheques canjeados" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)
                RPT_FiltroFechas.Dispose()

            Case "Canje de Valores"
                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()

                ' The key "Canje Valores" goes with CanjeValores.rpt and the title "Canje de
                ' Valores".
                USR_VariablesGlobalesProyecto.NombreReporte = "Canje Valores"
                With RPT_FiltroFechas
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "CanjeValores.rpt"
                    Subtitulo = RPT_FiltroFechas.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Canje de Valores" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)

                RPT_FiltroFechas.Dispose()

            Case "Cheques Rechazados Propios"
                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()

                ' The key "Rechazados Propios" goes with ChequesRechazadosPropios.rpt. It is a
                ' separate file and title from the third-party Cheques Rechazados report above.
                USR_VariablesGlobalesProyecto.NombreReporte = "Rechazados Propios"
                With RPT_FiltroFechas
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "ChequesRechazadosPropios.rpt"
                    Subtitulo = RPT_FiltroFechas.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Cheques Rechazados Propios" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)

                RPT_FiltroFechas.Dispose()

            Case "Cheques Emitidos"
                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()

                ' The node is "Cheques Emitidos", but the NombreReporte key is "Emitidos Propios"
                ' and the file is ChequesEmitidosPropios.rpt.
                USR_VariablesGlobalesProyecto.NombreReporte = "Emitidos Propios"
                With RPT_FiltroFechas
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "ChequesEmitidosPropios.rpt"
                    Subtitulo = RPT_FiltroFechas.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Cheques Emitidos Propios" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)

                RPT_FiltroFechas.Dispose()

            Case "Marcas Vehículos"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[MARCAS VEHICULOS]"
                ' Marcas Vehículos uses the same column names, ID_MARCA and MARCA, as the plain
                ' Marcas catalog; only the table [MARCAS VEHICULOS] and the texts differ. Modelos
                ' Vehículos likewise reuses ID_MODELO and MODELO with [MODELOS VEHICULOS]. So
                ' TablaSimple is the global that keeps each pair apart.
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_MARCA"
                USR_VariablesGlobalesProyecto.NombreColSimple = "MARCA"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Marcas Vehículos"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Marcas Vehículos"
                MOSTRAR_FORM("Marcas Vehículos")

            Case "Modelos Vehículos"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[MODELOS VEHICULOS]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_MODELO"
                USR_VariablesGlobalesProyecto.NombreColSimple = "MODELO"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Modelos Vehículos"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Modelos Vehículos"
                MOSTRAR_FORM("Modelos Vehículos")

            Case "Versiones Vehículos"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                ' The vehicle versions catalog lives in a table named just [VERSIONES], and the
                ' colors catalog below in [COLORES]. The form keys keep the full node names.
                USR_VariablesGlobalesProyecto.TablaSimple = "[VERSIONES]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_VERSION"
                USR_VariablesGlobalesProyecto.NombreColSimple = "VERSION"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Versiones Vehículos"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Versiones Vehículos"
                MOSTRAR_FORM("Versiones Vehículos")

            Case "Colores Vehículos"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[COLORES]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_COLOR"
                USR_VariablesGlobalesProyecto.NombreColSimple = "COLOR"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Colores Vehículos"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Colores Vehículos"
                MOSTRAR_FORM("Colores Vehículos")

            Case "Vehículos Estructura"

                ' Vehículos Estructura is a listing with no ribbon page change and no button
                ' gating. Its query has no ORDER BY.
                USR_VariablesGlobalesProyecto.TituloVentana = "Vehículos Estructura - Todos"
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA VEHICULOS-ESTRUCTURA]"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Vehículos Estructura"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)

            Case "Vehículos"

                USR_VariablesGlobalesProyecto.TituloVentana = "Vehículos - Todos"
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA VEHICULOS]"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Vehículos"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                ' Vehículos selects RibbonPage7 and enables btnDelVehiculo only when the listing
                ' returned rows.
                RibbonControl1.SelectedPage = RibbonPage7
                If GrillaPanel.GridView1.RowCount > 0 Then
                    btnDelVehiculo.Enabled = True
                Else
                    btnDelVehiculo.Enabled = False
                End If

            Case "Causas OR"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[CAUSAS]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_CAUSA"
                USR_VariablesGlobalesProyecto.NombreColSimple = "CAUSA"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Causas Ordenes de Reparación"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Causa Orden de Reparación"
                MOSTRAR_FORM("Causas OR")


            Case "Presupuestos"


                USR_VariablesGlobalesProyecto.TituloVentana = "Presupuestos - Todos"
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA PRE]"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Presupuestos"
                ' Presupuestos writes EsProveedor = False and FiltrosGrilla = True together with
                ' the other listing values, before the grid is loaded.
                USR_VariablesGlobalesProyecto.EsProveedor = False
                USR_VariablesGlobalesProyecto.FiltrosGrilla = True
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                If GrillaPanel.GridView1.RowCount > 0 Then
                    btnDelPre.Enabled = True
                Else
                    btnDelPre.Enabled = False
                End If

                ' IdPreDuplicado is stored as the string "-1", not a number. It is reset on every
                ' visit to this listing.
                USR_VariablesGlobalesProyecto.IdPreDuplicado = "-1"

                'Seteo valores por defecto para el filtro de Grilla Panel
                FiltroGrillaPresupuestos.RadioGroup1.SelectedIndex = 0
                FiltroGrillaPresupuestos.RadioGroup2.SelectedIndex = 0
                ' The three radio groups of FiltroGrillaPresupuestos are set to indexes 0, 0 and
                ' 2, and ARMAR_CONSULTA is called afterwards. This happens after
                ' ACTUALIZAR_GRILLA_PANEL has already loaded the grid from VistaSQL.
                FiltroGrillaPresupuestos.RadioGroup3.SelectedIndex = 2
                FiltroGrillaPresupuestos.ARMAR_CONSULTA()

            Case "Ordenes de Trabajo"

                USR_VariablesGlobalesProyecto.TituloVentana = "Ordenes de Trabajo - Todas"
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA OT]"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.FiltrosGrilla = True
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Ot"
                ' Ordenes de Trabajo loads panel key "Ot" from [VISTA OT], selects RibbonPage11
                ' and gates btnDelOT on the row count.
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                RibbonControl1.SelectedPage = RibbonPage11
                If GrillaPanel.GridView1.RowCount > 0 Then
                    btnDelOT.Enabled = True
                Else
                    btnDelOT.Enabled = False
                End If

            Case "Paquetes"
                USR_VariablesGlobalesProyecto.TituloVentana = "Paquetes de Reparaciones y Servicios - Todos"
                ' Paquetes selects three named columns from the [PAQ] table and leaves out rows
                ' whose PAQ is null, instead of reading a VISTA view.
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT ID_PAQ,PAQ,VIGENTE_B FROM [PAQ] WHERE PAQ IS NOT NULL"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.FiltrosGrilla = True
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Paquetes"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                If GrillaPanel.GridView1.RowCount > 0 Then
                Else
                End If


            Case "Repuestos Pendientes"
                USR_VariablesGlobalesProyecto.TituloVentana = "Repuestos Pendientes - Todos"
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA REPUESTOS PENDIENTES] ORDER BY OT"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Repuestos Pendientes"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)

                ' Repuestos Pendientes, ordered by OT, lands on the same RibbonPage11 as Ordenes
                ' de Trabajo and Control Vencimientos OT.
                RibbonControl1.SelectedPage = RibbonPage11

            Case "Chapistas"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                ' Chapistas, and Pintores below, are simple-table catalogs whose captions are
                ' singular ("Chapista", "Pintor") while the descriptions are plural.
                USR_VariablesGlobalesProyecto.TablaSimple = "[CHAPISTAS]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_CHAPISTA"
                USR_VariablesGlobalesProyecto.NombreColSimple = "CHAPISTA"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Chapistas"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Chapista"
                MOSTRAR_FORM("Chapistas")

            Case "Pintores"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[PINTORES]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_PINTOR"
                USR_VariablesGlobalesProyecto.NombreColSimple = "PINTOR"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Pintores"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Pintor"
                MOSTRAR_FORM("Pintores")

            Case "Importar Padrón IB Pcia."

            Case "Acciones"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[ACCIONES]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_ACCION"
                USR_VariablesGlobalesProyecto.NombreColSimple = "ACCION"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Acciones"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Acción"
                MOSTRAR_FORM("Acciones")

            Case "Anular Orden de Pago" 'OK

                ' Anular Orden de Pago and Anular Recibo open their own forms with no globals set
                ' beforehand, unlike the comprobante and aviso annulments, which pass "Ventas" or
                ' "Compras".
                With AnularOP
                    .ShowDialog()
                    .Dispose()
                End With

            Case "Anular Recibo" 'OK

                With AnularREC
                    .ShowDialog()
                    .Dispose()
                End With

            Case "Paños por Pintor"

                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()

                ' NombreReporte distinguishes this use of RPT_FiltroOT from Días Taltedex por
                ' Chapista, which opens the same dialog.
                USR_VariablesGlobalesProyecto.NombreReporte = "Paños Pintor"


                ' RPT_FiltroOT is shown after NombreReporte is set. On confirmation its txtFiltro
                ' and txtSubtitulo feed PanosPorPintor.rpt, and the dialog is disposed after the
                ' report.
                With RPT_FiltroOT
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "PanosPorPintor.rpt"
                    Subtitulo = RPT_FiltroOT.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroOT.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Ordenes Cerradas Agrupadas por Pintor" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing
                Cursor = Cursors.Default
                POSICIONAR_NODO(Nodo)
                RPT_FiltroOT.Dispose()

            Case "Repuestos con Existencia"

                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()


                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "RepEnExistencia.rpt"
                    ' Repuestos con Existencia opens no dialog. RepEnExistencia.rpt gets an empty
                    ' filter and a fixed subtitle, so any restriction to positive stock must come
                    ' from the report file itself.
                    Subtitulo = "Sólo con existencia mayor de cero"
                    .RPT_FiltroSQL = ""
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Repuestos Disponibles" & "&" & "SUBTITULO" & "=" & Subtitulo

                    .ShowDialog()
                    .Dispose()
                End With

                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)

            Case "Días Taltedex por Chapista"
                Dim Subtitulo As String
                Dim oRPT As Reportes
                Application.DoEvents()
                ' The key "Dias Taltedex" is written without the accent that the node text
                ' carries. DiasTaltedexPorChapista.rpt then gets the OT dialog's filter and
                ' subtitle.
                USR_VariablesGlobalesProyecto.NombreReporte = "Dias Taltedex"


                With RPT_FiltroOT
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "DiasTaltedexPorChapista.rpt"
                    Subtitulo = RPT_FiltroOT.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroOT.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Ordenes Cerradas Agrupadas por Chapista" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing
                Cursor = Cursors.Default
                POSICIONAR_NODO(Nodo)
                RPT_FiltroOT.Dispose()

            Case "Control Vencimientos OT"
                USR_VariablesGlobalesProyecto.TituloVentana = "Ordenes Pendientes - Todas"
                ' Control Vencimientos OT reuses [VISTA OT], ordered by FECHA_VENC, but under the
                ' separate panel key "Vencimientos OT". Whatever depends on the key treats it
                ' apart from "Ot".
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA OT] ORDER BY FECHA_VENC"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.FiltrosGrilla = True
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Vencimientos OT"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                RibbonControl1.SelectedPage = RibbonPage11

            Case "Retenciones IB Emitidas"
                RETENCIONES_IB_EMITIDAS()

            Case "Retenciones IB Emitidas [txt]"

                Dim lb As Boolean

                Application.DoEvents()

                USR_VariablesGlobalesProyecto.NombreReporte = "Retenciones IB Emitidas [txt]"
                With RPT_FiltroFechas
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor
                POSICIONAR_NODO(Nodo)

                ' This branch produces no Crystal report. GENERAR_IB_RETENCIONES_TXT receives the
                ' dialog's txtDesde and txtHasta as text plus the selected index of
                ' RadioGroupRANGOARBA, and returns a Boolean.
                lb = KRN_IB.GENERAR_IB_RETENCIONES_TXT(RPT_FiltroFechas.txtDesde.Text, RPT_FiltroFechas.txtHasta.Text, RPT_FiltroFechas.RadioGroupRANGOARBA.SelectedIndex)

                ' The cursor is restored before either message box, so the user does not see the
                ' wait cursor while the box is open. A False result gets the error message and
                ' True the confirmation; both then reposition the node and dispose the dialog.
                If lb = False Then
                    Cursor = Cursors.Default
                    DevExpress.XtraEditors.XtraMessageBox.Show("Hubo errores al generar el archivo de IB, comuníquese con el administrador.", "Error IB", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    Cursor = Cursors.Default
                    DevExpress.XtraEditors.XtraMessageBox.Show("Archivo IB generado correctamente.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If



                POSICIONAR_NODO(Nodo)
                RPT_FiltroFechas.Dispose()

            Case "Retenciones Sufridas"
                RETENCIONES_SUFRIDAS()

            Case "Percepciones por Compras"
                PERCEPCIONES_POR_COMPRAS()

            Case "Percepciones por Ventas"
                PERCEPCIONES_POR_VENTAS()

            Case "Percepciones IB Percibidas [txt]"

                Dim lb As Boolean

                Application.DoEvents()

                USR_VariablesGlobalesProyecto.NombreReporte = "Percepciones IB Percibidas [txt]"
                With RPT_FiltroFechas
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor
                POSICIONAR_NODO(Nodo)

                ' Percepciones IB Percibidas [txt] follows the same steps as the retenciones text
                ' file, calling GENERAR_IB_PERCEPCIONES_TXT with the same three inputs and showing
                ' the same two messages.
                lb = KRN_IB.GENERAR_IB_PERCEPCIONES_TXT(RPT_FiltroFechas.txtDesde.Text, RPT_FiltroFechas.txtHasta.Text, RPT_FiltroFechas.RadioGroupRANGOARBA.SelectedIndex)

                If lb = False Then
                    Cursor = Cursors.Default
                    DevExpress.XtraEditors.XtraMessageBox.Show("Hubo errores al generar el archivo de IB, comuníquese con el administrador.", "Error IB", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    Cursor = Cursors.Default
                    DevExpress.XtraEditors.XtraMessageBox.Show("Archivo IB generado correctamente.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

                POSICIONAR_NODO(Nodo)
                RPT_FiltroFechas.Dispose()

            Case "Ingresar"

            Case "Solicitar"

                ' Solicitar and Envío de Comprobantes Electrónicos open their forms modally and
                ' dispose them, with no globals written first.
                With SolicitarCAE
                    .ShowDialog()
                    .Dispose()
                End With

            Case "Envío de Comprobantes Electrónicos"

                With EnviosCompElectronicos
                    .ShowDialog()
                    .Dispose()
                End With

            Case "Unidades de Tiempo"
                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                ' Unidades de Tiempo is a simple-table catalog in [UNIDADES TIEMPO].
                ' Especialidades Operario below passes the shorter key "Especialidades" to
                ' MOSTRAR_FORM.
                USR_VariablesGlobalesProyecto.TablaSimple = "[UNIDADES TIEMPO]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_UT"
                USR_VariablesGlobalesProyecto.NombreColSimple = "UT"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Unidades de Tiempo"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Unidad de Tiempo"
                MOSTRAR_FORM("Unidades de Tiempo")

            Case "Especialidades Operario"
                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[ESPECIALIDADES]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_ES"
                USR_VariablesGlobalesProyecto.NombreColSimple = "ES"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Especialidades Operario"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Especialidad"
                MOSTRAR_FORM("Especialidades")

            Case "Operarios"

                USR_VariablesGlobalesProyecto.TituloVentana = "Operarios - Todos"
                ' Operarios is a listing from [VISTA OPERARIOS] with no ribbon or button changes.
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA OPERARIOS]"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Operarios"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)

            Case "Productividad por Operario"
                Dim Subtitulo As String
                Dim oRPT As Reportes
                Application.DoEvents()
                USR_VariablesGlobalesProyecto.NombreReporte = "Productividad por Operario"


                ' Productividad por Operario uses its own filter form, RPT_ProdOperarios, after
                ' NombreReporte is set to the node text. Its txtFiltro and txtSubtitulo feed
                ' ProdOperarios.rpt.
                With RPT_ProdOperarios
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "ProdOperarios.rpt"
                    Subtitulo = RPT_ProdOperarios.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_ProdOperarios.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Productividad por Operario" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing
                Cursor = Cursors.Default
                POSICIONAR_NODO(Nodo)
                RPT_ProdOperarios.Dispose()

            Case "Régimen Información Compras y Ventas RG.3685"

                ' The RG.3685 regime entry only opens RPT_ComprasVentasRG3685 modally and disposes
                ' it.
                With RPT_ComprasVentasRG3685
                    .ShowDialog()
                    .Dispose()
                End With


            Case "Nuevo Citi COMPRAS"


            Case "Test Certificado Digital"

                ' IniFactElec is declared As Object, so the GetString calls are late-bound and
                ' resolved at run time.
                Dim IniFactElec As Object

                ' The ini file is read from config.ini under PathPRG.
                IniFactElec = New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG & "config.ini")

                ' TEST_FE receives the FE section's PUNTOVENTA value, or "?" when the key is
                ' absent, and its PATHPFX value, or an empty string.
                KRN_FacturacionElectronica.TEST_FE(IniFactElec.GetString("FE", "PUNTOVENTA", "?"), IniFactElec.GetString("FE", "PATHPFX", ""))

                IniFactElec = Nothing

            Case "Movimientos Bancarios" 'OK

                Dim SQL As String

                ' The bank movements report needs at least one own bank account. With zero rows
                ' from [VISTA BANCO-CUENTA-PROPIAS] the user is told so and the method exits
                ' before any dialog opens.
                If USR_SQL.CANTIDAD_REGISTROS("Select ID_BC from [VISTA BANCO-CUENTA-PROPIAS]") < 1 Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Debe craer al menos un banco propio para realizar esta consulta.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                With RPT_FiltroBancos
                    .ShowDialog()
                    ' This branch does not test mbCancelar. If RPT_FiltroBancos' filter text still
                    ' equals "txtFiltro" after the dialog closes, it is treated as no selection:
                    ' both saldo globals are zeroed, the dialog is disposed and the method exits.
                    If .txtFiltro.Text = "txtFiltro" Then
                        USR_VariablesGlobalesProyecto.mdSaldoAnterior = 0
                        USR_VariablesGlobalesProyecto.mdSaldoActual = 0
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Dim Subtitulo As String

                Subtitulo = RPT_FiltroBancos.txtSubtitulo.Text

                SQL = USR_SQL.DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", USR_VariablesGlobalesProyecto.msUsuarioActivo, True)

                With Reportes
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT + "CtaCteBancos.rpt"
                    .RPT_FiltroSQL = RPT_FiltroBancos.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1

                    ' Two extra pairs carry the balances, formatted with "C2" as currency with two
                    ' decimals in the current culture; for example, 1234.5 becomes "$1,234.50"
                    ' under a US culture. Both figures are read from mdSaldoAnterior and
                    ' mdSaldoActual as they stand once RPT_FiltroBancos has closed.
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Movimientos Bancarios" & "&" & "SUBTITULO" & "=" & Subtitulo & "&" & "SALDO_INICIAL=" & USR_VariablesGlobalesProyecto.mdSaldoAnterior.ToString("C2") & "&" & "TOTAL_SALDO=" & USR_VariablesGlobalesProyecto.mdSaldoActual.ToString("C2")

                    .ShowDialog()
                    .Dispose()
                End With

            Case "Parametrización A.F.I.P."
                ' Parametrización A.F.I.P. ends with Close on the default instance rather than the
                ' Dispose used by the other dialog entries.
                With ParametrizacionAFIP
                    .ShowDialog()
                    .Close()
                End With

            Case "Consultar CAE"

                With ConsultarCAE
                    .ShowDialog()
                    .Dispose()
                End With

            Case "Ventas Repuestos / Servicios" 'OK

                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()

                ' The key "ventasrepserv" goes with VentasServiciosRepuestos.rpt. Its title names
                ' the C- and S- item groups that the report splits.
                USR_VariablesGlobalesProyecto.NombreReporte = "ventasrepserv"
                With RPT_FiltroFechas
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor
                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "VentasServiciosRepuestos.rpt"
                    Subtitulo = RPT_FiltroFechas.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Ventas Repuestos (C-) y Servicios (S-)" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)
                RPT_FiltroFechas.Dispose()

            Case "Carga Inicial"

                ' The stock-movement entries differ only in the TipoMovimiento letter written
                ' before the shared ComprobantesStock form opens: "C" for Carga Inicial, "E" for
                ' Ingresos, "S" for Egresos, "T" for Transferencias and "J" for Ajustes.
                ' ModoAddSimple is set to True in all five.
                USR_VariablesGlobalesProyecto.TipoMovimiento = "C"
                USR_VariablesGlobalesProyecto.ModoAddSimple = True

                With ComprobantesStock
                    .ShowDialog()
                    .Dispose()
                End With

                ' After the form closes, the grid is reloaded only if the panel currently shows
                ' "Movimientos". Any other listing on screen is left untouched.
                If USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Movimientos" Then
                    ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                End If

            Case "Ingresos de Stock"

                ' The letter "E" marks a stock entry. The rest of this branch matches Carga
                ' Inicial.
                USR_VariablesGlobalesProyecto.TipoMovimiento = "E"
                USR_VariablesGlobalesProyecto.ModoAddSimple = True

                With ComprobantesStock
                    .ShowDialog()
                    .Dispose()
                End With

                If USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Movimientos" Then
                    ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                End If

            Case "Egresos de Stock"

                ' The letter "S" marks a stock exit. The grid refresh depends on the current panel
                ' key, as above.
                USR_VariablesGlobalesProyecto.TipoMovimiento = "S"
                USR_VariablesGlobalesProyecto.ModoAddSimple = True

                With ComprobantesStock
                    .ShowDialog()
                    .Dispose()
                End With

                If USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Movimientos" Then
                    ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                End If

            Case "Transferencias entre Depósitos"

                ' The letter "T" marks a transfer between warehouses.
                USR_VariablesGlobalesProyecto.TipoMovimiento = "T"
                USR_VariablesGlobalesProyecto.ModoAddSimple = True

                With ComprobantesStock
                    .ShowDialog()
                    .Dispose()
                End With

                If USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Movimientos" Then
                    ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                End If

            Case "Ajustes de Inventario"

                ' The letter "J" marks an inventory adjustment.
                USR_VariablesGlobalesProyecto.TipoMovimiento = "J"
                USR_VariablesGlobalesProyecto.ModoAddSimple = True

                With ComprobantesStock
                    .ShowDialog()
                    .Dispose()
                End With

                If USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Movimientos" Then
                    ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                End If

            Case "Anular Comprobante de Stock"

                ' Annulling a stock comprobante sets no TipoMovimiento. It only reloads the
                ' Movimientos grid afterwards when that grid is the one on screen.
                With AnularComprobanteStock
                    .ShowDialog()
                    .Dispose()
                End With

                If USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Movimientos" Then
                    ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                End If


            Case "Movimientos Stock"

                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()
                With RPT_FiltroMovStock
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor
                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    ' Two radio groups pick one of four files. RadioGroupDETALLE 0 means the
                    ' article versions, and any other index the warehouse versions;
                    ' RadioGroupNIVEL 0 adds the "R" variant. For example, DETALLE 1 with NIVEL 0
                    ' gives KardexDepositosR.rpt.
                    If RPT_FiltroMovStock.RadioGroupDETALLE.SelectedIndex = 0 Then
                        If RPT_FiltroMovStock.RadioGroupNIVEL.SelectedIndex = 0 Then
                            .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "KardexArticulosR.rpt"
                        Else
                            .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "KardexArticulos.rpt"
                        End If
                    Else
                        If RPT_FiltroMovStock.RadioGroupNIVEL.SelectedIndex = 0 Then
                            .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "KardexDepositosR.rpt"
                        Else
                            .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "KardexDepositos.rpt"
                        End If
                    End If
                    Subtitulo = RPT_FiltroMovStock.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroMovStock.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1


                    ' The title follows RadioGroupDETALLE alone, so both NIVEL variants of a group
                    ' share the same title text.
                    If RPT_FiltroMovStock.RadioGroupDETALLE.SelectedIndex = 0 Then
                        .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Movimientos detallado por Artículo" & "&" & "SUBTITULO" & "=" & Subtitulo
                    Else
                        .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Movimientos detallado por Depósito" & "&" & "SUBTITULO" & "=" & Subtitulo
                    End If

                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)
                RPT_FiltroMovStock.Dispose()

            Case "Listado de Artículos"
                ' NombreReporte is set before RPT_FiltroStock opens here and in Stock Faltante.
                ' Stock Valorizado2 and Stock Sin Detallar do not set it, so that dialog sees
                ' whatever value was last written.
                USR_VariablesGlobalesProyecto.NombreReporte = "ListaArticulos"
                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()
                With RPT_FiltroStock
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Articulos01.rpt"
                    Subtitulo = RPT_FiltroStock.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroStock.txtFiltro.Text
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Listado de Stock" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1

                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)
                RPT_FiltroStock.Dispose()

            Case "Listado de Comprobantes Anulados"
                Dim Subtitulo As String
                Dim oRPT As Reportes

                Application.DoEvents()

                ' The key "CompStockAnul" is not used; the key is "CompStockAnulados", with
                ' CompStockAnul.rpt as the file, both from the shared date dialog.
                USR_VariablesGlobalesProyecto.NombreReporte = "CompStockAnulados"
                With RPT_FiltroFechas
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)

                oRPT = Reportes
                With oRPT
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "CompStockAnul.rpt"
                    Subtitulo = RPT_FiltroFechas.txtSubtitulo.Text
                    .RPT_FiltroSQL = RPT_FiltroFechas.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Listado de Comprobantes de Movimientos Anulados" & "&" & "SUBTITULO" & "=" & Subtitulo
                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)
                RPT_FiltroFechas.Dispose()

            Case "Consulta de Movimientos"

                USR_VariablesGlobalesProyecto.TituloVentana = "Movimientos - Todos"
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA CS] ORDER BY ID_CS"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Movimientos"
                ' ModoBusquedaGrilla is set to True before the Movimientos grid loads. This is the
                ' only branch here that writes it, and nothing in this method sets it back.
                USR_VariablesGlobalesProyecto.ModoBusquedaGrilla = True
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)


            Case "Stock Faltante"

                Dim Subtitulo As String
                Dim oRPT As Reportes
                USR_VariablesGlobalesProyecto.NombreReporte = "StockFaltante"

                Application.DoEvents()
                With RPT_FiltroStock
                    .ShowDialog()
                    If mbCancelar = True Then
                        POSICIONAR_NODO(Nodo)
                        .Dispose()
                        Exit Sub
                    End If
                End With

                Cursor = Cursors.WaitCursor

                POSICIONAR_NODO(Nodo)
                Subtitulo = RPT_FiltroStock.txtSubtitulo.Text

                oRPT = Reportes
                With oRPT
                    ' RadioGroupStock index 0 picks Articulos02.rpt titled "Stock Faltante (Items
                    ' C-)", and any other index picks Articulos03.rpt. The subtitle was read from
                    ' the dialog just before.
                    If RPT_FiltroStock.RadioGroupStock.SelectedIndex = 0 Then
                        .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Articulos02.rpt"
                        .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Stock Faltante (Items C-)" & "&" & "SUBTITULO" & "=" & Subtitulo
                    Else
                        .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Articulos03.rpt"
                        .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Stock Faltante" & "&" & "SUBTITULO" & "=" & Subtitulo
                    End If
                    .RPT_FiltroSQL = RPT_FiltroStock.txtFiltro.Text
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1

                    .ShowDialog()
                    .Dispose()
                End With
                oRPT = Nothing

                Cursor = Cursors.Default

                POSICIONAR_NODO(Nodo)
                RPT_FiltroStock.Dispose()

            Case "Recomposición de Saldos"

                With RecomponerSaldosStock
                    .ShowDialog()
                    .Dispose()
                End With

                ' Recomposición de Saldos repositions the node after its dialog. It reloads the
                ' grid only when "Articulos" is the current panel key, since that listing shows
                ' the recomputed values.
                POSICIONAR_NODO(Nodo)

                If USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Articulos" Then
                    ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                End If

            Case "Ajustes de Precios"

                With AjusteListaPrecios
                    .ShowDialog()
                    .Dispose()
                End With

                ' After a price adjustment the grid is reloaded only when the Articulos listing is
                ' the one on screen.
                If USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Articulos" Then
                    ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
                End If

            Case "Depósitos"

                USR_VariablesGlobalesProyecto.TituloVentana = "Depósitos - Todos"
                ' Depósitos lists [VISTA DEPOSITOS] ordered by CODIGO.
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [VISTA DEPOSITOS] ORDER BY CODIGO"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Depósitos"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)

            Case "Stock Valorizado Simple"


                With Reportes
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Articulos04.rpt"
                    ' Stock Valorizado Simple opens Articulos04.rpt directly, with a fixed
                    ' subtitle and an empty filter. There is no dialog, cursor change or
                    ' POSICIONAR_NODO call.
                    .RPT_Parametros = "EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msEmpresa & "&" & "TITULO_EMPRESA" & "=" & USR_VariablesGlobalesProyecto.msTituloEmpresa & "&" & "TITULO" & "=" & "Stock Valorizado Simple" & "&" & "SUBTITULO" & "=" & "Todos los artículos del subrubro 'C-'"
                    .RPT_FiltroSQL = ""
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1

                    .ShowDialog()
                    .Dispose()
                End With
            Case "Tasas de Iva"
                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                ' Tasas de Iva stores its rates in [TASAS IVA] under the simple-table recipe.
                ' Cuentas de Caja below does the same with [CUENTAS CAJA].
                USR_VariablesGlobalesProyecto.TablaSimple = "[TASAS IVA]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_TI"
                USR_VariablesGlobalesProyecto.NombreColSimple = "TI"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Tasas de Iva"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Tasa"
                MOSTRAR_FORM("Tasas de Iva")
            Case "Cuentas de Caja"

                USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
                USR_VariablesGlobalesProyecto.TablaSimple = "[CUENTAS CAJA]"
                USR_VariablesGlobalesProyecto.NombreColSimpleID = "ID_CC"
                USR_VariablesGlobalesProyecto.NombreColSimple = "CC"
                USR_VariablesGlobalesProyecto.DescripcionTablaSimple = "Cuentas de Caja"
                USR_VariablesGlobalesProyecto.TituloColSimple = "Cuenta Caja"
                MOSTRAR_FORM("Cuentas de Caja")
            Case "Movimientos de Caja"
                With MovCajas
                    .ShowDialog()
                    .Dispose()
                End With
            Case "Anular Avisos de Crédito / Débito Compras" 'OK
                Dim EsProveedorPrevio As Boolean
                ' EsProveedor is saved before the annulment dialog and restored afterwards. This
                ' keeps whatever the Entidades listing had set, so the flag still matches the grid
                ' on screen. ValorNuevoSimple passes "Compras" and is cleared afterwards.
                EsProveedorPrevio = USR_VariablesGlobalesProyecto.EsProveedor
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = "Compras"
                With AnularAvisosDebitoCredito
                    .ShowDialog()
                    .Dispose()
                End With
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                USR_VariablesGlobalesProyecto.EsProveedor = EsProveedorPrevio

            Case "Anular Avisos de Crédito / Débito Ventas"
                Dim EsProveedorPrevio As Boolean
                ' This mirrors the Compras branch with "Ventas", saving and restoring EsProveedor
                ' around the same AnularAvisosDebitoCredito form.
                EsProveedorPrevio = USR_VariablesGlobalesProyecto.EsProveedor
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = "Ventas"
                With AnularAvisosDebitoCredito
                    .ShowDialog()
                    .Dispose()
                End With
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                USR_VariablesGlobalesProyecto.EsProveedor = EsProveedorPrevio

            Case "Carga de Mercadería"
                ' TextoNexo is set to "?" before CargaDeMercaderia opens. It is not reset here
                ' after the form is disposed.
                USR_VariablesGlobalesProyecto.TextoNexo = "?"
                With CargaDeMercaderia
                    .ShowDialog()
                    .Dispose()
                End With

            Case "Reportes e Informes" 'OK
                With ReportesInformes
                    .ShowDialog()
                    .Dispose()
                End With

            Case "Setear Pre Ot Fac"

                ' SETEAR_PRE_OT_FAC returns a Boolean. False shows an exclamation box and True the
                ' success box, and no grid is reloaded either way.
                If USR_SQL.SETEAR_PRE_OT_FAC() = False Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("El proceso no se realizó correctamente.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("El proceso se realizó correctamente.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case "Depurar base de Artículos"

                If DevExpress.XtraEditors.XtraMessageBox.Show("Se aconseja realizar una copia de seguridad antes de proceder, desea realizarla ahora ?", "Copia de seguridad", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                    ' A Yes to the backup question calls the backup button's handler directly with
                    ' Nothing for sender and event arguments.
                    btnBACKUP_ItemClick(Nothing, Nothing)
                End If
                ' The purge question is asked whether or not a backup was made. Only a Yes runs
                ' DEPURAR_ARTICULOS, whose Boolean result picks the message shown.
                If DevExpress.XtraEditors.XtraMessageBox.Show("La depuración de artículos puede demorar unos minutos, desea continuar ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                    If USR_SQL.DEPURAR_ARTICULOS() = False Then
                        DevExpress.XtraEditors.XtraMessageBox.Show("El proceso generó errores durante el proceso.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        DevExpress.XtraEditors.XtraMessageBox.Show("El proceso se realizó correctamente.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If

            Case "Tabla Retención de Ganancias"
                With TablaRetencionGanancias
                    .ShowDialog()
                    .Dispose()
                End With

            Case "Estados Presupuesto"

                USR_VariablesGlobalesProyecto.TituloVentana = "Estados Presupuesto - Todos"
                USR_VariablesGlobalesProyecto.VistaSQL = "SELECT * FROM [ESTADOS PRE] ORDER BY EP"
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                ' Estados Presupuesto lists the [ESTADOS PRE] table under panel key "EP", ordered
                ' by EP.
                USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "EP"
                ACTUALIZAR_GRILLA_PANEL(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)

            Case "Setear Costo Ot"
                ' Unlike Setear Pre Ot Fac, this branch reads no result from SETEAR_COSTOS_OT; the
                ' confirmation box follows as soon as the call returns.
                USR_SQL.SETEAR_COSTOS_OT()
                DevExpress.XtraEditors.XtraMessageBox.Show("El proceso se realizó correctamente.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Select

        NegFG = Nothing

        ' Focus returns to the menu tree after any branch that does not leave early. Every Exit
        ' Sub above, whether from a cancelled filter, a denied permission or a missing bank
        ' account, bypasses this line.
        ARBOL_MENU.Focus()

    End Sub


End Class
