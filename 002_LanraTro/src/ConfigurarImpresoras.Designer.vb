<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfigurarImpresoras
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConfigurarImpresoras))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.GroupControlDEPOSITOS = New DevExpress.XtraEditors.GroupControl
        Me.GridControlITEMS = New DevExpress.XtraGrid.GridControl
        Me.GridViewITEMS = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditTEXTO = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditN0 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBoxVIAS = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.GroupControlDEPOSITOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlDEPOSITOS.SuspendLayout()
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditN0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBoxVIAS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControlDEPOSITOS
        '
        Me.GroupControlDEPOSITOS.Controls.Add(Me.GridControlITEMS)
        Me.GroupControlDEPOSITOS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControlDEPOSITOS.Location = New System.Drawing.Point(0, 0)
        Me.GroupControlDEPOSITOS.Name = "GroupControlDEPOSITOS"
        Me.GroupControlDEPOSITOS.Size = New System.Drawing.Size(626, 258)
        Me.GroupControlDEPOSITOS.TabIndex = 19
        Me.GroupControlDEPOSITOS.Text = "Reportes Disponibles"
        '
        'GridControlITEMS
        '
        Me.GridControlITEMS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlITEMS.Location = New System.Drawing.Point(2, 22)
        Me.GridControlITEMS.MainView = Me.GridViewITEMS
        Me.GridControlITEMS.Name = "GridControlITEMS"
        Me.GridControlITEMS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditTEXTO, Me.RepositoryItemComboBoxVIAS, Me.RepositoryItemTextEditN0})
        Me.GridControlITEMS.Size = New System.Drawing.Size(622, 234)
        Me.GridControlITEMS.TabIndex = 46
        Me.GridControlITEMS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewITEMS})
        '
        'GridViewITEMS
        '
        Me.GridViewITEMS.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewITEMS.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewITEMS.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.EvenRow.BackColor = System.Drawing.Color.LightBlue
        Me.GridViewITEMS.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewITEMS.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewITEMS.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewITEMS.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewITEMS.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.FocusedRow.BackColor = System.Drawing.Color.Gold
        Me.GridViewITEMS.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewITEMS.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewITEMS.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewITEMS.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewITEMS.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewITEMS.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewITEMS.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewITEMS.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewITEMS.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewITEMS.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewITEMS.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewITEMS.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.Row.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.Row.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewITEMS.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewITEMS.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewITEMS.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn8, Me.GridColumn3, Me.GridColumn4})
        Me.GridViewITEMS.GridControl = Me.GridControlITEMS
        Me.GridViewITEMS.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewITEMS.Name = "GridViewITEMS"
        Me.GridViewITEMS.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewITEMS.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewITEMS.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewITEMS.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.Click
        Me.GridViewITEMS.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewITEMS.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewITEMS.OptionsCustomization.AllowFilter = False
        Me.GridViewITEMS.OptionsCustomization.AllowGroup = False
        Me.GridViewITEMS.OptionsCustomization.AllowSort = False
        Me.GridViewITEMS.OptionsFind.AllowFindPanel = False
        Me.GridViewITEMS.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewITEMS.OptionsView.ColumnAutoWidth = False
        Me.GridViewITEMS.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewITEMS.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID_IMPRESORA"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn2.AppearanceCell.Options.UseFont = True
        Me.GridColumn2.Caption = "Reporte/Listado"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemTextEditTEXTO
        Me.GridColumn2.FieldName = "REPORTE"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowFocus = False
        Me.GridColumn2.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn2.OptionsColumn.AllowMove = False
        Me.GridColumn2.OptionsColumn.AllowShowHide = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 190
        '
        'RepositoryItemTextEditTEXTO
        '
        Me.RepositoryItemTextEditTEXTO.AutoHeight = False
        Me.RepositoryItemTextEditTEXTO.MaxLength = 50
        Me.RepositoryItemTextEditTEXTO.Name = "RepositoryItemTextEditTEXTO"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Nombre Impresora"
        Me.GridColumn8.ColumnEdit = Me.RepositoryItemTextEditTEXTO
        Me.GridColumn8.FieldName = "IMPRESORA"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn8.OptionsColumn.AllowMove = False
        Me.GridColumn8.OptionsColumn.AllowShowHide = False
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 1
        Me.GridColumn8.Width = 170
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "n° Copias"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemTextEditN0
        Me.GridColumn3.FieldName = "COPIAS"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        '
        'RepositoryItemTextEditN0
        '
        Me.RepositoryItemTextEditN0.AutoHeight = False
        Me.RepositoryItemTextEditN0.DisplayFormat.FormatString = "n0"
        Me.RepositoryItemTextEditN0.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEditN0.Mask.EditMask = "n0"
        Me.RepositoryItemTextEditN0.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEditN0.MaxLength = 2
        Me.RepositoryItemTextEditN0.Name = "RepositoryItemTextEditN0"
        Me.RepositoryItemTextEditN0.NullText = "1"
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Vía Impre."
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemComboBoxVIAS
        Me.GridColumn4.FieldName = "VIA_IMPRESION"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowMove = False
        Me.GridColumn4.OptionsColumn.AllowShowHide = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 140
        '
        'RepositoryItemComboBoxVIAS
        '
        Me.RepositoryItemComboBoxVIAS.AutoHeight = False
        Me.RepositoryItemComboBoxVIAS.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBoxVIAS.ImmediatePopup = True
        Me.RepositoryItemComboBoxVIAS.Items.AddRange(New Object() {"Impresión Directa", "Impresión por Pantalla", "Impresión PDF Directa", "Previo selección de Impresora"})
        Me.RepositoryItemComboBoxVIAS.Name = "RepositoryItemComboBoxVIAS"
        Me.RepositoryItemComboBoxVIAS.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 258)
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
        Me.BOTONERA.Size = New System.Drawing.Size(626, 40)
        Me.BOTONERA.TabIndex = 87
        '
        'ConfigurarImpresoras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(626, 298)
        Me.Controls.Add(Me.GroupControlDEPOSITOS)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(632, 326)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(632, 326)
        Me.Name = "ConfigurarImpresoras"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurar Impresoras"
        CType(Me.GroupControlDEPOSITOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlDEPOSITOS.ResumeLayout(False)
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditN0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBoxVIAS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControlDEPOSITOS As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridControlITEMS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewITEMS As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditTEXTO As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBoxVIAS As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditN0 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
