Imports System.ComponentModel
Imports System.Threading
Imports System.Security.Cryptography
Imports System.Net.Sockets
Imports System.Data.SqlClient

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class PantallaPrincipal
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares the controls of a DevExpress ribbon form as WithEvents fields, together with one
    ''' SqlClient connection, command and reader that the form's methods share. Each control is
    ''' declared WithEvents, so a method can subscribe to its events with a Handles clause that
    ''' names the field, such as Handles btnPRE.ItemClick. Ribbon pages contain page groups, and
    ''' those groups show links to the bar button items. One ordinary WinForms ToolStripMenuItem
    ''' sits beside them and raises Click, not ItemClick. These fields only hold references; nothing
    ''' here creates, sizes or places a control.
    ''' </summary>
    Friend WithEvents SincronizarBianchiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Handles clause refers to a WithEvents field by its exact name. Renaming one of these
    ''' numbered buttons therefore breaks every Handles clause that still uses the old name, and the
    ''' compiler rejects that clause until it is updated.
    ''' </summary>
    Friend WithEvents BarButtonItem27 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem22 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem28 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem29 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem30 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem31 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem32 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A RibbonPage is one tab of the ribbon. The RibbonPageGroup fields that follow are the
    ''' captioned blocks inside a page. A page shows only the groups in its Groups collection, so
    ''' declaring a group field does not place it on any page.
    ''' </summary>
    Friend WithEvents RibbonPage2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPage3 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPage4 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPage5 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPage8 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPage9 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup9 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup10 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup13 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup14 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup15 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup16 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup18 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup19 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup20 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup21 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup22 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup23 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem20 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem33 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem34 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A BarButtonItem raises ItemClick rather than the Click event of a WinForms button, so its
    ''' handlers take an ItemClickEventArgs. When one handler serves several items, the Item
    ''' property of those arguments tells which button was pressed.
    ''' </summary>
    Friend WithEvents btnCargaComprobantes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCobroProveedores As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLibroIvaCompras As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem38 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem39 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem40 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem41 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPRE As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPED As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnIVAVENTAS As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem48 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem49 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem50 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem51 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMercaderiaTransito As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCargaDeMercaderia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnConsultaRecibos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnConsultaOP As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage13 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup34 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' A RibbonPageCategory shows the pages it holds under a shared header in the ribbon. Hiding
    ''' the category hides all of its pages together, whatever each page's own setting is.
    ''' </summary>
    Friend WithEvents RibbonPageCategory4 As DevExpress.XtraBars.Ribbon.RibbonPageCategory
    Friend WithEvents btnPRO As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSyncWsPro As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPanelOT As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' An ImageList stores images that controls look up by index or by key. Inserting or removing
    ''' an image shifts the index of every image after it, so an item that uses ImageIndex then
    ''' shows a different picture. An item that uses a key keeps its picture.
    ''' </summary>
    Friend WithEvents ImageListMENU32x32 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList4 As System.Windows.Forms.ImageList
    Friend WithEvents ImageListMENU16x16 As System.Windows.Forms.ImageList
    Friend WithEvents btnImprimeOrdenesPendientes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnProformaBlanco As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPeritajeBlanco As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup35 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnSegRepuestos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroupREPORTESSALIDA As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnReportesEstadisticos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReportesGenerales As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnItemServicios As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnItemMecanica As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnControlCtaCte As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup36 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnSyncWsInspeccion As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInspeccion As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem43 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup37 As DevExpress.XtraBars.Ribbon.RibbonPageGroup

    ''' <summary>
    ''' Con is a SqlConnection that every method of the form shares. A SqlClient connection can have
    ''' only one open data reader unless MultipleActiveResultSets is turned on. So dread must be
    ''' closed before cmd, or any other command, runs on con again.
    ''' </summary>
    Dim con As SqlConnection
    ''' <summary>
    ''' Cmd is a field, like con, so its CommandText and Parameters collection persist from one use
    ''' to the next. Parameters added by one method are still attached when another method reuses
    ''' cmd. If they are not cleared first, the command fails or sends stale values, for example
    ''' when a parameter name is added a second time.
    ''' </summary>
    Dim cmd As SqlCommand
    ''' <summary>
    ''' Dread keeps con busy until it is closed. Because it is a field and not a local, a reader
    ''' left open by one method blocks the next command on con, even in a different method.
    ''' </summary>
    Dim dread As SqlDataReader

End Class
