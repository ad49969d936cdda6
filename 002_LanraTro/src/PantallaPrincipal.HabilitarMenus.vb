' Sets up the main window each time it is activated. It builds the title from the product version,
' the database version and a LAN or WAN tag, then refreshes the ping. It shows, hides or enables
' ribbon groups, buttons and tree-menu nodes from global flags, a system parameter and whether an
' ALARMAS table exists. The tree-node removals sit between BeginUpdate and EndUpdate so the menu
' redraws only once.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Imports System.Data.SqlClient

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions
Imports System.Drawing.Printing

Partial Public Class PantallaPrincipal

    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' This runs on every activation, not just the first, so the node removals are repeated; later
    ''' passes find nothing left to remove.
    ''' </summary>
    Private Sub PantallaPrincipal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If USR_VariablesGlobalesProyecto.mbIntranet Then
            Me.Text = "LanraTro - Sistema de Gestión Administrativa PyME v.[" & _
                       Application.ProductVersion & "] BD (" & USR_VariablesGlobalesProyecto.msVersionBaseDatos & ")( LAN )"
        Else
            Me.Text = "LanraTro - Sistema de Gestión Administrativa PyME v.[" & _
                       Application.ProductVersion & "] BD (" & USR_VariablesGlobalesProyecto.msVersionBaseDatos & ")( WAN )"
        End If

        Refrescar_Ping()

        'habilita o deshabilita los menús asociados a la facturación electrónica
        RibbonPageGroup11.Visible = USR_VariablesGlobalesProyecto.mbFiscal
        ARBOL_MENU.BeginUpdate()
        'habilita o deshabilita los menús asociados al padrón de agentes de recaudación de ingresos brutos
        If USR_SQL.PARAMETRO_SISTEMA("AGPERIB") = "N" Then
            RibbonPageGroup17.Visible = False
            ' With True, Nodes.Find matches the node Name key across all descendants, and it
            ' returns an empty array when nothing matches.
            Dim nodosPadron() As TreeNode = ARBOL_MENU.Nodes.Find("Importar Padrón IB Pcia.", True)
            ' Once executed, On Error Resume Next stays in force for the rest of the method, so
            ' the error from indexing an empty Find result at position 0 is skipped.
            On Error Resume Next
            nodosPadron(0).Remove()
            nodosPadron = ARBOL_MENU.Nodes.Find("RPT ARBA", True)
            nodosPadron(0).Remove()
        End If
        'DESHABILITO OPCIONES PROVISORIAMENTE  
        If USR_VariablesGlobalesProyecto.mbPiracy = False Then
            ' All three buttons follow the single mbPiracy flag: they are enabled when it is False
            ' and disabled otherwise.
            btnAddPre.Enabled = True
            btnFacManual.Enabled = True
            btnIngresarVentaItem.Enabled = True
        Else
            btnAddPre.Enabled = False
            btnFacManual.Enabled = False
            btnIngresarVentaItem.Enabled = False
        End If

        'habilito o deshabilito el acceso a la facturacion electronica
        If Not KRN_FacturacionElectronica.FacturacionElectronica Then
            Dim nodosFE() As TreeNode = ARBOL_MENU.Nodes.Find("Facturación Electrónica", True)
            On Error Resume Next
            nodosFE(0).Remove()
        End If

        'OCULTO QUE TODAVIA NO SE DE DE ALTA EL LIBRO 
        Dim nodosPlanCuentas() As TreeNode = ARBOL_MENU.Nodes.Find("Plan de Cuentas", True)
        ' This statement runs on every activation, so error skipping is always active from here to
        ' the end of the method.
        On Error Resume Next
        nodosPlanCuentas(0).Remove()


        Dim nodosAnularVentas() As TreeNode = ARBOL_MENU.Nodes.Find("Anular Comprobante Ventas", True)
        On Error Resume Next
        nodosAnularVentas(0).Remove()

        'NO ACTIVADA JULIO 2009
        Dim nodosSubrubros() As TreeNode = ARBOL_MENU.Nodes.Find("Subrubros", True)
        On Error Resume Next
        nodosSubrubros(0).Remove()
        ARBOL_MENU.EndUpdate()

        'quito manejo de alarmas si no está habilitado
        If Not USR_SQL.EXISTE_TABLA_SQL("ALARMAS") Then
            btnAddAlarma.Enabled = False
            btnAlarmas.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The body is empty, so key presses reaching the form get no handling here.
    ''' </summary>
    Private Sub PantallaPrincipal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    End Sub


End Class
