Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO.Path
Imports System.Diagnostics.Process
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GrillaPanel
    Inherits DevExpress.XtraEditors.XtraForm

    Dim Campos() As String
    Dim IDFilaActual As String
    Dim FilaActual As Long
    ''' <summary>
    ''' The integer -1 is stored as the string "-1"; the same holds for IDActual2.
    ''' </summary>
    Dim IDActual As String = -1
    Dim IDActual2 As String = -1
    ''' <summary>
    ''' Field initializers run before the constructor body, so the table name is read once, when the
    ''' form is created.
    ''' </summary>
    Dim tbl As New DataTable(USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel)
    Dim SQLFILA As String = ""
    Dim FechaActual As Date
    Dim groupRowHandle As Integer

    ''' <summary>
    ''' InitializeComponent has to run before any code touches the controls; by then field
    ''' initializers such as tbl have already run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not from the finalizer.
        If disposing AndAlso components IsNot Nothing Then
            ' The container owns the context menu, the image lists, the tooltip controller and
            ' TimerSU, so disposing it also stops the one-second timer.
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GrillaPanel))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExportarAExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportarAPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PANEL_FILTROS = New DevExpress.XtraEditors.PanelControl
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DEL = New DevExpress.XtraEditors.SimpleButton
        Me.ImageListMENU16x16 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.ADD = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.BUSCAR = New DevExpress.XtraEditors.SimpleButton
        Me.lblRegistros = New System.Windows.Forms.Label
        Me.ULT_ACTUALIZACION = New System.Windows.Forms.Label
        Me.Refrescar = New DevExpress.XtraEditors.SimpleButton
        Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.imageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.imageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.TimerSU = New System.Windows.Forms.Timer(Me.components)
        Me.ImageListESTRELLAS = New System.Windows.Forms.ImageList(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog
        Me.Panel2.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PANEL_FILTROS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.GridControl1)
        Me.Panel2.Controls.Add(Me.PANEL_FILTROS)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(781, 350)
        Me.Panel2.TabIndex = 2
        '
        'GridControl1
        '
        Me.GridControl1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 71)
        Me.GridControl1.LookAndFeel.SkinName = "Office 2010 Black"
        Me.GridControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(781, 279)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarAExcelToolStripMenuItem, Me.ExportarAPDFToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(156, 48)
        '
        'ExportarAExcelToolStripMenuItem
        '
        Me.ExportarAExcelToolStripMenuItem.Name = "ExportarAExcelToolStripMenuItem"
        Me.ExportarAExcelToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ExportarAExcelToolStripMenuItem.Text = "Exportar a Excel"
        '
        'ExportarAPDFToolStripMenuItem
        '
        Me.ExportarAPDFToolStripMenuItem.Name = "ExportarAPDFToolStripMenuItem"
        Me.ExportarAPDFToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ExportarAPDFToolStripMenuItem.Text = "Exportar a PDF"
        '
        'GridView1
        '
        Me.GridView1.Appearance.FocusedRow.BackColor = System.Drawing.Color.LightSkyBlue
        Me.GridView1.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView1.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridView1.Appearance.VertLine.Options.UseForeColor = True
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.GroupFormat = " [#image]{1} :  {2}"
        Me.GridView1.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "({0} Unid.)")})
        Me.GridView1.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Always
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.Click
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        '
        'PANEL_FILTROS
        '
        Me.PANEL_FILTROS.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PANEL_FILTROS.Appearance.Options.UseBackColor = True
        Me.PANEL_FILTROS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PANEL_FILTROS.Location = New System.Drawing.Point(0, 29)
        Me.PANEL_FILTROS.Name = "PANEL_FILTROS"
        Me.PANEL_FILTROS.Size = New System.Drawing.Size(781, 42)
        Me.PANEL_FILTROS.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.DEL)
        Me.Panel1.Controls.Add(Me.ADD)
        Me.Panel1.Controls.Add(Me.SimpleButton1)
        Me.Panel1.Controls.Add(Me.BUSCAR)
        Me.Panel1.Controls.Add(Me.lblRegistros)
        Me.Panel1.Controls.Add(Me.ULT_ACTUALIZACION)
        Me.Panel1.Controls.Add(Me.Refrescar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(781, 29)
        Me.Panel1.TabIndex = 2
        Me.Panel1.Visible = False
        '
        'DEL
        '
        Me.DEL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DEL.ImageIndex = 8
        Me.DEL.ImageList = Me.ImageListMENU16x16
        Me.DEL.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.DEL.Location = New System.Drawing.Point(82, 3)
        Me.DEL.Name = "DEL"
        Me.DEL.Size = New System.Drawing.Size(32, 22)
        Me.DEL.TabIndex = 22
        Me.DEL.ToolTip = "Eliminar el registro actualmente seleccionado."
        Me.DEL.ToolTipController = Me.ToolTipController1
        '
        'ImageListMENU16x16
        '
        Me.ImageListMENU16x16.ImageStream = CType(resources.GetObject("ImageListMENU16x16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMENU16x16.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMENU16x16.Images.SetKeyName(0, "deletecell.png")
        Me.ImageListMENU16x16.Images.SetKeyName(1, "filefind.png")
        Me.ImageListMENU16x16.Images.SetKeyName(2, "add_16.ico")
        Me.ImageListMENU16x16.Images.SetKeyName(3, "remov_16.ico")
        Me.ImageListMENU16x16.Images.SetKeyName(4, "dedoup.png")
        Me.ImageListMENU16x16.Images.SetKeyName(5, "dedodown.png")
        Me.ImageListMENU16x16.Images.SetKeyName(6, "url_16.gif")
        Me.ImageListMENU16x16.Images.SetKeyName(7, "noleido162.png")
        Me.ImageListMENU16x16.Images.SetKeyName(8, "minus-5-16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(9, "plus-5-16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(10, "sinchronize-16.png")
        '
        'ADD
        '
        Me.ADD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ADD.ImageIndex = 9
        Me.ADD.ImageList = Me.ImageListMENU16x16
        Me.ADD.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.ADD.Location = New System.Drawing.Point(44, 3)
        Me.ADD.Name = "ADD"
        Me.ADD.Size = New System.Drawing.Size(32, 22)
        Me.ADD.TabIndex = 21
        Me.ADD.ToolTip = "Agregar un registro nuevo."
        Me.ADD.ToolTipController = Me.ToolTipController1
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SimpleButton1.Location = New System.Drawing.Point(532, 3)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(32, 22)
        Me.SimpleButton1.TabIndex = 20
        Me.SimpleButton1.ToolTip = "Refresca grilla actual."
        Me.SimpleButton1.Visible = False
        '
        'BUSCAR
        '
        Me.BUSCAR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BUSCAR.Image = CType(resources.GetObject("BUSCAR.Image"), System.Drawing.Image)
        Me.BUSCAR.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BUSCAR.Location = New System.Drawing.Point(481, 3)
        Me.BUSCAR.Name = "BUSCAR"
        Me.BUSCAR.Size = New System.Drawing.Size(32, 22)
        Me.BUSCAR.TabIndex = 19
        Me.BUSCAR.ToolTip = "Abre el panel de búsqueda."
        Me.BUSCAR.ToolTipController = Me.ToolTipController1
        Me.BUSCAR.Visible = False
        '
        'lblRegistros
        '
        Me.lblRegistros.AutoSize = True
        Me.lblRegistros.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRegistros.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegistros.ForeColor = System.Drawing.Color.White
        Me.lblRegistros.Location = New System.Drawing.Point(736, 0)
        Me.lblRegistros.Name = "lblRegistros"
        Me.lblRegistros.Size = New System.Drawing.Size(45, 12)
        Me.lblRegistros.TabIndex = 18
        Me.lblRegistros.Text = "Registros"
        Me.lblRegistros.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'ULT_ACTUALIZACION
        '
        Me.ULT_ACTUALIZACION.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ULT_ACTUALIZACION.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ULT_ACTUALIZACION.Location = New System.Drawing.Point(136, 5)
        Me.ULT_ACTUALIZACION.Name = "ULT_ACTUALIZACION"
        Me.ULT_ACTUALIZACION.Size = New System.Drawing.Size(250, 19)
        Me.ULT_ACTUALIZACION.TabIndex = 17
        '
        'Refrescar
        '
        Me.Refrescar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Refrescar.ImageIndex = 10
        Me.Refrescar.ImageList = Me.ImageListMENU16x16
        Me.Refrescar.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.Refrescar.Location = New System.Drawing.Point(6, 3)
        Me.Refrescar.Name = "Refrescar"
        Me.Refrescar.Size = New System.Drawing.Size(32, 22)
        Me.Refrescar.TabIndex = 16
        Me.Refrescar.ToolTip = "Refresca grilla actual."
        Me.Refrescar.ToolTipController = Me.ToolTipController1
        '
        'imageList1
        '
        Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.imageList1.Images.SetKeyName(0, "")
        Me.imageList1.Images.SetKeyName(1, "")
        Me.imageList1.Images.SetKeyName(2, "")
        Me.imageList1.Images.SetKeyName(3, "FlagColumna.png")
        Me.imageList1.Images.SetKeyName(4, "OkColumna.png")
        '
        'imageList2
        '
        Me.imageList2.ImageStream = CType(resources.GetObject("imageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList2.TransparentColor = System.Drawing.Color.Magenta
        Me.imageList2.Images.SetKeyName(0, "")
        Me.imageList2.Images.SetKeyName(1, "")
        Me.imageList2.Images.SetKeyName(2, "")
        Me.imageList2.Images.SetKeyName(3, "")
        Me.imageList2.Images.SetKeyName(4, "")
        Me.imageList2.Images.SetKeyName(5, "")
        Me.imageList2.Images.SetKeyName(6, "refresh.ico")
        Me.imageList2.Images.SetKeyName(7, "dedodown.png")
        Me.imageList2.Images.SetKeyName(8, "dedoup.png")
        '
        'imageList3
        '
        Me.imageList3.ImageStream = CType(resources.GetObject("imageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList3.TransparentColor = System.Drawing.Color.Magenta
        Me.imageList3.Images.SetKeyName(0, "")
        Me.imageList3.Images.SetKeyName(1, "FlagVerde.png")
        Me.imageList3.Images.SetKeyName(2, "FlagAzul.png")
        Me.imageList3.Images.SetKeyName(3, "FlagVacia.png")
        Me.imageList3.Images.SetKeyName(4, "hand-like.png")
        Me.imageList3.Images.SetKeyName(5, "FlagAmarilla.png")
        Me.imageList3.Images.SetKeyName(6, "attachment blue16.png")
        Me.imageList3.Images.SetKeyName(7, "vencimientos16.png")
        Me.imageList3.Images.SetKeyName(8, "green-dollar-icon.png")
        Me.imageList3.Images.SetKeyName(9, "provider16.png")
        '
        'TimerSU
        '
        Me.TimerSU.Enabled = True
        Me.TimerSU.Interval = 1000
        '
        'ImageListESTRELLAS
        '
        Me.ImageListESTRELLAS.ImageStream = CType(resources.GetObject("ImageListESTRELLAS.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListESTRELLAS.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListESTRELLAS.Images.SetKeyName(0, "0.gif")
        Me.ImageListESTRELLAS.Images.SetKeyName(1, "1.gif")
        Me.ImageListESTRELLAS.Images.SetKeyName(2, "2.gif")
        Me.ImageListESTRELLAS.Images.SetKeyName(3, "3.gif")
        Me.ImageListESTRELLAS.Images.SetKeyName(4, "4.gif")
        Me.ImageListESTRELLAS.Images.SetKeyName(5, "5.gif")
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Archivos Excel | *.xls"
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.Filter = "Archivos PDF | *.pdf"
        '
        'GrillaPanel
        '
        Me.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(781, 350)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GrillaPanel"
        Me.Panel2.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PANEL_FILTROS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' Docking is laid out from the last-added control back, so Panel1 takes the top strip,
    ''' PANEL_FILTROS sits below it and the grid fills the rest.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Hidden by default, so the toolbar and its labels stay invisible until code sets Visible.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ULT_ACTUALIZACION As System.Windows.Forms.Label
    ''' <summary>
    ''' Shows image 10 of ImageListMENU16x16 and sits inside Panel1, so it is hidden along with that
    ''' panel.
    ''' </summary>
    Friend WithEvents Refrescar As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Right-clicking the grid opens the Excel and PDF export menu.
    ''' </summary>
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' Column auto-width is off and the horizontal scrollbar is always shown, so columns keep their
    ''' widths; each group row adds a count summary.
    ''' </summary>
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView

End Class
