Partial Class MovCajas
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MovCajas))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.PANEL_CONSULTA = New DevExpress.XtraEditors.PanelControl()
        Me.txtHoraHasta = New DevExpress.XtraEditors.TextEdit()
        Me.btnLimpiarFiltros = New DevExpress.XtraEditors.SimpleButton()
        Me.txtHoraDesde = New DevExpress.XtraEditors.TextEdit()
        Me.btnConsultar = New DevExpress.XtraEditors.SimpleButton()
        Me.txtHasta = New DevExpress.XtraEditors.DateEdit()
        Me.txtDesde = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.GridControlITEMS = New DevExpress.XtraGrid.GridControl()
        Me.GridViewITEMS = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemImageComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.GridLookUpEditMONEDAS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtCantidadMovimientos = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditCC_ADD = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtConceptoADD = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIngresoADD = New DevExpress.XtraEditors.SpinEdit()
        Me.txtEgresoADD = New DevExpress.XtraEditors.SpinEdit()
        Me.ComboBoxEditMONEDA_ADD = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.ComboBoxEditValores = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GridLookUpEditCC = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFechaADD = New DevExpress.XtraEditors.DateEdit()
        Me.btnAgregar = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBorrar = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIngresosInicial = New DevExpress.XtraEditors.LabelControl()
        Me.txtEgresosInicial = New DevExpress.XtraEditors.LabelControl()
        Me.txtSaldoInicial = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTotalMovimientos = New DevExpress.XtraEditors.LabelControl()
        Me.txtSaldoFinal = New DevExpress.XtraEditors.LabelControl()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFinalEgresos = New DevExpress.XtraEditors.LabelControl()
        Me.txtFinalIngresos = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl()
        Me.CheckBoxCUENTA = New System.Windows.Forms.CheckBox()
        Me.CheckBoxUSUARIO = New System.Windows.Forms.CheckBox()
        Me.GridLookUpEditCC_FILTRO = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridLookUpEditUSUARIOS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFiltroConcepto = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.PANEL_CONSULTA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PANEL_CONSULTA.SuspendLayout()
        CType(Me.txtHoraHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoraDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditMONEDAS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCC_ADD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConceptoADD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIngresoADD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEgresoADD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEditMONEDA_ADD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.ComboBoxEditValores.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaADD.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaADD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCC_FILTRO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditUSUARIOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiltroConcepto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PANEL_CONSULTA
        '
        Me.PANEL_CONSULTA.Controls.Add(Me.txtHoraHasta)
        Me.PANEL_CONSULTA.Controls.Add(Me.btnLimpiarFiltros)
        Me.PANEL_CONSULTA.Controls.Add(Me.txtHoraDesde)
        Me.PANEL_CONSULTA.Controls.Add(Me.btnConsultar)
        Me.PANEL_CONSULTA.Controls.Add(Me.txtHasta)
        Me.PANEL_CONSULTA.Controls.Add(Me.txtDesde)
        Me.PANEL_CONSULTA.Controls.Add(Me.LabelControl6)
        Me.PANEL_CONSULTA.Controls.Add(Me.LabelControl1)
        Me.PANEL_CONSULTA.Location = New System.Drawing.Point(12, 12)
        Me.PANEL_CONSULTA.Name = "PANEL_CONSULTA"
        Me.PANEL_CONSULTA.Size = New System.Drawing.Size(405, 72)
        Me.PANEL_CONSULTA.TabIndex = 0
        '
        'txtHoraHasta
        '
        Me.txtHoraHasta.Location = New System.Drawing.Point(175, 33)
        Me.txtHoraHasta.Name = "txtHoraHasta"
        Me.txtHoraHasta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHoraHasta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtHoraHasta.Properties.DisplayFormat.FormatString = "T"
        Me.txtHoraHasta.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtHoraHasta.Properties.EditFormat.FormatString = "T"
        Me.txtHoraHasta.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtHoraHasta.Properties.Mask.EditMask = "(0?\d|1\d|2[0-3]):[0-5]\d:[0-5]\d"
        Me.txtHoraHasta.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtHoraHasta.Size = New System.Drawing.Size(94, 20)
        Me.txtHoraHasta.TabIndex = 5
        '
        'btnLimpiarFiltros
        '
        Me.btnLimpiarFiltros.Image = CType(resources.GetObject("btnLimpiarFiltros.Image"), System.Drawing.Image)
        Me.btnLimpiarFiltros.ImageIndex = 0
        Me.btnLimpiarFiltros.Location = New System.Drawing.Point(303, 37)
        Me.btnLimpiarFiltros.Name = "btnLimpiarFiltros"
        Me.btnLimpiarFiltros.Size = New System.Drawing.Size(97, 26)
        Me.btnLimpiarFiltros.TabIndex = 44
        Me.btnLimpiarFiltros.Text = "Limpiar Filtros"
        '
        'txtHoraDesde
        '
        Me.txtHoraDesde.Location = New System.Drawing.Point(41, 33)
        Me.txtHoraDesde.Name = "txtHoraDesde"
        Me.txtHoraDesde.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHoraDesde.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtHoraDesde.Properties.DisplayFormat.FormatString = "T"
        Me.txtHoraDesde.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtHoraDesde.Properties.EditFormat.FormatString = "T"
        Me.txtHoraDesde.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtHoraDesde.Properties.Mask.EditMask = "(0?\d|1\d|2[0-3]):[0-5]\d:[0-5]\d"
        Me.txtHoraDesde.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtHoraDesde.Size = New System.Drawing.Size(94, 20)
        Me.txtHoraDesde.TabIndex = 4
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
        Me.btnConsultar.Location = New System.Drawing.Point(303, 9)
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(97, 26)
        Me.btnConsultar.TabIndex = 3
        Me.btnConsultar.Text = "Consultar"
        '
        'txtHasta
        '
        Me.txtHasta.EditValue = Nothing
        Me.txtHasta.EnterMoveNextControl = True
        Me.txtHasta.Location = New System.Drawing.Point(175, 7)
        Me.txtHasta.Name = "txtHasta"
        Me.txtHasta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHasta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtHasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtHasta.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtHasta.Size = New System.Drawing.Size(94, 20)
        Me.txtHasta.TabIndex = 2
        '
        'txtDesde
        '
        Me.txtDesde.EditValue = Nothing
        Me.txtDesde.EnterMoveNextControl = True
        Me.txtDesde.Location = New System.Drawing.Point(41, 7)
        Me.txtDesde.Name = "txtDesde"
        Me.txtDesde.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDesde.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDesde.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtDesde.Size = New System.Drawing.Size(94, 20)
        Me.txtDesde.TabIndex = 1
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(141, 9)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl6.TabIndex = 32
        Me.LabelControl6.Text = "Hasta"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 9)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl1.TabIndex = 32
        Me.LabelControl1.Text = "Desde"
        '
        'GridControlITEMS
        '
        Me.GridControlITEMS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControlITEMS.Location = New System.Drawing.Point(12, 182)
        Me.GridControlITEMS.MainView = Me.GridViewITEMS
        Me.GridControlITEMS.Name = "GridControlITEMS"
        Me.GridControlITEMS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.RepositoryItemTextEdit1, Me.RepositoryItemCalcEdit1, Me.RepositoryItemImageComboBox1})
        Me.GridControlITEMS.Size = New System.Drawing.Size(892, 239)
        Me.GridControlITEMS.TabIndex = 34
        Me.GridControlITEMS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewITEMS})
        '
        'GridViewITEMS
        '
        Me.GridViewITEMS.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewITEMS.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewITEMS.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewITEMS.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn9, Me.GridColumn1, Me.GridColumn10, Me.GridColumn3, Me.GridColumn2, Me.GridColumn6, Me.GridColumn7, Me.GridColumn4})
        Me.GridViewITEMS.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewITEMS.GridControl = Me.GridControlITEMS
        Me.GridViewITEMS.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
        Me.GridViewITEMS.Name = "GridViewITEMS"
        Me.GridViewITEMS.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewITEMS.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewITEMS.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewITEMS.OptionsBehavior.Editable = False
        Me.GridViewITEMS.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewITEMS.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewITEMS.OptionsCustomization.AllowFilter = False
        Me.GridViewITEMS.OptionsCustomization.AllowGroup = False
        Me.GridViewITEMS.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridViewITEMS.OptionsCustomization.AllowSort = False
        Me.GridViewITEMS.OptionsFilter.AllowFilterEditor = False
        Me.GridViewITEMS.OptionsFind.AllowFindPanel = False
        Me.GridViewITEMS.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridViewITEMS.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridViewITEMS.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewITEMS.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewITEMS.OptionsView.ShowGroupPanel = False
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "id"
        Me.GridColumn9.FieldName = "ID_MC"
        Me.GridColumn9.ImageAlignment = System.Drawing.StringAlignment.Center
        Me.GridColumn9.ImageIndex = 0
        Me.GridColumn9.MaxWidth = 30
        Me.GridColumn9.MinWidth = 30
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowEdit = False
        Me.GridColumn9.OptionsColumn.AllowIncrementalSearch = False
        Me.GridColumn9.OptionsColumn.AllowMove = False
        Me.GridColumn9.OptionsColumn.AllowShowHide = False
        Me.GridColumn9.OptionsColumn.AllowSize = False
        Me.GridColumn9.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn9.OptionsColumn.ReadOnly = True
        Me.GridColumn9.OptionsColumn.ShowCaption = False
        Me.GridColumn9.OptionsColumn.ShowInExpressionEditor = False
        Me.GridColumn9.Width = 30
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "Fecha y Hora"
        Me.GridColumn1.DisplayFormat.FormatString = "G"
        Me.GridColumn1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn1.FieldName = "FECHA"
        Me.GridColumn1.MaxWidth = 140
        Me.GridColumn1.MinWidth = 140
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowMove = False
        Me.GridColumn1.OptionsColumn.AllowShowHide = False
        Me.GridColumn1.OptionsColumn.AllowSize = False
        Me.GridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn1.OptionsColumn.ReadOnly = True
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 140
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Cuenta"
        Me.GridColumn10.FieldName = "CC"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.OptionsColumn.FixedWidth = True
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 1
        Me.GridColumn10.Width = 120
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Concepto"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn3.FieldName = "CONCEPTO"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowMove = False
        Me.GridColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn3.OptionsColumn.FixedWidth = True
        Me.GridColumn3.OptionsColumn.ReadOnly = True
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 265
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        Me.RepositoryItemTextEdit1.ReadOnly = True
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "V."
        Me.GridColumn2.FieldName = "TV"
        Me.GridColumn2.MaxWidth = 30
        Me.GridColumn2.MinWidth = 30
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 3
        Me.GridColumn2.Width = 30
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn6.Caption = "Ingresos"
        Me.GridColumn6.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.GridColumn6.FieldName = "INGRESO"
        Me.GridColumn6.MaxWidth = 95
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.OptionsColumn.AllowMove = False
        Me.GridColumn6.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn6.OptionsColumn.FixedWidth = True
        Me.GridColumn6.OptionsColumn.ReadOnly = True
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 4
        Me.GridColumn6.Width = 95
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn7.Caption = "Egresos"
        Me.GridColumn7.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.GridColumn7.FieldName = "EGRESO"
        Me.GridColumn7.MaxWidth = 95
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.OptionsColumn.AllowMove = False
        Me.GridColumn7.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn7.OptionsColumn.FixedWidth = True
        Me.GridColumn7.OptionsColumn.ReadOnly = True
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 5
        Me.GridColumn7.Width = 95
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn4.Caption = "Saldo"
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.GridColumn4.FieldName = "SALDO"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.FixedWidth = True
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 6
        Me.GridColumn4.Width = 100
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.NullDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.RepositoryItemDateEdit1.ReadOnly = True
        Me.RepositoryItemDateEdit1.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.Never
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'RepositoryItemImageComboBox1
        '
        Me.RepositoryItemImageComboBox1.AutoHeight = False
        Me.RepositoryItemImageComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemImageComboBox1.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "A", 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "D", 1)})
        Me.RepositoryItemImageComboBox1.Name = "RepositoryItemImageComboBox1"
        '
        'GridLookUpEditMONEDAS
        '
        Me.GridLookUpEditMONEDAS.EditValue = "(Todas las Monedas)"
        Me.GridLookUpEditMONEDAS.EnterMoveNextControl = True
        Me.GridLookUpEditMONEDAS.Location = New System.Drawing.Point(228, 458)
        Me.GridLookUpEditMONEDAS.Name = "GridLookUpEditMONEDAS"
        Me.GridLookUpEditMONEDAS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditMONEDAS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditMONEDAS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditMONEDAS.Properties.NullText = "(Todas las Monedas)"
        Me.GridLookUpEditMONEDAS.Properties.PopupFormSize = New System.Drawing.Size(294, 100)
        Me.GridLookUpEditMONEDAS.Properties.View = Me.GridView3
        Me.GridLookUpEditMONEDAS.Size = New System.Drawing.Size(255, 20)
        Me.GridLookUpEditMONEDAS.TabIndex = 8
        Me.GridLookUpEditMONEDAS.Visible = False
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsCustomization.AllowColumnMoving = False
        Me.GridView3.OptionsCustomization.AllowFilter = False
        Me.GridView3.OptionsCustomization.AllowGroup = False
        Me.GridView3.OptionsFilter.AllowFilterEditor = False
        Me.GridView3.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView3.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'txtCantidadMovimientos
        '
        Me.txtCantidadMovimientos.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtCantidadMovimientos.Location = New System.Drawing.Point(8, 427)
        Me.txtCantidadMovimientos.Name = "txtCantidadMovimientos"
        Me.txtCantidadMovimientos.Size = New System.Drawing.Size(156, 13)
        Me.txtCantidadMovimientos.TabIndex = 32
        Me.txtCantidadMovimientos.Text = "Cantidad de Movimientos: 0"
        '
        'GridLookUpEditCC_ADD
        '
        Me.GridLookUpEditCC_ADD.EditValue = "(Todas las Cuentas)"
        Me.GridLookUpEditCC_ADD.EnterMoveNextControl = True
        Me.GridLookUpEditCC_ADD.Location = New System.Drawing.Point(105, 48)
        Me.GridLookUpEditCC_ADD.Name = "GridLookUpEditCC_ADD"
        Me.GridLookUpEditCC_ADD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCC_ADD.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCC_ADD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.GridLookUpEditCC_ADD.Properties.NullText = "(Todas las Cuentas)"
        Me.GridLookUpEditCC_ADD.Properties.PopupFormSize = New System.Drawing.Size(245, 150)
        Me.GridLookUpEditCC_ADD.Properties.View = Me.GridView6
        Me.GridLookUpEditCC_ADD.Size = New System.Drawing.Size(177, 20)
        Me.GridLookUpEditCC_ADD.TabIndex = 11
        '
        'GridView6
        '
        Me.GridView6.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView6.OptionsView.ShowGroupPanel = False
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(105, 29)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl13.TabIndex = 38
        Me.LabelControl13.Text = "Cuenta de Caja"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(288, 29)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl14.TabIndex = 38
        Me.LabelControl14.Text = "Concepto"
        '
        'txtConceptoADD
        '
        Me.txtConceptoADD.EnterMoveNextControl = True
        Me.txtConceptoADD.Location = New System.Drawing.Point(288, 48)
        Me.txtConceptoADD.Name = "txtConceptoADD"
        Me.txtConceptoADD.Size = New System.Drawing.Size(288, 20)
        Me.txtConceptoADD.TabIndex = 12
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(671, 29)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl15.TabIndex = 38
        Me.LabelControl15.Text = "Ingresos"
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(760, 29)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl16.TabIndex = 38
        Me.LabelControl16.Text = "Egresos"
        '
        'txtIngresoADD
        '
        Me.txtIngresoADD.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtIngresoADD.EnterMoveNextControl = True
        Me.txtIngresoADD.Location = New System.Drawing.Point(634, 48)
        Me.txtIngresoADD.Name = "txtIngresoADD"
        Me.txtIngresoADD.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtIngresoADD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtIngresoADD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtIngresoADD.Properties.Appearance.Options.UseBackColor = True
        Me.txtIngresoADD.Properties.Appearance.Options.UseFont = True
        Me.txtIngresoADD.Properties.Appearance.Options.UseForeColor = True
        Me.txtIngresoADD.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIngresoADD.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtIngresoADD.Properties.Mask.EditMask = "n2"
        Me.txtIngresoADD.Properties.MaxValue = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.txtIngresoADD.Size = New System.Drawing.Size(79, 20)
        Me.txtIngresoADD.TabIndex = 13
        '
        'txtEgresoADD
        '
        Me.txtEgresoADD.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtEgresoADD.EnterMoveNextControl = True
        Me.txtEgresoADD.Location = New System.Drawing.Point(719, 48)
        Me.txtEgresoADD.Name = "txtEgresoADD"
        Me.txtEgresoADD.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtEgresoADD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtEgresoADD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtEgresoADD.Properties.Appearance.Options.UseBackColor = True
        Me.txtEgresoADD.Properties.Appearance.Options.UseFont = True
        Me.txtEgresoADD.Properties.Appearance.Options.UseForeColor = True
        Me.txtEgresoADD.Properties.DisplayFormat.FormatString = "n2"
        Me.txtEgresoADD.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtEgresoADD.Properties.Mask.EditMask = "n2"
        Me.txtEgresoADD.Properties.MaxValue = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.txtEgresoADD.Size = New System.Drawing.Size(79, 20)
        Me.txtEgresoADD.TabIndex = 14
        '
        'ComboBoxEditMONEDA_ADD
        '
        Me.ComboBoxEditMONEDA_ADD.EditValue = "1-Pesos"
        Me.ComboBoxEditMONEDA_ADD.Enabled = False
        Me.ComboBoxEditMONEDA_ADD.EnterMoveNextControl = True
        Me.ComboBoxEditMONEDA_ADD.Location = New System.Drawing.Point(804, 48)
        Me.ComboBoxEditMONEDA_ADD.Name = "ComboBoxEditMONEDA_ADD"
        Me.ComboBoxEditMONEDA_ADD.Properties.Appearance.Options.UseTextOptions = True
        Me.ComboBoxEditMONEDA_ADD.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ComboBoxEditMONEDA_ADD.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxEditMONEDA_ADD.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.ComboBoxEditMONEDA_ADD.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.ComboBoxEditMONEDA_ADD.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ComboBoxEditMONEDA_ADD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEditMONEDA_ADD.Properties.Items.AddRange(New Object() {"1-Pesos", "2-Dólares", "3-Euros"})
        Me.ComboBoxEditMONEDA_ADD.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.ComboBoxEditMONEDA_ADD.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEditMONEDA_ADD.Size = New System.Drawing.Size(77, 20)
        Me.ComboBoxEditMONEDA_ADD.TabIndex = 15
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(843, 29)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl17.TabIndex = 38
        Me.LabelControl17.Text = "Moneda"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.ComboBoxEditValores)
        Me.GroupControl3.Controls.Add(Me.GridLookUpEditCC)
        Me.GroupControl3.Controls.Add(Me.LabelControl31)
        Me.GroupControl3.Controls.Add(Me.txtFechaADD)
        Me.GroupControl3.Controls.Add(Me.txtEgresoADD)
        Me.GroupControl3.Controls.Add(Me.btnAgregar)
        Me.GroupControl3.Controls.Add(Me.btnBorrar)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEditMONEDA_ADD)
        Me.GroupControl3.Controls.Add(Me.txtConceptoADD)
        Me.GroupControl3.Controls.Add(Me.LabelControl13)
        Me.GroupControl3.Controls.Add(Me.txtIngresoADD)
        Me.GroupControl3.Controls.Add(Me.LabelControl12)
        Me.GroupControl3.Controls.Add(Me.LabelControl7)
        Me.GroupControl3.Controls.Add(Me.LabelControl14)
        Me.GroupControl3.Controls.Add(Me.GridLookUpEditCC_ADD)
        Me.GroupControl3.Controls.Add(Me.LabelControl15)
        Me.GroupControl3.Controls.Add(Me.LabelControl17)
        Me.GroupControl3.Controls.Add(Me.LabelControl16)
        Me.GroupControl3.Location = New System.Drawing.Point(10, 506)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(892, 104)
        Me.GroupControl3.TabIndex = 42
        Me.GroupControl3.Text = "Nuevo Movimiento"
        '
        'ComboBoxEditValores
        '
        Me.ComboBoxEditValores.EditValue = "EF"
        Me.ComboBoxEditValores.EnterMoveNextControl = True
        Me.ComboBoxEditValores.Location = New System.Drawing.Point(582, 48)
        Me.ComboBoxEditValores.Name = "ComboBoxEditValores"
        Me.ComboBoxEditValores.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEditValores.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ComboBoxEditValores.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEditValores.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEditValores.Properties.Appearance.Options.UseTextOptions = True
        Me.ComboBoxEditValores.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ComboBoxEditValores.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxEditValores.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.ComboBoxEditValores.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.ComboBoxEditValores.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ComboBoxEditValores.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEditValores.Properties.Items.AddRange(New Object() {"EF", "CH", "TA"})
        Me.ComboBoxEditValores.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.ComboBoxEditValores.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEditValores.Size = New System.Drawing.Size(46, 20)
        Me.ComboBoxEditValores.TabIndex = 93
        '
        'GridLookUpEditCC
        '
        Me.GridLookUpEditCC.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCC.EnterMoveNextControl = True
        Me.GridLookUpEditCC.Location = New System.Drawing.Point(288, 74)
        Me.GridLookUpEditCC.Name = "GridLookUpEditCC"
        Me.GridLookUpEditCC.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditCC.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditCC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditCC.Properties.PopupFormSize = New System.Drawing.Size(262, 250)
        Me.GridLookUpEditCC.Properties.View = Me.GridView4
        Me.GridLookUpEditCC.Size = New System.Drawing.Size(340, 20)
        Me.GridLookUpEditCC.TabIndex = 18
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsCustomization.AllowColumnMoving = False
        Me.GridView4.OptionsCustomization.AllowFilter = False
        Me.GridView4.OptionsCustomization.AllowGroup = False
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(227, 77)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl31.TabIndex = 80
        Me.LabelControl31.Text = "Cent.Costo"
        '
        'txtFechaADD
        '
        Me.txtFechaADD.EditValue = Nothing
        Me.txtFechaADD.EnterMoveNextControl = True
        Me.txtFechaADD.Location = New System.Drawing.Point(5, 48)
        Me.txtFechaADD.Name = "txtFechaADD"
        Me.txtFechaADD.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaADD.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaADD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaADD.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaADD.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaADD.TabIndex = 10
        '
        'btnAgregar
        '
        Me.btnAgregar.Image = CType(resources.GetObject("btnAgregar.Image"), System.Drawing.Image)
        Me.btnAgregar.ImageIndex = 0
        Me.btnAgregar.Location = New System.Drawing.Point(784, 74)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(97, 26)
        Me.btnAgregar.TabIndex = 16
        Me.btnAgregar.Text = "Agregar"
        '
        'btnBorrar
        '
        Me.btnBorrar.Image = CType(resources.GetObject("btnBorrar.Image"), System.Drawing.Image)
        Me.btnBorrar.ImageIndex = 0
        Me.btnBorrar.Location = New System.Drawing.Point(681, 74)
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.Size = New System.Drawing.Size(97, 26)
        Me.btnBorrar.TabIndex = 17
        Me.btnBorrar.Text = "Borrar"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(6, 29)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl12.TabIndex = 38
        Me.LabelControl12.Text = "Fecha"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(582, 29)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl7.TabIndex = 38
        Me.LabelControl7.Text = "Valor"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(111, 461)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl19.TabIndex = 32
        Me.LabelControl19.Text = "Filtrar por Moneda"
        Me.LabelControl19.Visible = False
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl29.Location = New System.Drawing.Point(492, 163)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(81, 13)
        Me.LabelControl29.TabIndex = 32
        Me.LabelControl29.Text = "Saldo Anterior"
        '
        'txtIngresosInicial
        '
        Me.txtIngresosInicial.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtIngresosInicial.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIngresosInicial.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtIngresosInicial.Location = New System.Drawing.Point(579, 163)
        Me.txtIngresosInicial.Name = "txtIngresosInicial"
        Me.txtIngresosInicial.Size = New System.Drawing.Size(94, 13)
        Me.txtIngresosInicial.TabIndex = 32
        Me.txtIngresosInicial.Text = "0,00"
        '
        'txtEgresosInicial
        '
        Me.txtEgresosInicial.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtEgresosInicial.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtEgresosInicial.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtEgresosInicial.Location = New System.Drawing.Point(675, 163)
        Me.txtEgresosInicial.Name = "txtEgresosInicial"
        Me.txtEgresosInicial.Size = New System.Drawing.Size(94, 13)
        Me.txtEgresosInicial.TabIndex = 32
        Me.txtEgresosInicial.Text = "0,00"
        '
        'txtSaldoInicial
        '
        Me.txtSaldoInicial.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtSaldoInicial.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtSaldoInicial.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtSaldoInicial.Location = New System.Drawing.Point(776, 163)
        Me.txtSaldoInicial.Name = "txtSaldoInicial"
        Me.txtSaldoInicial.Size = New System.Drawing.Size(94, 13)
        Me.txtSaldoInicial.TabIndex = 32
        Me.txtSaldoInicial.Text = "0,00"
        '
        'LabelControl35
        '
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl35.Location = New System.Drawing.Point(617, 465)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(122, 13)
        Me.LabelControl35.TabIndex = 32
        Me.LabelControl35.Text = "Total de Movimientos"
        '
        'LabelControl36
        '
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl36.Location = New System.Drawing.Point(617, 484)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl36.TabIndex = 32
        Me.LabelControl36.Text = "Saldo Final"
        '
        'txtTotalMovimientos
        '
        Me.txtTotalMovimientos.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalMovimientos.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTotalMovimientos.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtTotalMovimientos.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtTotalMovimientos.Location = New System.Drawing.Point(755, 465)
        Me.txtTotalMovimientos.Name = "txtTotalMovimientos"
        Me.txtTotalMovimientos.Size = New System.Drawing.Size(115, 13)
        Me.txtTotalMovimientos.TabIndex = 32
        Me.txtTotalMovimientos.Text = "0,00"
        '
        'txtSaldoFinal
        '
        Me.txtSaldoFinal.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtSaldoFinal.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtSaldoFinal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtSaldoFinal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtSaldoFinal.Location = New System.Drawing.Point(745, 484)
        Me.txtSaldoFinal.Name = "txtSaldoFinal"
        Me.txtSaldoFinal.Size = New System.Drawing.Size(125, 13)
        Me.txtSaldoFinal.TabIndex = 32
        Me.txtSaldoFinal.Text = "0,00"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 616)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Generar Reporte", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(918, 40)
        Me.BOTONERA.TabIndex = 19
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Location = New System.Drawing.Point(617, 427)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl2.TabIndex = 32
        Me.LabelControl2.Text = "Total Ingresos"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl18.Location = New System.Drawing.Point(617, 446)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl18.TabIndex = 32
        Me.LabelControl18.Text = "Total Egresos"
        '
        'txtFinalEgresos
        '
        Me.txtFinalEgresos.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFinalEgresos.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFinalEgresos.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtFinalEgresos.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtFinalEgresos.Location = New System.Drawing.Point(755, 446)
        Me.txtFinalEgresos.Name = "txtFinalEgresos"
        Me.txtFinalEgresos.Size = New System.Drawing.Size(115, 13)
        Me.txtFinalEgresos.TabIndex = 32
        Me.txtFinalEgresos.Text = "0,00"
        '
        'txtFinalIngresos
        '
        Me.txtFinalIngresos.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFinalIngresos.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFinalIngresos.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtFinalIngresos.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtFinalIngresos.Location = New System.Drawing.Point(755, 427)
        Me.txtFinalIngresos.Name = "txtFinalIngresos"
        Me.txtFinalIngresos.Size = New System.Drawing.Size(115, 13)
        Me.txtFinalIngresos.TabIndex = 32
        Me.txtFinalIngresos.Text = "0,00"
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl34.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LabelControl34.Location = New System.Drawing.Point(877, 427)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl34.TabIndex = 32
        Me.LabelControl34.Text = "( + )"
        '
        'LabelControl37
        '
        Me.LabelControl37.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl37.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LabelControl37.Location = New System.Drawing.Point(878, 446)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl37.TabIndex = 32
        Me.LabelControl37.Text = "(  - )"
        '
        'LabelControl38
        '
        Me.LabelControl38.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl38.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LabelControl38.Location = New System.Drawing.Point(877, 465)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl38.TabIndex = 32
        Me.LabelControl38.Text = "( = )"
        '
        'LabelControl39
        '
        Me.LabelControl39.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl39.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LabelControl39.Location = New System.Drawing.Point(879, 484)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl39.TabIndex = 32
        Me.LabelControl39.Text = "( T )"
        '
        'CheckBoxCUENTA
        '
        Me.CheckBoxCUENTA.AutoSize = True
        Me.CheckBoxCUENTA.Checked = True
        Me.CheckBoxCUENTA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxCUENTA.Location = New System.Drawing.Point(84, 118)
        Me.CheckBoxCUENTA.Name = "CheckBoxCUENTA"
        Me.CheckBoxCUENTA.Size = New System.Drawing.Size(55, 17)
        Me.CheckBoxCUENTA.TabIndex = 7
        Me.CheckBoxCUENTA.Text = "Todas"
        Me.CheckBoxCUENTA.UseVisualStyleBackColor = True
        '
        'CheckBoxUSUARIO
        '
        Me.CheckBoxUSUARIO.AutoSize = True
        Me.CheckBoxUSUARIO.Checked = True
        Me.CheckBoxUSUARIO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxUSUARIO.Location = New System.Drawing.Point(84, 92)
        Me.CheckBoxUSUARIO.Name = "CheckBoxUSUARIO"
        Me.CheckBoxUSUARIO.Size = New System.Drawing.Size(55, 17)
        Me.CheckBoxUSUARIO.TabIndex = 85
        Me.CheckBoxUSUARIO.Text = "Todos"
        Me.CheckBoxUSUARIO.UseVisualStyleBackColor = True
        '
        'GridLookUpEditCC_FILTRO
        '
        Me.GridLookUpEditCC_FILTRO.EditValue = "8"
        Me.GridLookUpEditCC_FILTRO.EnterMoveNextControl = True
        Me.GridLookUpEditCC_FILTRO.Location = New System.Drawing.Point(145, 116)
        Me.GridLookUpEditCC_FILTRO.Name = "GridLookUpEditCC_FILTRO"
        Me.GridLookUpEditCC_FILTRO.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridLookUpEditCC_FILTRO.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCC_FILTRO.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditCC_FILTRO.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCC_FILTRO.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditCC_FILTRO.Properties.NullText = "(Todas las Cuentas)"
        Me.GridLookUpEditCC_FILTRO.Properties.PopupFormSize = New System.Drawing.Size(294, 100)
        Me.GridLookUpEditCC_FILTRO.Properties.View = Me.GridView2
        Me.GridLookUpEditCC_FILTRO.Size = New System.Drawing.Size(267, 20)
        Me.GridLookUpEditCC_FILTRO.TabIndex = 8
        Me.GridLookUpEditCC_FILTRO.Visible = False
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsCustomization.AllowColumnMoving = False
        Me.GridView2.OptionsCustomization.AllowFilter = False
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsFilter.AllowFilterEditor = False
        Me.GridView2.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView2.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'GridLookUpEditUSUARIOS
        '
        Me.GridLookUpEditUSUARIOS.EditValue = "6"
        Me.GridLookUpEditUSUARIOS.EnterMoveNextControl = True
        Me.GridLookUpEditUSUARIOS.Location = New System.Drawing.Point(145, 90)
        Me.GridLookUpEditUSUARIOS.Name = "GridLookUpEditUSUARIOS"
        Me.GridLookUpEditUSUARIOS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditUSUARIOS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditUSUARIOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditUSUARIOS.Properties.NullText = "(Todos los Usuarios)"
        Me.GridLookUpEditUSUARIOS.Properties.PopupFormSize = New System.Drawing.Size(294, 100)
        Me.GridLookUpEditUSUARIOS.Properties.View = Me.GridView1
        Me.GridLookUpEditUSUARIOS.Size = New System.Drawing.Size(267, 20)
        Me.GridLookUpEditUSUARIOS.TabIndex = 6
        Me.GridLookUpEditUSUARIOS.Visible = False
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsFilter.AllowFilterEditor = False
        Me.GridView1.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView1.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(18, 119)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl5.TabIndex = 90
        Me.LabelControl5.Text = "Cuenta"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(18, 93)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl3.TabIndex = 89
        Me.LabelControl3.Text = "Usuario"
        '
        'txtFiltroConcepto
        '
        Me.txtFiltroConcepto.EditValue = ""
        Me.txtFiltroConcepto.EnterMoveNextControl = True
        Me.txtFiltroConcepto.Location = New System.Drawing.Point(145, 142)
        Me.txtFiltroConcepto.Name = "txtFiltroConcepto"
        Me.txtFiltroConcepto.Size = New System.Drawing.Size(267, 20)
        Me.txtFiltroConcepto.TabIndex = 9
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(18, 145)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(96, 13)
        Me.LabelControl4.TabIndex = 92
        Me.LabelControl4.Text = "Filtrar por Concepto"
        '
        'MovCajas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(918, 656)
        Me.Controls.Add(Me.txtFiltroConcepto)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.CheckBoxCUENTA)
        Me.Controls.Add(Me.CheckBoxUSUARIO)
        Me.Controls.Add(Me.GridLookUpEditCC_FILTRO)
        Me.Controls.Add(Me.GridLookUpEditUSUARIOS)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.txtSaldoFinal)
        Me.Controls.Add(Me.txtFinalIngresos)
        Me.Controls.Add(Me.txtFinalEgresos)
        Me.Controls.Add(Me.txtTotalMovimientos)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.LabelControl29)
        Me.Controls.Add(Me.txtSaldoInicial)
        Me.Controls.Add(Me.txtEgresosInicial)
        Me.Controls.Add(Me.txtIngresosInicial)
        Me.Controls.Add(Me.LabelControl39)
        Me.Controls.Add(Me.LabelControl38)
        Me.Controls.Add(Me.LabelControl37)
        Me.Controls.Add(Me.LabelControl34)
        Me.Controls.Add(Me.LabelControl36)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl18)
        Me.Controls.Add(Me.LabelControl35)
        Me.Controls.Add(Me.txtCantidadMovimientos)
        Me.Controls.Add(Me.GridControlITEMS)
        Me.Controls.Add(Me.GridLookUpEditMONEDAS)
        Me.Controls.Add(Me.PANEL_CONSULTA)
        Me.Controls.Add(Me.LabelControl19)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(924, 685)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(924, 684)
        Me.Name = "MovCajas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movimientos de Caja Todas las Cuentas de Caja"
        CType(Me.PANEL_CONSULTA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PANEL_CONSULTA.ResumeLayout(False)
        Me.PANEL_CONSULTA.PerformLayout()
        CType(Me.txtHoraHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHoraDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditMONEDAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCC_ADD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConceptoADD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIngresoADD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEgresoADD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEditMONEDA_ADD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.ComboBoxEditValores.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaADD.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaADD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCC_FILTRO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditUSUARIOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiltroConcepto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
