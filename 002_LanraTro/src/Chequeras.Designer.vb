<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Chequeras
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Chequeras))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.GridControlCHEQUERAS = New DevExpress.XtraGrid.GridControl
        Me.GridViewCHEQUERAS = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemGridLookUpEditBP = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditNROCHEQUES = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBoxTIPO = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCheckEditNA = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.GridControlCHEQUERAS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCHEQUERAS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditBP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditNROCHEQUES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBoxTIPO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEditNA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControlCHEQUERAS
        '
        Me.GridControlCHEQUERAS.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridControlCHEQUERAS.Location = New System.Drawing.Point(0, 0)
        Me.GridControlCHEQUERAS.MainView = Me.GridViewCHEQUERAS
        Me.GridControlCHEQUERAS.Name = "GridControlCHEQUERAS"
        Me.GridControlCHEQUERAS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEditNA, Me.RepositoryItemComboBoxTIPO, Me.RepositoryItemGridLookUpEditBP, Me.RepositoryItemTextEditNROCHEQUES})
        Me.GridControlCHEQUERAS.Size = New System.Drawing.Size(884, 410)
        Me.GridControlCHEQUERAS.TabIndex = 48
        Me.GridControlCHEQUERAS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCHEQUERAS})
        '
        'GridViewCHEQUERAS
        '
        Me.GridViewCHEQUERAS.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUERAS.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCHEQUERAS.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewCHEQUERAS.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewCHEQUERAS.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewCHEQUERAS.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewCHEQUERAS.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUERAS.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCHEQUERAS.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewCHEQUERAS.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewCHEQUERAS.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewCHEQUERAS.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUERAS.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewCHEQUERAS.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCHEQUERAS.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewCHEQUERAS.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewCHEQUERAS.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewCHEQUERAS.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.FocusedRow.BackColor = System.Drawing.Color.NavajoWhite
        Me.GridViewCHEQUERAS.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUERAS.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewCHEQUERAS.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCHEQUERAS.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewCHEQUERAS.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUERAS.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewCHEQUERAS.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewCHEQUERAS.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUERAS.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewCHEQUERAS.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewCHEQUERAS.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewCHEQUERAS.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewCHEQUERAS.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUERAS.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewCHEQUERAS.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewCHEQUERAS.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewCHEQUERAS.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUERAS.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCHEQUERAS.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewCHEQUERAS.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewCHEQUERAS.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewCHEQUERAS.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewCHEQUERAS.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUERAS.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewCHEQUERAS.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewCHEQUERAS.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewCHEQUERAS.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUERAS.Appearance.Row.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.Row.Options.UseForeColor = True
        Me.GridViewCHEQUERAS.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewCHEQUERAS.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCHEQUERAS.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewCHEQUERAS.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewCHEQUERAS.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewCHEQUERAS.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn2})
        Me.GridViewCHEQUERAS.GridControl = Me.GridControlCHEQUERAS
        Me.GridViewCHEQUERAS.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewCHEQUERAS.Name = "GridViewCHEQUERAS"
        Me.GridViewCHEQUERAS.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewCHEQUERAS.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCHEQUERAS.OptionsCustomization.AllowFilter = False
        Me.GridViewCHEQUERAS.OptionsCustomization.AllowGroup = False
        Me.GridViewCHEQUERAS.OptionsCustomization.AllowSort = False
        Me.GridViewCHEQUERAS.OptionsFind.AllowFindPanel = False
        Me.GridViewCHEQUERAS.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewCHEQUERAS.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCHEQUERAS.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewCHEQUERAS.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewCHEQUERAS.OptionsView.ShowFooter = True
        Me.GridViewCHEQUERAS.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID_CH"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Banco"
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemGridLookUpEditBP
        Me.GridColumn5.FieldName = "ID_BC"
        Me.GridColumn5.MaxWidth = 180
        Me.GridColumn5.MinWidth = 180
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 0
        Me.GridColumn5.Width = 180
        '
        'RepositoryItemGridLookUpEditBP
        '
        Me.RepositoryItemGridLookUpEditBP.AutoHeight = False
        Me.RepositoryItemGridLookUpEditBP.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEditBP.ImmediatePopup = True
        Me.RepositoryItemGridLookUpEditBP.Name = "RepositoryItemGridLookUpEditBP"
        Me.RepositoryItemGridLookUpEditBP.View = Me.RepositoryItemGridLookUpEdit1View
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Descripción"
        Me.GridColumn6.FieldName = "DESCRIPCION"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 1
        Me.GridColumn6.Width = 180
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn7.Caption = "N° Desde"
        Me.GridColumn7.ColumnEdit = Me.RepositoryItemTextEditNROCHEQUES
        Me.GridColumn7.FieldName = "DESDE"
        Me.GridColumn7.MinWidth = 80
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 2
        Me.GridColumn7.Width = 80
        '
        'RepositoryItemTextEditNROCHEQUES
        '
        Me.RepositoryItemTextEditNROCHEQUES.AutoHeight = False
        Me.RepositoryItemTextEditNROCHEQUES.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEditNROCHEQUES.Mask.EditMask = "\d+"
        Me.RepositoryItemTextEditNROCHEQUES.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.RepositoryItemTextEditNROCHEQUES.Name = "RepositoryItemTextEditNROCHEQUES"
        '
        'GridColumn8
        '
        Me.GridColumn8.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn8.Caption = "N° Hasta"
        Me.GridColumn8.ColumnEdit = Me.RepositoryItemTextEditNROCHEQUES
        Me.GridColumn8.FieldName = "HASTA"
        Me.GridColumn8.MinWidth = 80
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 3
        Me.GridColumn8.Width = 80
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Tipo"
        Me.GridColumn9.ColumnEdit = Me.RepositoryItemComboBoxTIPO
        Me.GridColumn9.FieldName = "TIPO"
        Me.GridColumn9.MaxWidth = 70
        Me.GridColumn9.MinWidth = 70
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 4
        Me.GridColumn9.Width = 70
        '
        'RepositoryItemComboBoxTIPO
        '
        Me.RepositoryItemComboBoxTIPO.AutoHeight = False
        Me.RepositoryItemComboBoxTIPO.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBoxTIPO.ImmediatePopup = True
        Me.RepositoryItemComboBoxTIPO.Items.AddRange(New Object() {"Común", "Diferido"})
        Me.RepositoryItemComboBoxTIPO.Name = "RepositoryItemComboBoxTIPO"
        Me.RepositoryItemComboBoxTIPO.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'GridColumn10
        '
        Me.GridColumn10.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn10.Caption = "Próximo"
        Me.GridColumn10.ColumnEdit = Me.RepositoryItemTextEditNROCHEQUES
        Me.GridColumn10.FieldName = "PROXIMO"
        Me.GridColumn10.MinWidth = 80
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 5
        Me.GridColumn10.Width = 80
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Num.Aut."
        Me.GridColumn11.ColumnEdit = Me.RepositoryItemCheckEditNA
        Me.GridColumn11.FieldName = "NUM_AUT"
        Me.GridColumn11.MaxWidth = 60
        Me.GridColumn11.MinWidth = 60
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 6
        Me.GridColumn11.Width = 60
        '
        'RepositoryItemCheckEditNA
        '
        Me.RepositoryItemCheckEditNA.AutoHeight = False
        Me.RepositoryItemCheckEditNA.Name = "RepositoryItemCheckEditNA"
        Me.RepositoryItemCheckEditNA.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.Caption = "Usada"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemCheckEditNA
        Me.GridColumn2.FieldName = "USADA_B"
        Me.GridColumn2.MaxWidth = 60
        Me.GridColumn2.MinWidth = 60
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 7
        Me.GridColumn2.Width = 60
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
        SerializableAppearanceObject1.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(884, 40)
        Me.BOTONERA.TabIndex = 89
        '
        'Chequeras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 446)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.GridControlCHEQUERAS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Chequeras"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chequeras"
        CType(Me.GridControlCHEQUERAS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCHEQUERAS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditBP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditNROCHEQUES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBoxTIPO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEditNA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridControlCHEQUERAS As DevExpress.XtraGrid.GridControl
    Friend WithEvents RepositoryItemCheckEditNA As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemComboBoxTIPO As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemGridLookUpEditBP As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridViewCHEQUERAS As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditNROCHEQUES As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
