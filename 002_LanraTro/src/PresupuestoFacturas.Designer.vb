<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PresupuestoFacturas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PresupuestoFacturas))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.txtNombreEntidad = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.GridControlCOMPROBANTES = New DevExpress.XtraGrid.GridControl()
        Me.GridViewCOMPROBANTES = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEditFLOAT = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.GridControlCOMPROBANTES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCOMPROBANTES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEditFLOAT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.PanelControl2.Controls.Add(Me.txtNombreEntidad)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(876, 35)
        Me.PanelControl2.TabIndex = 30
        '
        'txtNombreEntidad
        '
        Me.txtNombreEntidad.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreEntidad.Location = New System.Drawing.Point(12, 10)
        Me.txtNombreEntidad.Name = "txtNombreEntidad"
        Me.txtNombreEntidad.Size = New System.Drawing.Size(119, 13)
        Me.txtNombreEntidad.TabIndex = 2
        Me.txtNombreEntidad.Text = "Nombre de la Entidad"
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.GridControlCOMPROBANTES)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl5.Location = New System.Drawing.Point(0, 35)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(876, 343)
        Me.PanelControl5.TabIndex = 70
        '
        'GridControlCOMPROBANTES
        '
        Me.GridControlCOMPROBANTES.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlCOMPROBANTES.Location = New System.Drawing.Point(2, 2)
        Me.GridControlCOMPROBANTES.MainView = Me.GridViewCOMPROBANTES
        Me.GridControlCOMPROBANTES.Name = "GridControlCOMPROBANTES"
        Me.GridControlCOMPROBANTES.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemCalcEditFLOAT})
        Me.GridControlCOMPROBANTES.ShowOnlyPredefinedDetails = True
        Me.GridControlCOMPROBANTES.Size = New System.Drawing.Size(872, 339)
        Me.GridControlCOMPROBANTES.TabIndex = 1
        Me.GridControlCOMPROBANTES.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCOMPROBANTES})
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
        Me.GridViewCOMPROBANTES.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(191, Byte), Integer))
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
        Me.GridViewCOMPROBANTES.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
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
        Me.GridViewCOMPROBANTES.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn8, Me.GridColumn1, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn2, Me.GridColumn3})
        Me.GridViewCOMPROBANTES.DetailHeight = 300
        Me.GridViewCOMPROBANTES.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewCOMPROBANTES.GridControl = Me.GridControlCOMPROBANTES
        Me.GridViewCOMPROBANTES.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewCOMPROBANTES.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TOTAL", Nothing, "SUM='{0:C2}'")})
        Me.GridViewCOMPROBANTES.Name = "GridViewCOMPROBANTES"
        Me.GridViewCOMPROBANTES.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewCOMPROBANTES.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewCOMPROBANTES.OptionsBehavior.Editable = False
        Me.GridViewCOMPROBANTES.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCOMPROBANTES.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewCOMPROBANTES.OptionsCustomization.AllowFilter = False
        Me.GridViewCOMPROBANTES.OptionsCustomization.AllowGroup = False
        Me.GridViewCOMPROBANTES.OptionsCustomization.AllowSort = False
        Me.GridViewCOMPROBANTES.OptionsFind.AllowFindPanel = False
        Me.GridViewCOMPROBANTES.OptionsPrint.PrintDetails = True
        Me.GridViewCOMPROBANTES.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewCOMPROBANTES.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewCOMPROBANTES.OptionsView.AllowHtmlDrawHeaders = True
        Me.GridViewCOMPROBANTES.OptionsView.ColumnAutoWidth = False
        Me.GridViewCOMPROBANTES.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCOMPROBANTES.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewCOMPROBANTES.OptionsView.ShowChildrenInGroupPanel = True
        Me.GridViewCOMPROBANTES.OptionsView.ShowFooter = True
        Me.GridViewCOMPROBANTES.OptionsView.ShowGroupPanel = False
        Me.GridViewCOMPROBANTES.ViewCaption = "Comprobantes Relacionados"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "ID"
        Me.GridColumn8.FieldName = "ID_CP"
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
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "Fecha"
        Me.GridColumn1.FieldName = "FECHA"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 1
        Me.GridColumn1.Width = 90
        '
        'GridColumn9
        '
        Me.GridColumn9.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn9.AppearanceCell.Options.UseFont = True
        Me.GridColumn9.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.[Near]
        Me.GridColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.[Near]
        Me.GridColumn9.Caption = "Comprobante"
        Me.GridColumn9.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn9.FieldName = "CP"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowEdit = False
        Me.GridColumn9.OptionsColumn.AllowMove = False
        Me.GridColumn9.OptionsColumn.AllowShowHide = False
        Me.GridColumn9.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn9.OptionsColumn.FixedWidth = True
        Me.GridColumn9.OptionsColumn.ReadOnly = True
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 0
        Me.GridColumn9.Width = 200
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        Me.RepositoryItemTextEdit1.NullText = "XX-X-XXXXXXXX"
        '
        'GridColumn10
        '
        Me.GridColumn10.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn10.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.[Near]
        Me.GridColumn10.Caption = "Importe"
        Me.GridColumn10.ColumnEdit = Me.RepositoryItemCalcEditFLOAT
        Me.GridColumn10.FieldName = "TOTAL"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.OptionsColumn.AllowMove = False
        Me.GridColumn10.OptionsColumn.AllowShowHide = False
        Me.GridColumn10.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn10.OptionsColumn.FixedWidth = True
        Me.GridColumn10.OptionsColumn.ReadOnly = True
        Me.GridColumn10.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TOTAL", "F = {0:n2}")})
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 2
        Me.GridColumn10.Width = 100
        '
        'RepositoryItemCalcEditFLOAT
        '
        Me.RepositoryItemCalcEditFLOAT.AutoHeight = False
        Me.RepositoryItemCalcEditFLOAT.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.[Delete])})
        Me.RepositoryItemCalcEditFLOAT.DisplayFormat.FormatString = "#.00;( -#.00 )"
        Me.RepositoryItemCalcEditFLOAT.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.RepositoryItemCalcEditFLOAT.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEditFLOAT.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditFLOAT.Name = "RepositoryItemCalcEditFLOAT"
        '
        'GridColumn11
        '
        Me.GridColumn11.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn11.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.[Near]
        Me.GridColumn11.Caption = "Destino"
        Me.GridColumn11.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn11.FieldName = "DESTINO"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowEdit = False
        Me.GridColumn11.OptionsColumn.AllowMove = False
        Me.GridColumn11.OptionsColumn.AllowShowHide = False
        Me.GridColumn11.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn11.OptionsColumn.ReadOnly = True
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 3
        Me.GridColumn11.Width = 100
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Facturado A"
        Me.GridColumn2.FieldName = "ENTIDAD"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 4
        Me.GridColumn2.Width = 150
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn3.AppearanceCell.Options.UseFont = True
        Me.GridColumn3.Caption = "NC Asociada"
        Me.GridColumn3.FieldName = "NC"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowMove = False
        Me.GridColumn3.OptionsColumn.AllowSize = False
        Me.GridColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn3.OptionsColumn.FixedWidth = True
        Me.GridColumn3.OptionsColumn.ReadOnly = True
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 5
        Me.GridColumn3.Width = 190
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 378)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(876, 40)
        Me.BOTONERA.TabIndex = 90
        '
        'PresupuestoFacturas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(876, 418)
        Me.Controls.Add(Me.PanelControl5)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(882, 446)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(882, 446)
        Me.Name = "PresupuestoFacturas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Presupuesto - Facturas"
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.GridControlCOMPROBANTES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCOMPROBANTES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEditFLOAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtNombreEntidad As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridControlCOMPROBANTES As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewCOMPROBANTES As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEditFLOAT As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit

End Class
