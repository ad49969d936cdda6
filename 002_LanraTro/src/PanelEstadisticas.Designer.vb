<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelEstadisticas
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Title1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim Title2 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelEstadisticas))
        Dim PointSeriesLabel3 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim LineSeriesView1 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim PointSeriesLabel2 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim LineSeriesView2 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Me.DateControlDESDE = New DevExpress.XtraEditors.DateControl()
        Me.DateControlHASTA = New DevExpress.XtraEditors.DateControl()
        Me.btnConsultar = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControlFILTROS = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.btnOT01 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOT02 = New DevExpress.XtraEditors.SimpleButton()
        Me.ChartControl2 = New DevExpress.XtraCharts.ChartControl()
        CType(Me.PanelControlFILTROS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlFILTROS.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.ChartControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DateControlDESDE
        '
        Me.DateControlDESDE.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.DateControlDESDE.DateTime = New Date(2012, 3, 14, 0, 0, 0, 0)
        Me.DateControlDESDE.HotDate = Nothing
        Me.DateControlDESDE.Location = New System.Drawing.Point(5, 5)
        Me.DateControlDESDE.Name = "DateControlDESDE"
        Me.DateControlDESDE.Size = New System.Drawing.Size(175, 172)
        Me.DateControlDESDE.TabIndex = 5
        Me.DateControlDESDE.WeekNumberRule = DevExpress.XtraEditors.Controls.WeekNumberRule.Default
        '
        'DateControlHASTA
        '
        Me.DateControlHASTA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.DateControlHASTA.DateTime = New Date(2012, 3, 12, 0, 0, 0, 0)
        Me.DateControlHASTA.HotDate = Nothing
        Me.DateControlHASTA.Location = New System.Drawing.Point(186, 5)
        Me.DateControlHASTA.Name = "DateControlHASTA"
        Me.DateControlHASTA.Size = New System.Drawing.Size(175, 172)
        Me.DateControlHASTA.TabIndex = 5
        Me.DateControlHASTA.WeekNumberRule = DevExpress.XtraEditors.Controls.WeekNumberRule.Default
        '
        'btnConsultar
        '
        Me.btnConsultar.Appearance.BackColor = System.Drawing.Color.Gold
        Me.btnConsultar.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnConsultar.Appearance.Options.UseBackColor = True
        Me.btnConsultar.Appearance.Options.UseForeColor = True
        Me.btnConsultar.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnConsultar.Image = CType(resources.GetObject("btnConsultar.Image"), System.Drawing.Image)
        Me.btnConsultar.ImageIndex = 0
        Me.btnConsultar.Location = New System.Drawing.Point(367, 5)
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(97, 37)
        Me.btnConsultar.TabIndex = 7
        Me.btnConsultar.Text = "Consultar"
        '
        'PanelControlFILTROS
        '
        Me.PanelControlFILTROS.Controls.Add(Me.LabelControl5)
        Me.PanelControlFILTROS.Controls.Add(Me.DateControlDESDE)
        Me.PanelControlFILTROS.Controls.Add(Me.btnConsultar)
        Me.PanelControlFILTROS.Controls.Add(Me.DateControlHASTA)
        Me.PanelControlFILTROS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControlFILTROS.Location = New System.Drawing.Point(0, 0)
        Me.PanelControlFILTROS.Name = "PanelControlFILTROS"
        Me.PanelControlFILTROS.Size = New System.Drawing.Size(796, 183)
        Me.PanelControlFILTROS.TabIndex = 8
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(367, 59)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(388, 13)
        Me.LabelControl5.TabIndex = 27
        Me.LabelControl5.Text = "* Se recomienda visualizar los gráficos con un monitor de 21 pulgadas o superior." &
    ""
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 183)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(796, 558)
        Me.XtraTabControl1.TabIndex = 9
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.PanelControl2)
        Me.XtraTabPage1.Controls.Add(Me.ChartControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(790, 532)
        Me.XtraTabPage1.Text = "Presupuestos"
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 170)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(790, 362)
        Me.PanelControl2.TabIndex = 8
        '
        'ChartControl1
        '
        Me.ChartControl1.AppearanceNameSerializable = "Gray"
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChartControl1.Legend.Visible = False
        Me.ChartControl1.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.PaletteBaseColorNumber = 10
        Me.ChartControl1.PaletteName = "Terracotta Pie"
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        PointSeriesLabel3.LineVisible = True
        Me.ChartControl1.SeriesTemplate.Label = PointSeriesLabel3
        Me.ChartControl1.SeriesTemplate.View = LineSeriesView1
        Me.ChartControl1.Size = New System.Drawing.Size(790, 170)
        Me.ChartControl1.TabIndex = 2
        Title1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Title1.Text = "..."
        Me.ChartControl1.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {Title1})
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.PanelControl1)
        Me.XtraTabPage2.Controls.Add(Me.ChartControl2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(790, 532)
        Me.XtraTabPage2.Text = "Ordenes de Trabajo"
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.btnOT01)
        Me.PanelControl1.Controls.Add(Me.btnOT02)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 170)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(790, 362)
        Me.PanelControl1.TabIndex = 7
        '
        'btnOT01
        '
        Me.btnOT01.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.btnOT01.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.btnOT01.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btnOT01.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnOT01.Appearance.Options.UseBackColor = True
        Me.btnOT01.Appearance.Options.UseBorderColor = True
        Me.btnOT01.Appearance.Options.UseFont = True
        Me.btnOT01.Appearance.Options.UseForeColor = True
        Me.btnOT01.Appearance.Options.UseTextOptions = True
        Me.btnOT01.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnOT01.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnOT01.Location = New System.Drawing.Point(3, 5)
        Me.btnOT01.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnOT01.Name = "btnOT01"
        Me.btnOT01.Size = New System.Drawing.Size(120, 64)
        Me.btnOT01.TabIndex = 6
        Me.btnOT01.Text = "Paños por Pintor"
        '
        'btnOT02
        '
        Me.btnOT02.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.btnOT02.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.btnOT02.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btnOT02.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnOT02.Appearance.Options.UseBackColor = True
        Me.btnOT02.Appearance.Options.UseBorderColor = True
        Me.btnOT02.Appearance.Options.UseFont = True
        Me.btnOT02.Appearance.Options.UseForeColor = True
        Me.btnOT02.Appearance.Options.UseTextOptions = True
        Me.btnOT02.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnOT02.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnOT02.Location = New System.Drawing.Point(129, 5)
        Me.btnOT02.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnOT02.Name = "btnOT02"
        Me.btnOT02.Size = New System.Drawing.Size(120, 64)
        Me.btnOT02.TabIndex = 6
        Me.btnOT02.Text = "Días de Taltedex"
        '
        'ChartControl2
        '
        Me.ChartControl2.AppearanceNameSerializable = "Gray"
        Me.ChartControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChartControl2.Legend.Visible = False
        Me.ChartControl2.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl2.Name = "ChartControl2"
        Me.ChartControl2.PaletteBaseColorNumber = 10
        Me.ChartControl2.PaletteName = "Terracotta Pie"
        Me.ChartControl2.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        PointSeriesLabel2.LineVisible = True
        Me.ChartControl2.SeriesTemplate.Label = PointSeriesLabel2
        Me.ChartControl2.SeriesTemplate.View = LineSeriesView2
        Me.ChartControl2.Size = New System.Drawing.Size(790, 170)
        Me.ChartControl2.TabIndex = 3
        Title2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Title2.Text = "..."
        Me.ChartControl2.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {Title2})
        '
        'PanelEstadisticas
        '
        Me.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(796, 741)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.PanelControlFILTROS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "PanelEstadisticas"
        Me.Text = "PanelEstadisticas"
        CType(Me.PanelControlFILTROS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlFILTROS.ResumeLayout(False)
        Me.PanelControlFILTROS.PerformLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents DateControlDESDE As DevExpress.XtraEditors.DateControl
    Private WithEvents DateControlHASTA As DevExpress.XtraEditors.DateControl
    Friend WithEvents btnConsultar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControlFILTROS As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ChartControl2 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnOT01 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOT02 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
End Class
