<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EnviarEmailPresupuesto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EnviarEmailPresupuesto))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.txtMensaje = New DevExpress.XtraEditors.MemoEdit
        Me.txtAsunto = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.txtContactosSeguro = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtContactosCliente = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GridLookUpEditSEGUROS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridLookUpEditCLIENTES = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtEmailOtros2 = New DevExpress.XtraEditors.TextEdit
        Me.txtEmailOtros = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.lblSeguro = New DevExpress.XtraEditors.LabelControl
        Me.lblcntseguro = New DevExpress.XtraEditors.LabelControl
        Me.lblcntcliente = New DevExpress.XtraEditors.LabelControl
        Me.lblCliente = New DevExpress.XtraEditors.LabelControl
        Me.CheckEditSeguro = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEditOtros = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEditCliente = New DevExpress.XtraEditors.CheckEdit
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.btnAdjuntarArchivos = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefrescar = New DevExpress.XtraEditors.SimpleButton
        Me.btnAbrirArchivos = New DevExpress.XtraEditors.SimpleButton
        Me.btnFotos = New DevExpress.XtraEditors.SimpleButton
        Me.RadioGroupTipoPresupuesto = New DevExpress.XtraEditors.RadioGroup
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.ListadoArchivos = New DevExpress.XtraEditors.ListBoxControl
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtMensaje.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAsunto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtContactosSeguro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactosCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditSEGUROS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCLIENTES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailOtros2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailOtros.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditSeguro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditOtros.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.RadioGroupTipoPresupuesto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.ListadoArchivos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.txtMensaje)
        Me.GroupControl2.Controls.Add(Me.txtAsunto)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Location = New System.Drawing.Point(2, 310)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(666, 120)
        Me.GroupControl2.TabIndex = 7
        Me.GroupControl2.Text = "Complete los datos de envío"
        '
        'txtMensaje
        '
        Me.txtMensaje.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtMensaje.Location = New System.Drawing.Point(85, 58)
        Me.txtMensaje.Name = "txtMensaje"
        Me.txtMensaje.Properties.MaxLength = 1000
        Me.txtMensaje.Size = New System.Drawing.Size(564, 57)
        Me.txtMensaje.TabIndex = 9
        '
        'txtAsunto
        '
        Me.txtAsunto.EnterMoveNextControl = True
        Me.txtAsunto.Location = New System.Drawing.Point(85, 32)
        Me.txtAsunto.Name = "txtAsunto"
        Me.txtAsunto.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtAsunto.Properties.Appearance.Options.UseForeColor = True
        Me.txtAsunto.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtAsunto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtAsunto.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtAsunto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtAsunto.Properties.MaxLength = 100
        Me.txtAsunto.Size = New System.Drawing.Size(563, 20)
        Me.txtAsunto.TabIndex = 8
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(12, 60)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl5.TabIndex = 35
        Me.LabelControl5.Text = "Mensaje"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(12, 35)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl4.TabIndex = 35
        Me.LabelControl4.Text = "Asunto"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.txtContactosSeguro)
        Me.GroupControl1.Controls.Add(Me.txtContactosCliente)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditSEGUROS)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditCLIENTES)
        Me.GroupControl1.Controls.Add(Me.txtEmailOtros2)
        Me.GroupControl1.Controls.Add(Me.txtEmailOtros)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.lblSeguro)
        Me.GroupControl1.Controls.Add(Me.lblcntseguro)
        Me.GroupControl1.Controls.Add(Me.lblcntcliente)
        Me.GroupControl1.Controls.Add(Me.lblCliente)
        Me.GroupControl1.Controls.Add(Me.CheckEditSeguro)
        Me.GroupControl1.Controls.Add(Me.CheckEditOtros)
        Me.GroupControl1.Controls.Add(Me.CheckEditCliente)
        Me.GroupControl1.Location = New System.Drawing.Point(2, 104)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(666, 200)
        Me.GroupControl1.TabIndex = 2
        Me.GroupControl1.Text = "Seleccione el los destinatario/s"
        '
        'txtContactosSeguro
        '
        Me.txtContactosSeguro.EditValue = "."
        Me.txtContactosSeguro.Location = New System.Drawing.Point(341, 112)
        Me.txtContactosSeguro.Name = "txtContactosSeguro"
        Me.txtContactosSeguro.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtContactosSeguro.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtContactosSeguro.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtContactosSeguro.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtContactosSeguro.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.txtContactosSeguro.Size = New System.Drawing.Size(307, 20)
        Me.txtContactosSeguro.TabIndex = 36
        Me.txtContactosSeguro.Visible = False
        '
        'txtContactosCliente
        '
        Me.txtContactosCliente.EditValue = "."
        Me.txtContactosCliente.Location = New System.Drawing.Point(341, 60)
        Me.txtContactosCliente.Name = "txtContactosCliente"
        Me.txtContactosCliente.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtContactosCliente.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtContactosCliente.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtContactosCliente.Properties.Items.AddRange(New Object() {"Ninguno"})
        Me.txtContactosCliente.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtContactosCliente.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.txtContactosCliente.Size = New System.Drawing.Size(308, 20)
        Me.txtContactosCliente.TabIndex = 36
        Me.txtContactosCliente.Visible = False
        '
        'GridLookUpEditSEGUROS
        '
        Me.GridLookUpEditSEGUROS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditSEGUROS.EnterMoveNextControl = True
        Me.GridLookUpEditSEGUROS.Location = New System.Drawing.Point(341, 86)
        Me.GridLookUpEditSEGUROS.Name = "GridLookUpEditSEGUROS"
        Me.GridLookUpEditSEGUROS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditSEGUROS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditSEGUROS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditSEGUROS.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditSEGUROS.Properties.View = Me.GridView1
        Me.GridLookUpEditSEGUROS.Size = New System.Drawing.Size(308, 20)
        Me.GridLookUpEditSEGUROS.TabIndex = 3
        Me.GridLookUpEditSEGUROS.Visible = False
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsFilter.AllowFilterEditor = False
        Me.GridView1.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView1.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridLookUpEditCLIENTES
        '
        Me.GridLookUpEditCLIENTES.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCLIENTES.EnterMoveNextControl = True
        Me.GridLookUpEditCLIENTES.Location = New System.Drawing.Point(341, 34)
        Me.GridLookUpEditCLIENTES.Name = "GridLookUpEditCLIENTES"
        Me.GridLookUpEditCLIENTES.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCLIENTES.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCLIENTES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditCLIENTES.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditCLIENTES.Properties.View = Me.GridView5
        Me.GridLookUpEditCLIENTES.Size = New System.Drawing.Size(308, 20)
        Me.GridLookUpEditCLIENTES.TabIndex = 1
        Me.GridLookUpEditCLIENTES.Visible = False
        '
        'GridView5
        '
        Me.GridView5.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsCustomization.AllowColumnMoving = False
        Me.GridView5.OptionsCustomization.AllowFilter = False
        Me.GridView5.OptionsCustomization.AllowGroup = False
        Me.GridView5.OptionsFilter.AllowFilterEditor = False
        Me.GridView5.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView5.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView5.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'txtEmailOtros2
        '
        Me.txtEmailOtros2.EnterMoveNextControl = True
        Me.txtEmailOtros2.Location = New System.Drawing.Point(341, 164)
        Me.txtEmailOtros2.Name = "txtEmailOtros2"
        Me.txtEmailOtros2.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtEmailOtros2.Properties.Appearance.Options.UseForeColor = True
        Me.txtEmailOtros2.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtEmailOtros2.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtEmailOtros2.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtEmailOtros2.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtEmailOtros2.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmailOtros2.Properties.Mask.EditMask = "[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}"
        Me.txtEmailOtros2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtEmailOtros2.Size = New System.Drawing.Size(307, 20)
        Me.txtEmailOtros2.TabIndex = 6
        Me.txtEmailOtros2.Visible = False
        '
        'txtEmailOtros
        '
        Me.txtEmailOtros.EnterMoveNextControl = True
        Me.txtEmailOtros.Location = New System.Drawing.Point(341, 138)
        Me.txtEmailOtros.Name = "txtEmailOtros"
        Me.txtEmailOtros.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtEmailOtros.Properties.Appearance.Options.UseForeColor = True
        Me.txtEmailOtros.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtEmailOtros.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtEmailOtros.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtEmailOtros.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtEmailOtros.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmailOtros.Properties.Mask.EditMask = "[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}"
        Me.txtEmailOtros.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtEmailOtros.Size = New System.Drawing.Size(307, 20)
        Me.txtEmailOtros.TabIndex = 5
        Me.txtEmailOtros.Visible = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(40, 141)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl3.TabIndex = 35
        Me.LabelControl3.Text = "Otros"
        '
        'lblSeguro
        '
        Me.lblSeguro.Location = New System.Drawing.Point(40, 89)
        Me.lblSeguro.Name = "lblSeguro"
        Me.lblSeguro.Size = New System.Drawing.Size(34, 13)
        Me.lblSeguro.TabIndex = 35
        Me.lblSeguro.Text = "Seguro"
        '
        'lblcntseguro
        '
        Me.lblcntseguro.Location = New System.Drawing.Point(233, 115)
        Me.lblcntseguro.Name = "lblcntseguro"
        Me.lblcntseguro.Size = New System.Drawing.Size(103, 13)
        Me.lblcntseguro.TabIndex = 35
        Me.lblcntseguro.Text = "Contactos del Seguro"
        Me.lblcntseguro.Visible = False
        '
        'lblcntcliente
        '
        Me.lblcntcliente.Location = New System.Drawing.Point(233, 63)
        Me.lblcntcliente.Name = "lblcntcliente"
        Me.lblcntcliente.Size = New System.Drawing.Size(102, 13)
        Me.lblcntcliente.TabIndex = 35
        Me.lblcntcliente.Text = "Contactos del Cliente"
        Me.lblcntcliente.Visible = False
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(39, 37)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(33, 13)
        Me.lblCliente.TabIndex = 35
        Me.lblCliente.Text = "Cliente"
        '
        'CheckEditSeguro
        '
        Me.CheckEditSeguro.Location = New System.Drawing.Point(12, 86)
        Me.CheckEditSeguro.Name = "CheckEditSeguro"
        Me.CheckEditSeguro.Properties.Caption = "CheckEdit3"
        Me.CheckEditSeguro.Size = New System.Drawing.Size(21, 19)
        Me.CheckEditSeguro.TabIndex = 4
        '
        'CheckEditOtros
        '
        Me.CheckEditOtros.Location = New System.Drawing.Point(13, 138)
        Me.CheckEditOtros.Name = "CheckEditOtros"
        Me.CheckEditOtros.Properties.Caption = "CheckEdit2"
        Me.CheckEditOtros.Size = New System.Drawing.Size(21, 19)
        Me.CheckEditOtros.TabIndex = 5
        '
        'CheckEditCliente
        '
        Me.CheckEditCliente.Location = New System.Drawing.Point(12, 34)
        Me.CheckEditCliente.Name = "CheckEditCliente"
        Me.CheckEditCliente.Properties.Caption = "CheckEdit1"
        Me.CheckEditCliente.Size = New System.Drawing.Size(21, 19)
        Me.CheckEditCliente.TabIndex = 3
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.btnAdjuntarArchivos)
        Me.GroupControl3.Controls.Add(Me.btnRefrescar)
        Me.GroupControl3.Controls.Add(Me.btnAbrirArchivos)
        Me.GroupControl3.Controls.Add(Me.btnFotos)
        Me.GroupControl3.Controls.Add(Me.RadioGroupTipoPresupuesto)
        Me.GroupControl3.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(668, 100)
        Me.GroupControl3.TabIndex = 0
        Me.GroupControl3.Text = "Seleccione Tipo de Presupuesto"
        '
        'btnAdjuntarArchivos
        '
        Me.btnAdjuntarArchivos.Image = CType(resources.GetObject("btnAdjuntarArchivos.Image"), System.Drawing.Image)
        Me.btnAdjuntarArchivos.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnAdjuntarArchivos.Location = New System.Drawing.Point(592, 63)
        Me.btnAdjuntarArchivos.Name = "btnAdjuntarArchivos"
        Me.btnAdjuntarArchivos.Size = New System.Drawing.Size(35, 22)
        Me.btnAdjuntarArchivos.TabIndex = 85
        Me.btnAdjuntarArchivos.ToolTipTitle = "Pasar Importes"
        '
        'btnRefrescar
        '
        Me.btnRefrescar.Image = CType(resources.GetObject("btnRefrescar.Image"), System.Drawing.Image)
        Me.btnRefrescar.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnRefrescar.Location = New System.Drawing.Point(625, 63)
        Me.btnRefrescar.Name = "btnRefrescar"
        Me.btnRefrescar.Size = New System.Drawing.Size(37, 22)
        Me.btnRefrescar.TabIndex = 84
        Me.btnRefrescar.ToolTipTitle = "Pasar Importes"
        '
        'btnAbrirArchivos
        '
        Me.btnAbrirArchivos.Image = CType(resources.GetObject("btnAbrirArchivos.Image"), System.Drawing.Image)
        Me.btnAbrirArchivos.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnAbrirArchivos.Location = New System.Drawing.Point(557, 63)
        Me.btnAbrirArchivos.Name = "btnAbrirArchivos"
        Me.btnAbrirArchivos.Size = New System.Drawing.Size(37, 22)
        Me.btnAbrirArchivos.TabIndex = 84
        Me.btnAbrirArchivos.ToolTipTitle = "Pasar Importes"
        '
        'btnFotos
        '
        Me.btnFotos.Image = CType(resources.GetObject("btnFotos.Image"), System.Drawing.Image)
        Me.btnFotos.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnFotos.Location = New System.Drawing.Point(557, 35)
        Me.btnFotos.Name = "btnFotos"
        Me.btnFotos.Size = New System.Drawing.Size(106, 22)
        Me.btnFotos.TabIndex = 83
        Me.btnFotos.Text = "Fotos"
        Me.btnFotos.ToolTipTitle = "Pasar Importes"
        '
        'RadioGroupTipoPresupuesto
        '
        Me.RadioGroupTipoPresupuesto.Dock = System.Windows.Forms.DockStyle.Left
        Me.RadioGroupTipoPresupuesto.Location = New System.Drawing.Point(2, 22)
        Me.RadioGroupTipoPresupuesto.Name = "RadioGroupTipoPresupuesto"
        Me.RadioGroupTipoPresupuesto.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Presupuesto Común"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Presupuesto sin Precios Unitarios")})
        Me.RadioGroupTipoPresupuesto.Size = New System.Drawing.Size(198, 76)
        Me.RadioGroupTipoPresupuesto.TabIndex = 1
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 436)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject1.Image = CType(resources.GetObject("SerializableAppearanceObject1.Image"), System.Drawing.Image)
        SerializableAppearanceObject1.Options.UseForeColor = True
        SerializableAppearanceObject1.Options.UseImage = True
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject2.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Enviar Emails y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(950, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.ListadoArchivos)
        Me.GroupControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupControl4.Location = New System.Drawing.Point(674, 0)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(276, 436)
        Me.GroupControl4.TabIndex = 87
        Me.GroupControl4.Text = "Adjuntos Disponibles (Marque lo que deseea enviar)"
        '
        'ListadoArchivos
        '
        Me.ListadoArchivos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListadoArchivos.Location = New System.Drawing.Point(2, 22)
        Me.ListadoArchivos.Name = "ListadoArchivos"
        Me.ListadoArchivos.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.ListadoArchivos.Size = New System.Drawing.Size(272, 412)
        Me.ListadoArchivos.TabIndex = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Multiselect = True
        '
        'EnviarEmailPresupuesto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(950, 476)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(956, 504)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(956, 504)
        Me.Name = "EnviarEmailPresupuesto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Enviar Email Presupuesto"
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtMensaje.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAsunto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtContactosSeguro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactosCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditSEGUROS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCLIENTES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailOtros2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailOtros.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditSeguro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditOtros.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.RadioGroupTipoPresupuesto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.ListadoArchivos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtMensaje As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtAsunto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridLookUpEditSEGUROS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLookUpEditCLIENTES As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtEmailOtros2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEmailOtros As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSeguro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCliente As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEditSeguro As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEditOtros As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEditCliente As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents RadioGroupTipoPresupuesto As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnFotos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAdjuntarArchivos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAbrirArchivos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ListadoArchivos As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnRefrescar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtContactosSeguro As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtContactosCliente As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblcntcliente As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblcntseguro As DevExpress.XtraEditors.LabelControl
End Class
