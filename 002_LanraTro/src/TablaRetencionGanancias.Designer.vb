<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TablaRetencionGanancias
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TablaRetencionGanancias))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.GridControlTIPOSRETENCION = New DevExpress.XtraGrid.GridControl
        Me.GridViewTIPOSRETENCION = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditTEXTO = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.SplitterControl1 = New DevExpress.XtraEditors.SplitterControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.GridControlDETALLE = New DevExpress.XtraGrid.GridControl
        Me.GridViewDETALLE = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEditN2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEditPORC = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.GridControlTIPOSRETENCION, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTIPOSRETENCION, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.GridControlDETALLE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDETALLE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEditN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEditPORC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 265)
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
        Me.BOTONERA.Size = New System.Drawing.Size(806, 40)
        Me.BOTONERA.TabIndex = 91
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.GridControlTIPOSRETENCION)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(271, 265)
        Me.PanelControl1.TabIndex = 92
        '
        'GridControlTIPOSRETENCION
        '
        Me.GridControlTIPOSRETENCION.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlTIPOSRETENCION.Location = New System.Drawing.Point(2, 2)
        Me.GridControlTIPOSRETENCION.MainView = Me.GridViewTIPOSRETENCION
        Me.GridControlTIPOSRETENCION.Name = "GridControlTIPOSRETENCION"
        Me.GridControlTIPOSRETENCION.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditTEXTO})
        Me.GridControlTIPOSRETENCION.Size = New System.Drawing.Size(267, 261)
        Me.GridControlTIPOSRETENCION.TabIndex = 47
        Me.GridControlTIPOSRETENCION.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewTIPOSRETENCION})
        '
        'GridViewTIPOSRETENCION
        '
        Me.GridViewTIPOSRETENCION.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewTIPOSRETENCION.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTIPOSRETENCION.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewTIPOSRETENCION.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewTIPOSRETENCION.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewTIPOSRETENCION.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewTIPOSRETENCION.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewTIPOSRETENCION.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTIPOSRETENCION.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewTIPOSRETENCION.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewTIPOSRETENCION.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewTIPOSRETENCION.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.EvenRow.BackColor = System.Drawing.Color.LightCyan
        Me.GridViewTIPOSRETENCION.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTIPOSRETENCION.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewTIPOSRETENCION.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTIPOSRETENCION.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewTIPOSRETENCION.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewTIPOSRETENCION.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewTIPOSRETENCION.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTIPOSRETENCION.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewTIPOSRETENCION.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTIPOSRETENCION.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewTIPOSRETENCION.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewTIPOSRETENCION.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewTIPOSRETENCION.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewTIPOSRETENCION.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewTIPOSRETENCION.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewTIPOSRETENCION.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewTIPOSRETENCION.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewTIPOSRETENCION.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewTIPOSRETENCION.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTIPOSRETENCION.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewTIPOSRETENCION.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewTIPOSRETENCION.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewTIPOSRETENCION.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewTIPOSRETENCION.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTIPOSRETENCION.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewTIPOSRETENCION.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewTIPOSRETENCION.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewTIPOSRETENCION.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewTIPOSRETENCION.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTIPOSRETENCION.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewTIPOSRETENCION.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewTIPOSRETENCION.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewTIPOSRETENCION.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewTIPOSRETENCION.Appearance.Row.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.Row.Options.UseForeColor = True
        Me.GridViewTIPOSRETENCION.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewTIPOSRETENCION.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTIPOSRETENCION.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewTIPOSRETENCION.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewTIPOSRETENCION.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewTIPOSRETENCION.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2})
        Me.GridViewTIPOSRETENCION.GridControl = Me.GridControlTIPOSRETENCION
        Me.GridViewTIPOSRETENCION.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewTIPOSRETENCION.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Never
        Me.GridViewTIPOSRETENCION.Name = "GridViewTIPOSRETENCION"
        Me.GridViewTIPOSRETENCION.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewTIPOSRETENCION.OptionsCustomization.AllowFilter = False
        Me.GridViewTIPOSRETENCION.OptionsCustomization.AllowGroup = False
        Me.GridViewTIPOSRETENCION.OptionsCustomization.AllowSort = False
        Me.GridViewTIPOSRETENCION.OptionsFind.AllowFindPanel = False
        Me.GridViewTIPOSRETENCION.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewTIPOSRETENCION.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewTIPOSRETENCION.OptionsView.ColumnAutoWidth = False
        Me.GridViewTIPOSRETENCION.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewTIPOSRETENCION.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewTIPOSRETENCION.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewTIPOSRETENCION.OptionsView.ShowFooter = True
        Me.GridViewTIPOSRETENCION.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID_RG"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn2.AppearanceCell.Options.UseFont = True
        Me.GridColumn2.Caption = "Descripción"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemTextEditTEXTO
        Me.GridColumn2.FieldName = "RG"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 351
        '
        'RepositoryItemTextEditTEXTO
        '
        Me.RepositoryItemTextEditTEXTO.AutoHeight = False
        Me.RepositoryItemTextEditTEXTO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemTextEditTEXTO.Name = "RepositoryItemTextEditTEXTO"
        '
        'SplitterControl1
        '
        Me.SplitterControl1.Location = New System.Drawing.Point(271, 0)
        Me.SplitterControl1.Name = "SplitterControl1"
        Me.SplitterControl1.Size = New System.Drawing.Size(5, 265)
        Me.SplitterControl1.TabIndex = 93
        Me.SplitterControl1.TabStop = False
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.GridControlDETALLE)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(276, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(530, 265)
        Me.PanelControl2.TabIndex = 94
        '
        'GridControlDETALLE
        '
        Me.GridControlDETALLE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlDETALLE.Location = New System.Drawing.Point(2, 2)
        Me.GridControlDETALLE.MainView = Me.GridViewDETALLE
        Me.GridControlDETALLE.Name = "GridControlDETALLE"
        Me.GridControlDETALLE.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemCalcEditN2, Me.RepositoryItemCalcEditPORC})
        Me.GridControlDETALLE.Size = New System.Drawing.Size(526, 261)
        Me.GridControlDETALLE.TabIndex = 48
        Me.GridControlDETALLE.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDETALLE})
        '
        'GridViewDETALLE
        '
        Me.GridViewDETALLE.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewDETALLE.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewDETALLE.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewDETALLE.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDETALLE.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDETALLE.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewDETALLE.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewDETALLE.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewDETALLE.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewDETALLE.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewDETALLE.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewDETALLE.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDETALLE.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewDETALLE.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewDETALLE.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewDETALLE.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.EvenRow.BackColor = System.Drawing.Color.LightCyan
        Me.GridViewDETALLE.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDETALLE.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewDETALLE.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewDETALLE.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewDETALLE.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewDETALLE.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDETALLE.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewDETALLE.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewDETALLE.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewDETALLE.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewDETALLE.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewDETALLE.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewDETALLE.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDETALLE.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewDETALLE.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewDETALLE.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewDETALLE.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewDETALLE.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDETALLE.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewDETALLE.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewDETALLE.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewDETALLE.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDETALLE.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewDETALLE.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewDETALLE.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewDETALLE.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewDETALLE.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewDETALLE.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewDETALLE.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewDETALLE.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewDETALLE.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewDETALLE.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewDETALLE.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewDETALLE.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewDETALLE.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewDETALLE.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDETALLE.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewDETALLE.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewDETALLE.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewDETALLE.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewDETALLE.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewDETALLE.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewDETALLE.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewDETALLE.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDETALLE.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewDETALLE.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewDETALLE.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewDETALLE.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewDETALLE.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewDETALLE.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewDETALLE.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewDETALLE.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDETALLE.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewDETALLE.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewDETALLE.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewDETALLE.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewDETALLE.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewDETALLE.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewDETALLE.Appearance.Row.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.Row.Options.UseForeColor = True
        Me.GridViewDETALLE.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewDETALLE.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GridViewDETALLE.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDETALLE.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewDETALLE.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewDETALLE.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewDETALLE.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewDETALLE.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn3, Me.GridColumn10, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9})
        Me.GridViewDETALLE.GridControl = Me.GridControlDETALLE
        Me.GridViewDETALLE.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewDETALLE.Name = "GridViewDETALLE"
        Me.GridViewDETALLE.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewDETALLE.OptionsCustomization.AllowFilter = False
        Me.GridViewDETALLE.OptionsCustomization.AllowGroup = False
        Me.GridViewDETALLE.OptionsCustomization.AllowSort = False
        Me.GridViewDETALLE.OptionsFind.AllowFindPanel = False
        Me.GridViewDETALLE.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewDETALLE.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewDETALLE.OptionsView.ColumnAutoWidth = False
        Me.GridViewDETALLE.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewDETALLE.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewDETALLE.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewDETALLE.OptionsView.ShowFooter = True
        Me.GridViewDETALLE.OptionsView.ShowGroupPanel = False
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "ID"
        Me.GridColumn3.FieldName = "ID"
        Me.GridColumn3.Name = "GridColumn3"
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "GridColumn10"
        Me.GridColumn10.FieldName = "ID_RG"
        Me.GridColumn10.Name = "GridColumn10"
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "No Imponible"
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemCalcEditN2
        Me.GridColumn4.FieldName = "IMPONIBLE"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 0
        Me.GridColumn4.Width = 100
        '
        'RepositoryItemCalcEditN2
        '
        Me.RepositoryItemCalcEditN2.AutoHeight = False
        Me.RepositoryItemCalcEditN2.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEditN2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditN2.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEditN2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditN2.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEditN2.Name = "RepositoryItemCalcEditN2"
        Me.RepositoryItemCalcEditN2.Precision = 2
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.Caption = "Mínimo"
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemCalcEditN2
        Me.GridColumn5.FieldName = "MINIMO"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 1
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn6.Caption = "Máximo"
        Me.GridColumn6.ColumnEdit = Me.RepositoryItemCalcEditN2
        Me.GridColumn6.FieldName = "MAXIMO"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 2
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn7.Caption = "Tasa %"
        Me.GridColumn7.ColumnEdit = Me.RepositoryItemCalcEditPORC
        Me.GridColumn7.FieldName = "TASA"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 3
        '
        'RepositoryItemCalcEditPORC
        '
        Me.RepositoryItemCalcEditPORC.AutoHeight = False
        Me.RepositoryItemCalcEditPORC.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEditPORC.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditPORC.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEditPORC.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditPORC.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEditPORC.Name = "RepositoryItemCalcEditPORC"
        Me.RepositoryItemCalcEditPORC.Precision = 2
        '
        'GridColumn8
        '
        Me.GridColumn8.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn8.Caption = "Excedente"
        Me.GridColumn8.ColumnEdit = Me.RepositoryItemCalcEditN2
        Me.GridColumn8.FieldName = "EXCEDENTE"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 4
        '
        'GridColumn9
        '
        Me.GridColumn9.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn9.Caption = "Piso Reten."
        Me.GridColumn9.ColumnEdit = Me.RepositoryItemCalcEditN2
        Me.GridColumn9.FieldName = "PISO"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 5
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'TablaRetencionGanancias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(806, 305)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.SplitterControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(812, 333)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(812, 333)
        Me.Name = "TablaRetencionGanancias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tabla de Retención de Ganancias"
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.GridControlTIPOSRETENCION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTIPOSRETENCION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.GridControlDETALLE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDETALLE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEditN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEditPORC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SplitterControl1 As DevExpress.XtraEditors.SplitterControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridControlTIPOSRETENCION As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewTIPOSRETENCION As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditTEXTO As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridControlDETALLE As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewDETALLE As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEditN2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEditPORC As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
End Class
