<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AvisoDebitoCredito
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AvisoDebitoCredito))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.txtEMPRESA = New DevExpress.XtraEditors.LabelControl
        Me.txtNroMOV = New DevExpress.XtraEditors.LabelControl
        Me.txtNroTalonario = New DevExpress.XtraEditors.LabelControl
        Me.lblEtiqueta = New DevExpress.XtraEditors.LabelControl
        Me.lblConIva = New DevExpress.XtraEditors.LabelControl
        Me.txtFecha = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaEnLetras = New DevExpress.XtraEditors.LabelControl
        Me.txtCUIT_EMPRESA = New DevExpress.XtraEditors.LabelControl
        Me.txtLETRA = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.txtFechaVencimiento = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtTE = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditENTIDADES = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtImporte = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtObservaciones = New DevExpress.XtraEditors.TextEdit
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.GridLookUpEditCC = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.txtFechaVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaVencimiento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditENTIDADES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtImporte.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.Tan
        Me.PanelControl1.Appearance.BorderColor = System.Drawing.Color.Black
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Appearance.Options.UseBorderColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.txtEMPRESA)
        Me.PanelControl1.Controls.Add(Me.txtNroMOV)
        Me.PanelControl1.Controls.Add(Me.txtNroTalonario)
        Me.PanelControl1.Controls.Add(Me.lblEtiqueta)
        Me.PanelControl1.Controls.Add(Me.lblConIva)
        Me.PanelControl1.Controls.Add(Me.txtFecha)
        Me.PanelControl1.Controls.Add(Me.txtFechaEnLetras)
        Me.PanelControl1.Controls.Add(Me.txtCUIT_EMPRESA)
        Me.PanelControl1.Controls.Add(Me.txtLETRA)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(651, 61)
        Me.PanelControl1.TabIndex = 6
        '
        'txtEMPRESA
        '
        Me.txtEMPRESA.Appearance.BackColor = System.Drawing.Color.Tan
        Me.txtEMPRESA.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEMPRESA.Location = New System.Drawing.Point(12, 12)
        Me.txtEMPRESA.Name = "txtEMPRESA"
        Me.txtEMPRESA.Size = New System.Drawing.Size(93, 18)
        Me.txtEMPRESA.TabIndex = 4
        Me.txtEMPRESA.Text = "txtEMPRESA"
        '
        'txtNroMOV
        '
        Me.txtNroMOV.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtNroMOV.Location = New System.Drawing.Point(559, 13)
        Me.txtNroMOV.Name = "txtNroMOV"
        Me.txtNroMOV.Size = New System.Drawing.Size(80, 18)
        Me.txtNroMOV.TabIndex = 3
        Me.txtNroMOV.Text = "99999999"
        '
        'txtNroTalonario
        '
        Me.txtNroTalonario.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtNroTalonario.Location = New System.Drawing.Point(513, 13)
        Me.txtNroTalonario.Name = "txtNroTalonario"
        Me.txtNroTalonario.Size = New System.Drawing.Size(40, 18)
        Me.txtNroTalonario.TabIndex = 3
        Me.txtNroTalonario.Text = "0001"
        '
        'lblEtiqueta
        '
        Me.lblEtiqueta.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblEtiqueta.Location = New System.Drawing.Point(368, 13)
        Me.lblEtiqueta.Name = "lblEtiqueta"
        Me.lblEtiqueta.Size = New System.Drawing.Size(111, 18)
        Me.lblEtiqueta.TabIndex = 3
        Me.lblEtiqueta.Text = "AVISO DEBITO"
        '
        'lblConIva
        '
        Me.lblConIva.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConIva.Location = New System.Drawing.Point(141, 37)
        Me.lblConIva.Name = "lblConIva"
        Me.lblConIva.Size = New System.Drawing.Size(126, 13)
        Me.lblConIva.TabIndex = 2
        Me.lblConIva.Text = "Responsable Inscripto"
        '
        'txtFecha
        '
        Me.txtFecha.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFecha.Location = New System.Drawing.Point(391, 37)
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(33, 13)
        Me.txtFecha.TabIndex = 1
        Me.txtFecha.Text = "Fecha"
        Me.txtFecha.Visible = False
        '
        'txtFechaEnLetras
        '
        Me.txtFechaEnLetras.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFechaEnLetras.Location = New System.Drawing.Point(476, 37)
        Me.txtFechaEnLetras.Name = "txtFechaEnLetras"
        Me.txtFechaEnLetras.Size = New System.Drawing.Size(95, 13)
        Me.txtFechaEnLetras.TabIndex = 1
        Me.txtFechaEnLetras.Text = "Fecha en letras..."
        '
        'txtCUIT_EMPRESA
        '
        Me.txtCUIT_EMPRESA.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCUIT_EMPRESA.Location = New System.Drawing.Point(12, 37)
        Me.txtCUIT_EMPRESA.Name = "txtCUIT_EMPRESA"
        Me.txtCUIT_EMPRESA.Size = New System.Drawing.Size(83, 13)
        Me.txtCUIT_EMPRESA.TabIndex = 1
        Me.txtCUIT_EMPRESA.Text = "Cuit Empresa..."
        '
        'txtLETRA
        '
        Me.txtLETRA.Appearance.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLETRA.Location = New System.Drawing.Point(317, 5)
        Me.txtLETRA.Name = "txtLETRA"
        Me.txtLETRA.Size = New System.Drawing.Size(18, 33)
        Me.txtLETRA.TabIndex = 3
        Me.txtLETRA.Text = "X"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.PanelControl2.Controls.Add(Me.GridLookUpEditCC)
        Me.PanelControl2.Controls.Add(Me.LabelControl3)
        Me.PanelControl2.Controls.Add(Me.txtFechaVencimiento)
        Me.PanelControl2.Controls.Add(Me.LabelControl5)
        Me.PanelControl2.Controls.Add(Me.txtTE)
        Me.PanelControl2.Controls.Add(Me.LabelControl13)
        Me.PanelControl2.Controls.Add(Me.GridLookUpEditENTIDADES)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 61)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(651, 86)
        Me.PanelControl2.TabIndex = 7
        Me.PanelControl2.UseDisabledStatePainter = False
        '
        'txtFechaVencimiento
        '
        Me.txtFechaVencimiento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFechaVencimiento.EditValue = Nothing
        Me.txtFechaVencimiento.EnterMoveNextControl = True
        Me.txtFechaVencimiento.Location = New System.Drawing.Point(545, 6)
        Me.txtFechaVencimiento.Name = "txtFechaVencimiento"
        Me.txtFechaVencimiento.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaVencimiento.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaVencimiento.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaVencimiento.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaVencimiento.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaVencimiento.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaVencimiento.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaVencimiento.TabIndex = 73
        '
        'LabelControl5
        '
        Me.LabelControl5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl5.Location = New System.Drawing.Point(483, 9)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl5.TabIndex = 74
        Me.LabelControl5.Text = "Venc.Comp."
        '
        'txtTE
        '
        Me.txtTE.Enabled = False
        Me.txtTE.Location = New System.Drawing.Point(124, 6)
        Me.txtTE.Name = "txtTE"
        Me.txtTE.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTE.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtTE.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtTE.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTE.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.txtTE.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtTE.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTE.Properties.Items.AddRange(New Object() {"Cliente", "Proveedor"})
        Me.txtTE.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtTE.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtTE.Size = New System.Drawing.Size(118, 20)
        Me.txtTE.TabIndex = 0
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl13.Location = New System.Drawing.Point(12, 9)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl13.TabIndex = 41
        Me.LabelControl13.Text = "Entidad Tipo"
        '
        'GridLookUpEditENTIDADES
        '
        Me.GridLookUpEditENTIDADES.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditENTIDADES.EnterMoveNextControl = True
        Me.GridLookUpEditENTIDADES.Location = New System.Drawing.Point(124, 57)
        Me.GridLookUpEditENTIDADES.Name = "GridLookUpEditENTIDADES"
        Me.GridLookUpEditENTIDADES.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridLookUpEditENTIDADES.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditENTIDADES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditENTIDADES.Properties.ImmediatePopup = True
        Me.GridLookUpEditENTIDADES.Properties.PopupFormSize = New System.Drawing.Size(339, 400)
        Me.GridLookUpEditENTIDADES.Properties.View = Me.GridView4
        Me.GridLookUpEditENTIDADES.Size = New System.Drawing.Size(515, 20)
        Me.GridLookUpEditENTIDADES.TabIndex = 2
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
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Location = New System.Drawing.Point(12, 60)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl6.TabIndex = 2
        Me.LabelControl6.Text = "Entidad"
        '
        'txtImporte
        '
        Me.txtImporte.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtImporte.Location = New System.Drawing.Point(124, 153)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtImporte.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtImporte.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtImporte.Properties.Appearance.Options.UseBackColor = True
        Me.txtImporte.Properties.Appearance.Options.UseFont = True
        Me.txtImporte.Properties.Appearance.Options.UseForeColor = True
        Me.txtImporte.Properties.DisplayFormat.FormatString = "n2"
        Me.txtImporte.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtImporte.Properties.Mask.EditMask = "n2"
        Me.txtImporte.Properties.MaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtImporte.Size = New System.Drawing.Size(118, 20)
        Me.txtImporte.TabIndex = 3
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Location = New System.Drawing.Point(12, 156)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl7.TabIndex = 31
        Me.LabelControl7.Text = "Importe"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(12, 182)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl1.TabIndex = 31
        Me.LabelControl1.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.EnterMoveNextControl = True
        Me.txtObservaciones.Location = New System.Drawing.Point(124, 179)
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtObservaciones.Properties.Appearance.Options.UseForeColor = True
        Me.txtObservaciones.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtObservaciones.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtObservaciones.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtObservaciones.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtObservaciones.Properties.MaxLength = 100
        Me.txtObservaciones.Size = New System.Drawing.Size(515, 20)
        Me.txtObservaciones.TabIndex = 4
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 211)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Confirmar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(651, 40)
        Me.BOTONERA.TabIndex = 5
        '
        'GridLookUpEditCC
        '
        Me.GridLookUpEditCC.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCC.EnterMoveNextControl = True
        Me.GridLookUpEditCC.Location = New System.Drawing.Point(124, 32)
        Me.GridLookUpEditCC.Name = "GridLookUpEditCC"
        Me.GridLookUpEditCC.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditCC.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditCC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditCC.Properties.PopupFormSize = New System.Drawing.Size(262, 250)
        Me.GridLookUpEditCC.Properties.View = Me.GridView2
        Me.GridLookUpEditCC.Size = New System.Drawing.Size(355, 20)
        Me.GridLookUpEditCC.TabIndex = 1
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsCustomization.AllowColumnMoving = False
        Me.GridView2.OptionsCustomization.AllowFilter = False
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(12, 35)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl3.TabIndex = 91
        Me.LabelControl3.Text = "Centro de Costo"
        '
        'AvisoDebitoCredito
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(651, 251)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.txtObservaciones)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.txtImporte)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(657, 279)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(657, 279)
        Me.Name = "AvisoDebitoCredito"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aviso Débito-Crédito"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.txtFechaVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaVencimiento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditENTIDADES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImporte.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtEMPRESA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroMOV As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroTalonario As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEtiqueta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblConIva As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFecha As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaEnLetras As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCUIT_EMPRESA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLETRA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtTE As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditENTIDADES As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtImporte As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtObservaciones As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtFechaVencimiento As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditCC As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
End Class
