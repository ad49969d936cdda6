<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuscarRegistro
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BuscarRegistro))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.GridControlITEMS = New DevExpress.XtraGrid.GridControl
        Me.GridViewITEMS = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemCalcEditFLOAT = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.RadioGroupCONTENIDO = New DevExpress.XtraEditors.RadioGroup
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEditFLOAT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupCONTENIDO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControlITEMS
        '
        Me.GridControlITEMS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlITEMS.Location = New System.Drawing.Point(0, 0)
        Me.GridControlITEMS.MainView = Me.GridViewITEMS
        Me.GridControlITEMS.Name = "GridControlITEMS"
        Me.GridControlITEMS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemCalcEditFLOAT, Me.RepositoryItemDateEdit1})
        Me.GridControlITEMS.ShowOnlyPredefinedDetails = True
        Me.GridControlITEMS.Size = New System.Drawing.Size(805, 411)
        Me.GridControlITEMS.TabIndex = 4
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
        Me.GridViewITEMS.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(249, Byte), Integer))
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
        Me.GridViewITEMS.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(191, Byte), Integer))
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
        Me.GridViewITEMS.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GridViewITEMS.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewITEMS.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewITEMS.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GridViewITEMS.ChildGridLevelName = "Level1"
        Me.GridViewITEMS.DetailHeight = 300
        Me.GridViewITEMS.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.GridViewITEMS.GridControl = Me.GridControlITEMS
        Me.GridViewITEMS.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewITEMS.Name = "GridViewITEMS"
        Me.GridViewITEMS.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.False
        Me.GridViewITEMS.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.False
        Me.GridViewITEMS.OptionsBehavior.Editable = False
        Me.GridViewITEMS.OptionsBehavior.ImmediateUpdateRowPosition = False
        Me.GridViewITEMS.OptionsCustomization.AllowFilter = False
        Me.GridViewITEMS.OptionsCustomization.AllowGroup = False
        Me.GridViewITEMS.OptionsFind.AlwaysVisible = True
        Me.GridViewITEMS.OptionsFind.FindDelay = 500
        Me.GridViewITEMS.OptionsFind.FindMode = DevExpress.XtraEditors.FindMode.FindClick
        Me.GridViewITEMS.OptionsFind.ShowCloseButton = False
        Me.GridViewITEMS.OptionsPrint.PrintDetails = True
        Me.GridViewITEMS.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewITEMS.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewITEMS.OptionsView.AllowHtmlDrawHeaders = True
        Me.GridViewITEMS.OptionsView.ColumnAutoWidth = False
        Me.GridViewITEMS.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewITEMS.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewITEMS.OptionsView.ShowChildrenInGroupPanel = True
        Me.GridViewITEMS.OptionsView.ShowGroupPanel = False
        Me.GridViewITEMS.ViewCaption = "Comprobantes Relacionados"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        Me.RepositoryItemTextEdit1.NullText = "XX-X-XXXXXXXX"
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
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'imageList1
        '
        Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.imageList1.Images.SetKeyName(0, "")
        Me.imageList1.Images.SetKeyName(1, "")
        Me.imageList1.Images.SetKeyName(2, "")
        Me.imageList1.Images.SetKeyName(3, "FlagColumna.png")
        Me.imageList1.Images.SetKeyName(4, "OkColumna.png")
        '
        'RadioGroupCONTENIDO
        '
        Me.RadioGroupCONTENIDO.Location = New System.Drawing.Point(496, 12)
        Me.RadioGroupCONTENIDO.Name = "RadioGroupCONTENIDO"
        Me.RadioGroupCONTENIDO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Comienza por"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Contiene")})
        Me.RadioGroupCONTENIDO.Size = New System.Drawing.Size(186, 25)
        Me.RadioGroupCONTENIDO.TabIndex = 29
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 411)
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
        Me.BOTONERA.Size = New System.Drawing.Size(805, 40)
        Me.BOTONERA.TabIndex = 87
        '
        'BuscarRegistro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(805, 451)
        Me.Controls.Add(Me.RadioGroupCONTENIDO)
        Me.Controls.Add(Me.GridControlITEMS)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(811, 479)
        Me.Name = "BuscarRegistro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Buscar"
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEditFLOAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupCONTENIDO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridControlITEMS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewITEMS As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemCalcEditFLOAT As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Private WithEvents imageList1 As System.Windows.Forms.ImageList
    Friend WithEvents RadioGroupCONTENIDO As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
