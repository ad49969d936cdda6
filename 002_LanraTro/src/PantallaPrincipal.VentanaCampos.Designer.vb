Partial Class PantallaPrincipal
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents ArchivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SincronizarRaltatoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents imageList1 As System.Windows.Forms.ImageList
    Private WithEvents alertControl1 As DevExpress.XtraBars.Alerter.AlertControl
    Private WithEvents imageList2 As System.Windows.Forms.ImageList
    Friend WithEvents TimerPING As System.Windows.Forms.Timer
    Friend WithEvents BARRA_STATUS As System.Windows.Forms.StatusStrip
    Private WithEvents imageList3 As System.Windows.Forms.ImageList

#Region " Windows Form Designer generated code "

    Friend WithEvents ImageListARBOL As System.Windows.Forms.ImageList
    Private WithEvents pnlMain As System.Windows.Forms.Panel
    Private WithEvents splitter1 As DevExpress.XtraEditors.SplitterControl
    Private WithEvents navBarControl1 As DevExpress.XtraNavBar.NavBarControl
    Private WithEvents navBarGroupControlContainer3 As DevExpress.XtraNavBar.NavBarGroupControlContainer
    Private WithEvents navBarGroup7 As DevExpress.XtraNavBar.NavBarGroup
    Private WithEvents navBarItem1 As DevExpress.XtraNavBar.NavBarItem
    Private WithEvents navBarItem2 As DevExpress.XtraNavBar.NavBarItem
    Private WithEvents navBarItem3 As DevExpress.XtraNavBar.NavBarItem
    Private WithEvents navBarItem4 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents DatosServer As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ApplicationMenu1 As DevExpress.XtraBars.Ribbon.ApplicationMenu
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents NavBarItem5 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem6 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents FechayHora As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TimerIP As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLicencia As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TimerLICENCIA As System.Windows.Forms.Timer
    Friend WithEvents TimerTAS As System.Windows.Forms.Timer
    Friend WithEvents ARBOL_MENU As System.Windows.Forms.TreeView
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RegistroLicencia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem10 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem11 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem12 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem13 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem14 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem15 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem16 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem17 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem18 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem19 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBACKUP As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem21 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem23 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem24 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem25 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem26 As DevExpress.XtraBars.BarButtonItem

#End Region
End Class
