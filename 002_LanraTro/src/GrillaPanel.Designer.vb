Partial Class GrillaPanel
    Inherits DevExpress.XtraEditors.XtraForm

    Private WithEvents imageList1 As System.Windows.Forms.ImageList
    Private WithEvents imageList2 As System.Windows.Forms.ImageList
    Private WithEvents imageList3 As System.Windows.Forms.ImageList
    Friend WithEvents TimerSU As System.Windows.Forms.Timer
    Friend WithEvents PANEL_FILTROS As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblRegistros As System.Windows.Forms.Label
    Friend WithEvents BUSCAR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImageListESTRELLAS As System.Windows.Forms.ImageList
    Friend WithEvents DEL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ADD As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExportarAExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ExportarAPDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ImageListMENU16x16 As System.Windows.Forms.ImageList
End Class
