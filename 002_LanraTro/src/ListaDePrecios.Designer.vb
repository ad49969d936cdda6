<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListaDePrecios
    Inherits DevExpress.XtraEditors.XtraForm

    'Form invalida a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ListaDePrecios))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.GridControlPARAMETROS = New DevExpress.XtraGrid.GridControl
        Me.GridViewLISTAS = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditTEXTO = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.GridControlPARAMETROS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewLISTAS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControlPARAMETROS
        '
        Me.GridControlPARAMETROS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlPARAMETROS.Location = New System.Drawing.Point(0, 0)
        Me.GridControlPARAMETROS.MainView = Me.GridViewLISTAS
        Me.GridControlPARAMETROS.Name = "GridControlPARAMETROS"
        Me.GridControlPARAMETROS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditTEXTO, Me.RepositoryItemCalcEdit1})
        Me.GridControlPARAMETROS.Size = New System.Drawing.Size(510, 249)
        Me.GridControlPARAMETROS.TabIndex = 48
        Me.GridControlPARAMETROS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewLISTAS})
        '
        'GridViewLISTAS
        '
        Me.GridViewLISTAS.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewLISTAS.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewLISTAS.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewLISTAS.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewLISTAS.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLISTAS.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewLISTAS.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewLISTAS.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewLISTAS.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewLISTAS.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewLISTAS.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewLISTAS.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLISTAS.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewLISTAS.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewLISTAS.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewLISTAS.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.GridViewLISTAS.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewLISTAS.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewLISTAS.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewLISTAS.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewLISTAS.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewLISTAS.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLISTAS.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewLISTAS.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewLISTAS.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewLISTAS.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewLISTAS.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewLISTAS.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.FocusedRow.BackColor = System.Drawing.Color.NavajoWhite
        Me.GridViewLISTAS.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewLISTAS.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewLISTAS.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewLISTAS.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewLISTAS.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewLISTAS.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLISTAS.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewLISTAS.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewLISTAS.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewLISTAS.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewLISTAS.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewLISTAS.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewLISTAS.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewLISTAS.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewLISTAS.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewLISTAS.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewLISTAS.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewLISTAS.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewLISTAS.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewLISTAS.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewLISTAS.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewLISTAS.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewLISTAS.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewLISTAS.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewLISTAS.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewLISTAS.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewLISTAS.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewLISTAS.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewLISTAS.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewLISTAS.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewLISTAS.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewLISTAS.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLISTAS.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewLISTAS.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewLISTAS.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewLISTAS.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewLISTAS.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewLISTAS.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewLISTAS.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewLISTAS.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewLISTAS.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewLISTAS.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewLISTAS.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewLISTAS.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewLISTAS.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewLISTAS.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewLISTAS.Appearance.Row.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.Row.Options.UseForeColor = True
        Me.GridViewLISTAS.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewLISTAS.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridViewLISTAS.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewLISTAS.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewLISTAS.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewLISTAS.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewLISTAS.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewLISTAS.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn4, Me.GridColumn2, Me.GridColumn3})
        Me.GridViewLISTAS.GridControl = Me.GridControlPARAMETROS
        Me.GridViewLISTAS.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewLISTAS.Name = "GridViewLISTAS"
        Me.GridViewLISTAS.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewLISTAS.OptionsCustomization.AllowFilter = False
        Me.GridViewLISTAS.OptionsCustomization.AllowGroup = False
        Me.GridViewLISTAS.OptionsCustomization.AllowSort = False
        Me.GridViewLISTAS.OptionsFind.AllowFindPanel = False
        Me.GridViewLISTAS.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewLISTAS.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewLISTAS.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewLISTAS.OptionsView.ShowFooter = True
        Me.GridViewLISTAS.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID_LP"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn4.AppearanceCell.Options.UseFont = True
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "Nro"
        Me.GridColumn4.FieldName = "NRO"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowFocus = False
        Me.GridColumn4.OptionsColumn.AllowMove = False
        Me.GridColumn4.OptionsColumn.AllowSize = False
        Me.GridColumn4.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn4.OptionsColumn.FixedWidth = True
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 0
        Me.GridColumn4.Width = 50
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn2.AppearanceCell.Options.UseFont = True
        Me.GridColumn2.Caption = "Nombre de Lista"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemTextEditTEXTO
        Me.GridColumn2.FieldName = "LP"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowMove = False
        Me.GridColumn2.OptionsColumn.AllowSize = False
        Me.GridColumn2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 370
        '
        'RepositoryItemTextEditTEXTO
        '
        Me.RepositoryItemTextEditTEXTO.AutoHeight = False
        Me.RepositoryItemTextEditTEXTO.MaxLength = 50
        Me.RepositoryItemTextEditTEXTO.Name = "RepositoryItemTextEditTEXTO"
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "Descuento"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.GridColumn3.FieldName = "DESCUENTO"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn3.OptionsColumn.AllowMove = False
        Me.GridColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 72
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 249)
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
        Me.BOTONERA.Size = New System.Drawing.Size(510, 40)
        Me.BOTONERA.TabIndex = 92
        '
        'ListaDePrecios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(510, 289)
        Me.Controls.Add(Me.GridControlPARAMETROS)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(516, 317)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(516, 317)
        Me.Name = "ListaDePrecios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lista De Precios"
        CType(Me.GridControlPARAMETROS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewLISTAS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridControlPARAMETROS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewLISTAS As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditTEXTO As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
