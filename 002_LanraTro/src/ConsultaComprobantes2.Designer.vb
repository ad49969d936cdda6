<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConsultaComprobantes2
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza al Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConsultaComprobantes2))
        Dim appearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.PANEL_FILTROS = New DevExpress.XtraEditors.PanelControl
        Me.txtLETRA = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtTC = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtNroTalonario = New DevExpress.XtraEditors.TextEdit
        Me.txtNroComprobante = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.txtNroSiniestro = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtPatente = New DevExpress.XtraEditors.TextEdit
        Me.Patente = New DevExpress.XtraEditors.LabelControl
        Me.CheckBoxENTIDADES = New System.Windows.Forms.CheckBox
        Me.RadioGroupANULADOS = New DevExpress.XtraEditors.RadioGroup
        Me.btnConsultar = New DevExpress.XtraEditors.SimpleButton
        Me.GridLookUpEditENTIDADES = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtOperacion = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.PANEL_FECHAS = New DevExpress.XtraEditors.PanelControl
        Me.txtHasta = New DevExpress.XtraEditors.DateEdit
        Me.txtDesde = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.GridControlCOMPROBANTES = New DevExpress.XtraGrid.GridControl
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExportarAExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportarAPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GridViewCOMPROBANTES = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemImageComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog
        CType(Me.PANEL_FILTROS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PANEL_FILTROS.SuspendLayout()
        CType(Me.txtLETRA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroTalonario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroComprobante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroSiniestro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPatente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupANULADOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditENTIDADES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOperacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PANEL_FECHAS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PANEL_FECHAS.SuspendLayout()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlCOMPROBANTES, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.GridViewCOMPROBANTES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PANEL_FILTROS
        '
        Me.PANEL_FILTROS.Controls.Add(Me.txtLETRA)
        Me.PANEL_FILTROS.Controls.Add(Me.LabelControl8)
        Me.PANEL_FILTROS.Controls.Add(Me.txtTC)
        Me.PANEL_FILTROS.Controls.Add(Me.txtNroTalonario)
        Me.PANEL_FILTROS.Controls.Add(Me.txtNroComprobante)
        Me.PANEL_FILTROS.Controls.Add(Me.LabelControl12)
        Me.PANEL_FILTROS.Controls.Add(Me.LabelControl15)
        Me.PANEL_FILTROS.Controls.Add(Me.txtNroSiniestro)
        Me.PANEL_FILTROS.Controls.Add(Me.LabelControl4)
        Me.PANEL_FILTROS.Controls.Add(Me.txtPatente)
        Me.PANEL_FILTROS.Controls.Add(Me.Patente)
        Me.PANEL_FILTROS.Controls.Add(Me.CheckBoxENTIDADES)
        Me.PANEL_FILTROS.Controls.Add(Me.RadioGroupANULADOS)
        Me.PANEL_FILTROS.Controls.Add(Me.btnConsultar)
        Me.PANEL_FILTROS.Controls.Add(Me.GridLookUpEditENTIDADES)
        Me.PANEL_FILTROS.Controls.Add(Me.LabelControl3)
        Me.PANEL_FILTROS.Controls.Add(Me.txtOperacion)
        Me.PANEL_FILTROS.Controls.Add(Me.LabelControl5)
        Me.PANEL_FILTROS.Controls.Add(Me.LabelControl2)
        Me.PANEL_FILTROS.Controls.Add(Me.PANEL_FECHAS)
        Me.PANEL_FILTROS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PANEL_FILTROS.Location = New System.Drawing.Point(0, 0)
        Me.PANEL_FILTROS.Name = "PANEL_FILTROS"
        Me.PANEL_FILTROS.Size = New System.Drawing.Size(874, 137)
        Me.PANEL_FILTROS.TabIndex = 1
        '
        'txtLETRA
        '
        Me.txtLETRA.Location = New System.Drawing.Point(702, 43)
        Me.txtLETRA.Name = "txtLETRA"
        Me.txtLETRA.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtLETRA.Properties.Appearance.Options.UseFont = True
        Me.txtLETRA.Properties.Appearance.Options.UseTextOptions = True
        Me.txtLETRA.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtLETRA.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtLETRA.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtLETRA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtLETRA.Properties.Items.AddRange(New Object() {"", "A", "B", "C", "E", "M"})
        Me.txtLETRA.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtLETRA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtLETRA.Size = New System.Drawing.Size(41, 20)
        Me.txtLETRA.TabIndex = 105
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(479, 46)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl8.TabIndex = 104
        Me.LabelControl8.Text = "Comprobante"
        '
        'txtTC
        '
        Me.txtTC.Location = New System.Drawing.Point(550, 43)
        Me.txtTC.Name = "txtTC"
        Me.txtTC.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTC.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTC.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtTC.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTC.Properties.Items.AddRange(New Object() {"(Cualquiera)", "Factura", "Nota de Débito", "Nota de Crédito", "FCE Factura", "FCE Nota de Crédito", "FCE Nota de Débito"})
        Me.txtTC.Properties.NullText = "(Cualquiera)"
        Me.txtTC.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtTC.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtTC.Size = New System.Drawing.Size(146, 20)
        Me.txtTC.TabIndex = 101
        '
        'txtNroTalonario
        '
        Me.txtNroTalonario.EditValue = ""
        Me.txtNroTalonario.EnterMoveNextControl = True
        Me.txtNroTalonario.Location = New System.Drawing.Point(746, 43)
        Me.txtNroTalonario.Name = "txtNroTalonario"
        Me.txtNroTalonario.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNroTalonario.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroTalonario.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtNroTalonario.Properties.Appearance.Options.UseBackColor = True
        Me.txtNroTalonario.Properties.Appearance.Options.UseFont = True
        Me.txtNroTalonario.Properties.Appearance.Options.UseForeColor = True
        Me.txtNroTalonario.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNroTalonario.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNroTalonario.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNroTalonario.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtNroTalonario.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtNroTalonario.Properties.Mask.EditMask = "\d+"
        Me.txtNroTalonario.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtNroTalonario.Properties.MaxLength = 4
        Me.txtNroTalonario.Size = New System.Drawing.Size(38, 20)
        Me.txtNroTalonario.TabIndex = 102
        '
        'txtNroComprobante
        '
        Me.txtNroComprobante.EditValue = ""
        Me.txtNroComprobante.EnterMoveNextControl = True
        Me.txtNroComprobante.Location = New System.Drawing.Point(790, 43)
        Me.txtNroComprobante.Name = "txtNroComprobante"
        Me.txtNroComprobante.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNroComprobante.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroComprobante.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtNroComprobante.Properties.Appearance.Options.UseBackColor = True
        Me.txtNroComprobante.Properties.Appearance.Options.UseFont = True
        Me.txtNroComprobante.Properties.Appearance.Options.UseForeColor = True
        Me.txtNroComprobante.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNroComprobante.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNroComprobante.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNroComprobante.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtNroComprobante.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtNroComprobante.Properties.Mask.EditMask = "\d+"
        Me.txtNroComprobante.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtNroComprobante.Properties.MaxLength = 8
        Me.txtNroComprobante.Size = New System.Drawing.Size(71, 20)
        Me.txtNroComprobante.TabIndex = 103
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.BackColor = System.Drawing.Color.Thistle
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl12.Location = New System.Drawing.Point(7, 116)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(17, 17)
        Me.LabelControl12.TabIndex = 99
        Me.LabelControl12.Visible = False
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl15.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl15.Location = New System.Drawing.Point(30, 118)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(238, 13)
        Me.LabelControl15.TabIndex = 100
        Me.LabelControl15.Text = "Circuito Facturación de Crédito Electrónica"
        Me.LabelControl15.Visible = False
        '
        'txtNroSiniestro
        '
        Me.txtNroSiniestro.EnterMoveNextControl = True
        Me.txtNroSiniestro.Location = New System.Drawing.Point(727, 12)
        Me.txtNroSiniestro.Name = "txtNroSiniestro"
        Me.txtNroSiniestro.Size = New System.Drawing.Size(134, 20)
        Me.txtNroSiniestro.TabIndex = 33
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(659, 14)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl4.TabIndex = 34
        Me.LabelControl4.Text = "Nro.Siniestro"
        '
        'txtPatente
        '
        Me.txtPatente.EnterMoveNextControl = True
        Me.txtPatente.Location = New System.Drawing.Point(550, 12)
        Me.txtPatente.Name = "txtPatente"
        Me.txtPatente.Size = New System.Drawing.Size(86, 20)
        Me.txtPatente.TabIndex = 33
        '
        'Patente
        '
        Me.Patente.Location = New System.Drawing.Point(479, 14)
        Me.Patente.Name = "Patente"
        Me.Patente.Size = New System.Drawing.Size(38, 13)
        Me.Patente.TabIndex = 34
        Me.Patente.Text = "Patente"
        '
        'CheckBoxENTIDADES
        '
        Me.CheckBoxENTIDADES.AutoSize = True
        Me.CheckBoxENTIDADES.Checked = True
        Me.CheckBoxENTIDADES.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxENTIDADES.Location = New System.Drawing.Point(79, 45)
        Me.CheckBoxENTIDADES.Name = "CheckBoxENTIDADES"
        Me.CheckBoxENTIDADES.Size = New System.Drawing.Size(55, 17)
        Me.CheckBoxENTIDADES.TabIndex = 32
        Me.CheckBoxENTIDADES.Text = "Todos"
        Me.CheckBoxENTIDADES.UseVisualStyleBackColor = True
        '
        'RadioGroupANULADOS
        '
        Me.RadioGroupANULADOS.EnterMoveNextControl = True
        Me.RadioGroupANULADOS.Location = New System.Drawing.Point(140, 69)
        Me.RadioGroupANULADOS.Name = "RadioGroupANULADOS"
        Me.RadioGroupANULADOS.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Solo Activos"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Solo Anulados")})
        Me.RadioGroupANULADOS.Size = New System.Drawing.Size(327, 26)
        Me.RadioGroupANULADOS.TabIndex = 5
        '
        'btnConsultar
        '
        Me.btnConsultar.Appearance.BackColor = System.Drawing.Color.Gold
        Me.btnConsultar.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnConsultar.Appearance.Options.UseBackColor = True
        Me.btnConsultar.Appearance.Options.UseForeColor = True
        Me.btnConsultar.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnConsultar.Image = CType(resources.GetObject("btnConsultar.Image"), System.Drawing.Image)
        Me.btnConsultar.ImageIndex = 0
        Me.btnConsultar.Location = New System.Drawing.Point(764, 105)
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(97, 26)
        Me.btnConsultar.TabIndex = 6
        Me.btnConsultar.Text = "Consultar"
        '
        'GridLookUpEditENTIDADES
        '
        Me.GridLookUpEditENTIDADES.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditENTIDADES.EnterMoveNextControl = True
        Me.GridLookUpEditENTIDADES.Location = New System.Drawing.Point(140, 43)
        Me.GridLookUpEditENTIDADES.Name = "GridLookUpEditENTIDADES"
        Me.GridLookUpEditENTIDADES.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridLookUpEditENTIDADES.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditENTIDADES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditENTIDADES.Properties.ImmediatePopup = True
        Me.GridLookUpEditENTIDADES.Properties.PopupFormSize = New System.Drawing.Size(339, 400)
        Me.GridLookUpEditENTIDADES.Properties.View = Me.GridView4
        Me.GridLookUpEditENTIDADES.Size = New System.Drawing.Size(327, 20)
        Me.GridLookUpEditENTIDADES.TabIndex = 3
        Me.GridLookUpEditENTIDADES.Visible = False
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
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(8, 46)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl3.TabIndex = 28
        Me.LabelControl3.Text = "Entidad"
        '
        'txtOperacion
        '
        Me.txtOperacion.Enabled = False
        Me.txtOperacion.EnterMoveNextControl = True
        Me.txtOperacion.Location = New System.Drawing.Point(79, 11)
        Me.txtOperacion.Name = "txtOperacion"
        Me.txtOperacion.Properties.Appearance.Options.UseTextOptions = True
        Me.txtOperacion.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtOperacion.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtOperacion.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtOperacion.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.txtOperacion.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtOperacion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtOperacion.Properties.Items.AddRange(New Object() {"Compras", "Ventas"})
        Me.txtOperacion.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtOperacion.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtOperacion.Size = New System.Drawing.Size(102, 20)
        Me.txtOperacion.TabIndex = 0
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(702, 86)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(159, 13)
        Me.LabelControl5.TabIndex = 26
        Me.LabelControl5.Text = "* Solo los primeros 100 registros."
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(8, 15)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl2.TabIndex = 26
        Me.LabelControl2.Text = "Operación"
        '
        'PANEL_FECHAS
        '
        Me.PANEL_FECHAS.Controls.Add(Me.txtHasta)
        Me.PANEL_FECHAS.Controls.Add(Me.txtDesde)
        Me.PANEL_FECHAS.Controls.Add(Me.LabelControl6)
        Me.PANEL_FECHAS.Controls.Add(Me.LabelControl1)
        Me.PANEL_FECHAS.Location = New System.Drawing.Point(187, 5)
        Me.PANEL_FECHAS.Name = "PANEL_FECHAS"
        Me.PANEL_FECHAS.Size = New System.Drawing.Size(280, 32)
        Me.PANEL_FECHAS.TabIndex = 0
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
        Me.txtHasta.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtHasta.Size = New System.Drawing.Size(94, 20)
        Me.txtHasta.TabIndex = 2
        '
        'txtDesde
        '
        Me.txtDesde.EditValue = Nothing
        Me.txtDesde.EnterMoveNextControl = True
        Me.txtDesde.Location = New System.Drawing.Point(41, 7)
        Me.txtDesde.Name = "txtDesde"
        Me.txtDesde.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDesde.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDesde.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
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
        'GridControlCOMPROBANTES
        '
        Me.GridControlCOMPROBANTES.ContextMenuStrip = Me.ContextMenuStrip1
        Me.GridControlCOMPROBANTES.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlCOMPROBANTES.Location = New System.Drawing.Point(0, 137)
        Me.GridControlCOMPROBANTES.MainView = Me.GridViewCOMPROBANTES
        Me.GridControlCOMPROBANTES.Name = "GridControlCOMPROBANTES"
        Me.GridControlCOMPROBANTES.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.RepositoryItemTextEdit1, Me.RepositoryItemCalcEdit1, Me.RepositoryItemImageComboBox1})
        Me.GridControlCOMPROBANTES.Size = New System.Drawing.Size(874, 405)
        Me.GridControlCOMPROBANTES.TabIndex = 9
        Me.GridControlCOMPROBANTES.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCOMPROBANTES})
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarAExcelToolStripMenuItem, Me.ExportarAPDFToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(156, 48)
        '
        'ExportarAExcelToolStripMenuItem
        '
        Me.ExportarAExcelToolStripMenuItem.Name = "ExportarAExcelToolStripMenuItem"
        Me.ExportarAExcelToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ExportarAExcelToolStripMenuItem.Text = "Exportar a Excel"
        '
        'ExportarAPDFToolStripMenuItem
        '
        Me.ExportarAPDFToolStripMenuItem.Name = "ExportarAPDFToolStripMenuItem"
        Me.ExportarAPDFToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ExportarAPDFToolStripMenuItem.Text = "Exportar a PDF"
        '
        'GridViewCOMPROBANTES
        '
        Me.GridViewCOMPROBANTES.Appearance.FocusedRow.BackColor = System.Drawing.Color.Gray
        Me.GridViewCOMPROBANTES.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCOMPROBANTES.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray
        Me.GridViewCOMPROBANTES.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCOMPROBANTES.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCOMPROBANTES.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.SelectedRow.BackColor = System.Drawing.Color.Gray
        Me.GridViewCOMPROBANTES.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCOMPROBANTES.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewCOMPROBANTES.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewCOMPROBANTES.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn9, Me.GridColumn1, Me.GridColumn3, Me.GridColumn12, Me.GridColumn10, Me.GridColumn6, Me.GridColumn5, Me.GridColumn7, Me.GridColumn2, Me.GridColumn4, Me.GridColumn8, Me.GridColumn11, Me.GridColumn13, Me.GridColumn14})
        Me.GridViewCOMPROBANTES.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.GridViewCOMPROBANTES.GridControl = Me.GridControlCOMPROBANTES
        Me.GridViewCOMPROBANTES.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridViewCOMPROBANTES.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "", Nothing, "({0} Unid.)")})
        Me.GridViewCOMPROBANTES.Name = "GridViewCOMPROBANTES"
        Me.GridViewCOMPROBANTES.OptionsBehavior.ReadOnly = True
        Me.GridViewCOMPROBANTES.OptionsCustomization.AllowFilter = False
        Me.GridViewCOMPROBANTES.OptionsFilter.AllowFilterEditor = False
        Me.GridViewCOMPROBANTES.OptionsFind.AlwaysVisible = True
        Me.GridViewCOMPROBANTES.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridViewCOMPROBANTES.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewCOMPROBANTES.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.GridViewCOMPROBANTES.OptionsView.ShowGroupedColumns = True
        Me.GridViewCOMPROBANTES.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn1, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Id"
        Me.GridColumn9.FieldName = "ID_CC"
        Me.GridColumn9.ImageAlignment = System.Drawing.StringAlignment.Center
        Me.GridColumn9.ImageIndex = 0
        Me.GridColumn9.MaxWidth = 30
        Me.GridColumn9.MinWidth = 30
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowEdit = False
        Me.GridColumn9.OptionsColumn.AllowIncrementalSearch = False
        Me.GridColumn9.OptionsColumn.AllowMove = False
        Me.GridColumn9.OptionsColumn.AllowShowHide = False
        Me.GridColumn9.OptionsColumn.AllowSize = False
        Me.GridColumn9.OptionsColumn.ShowCaption = False
        Me.GridColumn9.OptionsColumn.ShowInExpressionEditor = False
        Me.GridColumn9.Width = 30
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "Fecha"
        Me.GridColumn1.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.GridColumn1.FieldName = "FECHA"
        Me.GridColumn1.MaxWidth = 78
        Me.GridColumn1.MinWidth = 78
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn1.OptionsColumn.AllowSize = False
        Me.GridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 78
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.NullDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.RepositoryItemDateEdit1.ReadOnly = True
        Me.RepositoryItemDateEdit1.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.Never
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Compr.Ref"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn3.FieldName = "REFERENCIA"
        Me.GridColumn3.MaxWidth = 130
        Me.GridColumn3.MinWidth = 130
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn3.OptionsColumn.AllowShowHide = False
        Me.GridColumn3.OptionsColumn.AllowSize = False
        Me.GridColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 130
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        Me.RepositoryItemTextEdit1.ReadOnly = True
        '
        'GridColumn12
        '
        Me.GridColumn12.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn12.AppearanceCell.Options.UseFont = True
        Me.GridColumn12.Caption = "Comprobante"
        Me.GridColumn12.FieldName = "VALOR"
        Me.GridColumn12.MaxWidth = 140
        Me.GridColumn12.MinWidth = 140
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.OptionsColumn.AllowEdit = False
        Me.GridColumn12.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn12.OptionsColumn.AllowShowHide = False
        Me.GridColumn12.OptionsColumn.AllowSize = False
        Me.GridColumn12.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 1
        Me.GridColumn12.Width = 140
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Referencia"
        Me.GridColumn10.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn10.FieldName = "CONTROL"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn10.OptionsColumn.AllowShowHide = False
        Me.GridColumn10.OptionsColumn.AllowSize = False
        Me.GridColumn10.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn10.Width = 128
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Entidad"
        Me.GridColumn6.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn6.FieldName = "ENTIDAD"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn6.OptionsColumn.AllowShowHide = False
        Me.GridColumn6.OptionsColumn.AllowSize = False
        Me.GridColumn6.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 3
        Me.GridColumn6.Width = 158
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Moneda"
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn5.FieldName = "MONEDA"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.FixedWidth = True
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Total"
        Me.GridColumn7.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.GridColumn7.FieldName = "TOTAL"
        Me.GridColumn7.MaxWidth = 95
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn7.OptionsColumn.AllowShowHide = False
        Me.GridColumn7.OptionsColumn.AllowSize = False
        Me.GridColumn7.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 4
        Me.GridColumn7.Width = 50
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "IdEntidad"
        Me.GridColumn2.FieldName = "ID_ENTIDAD"
        Me.GridColumn2.Name = "GridColumn2"
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Esproveedor"
        Me.GridColumn4.FieldName = "PROVEEDOR_B"
        Me.GridColumn4.Name = "GridColumn4"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "IdRef"
        Me.GridColumn8.FieldName = "ID_REF"
        Me.GridColumn8.Name = "GridColumn8"
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Anulado"
        Me.GridColumn11.FieldName = "ANULADO_B"
        Me.GridColumn11.Name = "GridColumn11"
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Patente"
        Me.GridColumn13.FieldName = "PATENTE"
        Me.GridColumn13.MaxWidth = 75
        Me.GridColumn13.MinWidth = 75
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.AllowEdit = False
        Me.GridColumn13.OptionsColumn.AllowFocus = False
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 5
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Nro.Siniestro"
        Me.GridColumn14.FieldName = "NRO_SINIESTRO"
        Me.GridColumn14.MaxWidth = 110
        Me.GridColumn14.MinWidth = 110
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.OptionsColumn.AllowEdit = False
        Me.GridColumn14.OptionsColumn.AllowFocus = False
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 6
        Me.GridColumn14.Width = 110
        '
        'RepositoryItemImageComboBox1
        '
        Me.RepositoryItemImageComboBox1.AutoHeight = False
        Me.RepositoryItemImageComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemImageComboBox1.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "A", 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "D", 1)})
        Me.RepositoryItemImageComboBox1.Name = "RepositoryItemImageComboBox1"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 542)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        appearanceObject1.ForeColor = System.Drawing.Color.White
        appearanceObject1.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), appearanceObject1, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(874, 40)
        Me.BOTONERA.TabIndex = 88
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Archivos Excel | *.xls"
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.Filter = "Archivos PDF | *.pdf"
        '
        'ConsultaComprobantes2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 582)
        Me.Controls.Add(Me.GridControlCOMPROBANTES)
        Me.Controls.Add(Me.PANEL_FILTROS)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ConsultaComprobantes2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta Comprobantes Registrados"
        CType(Me.PANEL_FILTROS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PANEL_FILTROS.ResumeLayout(False)
        Me.PANEL_FILTROS.PerformLayout()
        CType(Me.txtLETRA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroTalonario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroComprobante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroSiniestro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPatente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupANULADOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditENTIDADES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOperacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PANEL_FECHAS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PANEL_FECHAS.ResumeLayout(False)
        Me.PANEL_FECHAS.PerformLayout()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlCOMPROBANTES, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.GridViewCOMPROBANTES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PANEL_FILTROS As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtOperacion As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PANEL_FECHAS As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtHasta As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtDesde As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControlCOMPROBANTES As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewCOMPROBANTES As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemImageComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents GridLookUpEditENTIDADES As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnConsultar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RadioGroupANULADOS As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CheckBoxENTIDADES As System.Windows.Forms.CheckBox
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtPatente As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Patente As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroSiniestro As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTC As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtNroTalonario As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNroComprobante As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLETRA As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExportarAExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarAPDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog

End Class
