<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegistroLicencias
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RegistroLicencias))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtEMAIL = New DevExpress.XtraEditors.TextEdit
        Me.txtCodRegistro = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.txtEMAIL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodRegistro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(16, 109)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Usuario"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(16, 145)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(95, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Código Registración"
        '
        'txtEMAIL
        '
        Me.txtEMAIL.Location = New System.Drawing.Point(125, 106)
        Me.txtEMAIL.Name = "txtEMAIL"
        Me.txtEMAIL.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtEMAIL.Size = New System.Drawing.Size(244, 20)
        Me.txtEMAIL.TabIndex = 0
        '
        'txtCodRegistro
        '
        Me.txtCodRegistro.Location = New System.Drawing.Point(125, 142)
        Me.txtCodRegistro.Name = "txtCodRegistro"
        Me.txtCodRegistro.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtCodRegistro.Size = New System.Drawing.Size(244, 20)
        Me.txtCodRegistro.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(16, 12)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(338, 52)
        Me.LabelControl3.TabIndex = 1
        Me.LabelControl3.Text = resources.GetString("LabelControl3.Text")
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 207)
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
        SerializableAppearanceObject5.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject5.Options.UseForeColor = True
        SerializableAppearanceObject6.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject6.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Activar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Información CBU", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(396, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'RegistroLicencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(396, 247)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.txtCodRegistro)
        Me.Controls.Add(Me.txtEMAIL)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(402, 275)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(402, 275)
        Me.Name = "RegistroLicencias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registro Licencia"
        CType(Me.txtEMAIL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodRegistro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEMAIL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCodRegistro As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
