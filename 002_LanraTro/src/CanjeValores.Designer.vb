Partial Class CanjeValores
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CanjeValores))
        Dim serializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim serializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.txtNroMovimiento = New DevExpress.XtraEditors.LabelControl()
        Me.txtNroTalonario = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtComentarios = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.lblNroMovimiento = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFechaMovimiento = New DevExpress.XtraEditors.DateEdit()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.txtTotalIngresos = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControlVALORES = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.GridControlINGRESOS = New DevExpress.XtraGrid.GridControl()
        Me.GridViewIngresos = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemGridLookUpEditTPI = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridLookUpEdit4View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEditDESCRIPCION = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEditN2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEditN0 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.txtTotalEgresos = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.GridControlEGRESOS = New DevExpress.XtraGrid.GridControl()
        Me.GridViewEgresos = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemGridLookUpEditTPE = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtComentarios.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaMovimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaMovimiento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.txtTotalIngresos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlVALORES, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlVALORES.SuspendLayout()
        CType(Me.GridControlINGRESOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewIngresos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditTPI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit4View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditDESCRIPCION, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEditN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEditN0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.txtTotalEgresos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.GridControlEGRESOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewEgresos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditTPE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.txtNroMovimiento)
        Me.PanelControl1.Controls.Add(Me.txtNroTalonario)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.txtComentarios)
        Me.PanelControl1.Controls.Add(Me.LabelControl6)
        Me.PanelControl1.Controls.Add(Me.lblNroMovimiento)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.txtFechaMovimiento)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(680, 86)
        Me.PanelControl1.TabIndex = 0
        '
        'txtNroMovimiento
        '
        Me.txtNroMovimiento.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroMovimiento.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.txtNroMovimiento.Location = New System.Drawing.Point(203, 12)
        Me.txtNroMovimiento.Name = "txtNroMovimiento"
        Me.txtNroMovimiento.Size = New System.Drawing.Size(56, 13)
        Me.txtNroMovimiento.TabIndex = 38
        Me.txtNroMovimiento.Text = "99999999"
        '
        'txtNroTalonario
        '
        Me.txtNroTalonario.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroTalonario.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.txtNroTalonario.Location = New System.Drawing.Point(158, 12)
        Me.txtNroTalonario.Name = "txtNroTalonario"
        Me.txtNroTalonario.Size = New System.Drawing.Size(28, 13)
        Me.txtNroTalonario.TabIndex = 37
        Me.txtNroTalonario.Text = "0001"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(12, 33)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl5.TabIndex = 36
        Me.LabelControl5.Text = "Comentarios"
        '
        'txtComentarios
        '
        Me.txtComentarios.EditValue = ""
        Me.txtComentarios.Location = New System.Drawing.Point(78, 35)
        Me.txtComentarios.Name = "txtComentarios"
        Me.txtComentarios.Properties.MaxLength = 1000
        Me.txtComentarios.Size = New System.Drawing.Size(590, 45)
        Me.txtComentarios.TabIndex = 1
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.LabelControl6.Location = New System.Drawing.Point(192, 12)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(5, 13)
        Me.LabelControl6.TabIndex = 32
        Me.LabelControl6.Text = "-"
        '
        'lblNroMovimiento
        '
        Me.lblNroMovimiento.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNroMovimiento.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblNroMovimiento.Location = New System.Drawing.Point(112, 12)
        Me.lblNroMovimiento.Name = "lblNroMovimiento"
        Me.lblNroMovimiento.Size = New System.Drawing.Size(43, 13)
        Me.lblNroMovimiento.TabIndex = 32
        Me.lblNroMovimiento.Text = "MOV X -"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl3.TabIndex = 34
        Me.LabelControl3.Text = "Número Movimiento"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(482, 12)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(86, 13)
        Me.LabelControl4.TabIndex = 33
        Me.LabelControl4.Text = "Fecha Movimiento"
        '
        'txtFechaMovimiento
        '
        Me.txtFechaMovimiento.EditValue = Nothing
        Me.txtFechaMovimiento.EnterMoveNextControl = True
        Me.txtFechaMovimiento.Location = New System.Drawing.Point(574, 9)
        Me.txtFechaMovimiento.Name = "txtFechaMovimiento"
        Me.txtFechaMovimiento.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.txtFechaMovimiento.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtFechaMovimiento.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtFechaMovimiento.Properties.Appearance.Options.UseBackColor = True
        Me.txtFechaMovimiento.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaMovimiento.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaMovimiento.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaMovimiento.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtFechaMovimiento.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtFechaMovimiento.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaMovimiento.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaMovimiento.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaMovimiento.TabIndex = 0
        '
        'PanelControl6
        '
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.PanelControl6.Controls.Add(Me.txtTotalIngresos)
        Me.PanelControl6.Controls.Add(Me.LabelControl10)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl6.Location = New System.Drawing.Point(0, 272)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(680, 32)
        Me.PanelControl6.TabIndex = 82
        '
        'txtTotalIngresos
        '
        Me.txtTotalIngresos.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtTotalIngresos.Enabled = False
        Me.txtTotalIngresos.Location = New System.Drawing.Point(559, 6)
        Me.txtTotalIngresos.Name = "txtTotalIngresos"
        Me.txtTotalIngresos.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTotalIngresos.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalIngresos.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTotalIngresos.Properties.Appearance.Options.UseBackColor = True
        Me.txtTotalIngresos.Properties.Appearance.Options.UseFont = True
        Me.txtTotalIngresos.Properties.Appearance.Options.UseForeColor = True
        Me.txtTotalIngresos.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtTotalIngresos.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTotalIngresos.Properties.DisplayFormat.FormatString = "n2"
        Me.txtTotalIngresos.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtTotalIngresos.Properties.Mask.EditMask = "n2"
        Me.txtTotalIngresos.Properties.MaxValue = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.txtTotalIngresos.Size = New System.Drawing.Size(94, 20)
        Me.txtTotalIngresos.TabIndex = 5
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Location = New System.Drawing.Point(507, 9)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl10.TabIndex = 2
        Me.LabelControl10.Text = "TOTAL $"
        '
        'PanelControlVALORES
        '
        Me.PanelControlVALORES.Controls.Add(Me.LabelControl9)
        Me.PanelControlVALORES.Controls.Add(Me.GridControlINGRESOS)
        Me.PanelControlVALORES.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControlVALORES.Location = New System.Drawing.Point(0, 86)
        Me.PanelControlVALORES.Name = "PanelControlVALORES"
        Me.PanelControlVALORES.Size = New System.Drawing.Size(680, 186)
        Me.PanelControlVALORES.TabIndex = 2
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Location = New System.Drawing.Point(12, 6)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl9.TabIndex = 2
        Me.LabelControl9.Text = "Ingreso"
        '
        'GridControlINGRESOS
        '
        Me.GridControlINGRESOS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GridControlINGRESOS.Location = New System.Drawing.Point(2, 25)
        Me.GridControlINGRESOS.MainView = Me.GridViewIngresos
        Me.GridControlINGRESOS.Name = "GridControlINGRESOS"
        Me.GridControlINGRESOS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditDESCRIPCION, Me.RepositoryItemGridLookUpEditTPI, Me.RepositoryItemCalcEditN2, Me.RepositoryItemCalcEditN0})
        Me.GridControlINGRESOS.Size = New System.Drawing.Size(676, 159)
        Me.GridControlINGRESOS.TabIndex = 63
        Me.GridControlINGRESOS.UseDisabledStatePainter = False
        Me.GridControlINGRESOS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewIngresos})
        '
        'GridViewIngresos
        '
        Me.GridViewIngresos.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewIngresos.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewIngresos.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewIngresos.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewIngresos.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewIngresos.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewIngresos.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewIngresos.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewIngresos.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewIngresos.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewIngresos.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewIngresos.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewIngresos.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewIngresos.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewIngresos.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewIngresos.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.EvenRow.BackColor = System.Drawing.Color.LightCyan
        Me.GridViewIngresos.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewIngresos.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewIngresos.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewIngresos.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewIngresos.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewIngresos.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewIngresos.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewIngresos.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewIngresos.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewIngresos.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewIngresos.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewIngresos.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.GridViewIngresos.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewIngresos.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewIngresos.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewIngresos.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewIngresos.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewIngresos.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewIngresos.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewIngresos.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewIngresos.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewIngresos.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewIngresos.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewIngresos.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewIngresos.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewIngresos.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewIngresos.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewIngresos.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewIngresos.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewIngresos.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewIngresos.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewIngresos.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewIngresos.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewIngresos.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewIngresos.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewIngresos.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewIngresos.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewIngresos.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewIngresos.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewIngresos.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewIngresos.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewIngresos.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewIngresos.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewIngresos.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewIngresos.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewIngresos.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewIngresos.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewIngresos.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewIngresos.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewIngresos.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewIngresos.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewIngresos.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewIngresos.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewIngresos.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewIngresos.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewIngresos.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewIngresos.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewIngresos.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewIngresos.Appearance.Row.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.Row.Options.UseForeColor = True
        Me.GridViewIngresos.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewIngresos.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GridViewIngresos.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewIngresos.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewIngresos.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewIngresos.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewIngresos.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewIngresos.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn7, Me.GridColumn13, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19})
        Me.GridViewIngresos.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewIngresos.GridControl = Me.GridControlINGRESOS
        Me.GridViewIngresos.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewIngresos.Name = "GridViewIngresos"
        Me.GridViewIngresos.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewIngresos.OptionsCustomization.AllowFilter = False
        Me.GridViewIngresos.OptionsCustomization.AllowGroup = False
        Me.GridViewIngresos.OptionsCustomization.AllowSort = False
        Me.GridViewIngresos.OptionsFind.AllowFindPanel = False
        Me.GridViewIngresos.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewIngresos.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewIngresos.OptionsView.ColumnAutoWidth = False
        Me.GridViewIngresos.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewIngresos.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewIngresos.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewIngresos.OptionsView.ShowFooter = True
        Me.GridViewIngresos.OptionsView.ShowGroupPanel = False
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "ID"
        Me.GridColumn8.FieldName = "ID_RV"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        '
        'GridColumn9
        '
        Me.GridColumn9.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn9.AppearanceCell.Options.UseFont = True
        Me.GridColumn9.Caption = "Tipo"
        Me.GridColumn9.ColumnEdit = Me.RepositoryItemGridLookUpEditTPI
        Me.GridColumn9.FieldName = "ID_TC"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 0
        Me.GridColumn9.Width = 120
        '
        'RepositoryItemGridLookUpEditTPI
        '
        Me.RepositoryItemGridLookUpEditTPI.AutoHeight = False
        Me.RepositoryItemGridLookUpEditTPI.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEditTPI.ImmediatePopup = True
        Me.RepositoryItemGridLookUpEditTPI.Name = "RepositoryItemGridLookUpEditTPI"
        Me.RepositoryItemGridLookUpEditTPI.PopupFormSize = New System.Drawing.Size(100, 150)
        Me.RepositoryItemGridLookUpEditTPI.View = Me.RepositoryItemGridLookUpEdit4View
        '
        'RepositoryItemGridLookUpEdit4View
        '
        Me.RepositoryItemGridLookUpEdit4View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit4View.Name = "RepositoryItemGridLookUpEdit4View"
        Me.RepositoryItemGridLookUpEdit4View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit4View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Descripción"
        Me.GridColumn10.ColumnEdit = Me.RepositoryItemTextEditDESCRIPCION
        Me.GridColumn10.FieldName = "DESCRIPCION"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 1
        Me.GridColumn10.Width = 315
        '
        'RepositoryItemTextEditDESCRIPCION
        '
        Me.RepositoryItemTextEditDESCRIPCION.AutoHeight = False
        Me.RepositoryItemTextEditDESCRIPCION.MaxLength = 150
        Me.RepositoryItemTextEditDESCRIPCION.Name = "RepositoryItemTextEditDESCRIPCION"
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Cantidad"
        Me.GridColumn11.ColumnEdit = Me.RepositoryItemCalcEditN2
        Me.GridColumn11.FieldName = "CANTIDAD"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowEdit = False
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 2
        Me.GridColumn11.Width = 80
        '
        'RepositoryItemCalcEditN2
        '
        Me.RepositoryItemCalcEditN2.AutoHeight = False
        Me.RepositoryItemCalcEditN2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEditN2.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEditN2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditN2.Name = "RepositoryItemCalcEditN2"
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Importe"
        Me.GridColumn12.ColumnEdit = Me.RepositoryItemCalcEditN2
        Me.GridColumn12.FieldName = "IMPORTE"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.OptionsColumn.AllowEdit = False
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 3
        Me.GridColumn12.Width = 80
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Cotizacion"
        Me.GridColumn7.FieldName = "COTIZACION"
        Me.GridColumn7.Name = "GridColumn7"
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "IdMoneda"
        Me.GridColumn13.FieldName = "ID_MONEDA"
        Me.GridColumn13.Name = "GridColumn13"
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "Fecha"
        Me.GridColumn16.FieldName = "FECHA"
        Me.GridColumn16.Name = "GridColumn16"
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "IDBC"
        Me.GridColumn17.FieldName = "ID_BC"
        Me.GridColumn17.Name = "GridColumn17"
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "TITULAR"
        Me.GridColumn18.FieldName = "TITULAR"
        Me.GridColumn18.Name = "GridColumn18"
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "NRO_TRAN"
        Me.GridColumn19.FieldName = "NRO_TRAN"
        Me.GridColumn19.Name = "GridColumn19"
        '
        'RepositoryItemCalcEditN0
        '
        Me.RepositoryItemCalcEditN0.AutoHeight = False
        Me.RepositoryItemCalcEditN0.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEditN0.DisplayFormat.FormatString = "n0"
        Me.RepositoryItemCalcEditN0.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditN0.Name = "RepositoryItemCalcEditN0"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.PanelControl2.Controls.Add(Me.txtTotalEgresos)
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 490)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(680, 32)
        Me.PanelControl2.TabIndex = 84
        '
        'txtTotalEgresos
        '
        Me.txtTotalEgresos.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtTotalEgresos.Enabled = False
        Me.txtTotalEgresos.Location = New System.Drawing.Point(559, 6)
        Me.txtTotalEgresos.Name = "txtTotalEgresos"
        Me.txtTotalEgresos.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTotalEgresos.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalEgresos.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTotalEgresos.Properties.Appearance.Options.UseBackColor = True
        Me.txtTotalEgresos.Properties.Appearance.Options.UseFont = True
        Me.txtTotalEgresos.Properties.Appearance.Options.UseForeColor = True
        Me.txtTotalEgresos.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtTotalEgresos.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTotalEgresos.Properties.DisplayFormat.FormatString = "n2"
        Me.txtTotalEgresos.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtTotalEgresos.Properties.Mask.EditMask = "n2"
        Me.txtTotalEgresos.Properties.MaxValue = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.txtTotalEgresos.Size = New System.Drawing.Size(94, 20)
        Me.txtTotalEgresos.TabIndex = 5
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(507, 9)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "TOTAL $"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.LabelControl2)
        Me.PanelControl3.Controls.Add(Me.GridControlEGRESOS)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 304)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(680, 186)
        Me.PanelControl3.TabIndex = 83
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(12, 6)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Egreso"
        '
        'GridControlEGRESOS
        '
        Me.GridControlEGRESOS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GridControlEGRESOS.Location = New System.Drawing.Point(2, 25)
        Me.GridControlEGRESOS.MainView = Me.GridViewEgresos
        Me.GridControlEGRESOS.Name = "GridControlEGRESOS"
        Me.GridControlEGRESOS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemGridLookUpEditTPE, Me.RepositoryItemCalcEdit1})
        Me.GridControlEGRESOS.Size = New System.Drawing.Size(676, 159)
        Me.GridControlEGRESOS.TabIndex = 3
        Me.GridControlEGRESOS.UseDisabledStatePainter = False
        Me.GridControlEGRESOS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewEgresos})
        '
        'GridViewEgresos
        '
        Me.GridViewEgresos.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewEgresos.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewEgresos.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewEgresos.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewEgresos.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewEgresos.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewEgresos.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewEgresos.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewEgresos.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewEgresos.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewEgresos.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewEgresos.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewEgresos.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewEgresos.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewEgresos.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewEgresos.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.EvenRow.BackColor = System.Drawing.Color.LightCyan
        Me.GridViewEgresos.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewEgresos.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewEgresos.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewEgresos.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewEgresos.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewEgresos.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewEgresos.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewEgresos.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewEgresos.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewEgresos.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewEgresos.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewEgresos.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.GridViewEgresos.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewEgresos.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewEgresos.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewEgresos.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewEgresos.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewEgresos.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewEgresos.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewEgresos.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewEgresos.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewEgresos.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewEgresos.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewEgresos.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewEgresos.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewEgresos.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewEgresos.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewEgresos.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewEgresos.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewEgresos.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewEgresos.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewEgresos.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewEgresos.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewEgresos.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewEgresos.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewEgresos.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewEgresos.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewEgresos.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewEgresos.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewEgresos.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewEgresos.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewEgresos.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewEgresos.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewEgresos.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewEgresos.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewEgresos.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewEgresos.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewEgresos.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewEgresos.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewEgresos.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewEgresos.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewEgresos.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewEgresos.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewEgresos.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewEgresos.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewEgresos.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewEgresos.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewEgresos.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewEgresos.Appearance.Row.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.Row.Options.UseForeColor = True
        Me.GridViewEgresos.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewEgresos.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GridViewEgresos.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewEgresos.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewEgresos.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewEgresos.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewEgresos.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewEgresos.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn14, Me.GridColumn15, Me.GridColumn20, Me.GridColumn21, Me.GridColumn22, Me.GridColumn23, Me.GridColumn24, Me.GridColumn25, Me.GridColumn26})
        Me.GridViewEgresos.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewEgresos.GridControl = Me.GridControlEGRESOS
        Me.GridViewEgresos.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewEgresos.Name = "GridViewEgresos"
        Me.GridViewEgresos.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewEgresos.OptionsCustomization.AllowFilter = False
        Me.GridViewEgresos.OptionsCustomization.AllowGroup = False
        Me.GridViewEgresos.OptionsCustomization.AllowSort = False
        Me.GridViewEgresos.OptionsFind.AllowFindPanel = False
        Me.GridViewEgresos.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewEgresos.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewEgresos.OptionsView.ColumnAutoWidth = False
        Me.GridViewEgresos.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewEgresos.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewEgresos.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewEgresos.OptionsView.ShowFooter = True
        Me.GridViewEgresos.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID_RV"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn2.AppearanceCell.Options.UseFont = True
        Me.GridColumn2.Caption = "Tipo"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemGridLookUpEditTPE
        Me.GridColumn2.FieldName = "ID_TC"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 120
        '
        'RepositoryItemGridLookUpEditTPE
        '
        Me.RepositoryItemGridLookUpEditTPE.AutoHeight = False
        Me.RepositoryItemGridLookUpEditTPE.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEditTPE.Name = "RepositoryItemGridLookUpEditTPE"
        Me.RepositoryItemGridLookUpEditTPE.PopupFormSize = New System.Drawing.Size(100, 150)
        Me.RepositoryItemGridLookUpEditTPE.View = Me.GridView2
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Descripción"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn3.FieldName = "DESCRIPCION"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 320
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.MaxLength = 150
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Cantidad"
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.GridColumn4.FieldName = "CANTIDAD"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 80
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Importe"
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.GridColumn5.FieldName = "IMPORTE"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        Me.GridColumn5.Width = 80
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Cotizacion"
        Me.GridColumn6.FieldName = "COTIZACION"
        Me.GridColumn6.Name = "GridColumn6"
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "IdMoneda"
        Me.GridColumn14.FieldName = "ID_MONEDA"
        Me.GridColumn14.Name = "GridColumn14"
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Fecha"
        Me.GridColumn15.FieldName = "FECHA"
        Me.GridColumn15.Name = "GridColumn15"
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "IDBC"
        Me.GridColumn20.FieldName = "ID_BC"
        Me.GridColumn20.Name = "GridColumn20"
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "TITULAR"
        Me.GridColumn21.FieldName = "TITULAR"
        Me.GridColumn21.Name = "GridColumn21"
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "NRO_TRAN"
        Me.GridColumn22.FieldName = "NRO_TRAN"
        Me.GridColumn22.Name = "GridColumn22"
        '
        'GridColumn23
        '
        Me.GridColumn23.Caption = "chkid"
        Me.GridColumn23.FieldName = "CHQ_ID"
        Me.GridColumn23.Name = "GridColumn23"
        '
        'GridColumn24
        '
        Me.GridColumn24.Caption = "dIFERIDO_B"
        Me.GridColumn24.FieldName = "CHQ_DIFERIDO_B"
        Me.GridColumn24.Name = "GridColumn24"
        '
        'GridColumn25
        '
        Me.GridColumn25.Caption = "IDBP"
        Me.GridColumn25.FieldName = "ID_BP"
        Me.GridColumn25.Name = "GridColumn25"
        '
        'GridColumn26
        '
        Me.GridColumn26.Caption = "CHQNRO"
        Me.GridColumn26.FieldName = "CHQ_NRO"
        Me.GridColumn26.Name = "GridColumn26"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 523)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        serializableAppearanceObject1.ForeColor = System.Drawing.Color.White
        serializableAppearanceObject1.Options.UseForeColor = True
        serializableAppearanceObject1.Options.UseImage = True
        serializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        serializableAppearanceObject2.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Confirmar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), serializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), serializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(680, 40)
        Me.BOTONERA.TabIndex = 90
        '
        'CanjeValores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 563)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl3)
        Me.Controls.Add(Me.PanelControl6)
        Me.Controls.Add(Me.PanelControlVALORES)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(686, 591)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(686, 591)
        Me.Name = "CanjeValores"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Canje de Valores"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtComentarios.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaMovimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaMovimiento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        Me.PanelControl6.PerformLayout()
        CType(Me.txtTotalIngresos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlVALORES, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlVALORES.ResumeLayout(False)
        Me.PanelControlVALORES.PerformLayout()
        CType(Me.GridControlINGRESOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewIngresos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditTPI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit4View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditDESCRIPCION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEditN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEditN0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.txtTotalEgresos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.GridControlEGRESOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewEgresos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditTPE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
