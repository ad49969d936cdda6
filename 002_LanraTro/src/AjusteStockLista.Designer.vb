<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AjusteStockLista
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AjusteStockLista))
        Me.GridControlPARAMETROS = New DevExpress.XtraGrid.GridControl
        Me.GridViewPARAMETROS = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditTEXTO = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditN2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        CType(Me.GridControlPARAMETROS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPARAMETROS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditN2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControlPARAMETROS
        '
        Me.GridControlPARAMETROS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlPARAMETROS.Location = New System.Drawing.Point(0, 0)
        Me.GridControlPARAMETROS.MainView = Me.GridViewPARAMETROS
        Me.GridControlPARAMETROS.Name = "GridControlPARAMETROS"
        Me.GridControlPARAMETROS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditTEXTO, Me.RepositoryItemTextEditN2})
        Me.GridControlPARAMETROS.Size = New System.Drawing.Size(847, 418)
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
        Me.GridViewPARAMETROS.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn5, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn6, Me.GridColumn9, Me.GridColumn7, Me.GridColumn8})
        Me.GridViewPARAMETROS.GridControl = Me.GridControlPARAMETROS
        Me.GridViewPARAMETROS.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewPARAMETROS.Name = "GridViewPARAMETROS"
        Me.GridViewPARAMETROS.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewPARAMETROS.OptionsCustomization.AllowFilter = False
        Me.GridViewPARAMETROS.OptionsCustomization.AllowGroup = False
        Me.GridViewPARAMETROS.OptionsFind.AlwaysVisible = True
        Me.GridViewPARAMETROS.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewPARAMETROS.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewPARAMETROS.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewPARAMETROS.OptionsView.ShowFooter = True
        Me.GridViewPARAMETROS.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID_ARTICULO"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Código"
        Me.GridColumn5.FieldName = "CODIGO"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn5.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 0
        Me.GridColumn5.Width = 153
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn2.AppearanceCell.Options.UseFont = True
        Me.GridColumn2.Caption = "Artículo"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemTextEditTEXTO
        Me.GridColumn2.FieldName = "ARTICULO"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowFocus = False
        Me.GridColumn2.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn2.OptionsColumn.AllowMove = False
        Me.GridColumn2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn2.OptionsColumn.FixedWidth = True
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 200
        '
        'RepositoryItemTextEditTEXTO
        '
        Me.RepositoryItemTextEditTEXTO.AutoHeight = False
        Me.RepositoryItemTextEditTEXTO.Name = "RepositoryItemTextEditTEXTO"
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Descripción"
        Me.GridColumn3.FieldName = "DESCRIPCION"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 120
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn4.AppearanceCell.Options.UseFont = True
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "E.Real"
        Me.GridColumn4.FieldName = "EXISTENCIA_REAL"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn4.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 60
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "P.Costo"
        Me.GridColumn6.FieldName = "PRECIO_COSTO"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 4
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Mar.Util"
        Me.GridColumn9.FieldName = "MARGEN_UTILIDAD"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 5
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "P.Venta"
        Me.GridColumn7.FieldName = "PRECIO_VENTA"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 6
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Ult.F.Costo"
        Me.GridColumn8.FieldName = "ULT_FECHA_COSTO"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        Me.GridColumn8.OptionsColumn.AllowFocus = False
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 7
        '
        'RepositoryItemTextEditN2
        '
        Me.RepositoryItemTextEditN2.AutoHeight = False
        Me.RepositoryItemTextEditN2.DisplayFormat.FormatString = "N2"
        Me.RepositoryItemTextEditN2.DisplayFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEditN2.EditFormat.FormatString = "N2"
        Me.RepositoryItemTextEditN2.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEditN2.Mask.EditMask = "N2"
        Me.RepositoryItemTextEditN2.Mask.MaskType = Global.DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEditN2.Name = "RepositoryItemTextEditN2"
        '
        'AjusteStockLista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(847, 418)
        Me.Controls.Add(Me.GridControlPARAMETROS)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "AjusteStockLista"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ajuste de Stock x Lista"
        CType(Me.GridControlPARAMETROS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewPARAMETROS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditN2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridControlPARAMETROS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewPARAMETROS As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditTEXTO As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditN2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
End Class
