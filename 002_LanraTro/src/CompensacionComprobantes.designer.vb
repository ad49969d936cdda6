Partial Class CompensacionComprobantes
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CompensacionComprobantes))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.txtEMPRESA = New DevExpress.XtraEditors.LabelControl()
        Me.txtNroMOV = New DevExpress.XtraEditors.LabelControl()
        Me.txtNroTalonario = New DevExpress.XtraEditors.LabelControl()
        Me.lblEtiqueta = New DevExpress.XtraEditors.LabelControl()
        Me.lblConIva = New DevExpress.XtraEditors.LabelControl()
        Me.txtFecha = New DevExpress.XtraEditors.LabelControl()
        Me.txtFechaEnLetras = New DevExpress.XtraEditors.LabelControl()
        Me.txtCUIT_EMPRESA = New DevExpress.XtraEditors.LabelControl()
        Me.txtLETRA = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.txtTE = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditENTIDADES = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControlSALDOS = New DevExpress.XtraEditors.PanelControl()
        Me.GridControlSALDOS = New DevExpress.XtraGrid.GridControl()
        Me.GridViewSaldos = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemGridLookUpEditCTACTE = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEditFECHAS = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEditFLOAT = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.btnAplicarSaldos = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.txtinfo = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTotalSaldos = New DevExpress.XtraEditors.SpinEdit()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.txtTE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditENTIDADES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlSALDOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlSALDOS.SuspendLayout()
        CType(Me.GridControlSALDOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSaldos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditCTACTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEditFECHAS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEditFECHAS.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEditFLOAT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.txtTotalSaldos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.PaleTurquoise
        Me.PanelControl1.Appearance.BorderColor = System.Drawing.Color.Black
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Appearance.Options.UseBorderColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.txtEMPRESA)
        Me.PanelControl1.Controls.Add(Me.txtNroMOV)
        Me.PanelControl1.Controls.Add(Me.txtNroTalonario)
        Me.PanelControl1.Controls.Add(Me.lblEtiqueta)
        Me.PanelControl1.Controls.Add(Me.lblConIva)
        Me.PanelControl1.Controls.Add(Me.txtFecha)
        Me.PanelControl1.Controls.Add(Me.txtFechaEnLetras)
        Me.PanelControl1.Controls.Add(Me.txtCUIT_EMPRESA)
        Me.PanelControl1.Controls.Add(Me.txtLETRA)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(655, 61)
        Me.PanelControl1.TabIndex = 5
        '
        'txtEMPRESA
        '
        Me.txtEMPRESA.Appearance.BackColor = System.Drawing.Color.PaleTurquoise
        Me.txtEMPRESA.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEMPRESA.Location = New System.Drawing.Point(12, 12)
        Me.txtEMPRESA.Name = "txtEMPRESA"
        Me.txtEMPRESA.Size = New System.Drawing.Size(93, 18)
        Me.txtEMPRESA.TabIndex = 4
        Me.txtEMPRESA.Text = "txtEMPRESA"
        '
        'txtNroMOV
        '
        Me.txtNroMOV.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtNroMOV.Location = New System.Drawing.Point(563, 12)
        Me.txtNroMOV.Name = "txtNroMOV"
        Me.txtNroMOV.Size = New System.Drawing.Size(80, 18)
        Me.txtNroMOV.TabIndex = 3
        Me.txtNroMOV.Text = "99999999"
        '
        'txtNroTalonario
        '
        Me.txtNroTalonario.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtNroTalonario.Location = New System.Drawing.Point(513, 12)
        Me.txtNroTalonario.Name = "txtNroTalonario"
        Me.txtNroTalonario.Size = New System.Drawing.Size(40, 18)
        Me.txtNroTalonario.TabIndex = 3
        Me.txtNroTalonario.Text = "0001"
        '
        'lblEtiqueta
        '
        Me.lblEtiqueta.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblEtiqueta.Location = New System.Drawing.Point(391, 12)
        Me.lblEtiqueta.Name = "lblEtiqueta"
        Me.lblEtiqueta.Size = New System.Drawing.Size(104, 18)
        Me.lblEtiqueta.TabIndex = 3
        Me.lblEtiqueta.Text = "MOVIMIENTO"
        '
        'lblConIva
        '
        Me.lblConIva.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConIva.Location = New System.Drawing.Point(141, 37)
        Me.lblConIva.Name = "lblConIva"
        Me.lblConIva.Size = New System.Drawing.Size(126, 13)
        Me.lblConIva.TabIndex = 2
        Me.lblConIva.Text = "Responsable Inscripto"
        '
        'txtFecha
        '
        Me.txtFecha.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFecha.Location = New System.Drawing.Point(391, 37)
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(33, 13)
        Me.txtFecha.TabIndex = 1
        Me.txtFecha.Text = "Fecha"
        Me.txtFecha.Visible = False
        '
        'txtFechaEnLetras
        '
        Me.txtFechaEnLetras.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFechaEnLetras.Location = New System.Drawing.Point(479, 37)
        Me.txtFechaEnLetras.Name = "txtFechaEnLetras"
        Me.txtFechaEnLetras.Size = New System.Drawing.Size(95, 13)
        Me.txtFechaEnLetras.TabIndex = 1
        Me.txtFechaEnLetras.Text = "Fecha en letras..."
        '
        'txtCUIT_EMPRESA
        '
        Me.txtCUIT_EMPRESA.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCUIT_EMPRESA.Location = New System.Drawing.Point(12, 37)
        Me.txtCUIT_EMPRESA.Name = "txtCUIT_EMPRESA"
        Me.txtCUIT_EMPRESA.Size = New System.Drawing.Size(83, 13)
        Me.txtCUIT_EMPRESA.TabIndex = 1
        Me.txtCUIT_EMPRESA.Text = "Cuit Empresa..."
        '
        'txtLETRA
        '
        Me.txtLETRA.Appearance.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLETRA.Location = New System.Drawing.Point(317, 5)
        Me.txtLETRA.Name = "txtLETRA"
        Me.txtLETRA.Size = New System.Drawing.Size(18, 33)
        Me.txtLETRA.TabIndex = 3
        Me.txtLETRA.Text = "X"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.PanelControl2.Controls.Add(Me.txtTE)
        Me.PanelControl2.Controls.Add(Me.LabelControl13)
        Me.PanelControl2.Controls.Add(Me.GridLookUpEditENTIDADES)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 61)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(655, 35)
        Me.PanelControl2.TabIndex = 6
        Me.PanelControl2.UseDisabledStatePainter = False
        '
        'txtTE
        '
        Me.txtTE.Enabled = False
        Me.txtTE.Location = New System.Drawing.Point(87, 6)
        Me.txtTE.Name = "txtTE"
        Me.txtTE.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTE.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtTE.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtTE.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTE.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.txtTE.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtTE.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTE.Properties.Items.AddRange(New Object() {"Cliente", "Proveedor"})
        Me.txtTE.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtTE.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtTE.Size = New System.Drawing.Size(94, 20)
        Me.txtTE.TabIndex = 0
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl13.Location = New System.Drawing.Point(12, 9)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl13.TabIndex = 41
        Me.LabelControl13.Text = "Entidad Tipo"
        '
        'GridLookUpEditENTIDADES
        '
        Me.GridLookUpEditENTIDADES.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditENTIDADES.EnterMoveNextControl = True
        Me.GridLookUpEditENTIDADES.Location = New System.Drawing.Point(247, 6)
        Me.GridLookUpEditENTIDADES.Name = "GridLookUpEditENTIDADES"
        Me.GridLookUpEditENTIDADES.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridLookUpEditENTIDADES.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditENTIDADES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.GridLookUpEditENTIDADES.Properties.ImmediatePopup = True
        Me.GridLookUpEditENTIDADES.Properties.PopupFormSize = New System.Drawing.Size(339, 400)
        Me.GridLookUpEditENTIDADES.Properties.View = Me.GridView4
        Me.GridLookUpEditENTIDADES.Size = New System.Drawing.Size(396, 20)
        Me.GridLookUpEditENTIDADES.TabIndex = 1
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsCustomization.AllowColumnMoving = False
        Me.GridView4.OptionsCustomization.AllowFilter = False
        Me.GridView4.OptionsCustomization.AllowGroup = False
        Me.GridView4.OptionsFilter.AllowFilterEditor = False
        Me.GridView4.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView4.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Location = New System.Drawing.Point(199, 9)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl6.TabIndex = 2
        Me.LabelControl6.Text = "Entidad"
        '
        'PanelControlSALDOS
        '
        Me.PanelControlSALDOS.Controls.Add(Me.GridControlSALDOS)
        Me.PanelControlSALDOS.Controls.Add(Me.LabelControl7)
        Me.PanelControlSALDOS.Controls.Add(Me.btnAplicarSaldos)
        Me.PanelControlSALDOS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControlSALDOS.Enabled = False
        Me.PanelControlSALDOS.Location = New System.Drawing.Point(0, 96)
        Me.PanelControlSALDOS.Name = "PanelControlSALDOS"
        Me.PanelControlSALDOS.Size = New System.Drawing.Size(655, 278)
        Me.PanelControlSALDOS.TabIndex = 66
        '
        'GridControlSALDOS
        '
        Me.GridControlSALDOS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GridControlSALDOS.Location = New System.Drawing.Point(12, 39)
        Me.GridControlSALDOS.MainView = Me.GridViewSaldos
        Me.GridControlSALDOS.Name = "GridControlSALDOS"
        Me.GridControlSALDOS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit3, Me.RepositoryItemDateEditFECHAS, Me.RepositoryItemCalcEditFLOAT, Me.RepositoryItemGridLookUpEditCTACTE})
        Me.GridControlSALDOS.Size = New System.Drawing.Size(641, 239)
        Me.GridControlSALDOS.TabIndex = 3
        Me.GridControlSALDOS.UseDisabledStatePainter = False
        Me.GridControlSALDOS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSaldos})
        '
        'GridViewSaldos
        '
        Me.GridViewSaldos.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewSaldos.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSaldos.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewSaldos.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewSaldos.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewSaldos.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewSaldos.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSaldos.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewSaldos.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewSaldos.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.EvenRow.BackColor = System.Drawing.Color.LightCyan
        Me.GridViewSaldos.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewSaldos.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSaldos.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewSaldos.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewSaldos.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewSaldos.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewSaldos.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.GridViewSaldos.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewSaldos.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSaldos.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewSaldos.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewSaldos.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewSaldos.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewSaldos.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewSaldos.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewSaldos.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewSaldos.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewSaldos.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewSaldos.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewSaldos.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewSaldos.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewSaldos.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewSaldos.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewSaldos.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSaldos.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewSaldos.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewSaldos.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewSaldos.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewSaldos.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewSaldos.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewSaldos.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewSaldos.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewSaldos.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.Row.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.Row.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewSaldos.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GridViewSaldos.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewSaldos.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewSaldos.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn14, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn15})
        Me.GridViewSaldos.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewSaldos.GridControl = Me.GridControlSALDOS
        Me.GridViewSaldos.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewSaldos.Name = "GridViewSaldos"
        Me.GridViewSaldos.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewSaldos.OptionsCustomization.AllowFilter = False
        Me.GridViewSaldos.OptionsCustomization.AllowGroup = False
        Me.GridViewSaldos.OptionsCustomization.AllowSort = False
        Me.GridViewSaldos.OptionsFind.AllowFindPanel = False
        Me.GridViewSaldos.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewSaldos.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewSaldos.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.GridViewSaldos.OptionsView.ColumnAutoWidth = False
        Me.GridViewSaldos.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewSaldos.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewSaldos.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewSaldos.OptionsView.ShowFooter = True
        Me.GridViewSaldos.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID_RS"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.Width = 40
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Referencia"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemGridLookUpEditCTACTE
        Me.GridColumn2.FieldName = "ID_CTACTE"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowMove = False
        Me.GridColumn2.OptionsColumn.AllowSize = False
        Me.GridColumn2.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 130
        '
        'RepositoryItemGridLookUpEditCTACTE
        '
        Me.RepositoryItemGridLookUpEditCTACTE.AutoHeight = False
        Me.RepositoryItemGridLookUpEditCTACTE.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEditCTACTE.Name = "RepositoryItemGridLookUpEditCTACTE"
        Me.RepositoryItemGridLookUpEditCTACTE.View = Me.RepositoryItemGridLookUpEdit1View
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Concepto"
        Me.GridColumn14.FieldName = "CONCEPTO"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.OptionsColumn.AllowMove = False
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 0
        Me.GridColumn14.Width = 110
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "Vencimiento"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemDateEditFECHAS
        Me.GridColumn3.FieldName = "FECHA_VENCIMIENTO"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowMove = False
        Me.GridColumn3.Width = 70
        '
        'RepositoryItemDateEditFECHAS
        '
        Me.RepositoryItemDateEditFECHAS.AutoHeight = False
        Me.RepositoryItemDateEditFECHAS.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEditFECHAS.Name = "RepositoryItemDateEditFECHAS"
        Me.RepositoryItemDateEditFECHAS.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "Fecha Comp."
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemDateEditFECHAS
        Me.GridColumn4.FieldName = "FECHA_COMPROBANTE"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowMove = False
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Detalle"
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemTextEdit3
        Me.GridColumn5.FieldName = "DETALLE"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowMove = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 2
        Me.GridColumn5.Width = 270
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn6.Caption = "Importe"
        Me.GridColumn6.ColumnEdit = Me.RepositoryItemCalcEditFLOAT
        Me.GridColumn6.FieldName = "SALDO"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowMove = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 3
        Me.GridColumn6.Width = 80
        '
        'RepositoryItemCalcEditFLOAT
        '
        Me.RepositoryItemCalcEditFLOAT.AutoHeight = False
        Me.RepositoryItemCalcEditFLOAT.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEditFLOAT.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEditFLOAT.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditFLOAT.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEditFLOAT.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditFLOAT.Mask.EditMask = "N2"
        Me.RepositoryItemCalcEditFLOAT.Name = "RepositoryItemCalcEditFLOAT"
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Control"
        Me.GridColumn15.FieldName = "CONTROL"
        Me.GridColumn15.Name = "GridColumn15"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Location = New System.Drawing.Point(12, 20)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(97, 13)
        Me.LabelControl7.TabIndex = 2
        Me.LabelControl7.Text = "Saldos Afectados"
        '
        'btnAplicarSaldos
        '
        Me.btnAplicarSaldos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAplicarSaldos.Image = CType(resources.GetObject("btnAplicarSaldos.Image"), System.Drawing.Image)
        Me.btnAplicarSaldos.Location = New System.Drawing.Point(532, 6)
        Me.btnAplicarSaldos.Name = "btnAplicarSaldos"
        Me.btnAplicarSaldos.Size = New System.Drawing.Size(111, 27)
        Me.btnAplicarSaldos.TabIndex = 2
        Me.btnAplicarSaldos.Text = "Aplicar Saldos"
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.PanelControl3.Controls.Add(Me.txtinfo)
        Me.PanelControl3.Controls.Add(Me.LabelControl8)
        Me.PanelControl3.Controls.Add(Me.txtTotalSaldos)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 374)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(655, 32)
        Me.PanelControl3.TabIndex = 67
        '
        'txtinfo
        '
        Me.txtinfo.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.txtinfo.Location = New System.Drawing.Point(307, 9)
        Me.txtinfo.Name = "txtinfo"
        Me.txtinfo.Size = New System.Drawing.Size(137, 13)
        Me.txtinfo.TabIndex = 71
        Me.txtinfo.Text = "* Tolerancia +/- 4 centavos."
        Me.txtinfo.Visible = False
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Location = New System.Drawing.Point(460, 9)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(93, 13)
        Me.LabelControl8.TabIndex = 2
        Me.LabelControl8.Text = "TOTAL SALDOS $"
        '
        'txtTotalSaldos
        '
        Me.txtTotalSaldos.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtTotalSaldos.Enabled = False
        Me.txtTotalSaldos.Location = New System.Drawing.Point(559, 6)
        Me.txtTotalSaldos.Name = "txtTotalSaldos"
        Me.txtTotalSaldos.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTotalSaldos.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalSaldos.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTotalSaldos.Properties.Appearance.Options.UseBackColor = True
        Me.txtTotalSaldos.Properties.Appearance.Options.UseFont = True
        Me.txtTotalSaldos.Properties.Appearance.Options.UseForeColor = True
        Me.txtTotalSaldos.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtTotalSaldos.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTotalSaldos.Properties.DisplayFormat.FormatString = "n2"
        Me.txtTotalSaldos.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtTotalSaldos.Properties.Mask.EditMask = "n2"
        Me.txtTotalSaldos.Properties.MaxValue = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.txtTotalSaldos.Size = New System.Drawing.Size(94, 20)
        Me.txtTotalSaldos.TabIndex = 5
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 406)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject1.Image = CType(resources.GetObject("SerializableAppearanceObject1.Image"), System.Drawing.Image)
        SerializableAppearanceObject1.Options.UseForeColor = True
        SerializableAppearanceObject1.Options.UseImage = True
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject2.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Confirmar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(655, 40)
        Me.BOTONERA.TabIndex = 84
        '
        'CompensacionComprobantes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(655, 446)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.PanelControl3)
        Me.Controls.Add(Me.PanelControlSALDOS)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(661, 474)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(661, 474)
        Me.Name = "CompensacionComprobantes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Compensación Comprobantes"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.txtTE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditENTIDADES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlSALDOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlSALDOS.ResumeLayout(False)
        Me.PanelControlSALDOS.PerformLayout()
        CType(Me.GridControlSALDOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSaldos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditCTACTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEditFECHAS.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEditFECHAS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEditFLOAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.txtTotalSaldos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
