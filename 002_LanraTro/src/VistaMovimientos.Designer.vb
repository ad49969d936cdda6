<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VistaMovimientos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VistaMovimientos))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.PANEL_FILTROS = New DevExpress.XtraEditors.PanelControl
        Me.RadioGroup2 = New DevExpress.XtraEditors.RadioGroup
        Me.GridControlARTICULOS = New DevExpress.XtraGrid.GridControl
        Me.GridViewARTICULOS = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEditFLOAT = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.PANEL_FILTROS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PANEL_FILTROS.SuspendLayout()
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlARTICULOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewARTICULOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEditFLOAT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PANEL_FILTROS
        '
        Me.PANEL_FILTROS.Controls.Add(Me.RadioGroup2)
        Me.PANEL_FILTROS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PANEL_FILTROS.Location = New System.Drawing.Point(0, 0)
        Me.PANEL_FILTROS.Name = "PANEL_FILTROS"
        Me.PANEL_FILTROS.Size = New System.Drawing.Size(1077, 50)
        Me.PANEL_FILTROS.TabIndex = 6
        '
        'RadioGroup2
        '
        Me.RadioGroup2.Location = New System.Drawing.Point(12, 12)
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.RadioGroup2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Sin Agrupar"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Agrupado por Depósito")})
        Me.RadioGroup2.Size = New System.Drawing.Size(281, 26)
        Me.RadioGroup2.TabIndex = 28
        '
        'GridControlARTICULOS
        '
        Me.GridControlARTICULOS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlARTICULOS.Location = New System.Drawing.Point(0, 50)
        Me.GridControlARTICULOS.MainView = Me.GridViewARTICULOS
        Me.GridControlARTICULOS.Name = "GridControlARTICULOS"
        Me.GridControlARTICULOS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemCalcEditFLOAT, Me.RepositoryItemDateEdit1})
        Me.GridControlARTICULOS.ShowOnlyPredefinedDetails = True
        Me.GridControlARTICULOS.Size = New System.Drawing.Size(1077, 499)
        Me.GridControlARTICULOS.TabIndex = 7
        Me.GridControlARTICULOS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewARTICULOS})
        '
        'GridViewARTICULOS
        '
        Me.GridViewARTICULOS.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewARTICULOS.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewARTICULOS.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewARTICULOS.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewARTICULOS.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewARTICULOS.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewARTICULOS.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewARTICULOS.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewARTICULOS.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewARTICULOS.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewARTICULOS.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewARTICULOS.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewARTICULOS.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewARTICULOS.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewARTICULOS.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewARTICULOS.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewARTICULOS.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewARTICULOS.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewARTICULOS.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewARTICULOS.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewARTICULOS.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewARTICULOS.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewARTICULOS.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewARTICULOS.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewARTICULOS.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewARTICULOS.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewARTICULOS.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewARTICULOS.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewARTICULOS.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewARTICULOS.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewARTICULOS.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewARTICULOS.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewARTICULOS.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewARTICULOS.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewARTICULOS.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewARTICULOS.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewARTICULOS.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewARTICULOS.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewARTICULOS.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewARTICULOS.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewARTICULOS.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewARTICULOS.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewARTICULOS.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewARTICULOS.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewARTICULOS.Appearance.Row.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.Row.Options.UseForeColor = True
        Me.GridViewARTICULOS.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewARTICULOS.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewARTICULOS.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewARTICULOS.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewARTICULOS.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewARTICULOS.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewARTICULOS.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GridViewARTICULOS.ChildGridLevelName = "Level1"
        Me.GridViewARTICULOS.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn8, Me.GridColumn1, Me.GridColumn10, Me.GridColumn4, Me.GridColumn5, Me.GridColumn11, Me.GridColumn6, Me.GridColumn3, Me.GridColumn2, Me.GridColumn7, Me.GridColumn9})
        Me.GridViewARTICULOS.DetailHeight = 300
        Me.GridViewARTICULOS.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewARTICULOS.GridControl = Me.GridControlARTICULOS
        Me.GridViewARTICULOS.GroupFormat = " [#image]{1} "
        Me.GridViewARTICULOS.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "ENTRADA", Me.GridColumn4, "E: {0:n2}"), New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SALIDA", Me.GridColumn5, "S: {0:n2}"), New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "EXISTENCIA", Me.GridColumn11, "Tot.Depósito: {0:n2}")})
        Me.GridViewARTICULOS.Name = "GridViewARTICULOS"
        Me.GridViewARTICULOS.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewARTICULOS.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewARTICULOS.OptionsBehavior.Editable = False
        Me.GridViewARTICULOS.OptionsCustomization.AllowFilter = False
        Me.GridViewARTICULOS.OptionsCustomization.AllowGroup = False
        Me.GridViewARTICULOS.OptionsFind.AlwaysVisible = True
        Me.GridViewARTICULOS.OptionsFind.FindDelay = 3000
        Me.GridViewARTICULOS.OptionsFind.FindMode = DevExpress.XtraEditors.FindMode.FindClick
        Me.GridViewARTICULOS.OptionsPrint.PrintDetails = True
        Me.GridViewARTICULOS.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewARTICULOS.OptionsView.AllowHtmlDrawHeaders = True
        Me.GridViewARTICULOS.OptionsView.ColumnAutoWidth = False
        Me.GridViewARTICULOS.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewARTICULOS.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewARTICULOS.OptionsView.ShowChildrenInGroupPanel = True
        Me.GridViewARTICULOS.OptionsView.ShowFooter = True
        Me.GridViewARTICULOS.OptionsView.ShowGroupPanel = False
        Me.GridViewARTICULOS.ViewCaption = "Comprobantes Relacionados"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "IDkardex"
        Me.GridColumn8.FieldName = "ID_KARDEX"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowMove = False
        Me.GridColumn8.OptionsColumn.AllowShowHide = False
        Me.GridColumn8.OptionsColumn.AllowSize = False
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn1.Caption = "Fecha"
        Me.GridColumn1.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.GridColumn1.FieldName = "FECHA"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowSize = False
        Me.GridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn1.OptionsColumn.FixedWidth = True
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 148
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.DisplayFormat.FormatString = "g"
        Me.RepositoryItemDateEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RepositoryItemDateEdit1.EditFormat.FormatString = "g"
        Me.RepositoryItemDateEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RepositoryItemDateEdit1.Mask.EditMask = "g"
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        '
        'GridColumn10
        '
        Me.GridColumn10.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn10.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn10.Caption = "Referencia"
        Me.GridColumn10.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn10.FieldName = "REFERENCIA"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.OptionsColumn.AllowMove = False
        Me.GridColumn10.OptionsColumn.AllowShowHide = False
        Me.GridColumn10.OptionsColumn.AllowSize = False
        Me.GridColumn10.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn10.OptionsColumn.FixedWidth = True
        Me.GridColumn10.OptionsColumn.ReadOnly = True
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 1
        Me.GridColumn10.Width = 120
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        Me.RepositoryItemTextEdit1.NullText = "XX-X-XXXXXXXX"
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn4.Caption = "Ent."
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn4.FieldName = "ENTRADA"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowSize = False
        Me.GridColumn4.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "ENTRADA", "E: {0:n2}")})
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 80
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn5.Caption = "Sal."
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn5.FieldName = "SALIDA"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.AllowFocus = False
        Me.GridColumn5.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn5.OptionsColumn.AllowMove = False
        Me.GridColumn5.OptionsColumn.AllowSize = False
        Me.GridColumn5.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SALIDA", "S: {0:n2}")})
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        Me.GridColumn5.Width = 80
        '
        'GridColumn11
        '
        Me.GridColumn11.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn11.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn11.Caption = "Cliente/Proveedor"
        Me.GridColumn11.FieldName = "ENTIDAD"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowEdit = False
        Me.GridColumn11.OptionsColumn.AllowMove = False
        Me.GridColumn11.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn11.OptionsColumn.ReadOnly = True
        Me.GridColumn11.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "EXISTENCIA", "Total General: {0:n2}")})
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 4
        Me.GridColumn11.Width = 200
        '
        'RepositoryItemCalcEditFLOAT
        '
        Me.RepositoryItemCalcEditFLOAT.AutoHeight = False
        Me.RepositoryItemCalcEditFLOAT.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEditFLOAT.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.RepositoryItemCalcEditFLOAT.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEditFLOAT.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditFLOAT.Name = "RepositoryItemCalcEditFLOAT"
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Orig./Dest."
        Me.GridColumn6.FieldName = "DEPOSITO_COMPLETO"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 5
        Me.GridColumn6.Width = 142
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Dest."
        Me.GridColumn3.FieldName = "DESTINO"
        Me.GridColumn3.Name = "GridColumn3"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "P.Contado"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemCalcEditFLOAT
        Me.GridColumn2.DisplayFormat.FormatString = "n2"
        Me.GridColumn2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn2.FieldName = "PCONTADO"
        Me.GridColumn2.Name = "GridColumn2"
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Comentario"
        Me.GridColumn7.FieldName = "COMENTARIO"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 6
        Me.GridColumn7.Width = 252
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "GridColumn9"
        Me.GridColumn9.FieldName = "EXISTENCIA"
        Me.GridColumn9.Name = "GridColumn9"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 549)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject1.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(1077, 40)
        Me.BOTONERA.TabIndex = 90
        '
        'VistaMovimientos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1077, 589)
        Me.Controls.Add(Me.GridControlARTICULOS)
        Me.Controls.Add(Me.PANEL_FILTROS)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "VistaMovimientos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vista de Movimientos"
        CType(Me.PANEL_FILTROS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PANEL_FILTROS.ResumeLayout(False)
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlARTICULOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewARTICULOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEditFLOAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PANEL_FILTROS As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridControlARTICULOS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewARTICULOS As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEditFLOAT As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents RadioGroup2 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
End Class
