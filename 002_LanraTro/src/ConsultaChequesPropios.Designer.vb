<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConsultaChequesPropios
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConsultaChequesPropios))
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.PanelControlFILTROS = New DevExpress.XtraEditors.PanelControl
        Me.btnAplicar = New DevExpress.XtraEditors.SimpleButton
        Me.txtFecha = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.PANEL_FECHAS = New DevExpress.XtraEditors.PanelControl
        Me.txtHasta = New DevExpress.XtraEditors.DateEdit
        Me.txtDesde = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.GridControlCHEQUES = New DevExpress.XtraGrid.GridControl
        Me.GridViewCHEQUES = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditFECHA = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditN2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCheckEditSELECCION = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.PanelControlFILTROS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlFILTROS.SuspendLayout()
        CType(Me.txtFecha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PANEL_FECHAS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PANEL_FECHAS.SuspendLayout()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlCHEQUES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCHEQUES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditFECHA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEditSELECCION, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControlFILTROS
        '
        Me.PanelControlFILTROS.Controls.Add(Me.btnAplicar)
        Me.PanelControlFILTROS.Controls.Add(Me.txtFecha)
        Me.PanelControlFILTROS.Controls.Add(Me.LabelControl2)
        Me.PanelControlFILTROS.Controls.Add(Me.PANEL_FECHAS)
        Me.PanelControlFILTROS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControlFILTROS.Location = New System.Drawing.Point(0, 0)
        Me.PanelControlFILTROS.Name = "PanelControlFILTROS"
        Me.PanelControlFILTROS.Size = New System.Drawing.Size(958, 44)
        Me.PanelControlFILTROS.TabIndex = 51
        '
        'btnAplicar
        '
        Me.btnAplicar.Image = CType(resources.GetObject("btnAplicar.Image"), System.Drawing.Image)
        Me.btnAplicar.ImageIndex = 3
        Me.btnAplicar.Location = New System.Drawing.Point(438, 9)
        Me.btnAplicar.Name = "btnAplicar"
        Me.btnAplicar.Size = New System.Drawing.Size(97, 26)
        Me.btnAplicar.TabIndex = 3
        Me.btnAplicar.Text = "Aplicar"
        '
        'txtFecha
        '
        Me.txtFecha.Location = New System.Drawing.Point(40, 11)
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFecha.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtFecha.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtFecha.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtFecha.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.txtFecha.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtFecha.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFecha.Properties.Items.AddRange(New Object() {"Ingreso", "Vto.", "Egreso", "Confirmación", "Emisión", "Rechazo"})
        Me.txtFecha.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtFecha.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtFecha.Size = New System.Drawing.Size(97, 20)
        Me.txtFecha.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Location = New System.Drawing.Point(5, 15)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl2.TabIndex = 28
        Me.LabelControl2.Text = "Fecha"
        '
        'PANEL_FECHAS
        '
        Me.PANEL_FECHAS.Controls.Add(Me.txtHasta)
        Me.PANEL_FECHAS.Controls.Add(Me.txtDesde)
        Me.PANEL_FECHAS.Controls.Add(Me.LabelControl6)
        Me.PANEL_FECHAS.Controls.Add(Me.LabelControl1)
        Me.PANEL_FECHAS.Location = New System.Drawing.Point(143, 5)
        Me.PANEL_FECHAS.Name = "PANEL_FECHAS"
        Me.PANEL_FECHAS.Size = New System.Drawing.Size(280, 32)
        Me.PANEL_FECHAS.TabIndex = 1
        '
        'txtHasta
        '
        Me.txtHasta.EditValue = Nothing
        Me.txtHasta.EnterMoveNextControl = True
        Me.txtHasta.Location = New System.Drawing.Point(175, 7)
        Me.txtHasta.Name = "txtHasta"
        Me.txtHasta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHasta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtHasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtHasta.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtHasta.Size = New System.Drawing.Size(94, 20)
        Me.txtHasta.TabIndex = 2
        '
        'txtDesde
        '
        Me.txtDesde.EditValue = Nothing
        Me.txtDesde.EnterMoveNextControl = True
        Me.txtDesde.Location = New System.Drawing.Point(41, 6)
        Me.txtDesde.Name = "txtDesde"
        Me.txtDesde.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDesde.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDesde.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtDesde.Size = New System.Drawing.Size(94, 20)
        Me.txtDesde.TabIndex = 1
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(141, 9)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl6.TabIndex = 32
        Me.LabelControl6.Text = "Hasta"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 9)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl1.TabIndex = 32
        Me.LabelControl1.Text = "Desde"
        '
        'GridControlCHEQUES
        '
        Me.GridControlCHEQUES.Location = New System.Drawing.Point(0, 43)
        Me.GridControlCHEQUES.MainView = Me.GridViewCHEQUES
        Me.GridControlCHEQUES.Name = "GridControlCHEQUES"
        Me.GridControlCHEQUES.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditFECHA, Me.RepositoryItemTextEditN2, Me.RepositoryItemCheckEditSELECCION})
        Me.GridControlCHEQUES.Size = New System.Drawing.Size(958, 448)
        Me.GridControlCHEQUES.TabIndex = 53
        Me.GridControlCHEQUES.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCHEQUES})
        '
        'GridViewCHEQUES
        '
        Me.GridViewCHEQUES.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCHEQUES.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewCHEQUES.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewCHEQUES.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewCHEQUES.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCHEQUES.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewCHEQUES.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewCHEQUES.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCHEQUES.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewCHEQUES.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewCHEQUES.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCHEQUES.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewCHEQUES.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewCHEQUES.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewCHEQUES.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewCHEQUES.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewCHEQUES.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewCHEQUES.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCHEQUES.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewCHEQUES.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewCHEQUES.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewCHEQUES.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.Row.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.Row.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewCHEQUES.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCHEQUES.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewCHEQUES.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10})
        Me.GridViewCHEQUES.GridControl = Me.GridControlCHEQUES
        Me.GridViewCHEQUES.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewCHEQUES.Name = "GridViewCHEQUES"
        Me.GridViewCHEQUES.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewCHEQUES.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewCHEQUES.OptionsBehavior.AllowIncrementalSearch = True
        Me.GridViewCHEQUES.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCHEQUES.OptionsCustomization.AllowFilter = False
        Me.GridViewCHEQUES.OptionsCustomization.AllowGroup = False
        Me.GridViewCHEQUES.OptionsFind.AlwaysVisible = True
        Me.GridViewCHEQUES.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewCHEQUES.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewCHEQUES.OptionsSelection.MultiSelect = True
        Me.GridViewCHEQUES.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCHEQUES.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewCHEQUES.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.Caption = "Vto."
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemTextEditFECHA
        Me.GridColumn2.FieldName = "FECHA_VTO"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowMove = False
        Me.GridColumn2.OptionsColumn.AllowSize = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 81
        '
        'RepositoryItemTextEditFECHA
        '
        Me.RepositoryItemTextEditFECHA.AutoHeight = False
        Me.RepositoryItemTextEditFECHA.DisplayFormat.FormatString = "d"
        Me.RepositoryItemTextEditFECHA.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RepositoryItemTextEditFECHA.Name = "RepositoryItemTextEditFECHA"
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "Banco"
        Me.GridColumn3.FieldName = "BANCO"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowMove = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 220
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "Número"
        Me.GridColumn4.FieldName = "NRO_COMPROBANTE"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowMove = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 93
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.Caption = "Moneda"
        Me.GridColumn5.FieldName = "MONEDA"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.AllowMove = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
        Me.GridColumn5.Width = 93
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn6.Caption = "Importe"
        Me.GridColumn6.ColumnEdit = Me.RepositoryItemTextEditN2
        Me.GridColumn6.FieldName = "IMPORTE"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.OptionsColumn.AllowMove = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 5
        Me.GridColumn6.Width = 93
        '
        'RepositoryItemTextEditN2
        '
        Me.RepositoryItemTextEditN2.AutoHeight = False
        Me.RepositoryItemTextEditN2.DisplayFormat.FormatString = "N2"
        Me.RepositoryItemTextEditN2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEditN2.Name = "RepositoryItemTextEditN2"
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn7.Caption = "Sel"
        Me.GridColumn7.ColumnEdit = Me.RepositoryItemCheckEditSELECCION
        Me.GridColumn7.FieldName = "SELECCION_B"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowMove = False
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 0
        Me.GridColumn7.Width = 44
        '
        'RepositoryItemCheckEditSELECCION
        '
        Me.RepositoryItemCheckEditSELECCION.AutoHeight = False
        Me.RepositoryItemCheckEditSELECCION.Name = "RepositoryItemCheckEditSELECCION"
        Me.RepositoryItemCheckEditSELECCION.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.RepositoryItemCheckEditSELECCION.ValueGrayed = False
        '
        'GridColumn8
        '
        Me.GridColumn8.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn8.Caption = "Referencia"
        Me.GridColumn8.FieldName = "REFERENCIA"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        Me.GridColumn8.OptionsColumn.AllowMove = False
        Me.GridColumn8.OptionsColumn.AllowShowHide = False
        Me.GridColumn8.OptionsColumn.AllowSize = False
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 6
        Me.GridColumn8.Width = 120
        '
        'GridColumn9
        '
        Me.GridColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn9.Caption = "Comentarios"
        Me.GridColumn9.FieldName = "OBSERVACIONES"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowEdit = False
        Me.GridColumn9.OptionsColumn.AllowMove = False
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 7
        Me.GridColumn9.Width = 108
        '
        'GridColumn10
        '
        Me.GridColumn10.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn10.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn10.Caption = "Emisión"
        Me.GridColumn10.ColumnEdit = Me.RepositoryItemTextEditFECHA
        Me.GridColumn10.FieldName = "FECHA_EMISION"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.OptionsColumn.AllowMove = False
        Me.GridColumn10.OptionsColumn.AllowSize = False
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 8
        Me.GridColumn10.Width = 88
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 495)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject3.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject3.Image = CType(resources.GetObject("SerializableAppearanceObject1.Image"), System.Drawing.Image)
        SerializableAppearanceObject3.Options.UseForeColor = True
        SerializableAppearanceObject3.Options.UseImage = True
        SerializableAppearanceObject4.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject4.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Ingresar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(958, 40)
        Me.BOTONERA.TabIndex = 85
        '
        'ConsultaChequesPropios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(958, 535)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.GridControlCHEQUES)
        Me.Controls.Add(Me.PanelControlFILTROS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(964, 563)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(964, 563)
        Me.Name = "ConsultaChequesPropios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cheques Propios"
        CType(Me.PanelControlFILTROS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlFILTROS.ResumeLayout(False)
        Me.PanelControlFILTROS.PerformLayout()
        CType(Me.txtFecha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PANEL_FECHAS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PANEL_FECHAS.ResumeLayout(False)
        Me.PANEL_FECHAS.PerformLayout()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlCHEQUES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCHEQUES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditFECHA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEditSELECCION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControlFILTROS As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnAplicar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtFecha As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PANEL_FECHAS As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtHasta As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtDesde As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControlCHEQUES As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewCHEQUES As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditFECHA As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditN2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEditSELECCION As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
