<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaldosPendientes
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SaldosPendientes))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.RadioGroupFECHA = New DevExpress.XtraEditors.RadioGroup()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridViewCOMPROBANTES = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControlCOMPROBANTES = New DevExpress.XtraGrid.GridControl()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExportarAExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarAPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.RadioGroupFECHA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCOMPROBANTES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlCOMPROBANTES, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.RadioGroupFECHA)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(775, 35)
        Me.PanelControl1.TabIndex = 0
        '
        'RadioGroupFECHA
        '
        Me.RadioGroupFECHA.Location = New System.Drawing.Point(12, 7)
        Me.RadioGroupFECHA.Name = "RadioGroupFECHA"
        Me.RadioGroupFECHA.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Vencimiento"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos")})
        Me.RadioGroupFECHA.Size = New System.Drawing.Size(215, 22)
        Me.RadioGroupFECHA.TabIndex = 34
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        Me.RepositoryItemTextEdit1.NullText = "XX-X-XXXXXXXX"
        '
        'GridViewCOMPROBANTES
        '
        Me.GridViewCOMPROBANTES.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCOMPROBANTES.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCOMPROBANTES.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewCOMPROBANTES.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewCOMPROBANTES.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewCOMPROBANTES.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewCOMPROBANTES.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCOMPROBANTES.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewCOMPROBANTES.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewCOMPROBANTES.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCOMPROBANTES.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCOMPROBANTES.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewCOMPROBANTES.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewCOMPROBANTES.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCOMPROBANTES.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCOMPROBANTES.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewCOMPROBANTES.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCOMPROBANTES.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewCOMPROBANTES.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewCOMPROBANTES.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewCOMPROBANTES.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewCOMPROBANTES.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCOMPROBANTES.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewCOMPROBANTES.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewCOMPROBANTES.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCOMPROBANTES.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCOMPROBANTES.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewCOMPROBANTES.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewCOMPROBANTES.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCOMPROBANTES.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewCOMPROBANTES.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewCOMPROBANTES.Appearance.Row.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.Row.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewCOMPROBANTES.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCOMPROBANTES.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GridViewCOMPROBANTES.ChildGridLevelName = "Level1"
        Me.GridViewCOMPROBANTES.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn8, Me.GridColumn11, Me.GridColumn9, Me.GridColumn1, Me.GridColumn2, Me.GridColumn4, Me.GridColumn3, Me.GridColumn10})
        Me.GridViewCOMPROBANTES.DetailHeight = 300
        Me.GridViewCOMPROBANTES.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewCOMPROBANTES.GridControl = Me.GridControlCOMPROBANTES
        Me.GridViewCOMPROBANTES.GroupCount = 1
        Me.GridViewCOMPROBANTES.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewCOMPROBANTES.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "REF_CTACTE", Nothing, "Comp = {0}"), New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SALDO", Nothing, "Saldo = {0:c2}")})
        Me.GridViewCOMPROBANTES.Name = "GridViewCOMPROBANTES"
        Me.GridViewCOMPROBANTES.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewCOMPROBANTES.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewCOMPROBANTES.OptionsBehavior.Editable = False
        Me.GridViewCOMPROBANTES.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCOMPROBANTES.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewCOMPROBANTES.OptionsCustomization.AllowFilter = False
        Me.GridViewCOMPROBANTES.OptionsFind.AlwaysVisible = True
        Me.GridViewCOMPROBANTES.OptionsMenu.EnableColumnMenu = False
        Me.GridViewCOMPROBANTES.OptionsMenu.EnableFooterMenu = False
        Me.GridViewCOMPROBANTES.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridViewCOMPROBANTES.OptionsPrint.PrintDetails = True
        Me.GridViewCOMPROBANTES.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewCOMPROBANTES.OptionsView.AllowHtmlDrawHeaders = True
        Me.GridViewCOMPROBANTES.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCOMPROBANTES.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewCOMPROBANTES.OptionsView.ShowChildrenInGroupPanel = True
        Me.GridViewCOMPROBANTES.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn11, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn9, DevExpress.Data.ColumnSortOrder.Ascending)})
        Me.GridViewCOMPROBANTES.ViewCaption = "Comprobantes Relacionados"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "ID"
        Me.GridColumn8.FieldName = "ID_CTACTE"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowMove = False
        Me.GridColumn8.OptionsColumn.AllowShowHide = False
        Me.GridColumn8.OptionsColumn.AllowSize = False
        Me.GridColumn8.OptionsColumn.FixedWidth = True
        '
        'GridColumn11
        '
        Me.GridColumn11.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn11.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn11.Caption = "Entidad"
        Me.GridColumn11.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn11.FieldName = "ENTIDAD"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowEdit = False
        Me.GridColumn11.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn11.OptionsColumn.AllowShowHide = False
        Me.GridColumn11.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn11.Width = 180
        '
        'GridColumn9
        '
        Me.GridColumn9.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn9.AppearanceCell.Options.UseFont = True
        Me.GridColumn9.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn9.Caption = "Comprobante"
        Me.GridColumn9.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn9.FieldName = "REF_CTACTE"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowEdit = False
        Me.GridColumn9.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn9.OptionsColumn.AllowMove = False
        Me.GridColumn9.OptionsColumn.AllowShowHide = False
        Me.GridColumn9.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn9.OptionsColumn.FixedWidth = True
        Me.GridColumn9.OptionsColumn.ReadOnly = True
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 0
        Me.GridColumn9.Width = 170
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "Fecha Venc."
        Me.GridColumn1.FieldName = "FECHA_VENCIMIENTO"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn1.OptionsColumn.AllowMove = False
        Me.GridColumn1.OptionsColumn.AllowShowHide = False
        Me.GridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn1.OptionsColumn.FixedWidth = True
        Me.GridColumn1.OptionsColumn.ReadOnly = True
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 1
        Me.GridColumn1.Width = 90
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Concepto"
        Me.GridColumn2.FieldName = "CONCEPTO"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn2.OptionsColumn.AllowMove = False
        Me.GridColumn2.OptionsColumn.AllowShowHide = False
        Me.GridColumn2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn2.OptionsColumn.ReadOnly = True
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 2
        Me.GridColumn2.Width = 210
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Nro.Siniestro"
        Me.GridColumn4.FieldName = "NRO_SINIESTRO"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn4.OptionsColumn.AllowMove = False
        Me.GridColumn4.OptionsColumn.AllowSize = False
        Me.GridColumn4.OptionsColumn.FixedWidth = True
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 124
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Importe"
        Me.GridColumn3.DisplayFormat.FormatString = " {0:c2}"
        Me.GridColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn3.FieldName = "IMPORTE"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn3.OptionsColumn.AllowMove = False
        Me.GridColumn3.OptionsColumn.AllowShowHide = False
        Me.GridColumn3.OptionsColumn.AllowSize = False
        Me.GridColumn3.OptionsColumn.FixedWidth = True
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 4
        '
        'GridColumn10
        '
        Me.GridColumn10.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn10.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn10.Caption = "Saldo"
        Me.GridColumn10.DisplayFormat.FormatString = "c2"
        Me.GridColumn10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn10.FieldName = "SALDO"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn10.OptionsColumn.AllowMove = False
        Me.GridColumn10.OptionsColumn.AllowShowHide = False
        Me.GridColumn10.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn10.OptionsColumn.FixedWidth = True
        Me.GridColumn10.OptionsColumn.ReadOnly = True
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 5
        Me.GridColumn10.Width = 90
        '
        'GridControlCOMPROBANTES
        '
        Me.GridControlCOMPROBANTES.ContextMenuStrip = Me.ContextMenuStrip1
        Me.GridControlCOMPROBANTES.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlCOMPROBANTES.Location = New System.Drawing.Point(0, 35)
        Me.GridControlCOMPROBANTES.MainView = Me.GridViewCOMPROBANTES
        Me.GridControlCOMPROBANTES.Name = "GridControlCOMPROBANTES"
        Me.GridControlCOMPROBANTES.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1})
        Me.GridControlCOMPROBANTES.ShowOnlyPredefinedDetails = True
        Me.GridControlCOMPROBANTES.Size = New System.Drawing.Size(775, 348)
        Me.GridControlCOMPROBANTES.TabIndex = 74
        Me.GridControlCOMPROBANTES.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCOMPROBANTES})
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
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Archivos Excel | *.xls"
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.Filter = "Archivos PDF | *.pdf"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 383)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Generar...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(775, 40)
        Me.BOTONERA.TabIndex = 89
        '
        'SaldosPendientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 423)
        Me.Controls.Add(Me.GridControlCOMPROBANTES)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.BOTONERA)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "SaldosPendientes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Saldos Pendientes"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.RadioGroupFECHA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCOMPROBANTES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlCOMPROBANTES, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridViewCOMPROBANTES As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridControlCOMPROBANTES As DevExpress.XtraGrid.GridControl
    Friend WithEvents RadioGroupFECHA As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExportarAExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ExportarAPDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
