<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TitularesBancoPropio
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TitularesBancoPropio))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.GridControlTITULARES = New DevExpress.XtraGrid.GridControl
        Me.GridViewTITULARES = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditTEXTO = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.ImageListMENU16x16 = New System.Windows.Forms.ImageList(Me.components)
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.GridControlTITULARES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTITULARES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControlTITULARES
        '
        Me.GridControlTITULARES.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlTITULARES.Location = New System.Drawing.Point(0, 0)
        Me.GridControlTITULARES.MainView = Me.GridViewTITULARES
        Me.GridControlTITULARES.Name = "GridControlTITULARES"
        Me.GridControlTITULARES.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditTEXTO})
        Me.GridControlTITULARES.Size = New System.Drawing.Size(401, 213)
        Me.GridControlTITULARES.TabIndex = 46
        Me.GridControlTITULARES.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewTITULARES})
        '
        'GridViewTITULARES
        '
        Me.GridViewTITULARES.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTITULARES.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewTITULARES.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTITULARES.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewTITULARES.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTITULARES.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewTITULARES.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewTITULARES.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewTITULARES.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewTITULARES.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewTITULARES.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewTITULARES.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTITULARES.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewTITULARES.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewTITULARES.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewTITULARES.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.EvenRow.BackColor = System.Drawing.Color.LightCyan
        Me.GridViewTITULARES.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTITULARES.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewTITULARES.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTITULARES.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewTITULARES.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTITULARES.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTITULARES.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewTITULARES.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewTITULARES.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewTITULARES.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewTITULARES.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewTITULARES.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewTITULARES.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTITULARES.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewTITULARES.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTITULARES.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewTITULARES.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTITULARES.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTITULARES.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewTITULARES.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTITULARES.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTITULARES.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewTITULARES.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewTITULARES.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewTITULARES.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTITULARES.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTITULARES.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewTITULARES.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewTITULARES.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewTITULARES.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewTITULARES.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTITULARES.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewTITULARES.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTITULARES.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTITULARES.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewTITULARES.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTITULARES.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewTITULARES.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewTITULARES.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewTITULARES.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTITULARES.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewTITULARES.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTITULARES.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewTITULARES.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTITULARES.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewTITULARES.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewTITULARES.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewTITULARES.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewTITULARES.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewTITULARES.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewTITULARES.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewTITULARES.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTITULARES.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewTITULARES.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewTITULARES.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewTITULARES.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewTITULARES.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewTITULARES.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewTITULARES.Appearance.Row.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.Row.Options.UseForeColor = True
        Me.GridViewTITULARES.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewTITULARES.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GridViewTITULARES.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTITULARES.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewTITULARES.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewTITULARES.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewTITULARES.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewTITULARES.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2})
        Me.GridViewTITULARES.GridControl = Me.GridControlTITULARES
        Me.GridViewTITULARES.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewTITULARES.Name = "GridViewTITULARES"
        Me.GridViewTITULARES.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewTITULARES.OptionsCustomization.AllowFilter = False
        Me.GridViewTITULARES.OptionsCustomization.AllowGroup = False
        Me.GridViewTITULARES.OptionsCustomization.AllowSort = False
        Me.GridViewTITULARES.OptionsFind.AllowFindPanel = False
        Me.GridViewTITULARES.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewTITULARES.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewTITULARES.OptionsView.ColumnAutoWidth = False
        Me.GridViewTITULARES.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewTITULARES.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewTITULARES.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewTITULARES.OptionsView.ShowFooter = True
        Me.GridViewTITULARES.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID_EMPRESA"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn2.AppearanceCell.Options.UseFont = True
        Me.GridColumn2.Caption = "Titular"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemTextEditTEXTO
        Me.GridColumn2.FieldName = "EMPRESA"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 351
        '
        'RepositoryItemTextEditTEXTO
        '
        Me.RepositoryItemTextEditTEXTO.AutoHeight = False
        Me.RepositoryItemTextEditTEXTO.Name = "RepositoryItemTextEditTEXTO"
        '
        'ImageListMENU16x16
        '
        Me.ImageListMENU16x16.ImageStream = CType(resources.GetObject("ImageListMENU16x16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMENU16x16.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMENU16x16.Images.SetKeyName(0, "Lupa16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(1, "modificar16.jpg")
        Me.ImageListMENU16x16.Images.SetKeyName(2, "borrar_correo16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(3, "Create.png")
        Me.ImageListMENU16x16.Images.SetKeyName(4, "remov_16.ico")
        Me.ImageListMENU16x16.Images.SetKeyName(5, "add_16.ico")
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 213)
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
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject2.Image = CType(resources.GetObject("SerializableAppearanceObject2.Image"), System.Drawing.Image)
        SerializableAppearanceObject2.Options.UseForeColor = True
        SerializableAppearanceObject2.Options.UseImage = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Cuentas Bancarias", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(401, 40)
        Me.BOTONERA.TabIndex = 88
        '
        'TitularesBancoPropio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 253)
        Me.Controls.Add(Me.GridControlTITULARES)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(407, 281)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(407, 281)
        Me.Name = "TitularesBancoPropio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Titular Banco Propio"
        CType(Me.GridControlTITULARES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTITULARES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridControlTITULARES As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewTITULARES As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditTEXTO As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ImageListMENU16x16 As System.Windows.Forms.ImageList
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
