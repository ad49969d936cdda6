<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParametrosSistema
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParametrosSistema))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.PanelControlSUP = New DevExpress.XtraEditors.PanelControl()
        Me.ComboBoxEditTP = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.GridControlPARAMETROS = New DevExpress.XtraGrid.GridControl()
        Me.GridViewPARAMETROS = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEditTEXTO = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEditN0 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemComboBoxSN = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBoxLISTA = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemGridLookUpEditCUENTAS = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.PanelControlSUP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlSUP.SuspendLayout()
        CType(Me.ComboBoxEditTP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlPARAMETROS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPARAMETROS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditN0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBoxSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBoxLISTA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditCUENTAS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControlSUP
        '
        Me.PanelControlSUP.Controls.Add(Me.ComboBoxEditTP)
        Me.PanelControlSUP.Controls.Add(Me.LabelControl1)
        Me.PanelControlSUP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControlSUP.Location = New System.Drawing.Point(0, 0)
        Me.PanelControlSUP.Name = "PanelControlSUP"
        Me.PanelControlSUP.Size = New System.Drawing.Size(633, 38)
        Me.PanelControlSUP.TabIndex = 0
        '
        'ComboBoxEditTP
        '
        Me.ComboBoxEditTP.Location = New System.Drawing.Point(106, 9)
        Me.ComboBoxEditTP.Name = "ComboBoxEditTP"
        Me.ComboBoxEditTP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEditTP.Properties.Items.AddRange(New Object() {"CONTABLE", "EMPRESA", "FISCALES", "IMPRESORAS", "SISTEMA"})
        Me.ComboBoxEditTP.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEditTP.Size = New System.Drawing.Size(164, 20)
        Me.ComboBoxEditTP.TabIndex = 26
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl1.TabIndex = 25
        Me.LabelControl1.Text = "Tipo Parámetro"
        '
        'GridControlPARAMETROS
        '
        Me.GridControlPARAMETROS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlPARAMETROS.Location = New System.Drawing.Point(0, 38)
        Me.GridControlPARAMETROS.MainView = Me.GridViewPARAMETROS
        Me.GridControlPARAMETROS.Name = "GridControlPARAMETROS"
        Me.GridControlPARAMETROS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditTEXTO, Me.RepositoryItemTextEditN0, Me.RepositoryItemComboBoxSN, Me.RepositoryItemComboBoxLISTA, Me.RepositoryItemGridLookUpEditCUENTAS})
        Me.GridControlPARAMETROS.Size = New System.Drawing.Size(633, 391)
        Me.GridControlPARAMETROS.TabIndex = 48
        Me.GridControlPARAMETROS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewPARAMETROS})
        '
        'GridViewPARAMETROS
        '
        Me.GridViewPARAMETROS.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPARAMETROS.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPARAMETROS.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewPARAMETROS.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewPARAMETROS.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewPARAMETROS.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewPARAMETROS.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewPARAMETROS.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPARAMETROS.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewPARAMETROS.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewPARAMETROS.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewPARAMETROS.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPARAMETROS.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewPARAMETROS.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPARAMETROS.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewPARAMETROS.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewPARAMETROS.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewPARAMETROS.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.FocusedRow.BackColor = System.Drawing.Color.NavajoWhite
        Me.GridViewPARAMETROS.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPARAMETROS.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewPARAMETROS.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPARAMETROS.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewPARAMETROS.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPARAMETROS.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewPARAMETROS.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewPARAMETROS.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewPARAMETROS.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewPARAMETROS.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewPARAMETROS.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewPARAMETROS.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewPARAMETROS.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPARAMETROS.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewPARAMETROS.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewPARAMETROS.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewPARAMETROS.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewPARAMETROS.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPARAMETROS.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewPARAMETROS.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewPARAMETROS.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewPARAMETROS.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewPARAMETROS.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPARAMETROS.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewPARAMETROS.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewPARAMETROS.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewPARAMETROS.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewPARAMETROS.Appearance.Row.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.Row.Options.UseForeColor = True
        Me.GridViewPARAMETROS.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewPARAMETROS.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewPARAMETROS.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewPARAMETROS.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewPARAMETROS.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewPARAMETROS.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3})
        Me.GridViewPARAMETROS.GridControl = Me.GridControlPARAMETROS
        Me.GridViewPARAMETROS.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewPARAMETROS.Name = "GridViewPARAMETROS"
        Me.GridViewPARAMETROS.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewPARAMETROS.OptionsCustomization.AllowFilter = False
        Me.GridViewPARAMETROS.OptionsCustomization.AllowGroup = False
        Me.GridViewPARAMETROS.OptionsFind.AllowFindPanel = False
        Me.GridViewPARAMETROS.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewPARAMETROS.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewPARAMETROS.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewPARAMETROS.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Parámetro"
        Me.GridColumn2.FieldName = "PARAMETRO"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn3.AppearanceCell.Options.UseFont = True
        Me.GridColumn3.Caption = "Valor"
        Me.GridColumn3.FieldName = "VALOR"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        '
        'RepositoryItemTextEditTEXTO
        '
        Me.RepositoryItemTextEditTEXTO.AutoHeight = False
        Me.RepositoryItemTextEditTEXTO.Name = "RepositoryItemTextEditTEXTO"
        '
        'RepositoryItemTextEditN0
        '
        Me.RepositoryItemTextEditN0.AutoHeight = False
        Me.RepositoryItemTextEditN0.DisplayFormat.FormatString = "N0"
        Me.RepositoryItemTextEditN0.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEditN0.EditFormat.FormatString = "N0"
        Me.RepositoryItemTextEditN0.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEditN0.Mask.EditMask = "N0"
        Me.RepositoryItemTextEditN0.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEditN0.Name = "RepositoryItemTextEditN0"
        '
        'RepositoryItemComboBoxSN
        '
        Me.RepositoryItemComboBoxSN.AutoHeight = False
        Me.RepositoryItemComboBoxSN.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBoxSN.Items.AddRange(New Object() {"N", "S"})
        Me.RepositoryItemComboBoxSN.MaxLength = 1
        Me.RepositoryItemComboBoxSN.Name = "RepositoryItemComboBoxSN"
        Me.RepositoryItemComboBoxSN.Sorted = True
        Me.RepositoryItemComboBoxSN.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemComboBoxLISTA
        '
        Me.RepositoryItemComboBoxLISTA.AutoHeight = False
        Me.RepositoryItemComboBoxLISTA.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBoxLISTA.Name = "RepositoryItemComboBoxLISTA"
        Me.RepositoryItemComboBoxLISTA.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemGridLookUpEditCUENTAS
        '
        Me.RepositoryItemGridLookUpEditCUENTAS.AutoHeight = False
        Me.RepositoryItemGridLookUpEditCUENTAS.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEditCUENTAS.Name = "RepositoryItemGridLookUpEditCUENTAS"
        Me.RepositoryItemGridLookUpEditCUENTAS.View = Me.RepositoryItemGridLookUpEdit1View
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 429)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(633, 40)
        Me.BOTONERA.TabIndex = 90
        '
        'ParametrosSistema
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(633, 469)
        Me.Controls.Add(Me.GridControlPARAMETROS)
        Me.Controls.Add(Me.PanelControlSUP)
        Me.Controls.Add(Me.BOTONERA)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ParametrosSistema"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parámetros del Sistema"
        CType(Me.PanelControlSUP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlSUP.ResumeLayout(False)
        Me.PanelControlSUP.PerformLayout()
        CType(Me.ComboBoxEditTP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlPARAMETROS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewPARAMETROS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditN0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBoxSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBoxLISTA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditCUENTAS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControlSUP As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridControlPARAMETROS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewPARAMETROS As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditTEXTO As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEditTP As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents RepositoryItemTextEditN0 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemComboBoxSN As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBoxLISTA As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemGridLookUpEditCUENTAS As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
