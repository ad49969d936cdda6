Partial Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentAccionesAjustes()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Presupuestos))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        '
        'BOTONERA
        '
        Me.BOTONERA.Location = New System.Drawing.Point(2, 236)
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
        SerializableAppearanceObject3.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject3.Options.UseForeColor = True
        SerializableAppearanceObject4.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject4.Options.UseForeColor = True
        SerializableAppearanceObject5.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject5.Image = CType(resources.GetObject("SerializableAppearanceObject5.Image"), System.Drawing.Image)
        SerializableAppearanceObject5.Options.UseForeColor = True
        SerializableAppearanceObject5.Options.UseImage = True
        SerializableAppearanceObject6.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject6.Options.UseForeColor = True
        SerializableAppearanceObject7.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject7.Options.UseForeColor = True
        SerializableAppearanceObject8.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject8.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Cerrar Presupuesto", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Anular Presupuesto", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons3"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Enviar Email", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons4"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Reabrir Presupuesto", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons5"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Imprimir Presupuesto", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons6"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Guardar", -1, True, False, True, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons7"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject8, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(1018, 40)
        Me.BOTONERA.TabIndex = 93
        '
        'GroupControlPAÑOS
        '
        Me.GroupControlPAÑOS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControlPAÑOS.Controls.Add(Me.LabelControl13)
        Me.GroupControlPAÑOS.Controls.Add(Me.txtNroPaños)
        Me.GroupControlPAÑOS.Controls.Add(Me.txtDiasTaltedex)
        Me.GroupControlPAÑOS.Controls.Add(Me.LabelControl30)
        Me.GroupControlPAÑOS.Location = New System.Drawing.Point(722, 2)
        Me.GroupControlPAÑOS.Name = "GroupControlPAÑOS"
        Me.GroupControlPAÑOS.Size = New System.Drawing.Size(92, 232)
        Me.GroupControlPAÑOS.TabIndex = 88
        Me.GroupControlPAÑOS.Text = "Indicadores"
        Me.GroupControlPAÑOS.Visible = False
        '
        'GroupControlACCIONES
        '
        Me.GroupControlACCIONES.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControlACCIONES.Controls.Add(Me.btnAvisoDebitoVer)
        Me.GroupControlACCIONES.Controls.Add(Me.btnAvisoDebito)
        Me.GroupControlACCIONES.Controls.Add(Me.btnAjustarRepuestos)
        Me.GroupControlACCIONES.Controls.Add(Me.btnProforma)
        Me.GroupControlACCIONES.Controls.Add(Me.GroupControlAJUSTES)
        Me.GroupControlACCIONES.Controls.Add(Me.txtPlazoEntrega)
        Me.GroupControlACCIONES.Controls.Add(Me.LabelControl31)
        Me.GroupControlACCIONES.Controls.Add(Me.btnSegTelefonico)
        Me.GroupControlACCIONES.Controls.Add(Me.btnSucesos)
        Me.GroupControlACCIONES.Controls.Add(Me.txtRepuestosCargoSeguro)
        Me.GroupControlACCIONES.Controls.Add(Me.btnPasAjustes)
        Me.GroupControlACCIONES.Controls.Add(Me.btnGenerarRemito)
        Me.GroupControlACCIONES.Controls.Add(Me.btnVerFacturas)
        Me.GroupControlACCIONES.Controls.Add(Me.btnGenerarFactura)
        Me.GroupControlACCIONES.Controls.Add(Me.btnGenerarOT)
        Me.GroupControlACCIONES.Controls.Add(Me.btnDuplPre)
        Me.GroupControlACCIONES.Location = New System.Drawing.Point(449, 2)
        Me.GroupControlACCIONES.Name = "GroupControlACCIONES"
        Me.GroupControlACCIONES.Size = New System.Drawing.Size(267, 232)
        Me.GroupControlACCIONES.TabIndex = 41
        Me.GroupControlACCIONES.Text = "Acciones"
        Me.GroupControlACCIONES.Visible = False
        '
        'btnAvisoDebitoVer
        '
        Me.btnAvisoDebitoVer.Image = CType(resources.GetObject("btnAvisoDebitoVer.Image"), System.Drawing.Image)
        Me.btnAvisoDebitoVer.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnAvisoDebitoVer.Location = New System.Drawing.Point(230, 79)
        Me.btnAvisoDebitoVer.Name = "btnAvisoDebitoVer"
        Me.btnAvisoDebitoVer.Size = New System.Drawing.Size(30, 22)
        Me.btnAvisoDebitoVer.TabIndex = 89
        '
        'btnAvisoDebito
        '
        Me.btnAvisoDebito.Image = CType(resources.GetObject("btnAvisoDebito.Image"), System.Drawing.Image)
        Me.btnAvisoDebito.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnAvisoDebito.Location = New System.Drawing.Point(135, 79)
        Me.btnAvisoDebito.Name = "btnAvisoDebito"
        Me.btnAvisoDebito.Size = New System.Drawing.Size(89, 22)
        Me.btnAvisoDebito.TabIndex = 88
        Me.btnAvisoDebito.Text = "Aviso Deb"
        '
        'btnAjustarRepuestos
        '
        Me.btnAjustarRepuestos.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnAjustarRepuestos.Appearance.Options.UseBackColor = True
        Me.btnAjustarRepuestos.Image = CType(resources.GetObject("btnAjustarRepuestos.Image"), System.Drawing.Image)
        Me.btnAjustarRepuestos.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnAjustarRepuestos.Location = New System.Drawing.Point(135, 27)
        Me.btnAjustarRepuestos.Name = "btnAjustarRepuestos"
        Me.btnAjustarRepuestos.Size = New System.Drawing.Size(127, 22)
        Me.btnAjustarRepuestos.TabIndex = 46
        Me.btnAjustarRepuestos.Text = "Ajustar Repuestos"
        '
        'btnProforma
        '
        Me.btnProforma.Image = CType(resources.GetObject("btnProforma.Image"), System.Drawing.Image)
        Me.btnProforma.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnProforma.Location = New System.Drawing.Point(12, 186)
        Me.btnProforma.Name = "btnProforma"
        Me.btnProforma.Size = New System.Drawing.Size(117, 22)
        Me.btnProforma.TabIndex = 45
        Me.btnProforma.Text = "Generar Proforma"
        '
        'GroupControlAJUSTES
        '
        Me.GroupControlAJUSTES.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupControlAJUSTES.Appearance.BackColor = System.Drawing.Color.Silver
        Me.GroupControlAJUSTES.Appearance.Options.UseBackColor = True
        Me.GroupControlAJUSTES.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControlAJUSTES.Controls.Add(Me.btnPreTomar)
        Me.GroupControlAJUSTES.Controls.Add(Me.txtCotMoneda)
        Me.GroupControlAJUSTES.Controls.Add(Me.btnImprimirPreAjustado)
        Me.GroupControlAJUSTES.Controls.Add(Me.btnDelAjustes)
        Me.GroupControlAJUSTES.Controls.Add(Me.txtSubS_Aust)
        Me.GroupControlAJUSTES.Controls.Add(Me.txtSubO_Aust)
        Me.GroupControlAJUSTES.Controls.Add(Me.txtPorcS)
        Me.GroupControlAJUSTES.Controls.Add(Me.txtPorcO)
        Me.GroupControlAJUSTES.Controls.Add(Me.txtSubM_Aust)
        Me.GroupControlAJUSTES.Controls.Add(Me.LabelControl10)
        Me.GroupControlAJUSTES.Controls.Add(Me.txtPorcM)
        Me.GroupControlAJUSTES.Controls.Add(Me.LabelControl20)
        Me.GroupControlAJUSTES.Controls.Add(Me.txtSubC_Aust)
        Me.GroupControlAJUSTES.Controls.Add(Me.txtPorcC)
        Me.GroupControlAJUSTES.Controls.Add(Me.LabelControl19)
        Me.GroupControlAJUSTES.Controls.Add(Me.txtSubR_Aust)
        Me.GroupControlAJUSTES.Controls.Add(Me.txtPorcR)
        Me.GroupControlAJUSTES.Controls.Add(Me.LabelControl16)
        Me.GroupControlAJUSTES.Controls.Add(Me.LabelControl15)
        Me.GroupControlAJUSTES.Controls.Add(Me.txtTotalAjustado)
        Me.GroupControlAJUSTES.Controls.Add(Me.LabelControl6)
        Me.GroupControlAJUSTES.Location = New System.Drawing.Point(230, 200)
        Me.GroupControlAJUSTES.Name = "GroupControlAJUSTES"
        Me.GroupControlAJUSTES.Size = New System.Drawing.Size(354, 204)
        Me.GroupControlAJUSTES.TabIndex = 40
        Me.GroupControlAJUSTES.Text = "Presupuesto Ajustado"
        Me.GroupControlAJUSTES.Visible = False
        '
        'btnPreTomar
        '
        Me.btnPreTomar.Image = CType(resources.GetObject("btnPreTomar.Image"), System.Drawing.Image)
        Me.btnPreTomar.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPreTomar.Location = New System.Drawing.Point(11, 174)
        Me.btnPreTomar.Name = "btnPreTomar"
        Me.btnPreTomar.Size = New System.Drawing.Size(36, 20)
        Me.btnPreTomar.TabIndex = 45
        Me.btnPreTomar.ToolTipTitle = "Pasar Importes"
        '
        'txtCotMoneda
        '
        Me.txtCotMoneda.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtCotMoneda.Location = New System.Drawing.Point(-65, 124)
        Me.txtCotMoneda.Name = "txtCotMoneda"
        Me.txtCotMoneda.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCotMoneda.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCotMoneda.Properties.Appearance.Options.UseBackColor = True
        Me.txtCotMoneda.Properties.Appearance.Options.UseForeColor = True
        Me.txtCotMoneda.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCotMoneda.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCotMoneda.Properties.DisplayFormat.FormatString = "n2"
        Me.txtCotMoneda.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtCotMoneda.Properties.Mask.EditMask = "n2"
        Me.txtCotMoneda.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtCotMoneda.Size = New System.Drawing.Size(79, 20)
        Me.txtCotMoneda.TabIndex = 11
        '
        'btnImprimirPreAjustado
        '
        Me.btnImprimirPreAjustado.Image = CType(resources.GetObject("btnImprimirPreAjustado.Image"), System.Drawing.Image)
        Me.btnImprimirPreAjustado.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnImprimirPreAjustado.Location = New System.Drawing.Point(94, 175)
        Me.btnImprimirPreAjustado.Name = "btnImprimirPreAjustado"
        Me.btnImprimirPreAjustado.Size = New System.Drawing.Size(36, 20)
        Me.btnImprimirPreAjustado.TabIndex = 47
        Me.btnImprimirPreAjustado.ToolTipTitle = "Pasar Importes"
        '
        'btnDelAjustes
        '
        Me.btnDelAjustes.Image = CType(resources.GetObject("btnDelAjustes.Image"), System.Drawing.Image)
        Me.btnDelAjustes.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDelAjustes.Location = New System.Drawing.Point(52, 174)
        Me.btnDelAjustes.Name = "btnDelAjustes"
        Me.btnDelAjustes.Size = New System.Drawing.Size(36, 20)
        Me.btnDelAjustes.TabIndex = 46
        Me.btnDelAjustes.ToolTipTitle = "Pasar Importes"
        '
        'txtSubS_Aust
        '
        Me.txtSubS_Aust.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtSubS_Aust.Location = New System.Drawing.Point(267, 106)
        Me.txtSubS_Aust.Name = "txtSubS_Aust"
        Me.txtSubS_Aust.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSubS_Aust.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtSubS_Aust.Properties.Appearance.Options.UseBackColor = True
        Me.txtSubS_Aust.Properties.Appearance.Options.UseForeColor = True
        Me.txtSubS_Aust.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtSubS_Aust.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSubS_Aust.Properties.DisplayFormat.FormatString = "n2"
        Me.txtSubS_Aust.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtSubS_Aust.Properties.Mask.EditMask = "n2"
        Me.txtSubS_Aust.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtSubS_Aust.Size = New System.Drawing.Size(79, 20)
        Me.txtSubS_Aust.TabIndex = 44
        '
        'txtSubO_Aust
        '
        Me.txtSubO_Aust.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtSubO_Aust.Location = New System.Drawing.Point(267, 132)
        Me.txtSubO_Aust.Name = "txtSubO_Aust"
        Me.txtSubO_Aust.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSubO_Aust.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtSubO_Aust.Properties.Appearance.Options.UseBackColor = True
        Me.txtSubO_Aust.Properties.Appearance.Options.UseForeColor = True
        Me.txtSubO_Aust.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtSubO_Aust.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSubO_Aust.Properties.DisplayFormat.FormatString = "n2"
        Me.txtSubO_Aust.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtSubO_Aust.Properties.Mask.EditMask = "n2"
        Me.txtSubO_Aust.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtSubO_Aust.Size = New System.Drawing.Size(79, 20)
        Me.txtSubO_Aust.TabIndex = 44
        '
        'txtPorcS
        '
        Me.txtPorcS.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPorcS.Location = New System.Drawing.Point(203, 106)
        Me.txtPorcS.Name = "txtPorcS"
        Me.txtPorcS.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPorcS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPorcS.Properties.Appearance.Options.UseBackColor = True
        Me.txtPorcS.Properties.Appearance.Options.UseForeColor = True
        Me.txtPorcS.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPorcS.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPorcS.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtPorcS.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtPorcS.Properties.DisplayFormat.FormatString = "n2"
        Me.txtPorcS.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPorcS.Properties.Mask.EditMask = "n2"
        Me.txtPorcS.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtPorcS.Size = New System.Drawing.Size(58, 20)
        Me.txtPorcS.TabIndex = 43
        '
        'txtPorcO
        '
        Me.txtPorcO.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPorcO.Location = New System.Drawing.Point(203, 132)
        Me.txtPorcO.Name = "txtPorcO"
        Me.txtPorcO.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPorcO.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPorcO.Properties.Appearance.Options.UseBackColor = True
        Me.txtPorcO.Properties.Appearance.Options.UseForeColor = True
        Me.txtPorcO.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPorcO.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPorcO.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtPorcO.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtPorcO.Properties.DisplayFormat.FormatString = "n2"
        Me.txtPorcO.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPorcO.Properties.Mask.EditMask = "n2"
        Me.txtPorcO.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtPorcO.Size = New System.Drawing.Size(58, 20)
        Me.txtPorcO.TabIndex = 43
        '
        'txtSubM_Aust
        '
        Me.txtSubM_Aust.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtSubM_Aust.Location = New System.Drawing.Point(267, 80)
        Me.txtSubM_Aust.Name = "txtSubM_Aust"
        Me.txtSubM_Aust.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSubM_Aust.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtSubM_Aust.Properties.Appearance.Options.UseBackColor = True
        Me.txtSubM_Aust.Properties.Appearance.Options.UseForeColor = True
        Me.txtSubM_Aust.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtSubM_Aust.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSubM_Aust.Properties.DisplayFormat.FormatString = "n2"
        Me.txtSubM_Aust.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtSubM_Aust.Properties.Mask.EditMask = "n2"
        Me.txtSubM_Aust.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtSubM_Aust.Size = New System.Drawing.Size(79, 20)
        Me.txtSubM_Aust.TabIndex = 42
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(9, 87)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl10.TabIndex = 36
        Me.LabelControl10.Text = "S - Servicios"
        '
        'txtPorcM
        '
        Me.txtPorcM.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPorcM.Location = New System.Drawing.Point(203, 80)
        Me.txtPorcM.Name = "txtPorcM"
        Me.txtPorcM.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPorcM.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPorcM.Properties.Appearance.Options.UseBackColor = True
        Me.txtPorcM.Properties.Appearance.Options.UseForeColor = True
        Me.txtPorcM.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPorcM.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPorcM.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtPorcM.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtPorcM.Properties.DisplayFormat.FormatString = "n2"
        Me.txtPorcM.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPorcM.Properties.Mask.EditMask = "n2"
        Me.txtPorcM.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtPorcM.Size = New System.Drawing.Size(58, 20)
        Me.txtPorcM.TabIndex = 41
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(9, 113)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl20.TabIndex = 36
        Me.LabelControl20.Text = "O - Otros"
        '
        'txtSubC_Aust
        '
        Me.txtSubC_Aust.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtSubC_Aust.Location = New System.Drawing.Point(267, 54)
        Me.txtSubC_Aust.Name = "txtSubC_Aust"
        Me.txtSubC_Aust.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSubC_Aust.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtSubC_Aust.Properties.Appearance.Options.UseBackColor = True
        Me.txtSubC_Aust.Properties.Appearance.Options.UseForeColor = True
        Me.txtSubC_Aust.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtSubC_Aust.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSubC_Aust.Properties.DisplayFormat.FormatString = "n2"
        Me.txtSubC_Aust.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtSubC_Aust.Properties.Mask.EditMask = "n2"
        Me.txtSubC_Aust.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtSubC_Aust.Size = New System.Drawing.Size(79, 20)
        Me.txtSubC_Aust.TabIndex = 40
        '
        'txtPorcC
        '
        Me.txtPorcC.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPorcC.Location = New System.Drawing.Point(203, 54)
        Me.txtPorcC.Name = "txtPorcC"
        Me.txtPorcC.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPorcC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPorcC.Properties.Appearance.Options.UseBackColor = True
        Me.txtPorcC.Properties.Appearance.Options.UseForeColor = True
        Me.txtPorcC.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPorcC.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPorcC.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtPorcC.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtPorcC.Properties.DisplayFormat.FormatString = "n2"
        Me.txtPorcC.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPorcC.Properties.Mask.EditMask = "n2"
        Me.txtPorcC.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtPorcC.Size = New System.Drawing.Size(58, 20)
        Me.txtPorcC.TabIndex = 39
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(9, 61)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(128, 13)
        Me.LabelControl19.TabIndex = 36
        Me.LabelControl19.Text = "M - Mecánica y Electricidad"
        '
        'txtSubR_Aust
        '
        Me.txtSubR_Aust.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtSubR_Aust.Location = New System.Drawing.Point(267, 28)
        Me.txtSubR_Aust.Name = "txtSubR_Aust"
        Me.txtSubR_Aust.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSubR_Aust.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtSubR_Aust.Properties.Appearance.Options.UseBackColor = True
        Me.txtSubR_Aust.Properties.Appearance.Options.UseForeColor = True
        Me.txtSubR_Aust.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtSubR_Aust.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSubR_Aust.Properties.DisplayFormat.FormatString = "n2"
        Me.txtSubR_Aust.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtSubR_Aust.Properties.Mask.EditMask = "n2"
        Me.txtSubR_Aust.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtSubR_Aust.Size = New System.Drawing.Size(79, 20)
        Me.txtSubR_Aust.TabIndex = 38
        '
        'txtPorcR
        '
        Me.txtPorcR.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPorcR.Location = New System.Drawing.Point(203, 28)
        Me.txtPorcR.Name = "txtPorcR"
        Me.txtPorcR.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPorcR.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPorcR.Properties.Appearance.Options.UseBackColor = True
        Me.txtPorcR.Properties.Appearance.Options.UseForeColor = True
        Me.txtPorcR.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPorcR.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPorcR.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtPorcR.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtPorcR.Properties.DisplayFormat.FormatString = "n2"
        Me.txtPorcR.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPorcR.Properties.Mask.EditMask = "n2"
        Me.txtPorcR.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtPorcR.Size = New System.Drawing.Size(58, 20)
        Me.txtPorcR.TabIndex = 37
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(9, 9)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(147, 13)
        Me.LabelControl16.TabIndex = 36
        Me.LabelControl16.Text = "R - MO y Pintura BC Horneable"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(9, 35)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl15.TabIndex = 36
        Me.LabelControl15.Text = "C - Repuestos"
        '
        'txtTotalAjustado
        '
        Me.txtTotalAjustado.EditValue = ""
        Me.txtTotalAjustado.Enabled = False
        Me.txtTotalAjustado.Location = New System.Drawing.Point(267, 174)
        Me.txtTotalAjustado.Name = "txtTotalAjustado"
        Me.txtTotalAjustado.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTotalAjustado.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalAjustado.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTotalAjustado.Properties.Appearance.Options.UseBackColor = True
        Me.txtTotalAjustado.Properties.Appearance.Options.UseFont = True
        Me.txtTotalAjustado.Properties.Appearance.Options.UseForeColor = True
        Me.txtTotalAjustado.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTotalAjustado.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtTotalAjustado.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAjustado.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtTotalAjustado.Properties.DisplayFormat.FormatString = "n2"
        Me.txtTotalAjustado.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtTotalAjustado.Properties.Mask.EditMask = "n2"
        Me.txtTotalAjustado.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTotalAjustado.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTotalAjustado.Size = New System.Drawing.Size(79, 20)
        Me.txtTotalAjustado.TabIndex = 29
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Location = New System.Drawing.Point(150, 155)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(109, 13)
        Me.LabelControl6.TabIndex = 28
        Me.LabelControl6.Text = "TOTAL AJUSTADO $"
        '
        'txtPlazoEntrega
        '
        Me.txtPlazoEntrega.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPlazoEntrega.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPlazoEntrega.Location = New System.Drawing.Point(207, 208)
        Me.txtPlazoEntrega.Name = "txtPlazoEntrega"
        Me.txtPlazoEntrega.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPlazoEntrega.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtPlazoEntrega.Properties.Appearance.Options.UseBackColor = True
        Me.txtPlazoEntrega.Properties.Appearance.Options.UseFont = True
        Me.txtPlazoEntrega.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPlazoEntrega.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPlazoEntrega.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtPlazoEntrega.Properties.MaxLength = 2
        Me.txtPlazoEntrega.Properties.MaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtPlazoEntrega.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPlazoEntrega.Size = New System.Drawing.Size(44, 20)
        Me.txtPlazoEntrega.TabIndex = 87
        '
        'LabelControl31
        '
        Me.LabelControl31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl31.Location = New System.Drawing.Point(135, 209)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl31.TabIndex = 85
        Me.LabelControl31.Text = "Plazo Entrega"
        '
        'btnSegTelefonico
        '
        Me.btnSegTelefonico.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSegTelefonico.Appearance.Options.UseBackColor = True
        Me.btnSegTelefonico.Enabled = False
        Me.btnSegTelefonico.Image = CType(resources.GetObject("btnSegTelefonico.Image"), System.Drawing.Image)
        Me.btnSegTelefonico.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnSegTelefonico.Location = New System.Drawing.Point(12, 207)
        Me.btnSegTelefonico.Name = "btnSegTelefonico"
        Me.btnSegTelefonico.Size = New System.Drawing.Size(117, 22)
        Me.btnSegTelefonico.TabIndex = 44
        Me.btnSegTelefonico.Text = "Seg.Telefónico"
        Me.btnSegTelefonico.Visible = False
        '
        'txtRepuestosCargoSeguro
        '
        Me.txtRepuestosCargoSeguro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtRepuestosCargoSeguro.Location = New System.Drawing.Point(133, 180)
        Me.txtRepuestosCargoSeguro.Name = "txtRepuestosCargoSeguro"
        Me.txtRepuestosCargoSeguro.Properties.Caption = "Rep.  a cargo del Seg."
        Me.txtRepuestosCargoSeguro.Size = New System.Drawing.Size(127, 19)
        Me.txtRepuestosCargoSeguro.TabIndex = 44
        '
        'btnPasAjustes
        '
        Me.btnPasAjustes.Image = CType(resources.GetObject("btnPasAjustes.Image"), System.Drawing.Image)
        Me.btnPasAjustes.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPasAjustes.Location = New System.Drawing.Point(100, 0)
        Me.btnPasAjustes.Name = "btnPasAjustes"
        Me.btnPasAjustes.Size = New System.Drawing.Size(36, 20)
        Me.btnPasAjustes.TabIndex = 41
        Me.btnPasAjustes.ToolTipTitle = "Pasar Importes"
        Me.btnPasAjustes.Visible = False
        '
        'btnGenerarRemito
        '
        Me.btnGenerarRemito.Image = CType(resources.GetObject("btnGenerarRemito.Image"), System.Drawing.Image)
        Me.btnGenerarRemito.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnGenerarRemito.Location = New System.Drawing.Point(12, 132)
    End Sub

End Class
