<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParametrizacionAFIP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParametrizacionAFIP))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPuntoVenta = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCRT = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtKEY = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCUIT = New DevExpress.XtraEditors.TextEdit()
        Me.txtVencimiento = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPFX = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.txtPuntoVenta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCRT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKEY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCUIT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVencimiento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPFX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Location = New System.Drawing.Point(12, 54)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(99, 13)
        Me.LabelControl4.TabIndex = 25
        Me.LabelControl4.Text = "Certificado (.CRT)"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(12, 88)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(113, 13)
        Me.LabelControl1.TabIndex = 25
        Me.LabelControl1.Text = "Clave Privada (.KEY)"
        '
        'txtPuntoVenta
        '
        Me.txtPuntoVenta.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPuntoVenta.Location = New System.Drawing.Point(131, 167)
        Me.txtPuntoVenta.Name = "txtPuntoVenta"
        Me.txtPuntoVenta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtPuntoVenta.Properties.Appearance.Options.UseFont = True
        Me.txtPuntoVenta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPuntoVenta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPuntoVenta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtPuntoVenta.Properties.Mask.EditMask = "N0"
        Me.txtPuntoVenta.Properties.MaxLength = 2
        Me.txtPuntoVenta.Properties.MaxValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.txtPuntoVenta.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPuntoVenta.Size = New System.Drawing.Size(73, 20)
        Me.txtPuntoVenta.TabIndex = 3
        Me.txtPuntoVenta.Visible = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Location = New System.Drawing.Point(12, 170)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(86, 13)
        Me.LabelControl2.TabIndex = 25
        Me.LabelControl2.Text = "Punto de Venta"
        Me.LabelControl2.Visible = False
        '
        'txtCRT
        '
        Me.txtCRT.EditValue = ""
        Me.txtCRT.Location = New System.Drawing.Point(131, 51)
        Me.txtCRT.Name = "txtCRT"
        Me.txtCRT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtCRT.Size = New System.Drawing.Size(509, 20)
        Me.txtCRT.TabIndex = 1
        '
        'txtKEY
        '
        Me.txtKEY.EditValue = ""
        Me.txtKEY.Location = New System.Drawing.Point(131, 85)
        Me.txtKEY.Name = "txtKEY"
        Me.txtKEY.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtKEY.Size = New System.Drawing.Size(509, 20)
        Me.txtKEY.TabIndex = 2
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Location = New System.Drawing.Point(12, 22)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl3.TabIndex = 25
        Me.LabelControl3.Text = "C.U.I.T. Empresa"
        '
        'txtCUIT
        '
        Me.txtCUIT.EnterMoveNextControl = True
        Me.txtCUIT.Location = New System.Drawing.Point(131, 19)
        Me.txtCUIT.Name = "txtCUIT"
        Me.txtCUIT.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCUIT.Properties.Appearance.Options.UseForeColor = True
        Me.txtCUIT.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCUIT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCUIT.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCUIT.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtCUIT.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCUIT.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCUIT.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCUIT.Properties.Mask.EditMask = "[0-9][0-9]-[0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9]-[0-9]"
        Me.txtCUIT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtCUIT.Size = New System.Drawing.Size(161, 20)
        Me.txtCUIT.TabIndex = 0
        '
        'txtVencimiento
        '
        Me.txtVencimiento.EditValue = Nothing
        Me.txtVencimiento.EnterMoveNextControl = True
        Me.txtVencimiento.Location = New System.Drawing.Point(551, 167)
        Me.txtVencimiento.Name = "txtVencimiento"
        Me.txtVencimiento.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVencimiento.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVencimiento.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtVencimiento.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtVencimiento.Size = New System.Drawing.Size(94, 20)
        Me.txtVencimiento.TabIndex = 4
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Location = New System.Drawing.Point(291, 170)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(254, 13)
        Me.LabelControl5.TabIndex = 27
        Me.LabelControl5.Text = "Fecha Próximo Vencimiento Certificado ARCA"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 217)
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
        SerializableAppearanceObject3.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject3.Image = CType(resources.GetObject("SerializableAppearanceObject3.Image"), System.Drawing.Image)
        SerializableAppearanceObject3.Options.UseForeColor = True
        SerializableAppearanceObject3.Options.UseImage = True
        SerializableAppearanceObject4.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject4.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Generar PFX", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Probar Conexión", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons3"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(652, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Location = New System.Drawing.Point(12, 125)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(97, 13)
        Me.LabelControl6.TabIndex = 88
        Me.LabelControl6.Text = "Certificado (.PFX)"
        '
        'txtPFX
        '
        Me.txtPFX.EditValue = ""
        Me.txtPFX.Location = New System.Drawing.Point(131, 122)
        Me.txtPFX.Name = "txtPFX"
        Me.txtPFX.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtPFX.Size = New System.Drawing.Size(509, 20)
        Me.txtPFX.TabIndex = 87
        '
        'ParametrizacionAFIP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(652, 257)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.txtPFX)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.txtVencimiento)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.txtCUIT)
        Me.Controls.Add(Me.txtKEY)
        Me.Controls.Add(Me.txtCRT)
        Me.Controls.Add(Me.txtPuntoVenta)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(658, 285)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(658, 285)
        Me.Name = "ParametrizacionAFIP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parámetros de Conexión con la ARCA"
        CType(Me.txtPuntoVenta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCRT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKEY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCUIT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVencimiento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPFX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPuntoVenta As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCRT As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtKEY As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCUIT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtVencimiento As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPFX As DevExpress.XtraEditors.ButtonEdit


End Class
