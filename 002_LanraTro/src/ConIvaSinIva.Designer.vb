<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConIvaSinIva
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConIvaSinIva))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtSinIva = New DevExpress.XtraEditors.SpinEdit
        Me.txtConIva = New DevExpress.XtraEditors.SpinEdit
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.txtSinIva.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConIva.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(12, 63)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl1.TabIndex = 75
        Me.LabelControl1.Text = "Importe SIN Iva"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Location = New System.Drawing.Point(12, 26)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl2.TabIndex = 76
        Me.LabelControl2.Text = "Importe CON Iva"
        '
        'txtSinIva
        '
        Me.txtSinIva.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtSinIva.EnterMoveNextControl = True
        Me.txtSinIva.Location = New System.Drawing.Point(112, 60)
        Me.txtSinIva.Name = "txtSinIva"
        Me.txtSinIva.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSinIva.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtSinIva.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtSinIva.Properties.Appearance.Options.UseBackColor = True
        Me.txtSinIva.Properties.Appearance.Options.UseFont = True
        Me.txtSinIva.Properties.Appearance.Options.UseForeColor = True
        Me.txtSinIva.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtSinIva.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSinIva.Properties.DisplayFormat.FormatString = "n2"
        Me.txtSinIva.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtSinIva.Properties.Mask.EditMask = "n2"
        Me.txtSinIva.Properties.MaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtSinIva.Size = New System.Drawing.Size(99, 20)
        Me.txtSinIva.TabIndex = 0
        '
        'txtConIva
        '
        Me.txtConIva.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtConIva.EnterMoveNextControl = True
        Me.txtConIva.Location = New System.Drawing.Point(112, 23)
        Me.txtConIva.Name = "txtConIva"
        Me.txtConIva.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtConIva.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtConIva.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtConIva.Properties.Appearance.Options.UseBackColor = True
        Me.txtConIva.Properties.Appearance.Options.UseFont = True
        Me.txtConIva.Properties.Appearance.Options.UseForeColor = True
        Me.txtConIva.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtConIva.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtConIva.Properties.DisplayFormat.FormatString = "n2"
        Me.txtConIva.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtConIva.Properties.Mask.EditMask = "n2"
        Me.txtConIva.Properties.MaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtConIva.Size = New System.Drawing.Size(99, 20)
        Me.txtConIva.TabIndex = 2
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 97)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Confirmar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(275, 40)
        Me.BOTONERA.TabIndex = 85
        '
        'ConIvaSinIva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(275, 137)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.txtSinIva)
        Me.Controls.Add(Me.txtConIva)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(281, 165)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(281, 165)
        Me.Name = "ConIvaSinIva"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aplicar Importe"
        CType(Me.txtSinIva.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConIva.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSinIva As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtConIva As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
