<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConsultarCAE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConsultarCAE))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTC = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtNroTalonario = New DevExpress.XtraEditors.TextEdit()
        Me.txtNroComprobante = New DevExpress.XtraEditors.TextEdit()
        Me.txtCUIT = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.txtTC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroTalonario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroComprobante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCUIT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(37, 41)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl2.TabIndex = 29
        Me.LabelControl2.Text = "Comprobante"
        '
        'txtTC
        '
        Me.txtTC.Location = New System.Drawing.Point(108, 38)
        Me.txtTC.Name = "txtTC"
        Me.txtTC.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTC.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTC.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtTC.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTC.Properties.Items.AddRange(New Object() {"Factura A", "Nota de Débito A", "Nota de Crédito A", "Factura B", "Nota de Débito B", "Nota de Crédito B", "Factura C", "Nota de Débito C", "Nota de Crédito C", "Factura M", "Nota de Débito M", "Nota de Crédito M", "FCE Factura A", "FCE Nota de Crédito A", "FCE Nota de Débito A", "FCE Factura B", "FCE Nota de Crédito B", "FCE Nota de Débito B", "FCE Factura C", "FCE Nota de Crédito C", "FCE Nota de Débito C"})
        Me.txtTC.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtTC.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.txtTC.Size = New System.Drawing.Size(161, 20)
        Me.txtTC.TabIndex = 0
        '
        'txtNroTalonario
        '
        Me.txtNroTalonario.EditValue = ""
        Me.txtNroTalonario.EnterMoveNextControl = True
        Me.txtNroTalonario.Location = New System.Drawing.Point(277, 38)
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
        Me.txtNroTalonario.TabIndex = 2
        '
        'txtNroComprobante
        '
        Me.txtNroComprobante.EditValue = ""
        Me.txtNroComprobante.EnterMoveNextControl = True
        Me.txtNroComprobante.Location = New System.Drawing.Point(321, 38)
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
        Me.txtNroComprobante.TabIndex = 3
        '
        'txtCUIT
        '
        Me.txtCUIT.Enabled = False
        Me.txtCUIT.EnterMoveNextControl = True
        Me.txtCUIT.Location = New System.Drawing.Point(108, 12)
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
        Me.txtCUIT.TabIndex = 30
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Location = New System.Drawing.Point(6, 15)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl3.TabIndex = 31
        Me.LabelControl3.Text = "C.U.I.T. Empresa"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 88)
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
        SerializableAppearanceObject3.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Asignar CAE", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Consultar Comprobante en ARCA", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(419, 40)
        Me.BOTONERA.TabIndex = 84
        '
        'ConsultarCAE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(419, 128)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.txtCUIT)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtTC)
        Me.Controls.Add(Me.txtNroTalonario)
        Me.Controls.Add(Me.txtNroComprobante)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(425, 156)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(425, 156)
        Me.Name = "ConsultarCAE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consultar CAE"
        CType(Me.txtTC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroTalonario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroComprobante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCUIT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTC As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtNroTalonario As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNroComprobante As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCUIT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
