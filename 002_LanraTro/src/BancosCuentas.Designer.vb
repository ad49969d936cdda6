<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BancosCuentas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BancosCuentas))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.GridLookUpEditENTIDADES = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lblEntidad = New DevExpress.XtraEditors.LabelControl()
        Me.GridControlBC = New DevExpress.XtraGrid.GridControl()
        Me.GridViewBC = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEditTEXTO = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemGridLookUpEditBANCOS = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEditCBU = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEditPROPIA = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemGridLookUpEditTCB = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoExEditoOBSERVACIONES = New DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.GridLookUpEditENTIDADES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlBC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewBC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditBANCOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditCBU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEditPROPIA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditTCB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoExEditoOBSERVACIONES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridLookUpEditENTIDADES
        '
        Me.GridLookUpEditENTIDADES.EditValue = "0"
        Me.GridLookUpEditENTIDADES.Enabled = False
        Me.GridLookUpEditENTIDADES.EnterMoveNextControl = True
        Me.GridLookUpEditENTIDADES.Location = New System.Drawing.Point(121, 12)
        Me.GridLookUpEditENTIDADES.Name = "GridLookUpEditENTIDADES"
        Me.GridLookUpEditENTIDADES.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridLookUpEditENTIDADES.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditENTIDADES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditENTIDADES.Properties.PopupFormSize = New System.Drawing.Size(339, 200)
        Me.GridLookUpEditENTIDADES.Properties.View = Me.GridView4
        Me.GridLookUpEditENTIDADES.Size = New System.Drawing.Size(389, 20)
        Me.GridLookUpEditENTIDADES.TabIndex = 25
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
        'lblEntidad
        '
        Me.lblEntidad.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntidad.Location = New System.Drawing.Point(10, 15)
        Me.lblEntidad.Name = "lblEntidad"
        Me.lblEntidad.Size = New System.Drawing.Size(49, 13)
        Me.lblEntidad.TabIndex = 26
        Me.lblEntidad.Text = "Empresa"
        '
        'GridControlBC
        '
        Me.GridControlBC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControlBC.Enabled = False
        Me.GridControlBC.Location = New System.Drawing.Point(0, 38)
        Me.GridControlBC.MainView = Me.GridViewBC
        Me.GridControlBC.Name = "GridControlBC"
        Me.GridControlBC.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemGridLookUpEditBANCOS, Me.RepositoryItemCheckEditPROPIA, Me.RepositoryItemGridLookUpEditTCB, Me.RepositoryItemMemoExEditoOBSERVACIONES, Me.RepositoryItemTextEditTEXTO, Me.RepositoryItemTextEditCBU})
        Me.GridControlBC.Size = New System.Drawing.Size(966, 353)
        Me.GridControlBC.TabIndex = 45
        Me.GridControlBC.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewBC})
        '
        'GridViewBC
        '
        Me.GridViewBC.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewBC.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewBC.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewBC.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewBC.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewBC.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewBC.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewBC.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewBC.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewBC.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewBC.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewBC.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewBC.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewBC.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewBC.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewBC.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewBC.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewBC.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewBC.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.GridViewBC.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewBC.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewBC.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewBC.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewBC.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewBC.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewBC.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewBC.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewBC.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewBC.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewBC.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewBC.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewBC.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewBC.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewBC.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewBC.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.GridViewBC.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewBC.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewBC.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewBC.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewBC.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewBC.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewBC.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewBC.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewBC.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewBC.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewBC.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewBC.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewBC.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewBC.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewBC.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewBC.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewBC.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewBC.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewBC.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewBC.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewBC.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewBC.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewBC.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewBC.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewBC.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewBC.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewBC.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewBC.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewBC.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewBC.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewBC.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewBC.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewBC.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewBC.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewBC.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewBC.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewBC.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewBC.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewBC.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewBC.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewBC.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewBC.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewBC.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewBC.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewBC.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewBC.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewBC.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewBC.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewBC.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewBC.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewBC.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewBC.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewBC.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewBC.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewBC.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewBC.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewBC.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewBC.Appearance.Row.Options.UseBackColor = True
        Me.GridViewBC.Appearance.Row.Options.UseForeColor = True
        Me.GridViewBC.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewBC.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewBC.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GridViewBC.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewBC.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewBC.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewBC.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewBC.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewBC.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn9, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn10})
        Me.GridViewBC.GridControl = Me.GridControlBC
        Me.GridViewBC.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewBC.Name = "GridViewBC"
        Me.GridViewBC.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewBC.OptionsCustomization.AllowFilter = False
        Me.GridViewBC.OptionsCustomization.AllowGroup = False
        Me.GridViewBC.OptionsCustomization.AllowSort = False
        Me.GridViewBC.OptionsFind.AllowFindPanel = False
        Me.GridViewBC.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewBC.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewBC.OptionsView.ColumnAutoWidth = False
        Me.GridViewBC.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewBC.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewBC.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewBC.OptionsView.ShowFooter = True
        Me.GridViewBC.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID_BC"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn2.AppearanceCell.Options.UseFont = True
        Me.GridColumn2.Caption = "Titular"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemTextEditTEXTO
        Me.GridColumn2.FieldName = "TITULAR"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 160
        '
        'RepositoryItemTextEditTEXTO
        '
        Me.RepositoryItemTextEditTEXTO.AutoHeight = False
        Me.RepositoryItemTextEditTEXTO.MaxLength = 30
        Me.RepositoryItemTextEditTEXTO.Name = "RepositoryItemTextEditTEXTO"
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Banco"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemGridLookUpEditBANCOS
        Me.GridColumn3.FieldName = "ID_BANCO"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 250
        '
        'RepositoryItemGridLookUpEditBANCOS
        '
        Me.RepositoryItemGridLookUpEditBANCOS.AutoHeight = False
        Me.RepositoryItemGridLookUpEditBANCOS.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.RepositoryItemGridLookUpEditBANCOS.Name = "RepositoryItemGridLookUpEditBANCOS"
        Me.RepositoryItemGridLookUpEditBANCOS.View = Me.RepositoryItemGridLookUpEdit1View
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        Me.RepositoryItemGridLookUpEdit1View.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Nro.Cuenta"
        Me.GridColumn9.ColumnEdit = Me.RepositoryItemTextEditTEXTO
        Me.GridColumn9.FieldName = "NRO_CUENTA"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 3
        Me.GridColumn9.Width = 160
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn4.Caption = "CBU"
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemTextEditCBU
        Me.GridColumn4.FieldName = "NRO_CBU"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 160
        '
        'RepositoryItemTextEditCBU
        '
        Me.RepositoryItemTextEditCBU.AutoHeight = False
        Me.RepositoryItemTextEditCBU.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEditCBU.Mask.EditMask = "\d+"
        Me.RepositoryItemTextEditCBU.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.RepositoryItemTextEditCBU.MaxLength = 50
        Me.RepositoryItemTextEditCBU.Name = "RepositoryItemTextEditCBU"
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.Caption = "Propia"
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemCheckEditPROPIA
        Me.GridColumn5.FieldName = "PROPIA_B"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Width = 50
        '
        'RepositoryItemCheckEditPROPIA
        '
        Me.RepositoryItemCheckEditPROPIA.AutoHeight = False
        Me.RepositoryItemCheckEditPROPIA.Name = "RepositoryItemCheckEditPROPIA"
        Me.RepositoryItemCheckEditPROPIA.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Entidad"
        Me.GridColumn6.FieldName = "ID_ENTIDAD"
        Me.GridColumn6.Name = "GridColumn6"
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Tipo Cta"
        Me.GridColumn7.ColumnEdit = Me.RepositoryItemGridLookUpEditTCB
        Me.GridColumn7.FieldName = "ID_TCB"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 4
        Me.GridColumn7.Width = 90
        '
        'RepositoryItemGridLookUpEditTCB
        '
        Me.RepositoryItemGridLookUpEditTCB.AutoHeight = False
        Me.RepositoryItemGridLookUpEditTCB.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEditTCB.Name = "RepositoryItemGridLookUpEditTCB"
        Me.RepositoryItemGridLookUpEditTCB.View = Me.GridView6
        '
        'GridView6
        '
        Me.GridView6.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView6.OptionsView.ShowGroupPanel = False
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Observaciones"
        Me.GridColumn8.ColumnEdit = Me.RepositoryItemMemoExEditoOBSERVACIONES
        Me.GridColumn8.FieldName = "OBSERVACIONES"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 5
        Me.GridColumn8.Width = 100
        '
        'RepositoryItemMemoExEditoOBSERVACIONES
        '
        Me.RepositoryItemMemoExEditoOBSERVACIONES.AutoHeight = False
        Me.RepositoryItemMemoExEditoOBSERVACIONES.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemMemoExEditoOBSERVACIONES.Name = "RepositoryItemMemoExEditoOBSERVACIONES"
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Tipo"
        Me.GridColumn10.FieldName = "TIPO"
        Me.GridColumn10.Name = "GridColumn10"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 397)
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
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(968, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'BancosCuentas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(968, 437)
        Me.Controls.Add(Me.GridLookUpEditENTIDADES)
        Me.Controls.Add(Me.lblEntidad)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.GridControlBC)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(974, 465)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(974, 465)
        Me.Name = "BancosCuentas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestión Bancos - Cuentas"
        CType(Me.GridLookUpEditENTIDADES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlBC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewBC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditBANCOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditCBU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEditPROPIA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditTCB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoExEditoOBSERVACIONES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridLookUpEditENTIDADES As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblEntidad As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControlBC As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewBC As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemGridLookUpEditBANCOS As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemCheckEditPROPIA As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemGridLookUpEditTCB As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemMemoExEditoOBSERVACIONES As DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit
    Friend WithEvents RepositoryItemTextEditTEXTO As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditCBU As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
