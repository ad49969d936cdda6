<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbmArticuloPreOt
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AbmArticuloPreOt))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.txtRubro = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSubRubro = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtDescripcion = New DevExpress.XtraEditors.TextEdit()
        Me.txtArticulo = New DevExpress.XtraEditors.TextEdit()
        Me.txtCodArticulo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.lblTipo = New DevExpress.XtraEditors.LabelControl()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.txtRubro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubRubro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescripcion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtRubro
        '
        Me.txtRubro.Enabled = False
        Me.txtRubro.Location = New System.Drawing.Point(103, 12)
        Me.txtRubro.Name = "txtRubro"
        Me.txtRubro.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtRubro.Properties.Appearance.Options.UseFont = True
        Me.txtRubro.Properties.Appearance.Options.UseTextOptions = True
        Me.txtRubro.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtRubro.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtRubro.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtRubro.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.txtRubro.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtRubro.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtRubro.Properties.Items.AddRange(New Object() {"PRE / OT", "PRE", "OT"})
        Me.txtRubro.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtRubro.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.txtRubro.Size = New System.Drawing.Size(94, 20)
        Me.txtRubro.TabIndex = 0
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(9, 15)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl13.TabIndex = 41
        Me.LabelControl13.Text = "Rubro"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(9, 41)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl1.TabIndex = 41
        Me.LabelControl1.Text = "Subrubro"
        '
        'txtSubRubro
        '
        Me.txtSubRubro.Location = New System.Drawing.Point(103, 38)
        Me.txtSubRubro.Name = "txtSubRubro"
        Me.txtSubRubro.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtSubRubro.Properties.Appearance.Options.UseFont = True
        Me.txtSubRubro.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSubRubro.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtSubRubro.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtSubRubro.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSubRubro.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.txtSubRubro.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtSubRubro.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtSubRubro.Properties.Items.AddRange(New Object() {"REPARAR", "CAMBIAR", "MECANICA", "SERVICIOS", "OTROS"})
        Me.txtSubRubro.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtSubRubro.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.txtSubRubro.Size = New System.Drawing.Size(94, 20)
        Me.txtSubRubro.TabIndex = 1
        '
        'txtDescripcion
        '
        Me.txtDescripcion.EnterMoveNextControl = True
        Me.txtDescripcion.Location = New System.Drawing.Point(103, 116)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDescripcion.Properties.Appearance.Options.UseForeColor = True
        Me.txtDescripcion.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.txtDescripcion.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtDescripcion.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtDescripcion.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtDescripcion.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Properties.MaxLength = 50
        Me.txtDescripcion.Size = New System.Drawing.Size(558, 20)
        Me.txtDescripcion.TabIndex = 4
        '
        'txtArticulo
        '
        Me.txtArticulo.EnterMoveNextControl = True
        Me.txtArticulo.Location = New System.Drawing.Point(103, 90)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.txtArticulo.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtArticulo.Properties.Appearance.Options.UseBackColor = True
        Me.txtArticulo.Properties.Appearance.Options.UseForeColor = True
        Me.txtArticulo.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.txtArticulo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtArticulo.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtArticulo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtArticulo.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtArticulo.Properties.MaxLength = 50
        Me.txtArticulo.Size = New System.Drawing.Size(558, 20)
        Me.txtArticulo.TabIndex = 3
        '
        'txtCodArticulo
        '
        Me.txtCodArticulo.EditValue = ""
        Me.txtCodArticulo.EnterMoveNextControl = True
        Me.txtCodArticulo.Location = New System.Drawing.Point(140, 64)
        Me.txtCodArticulo.Name = "txtCodArticulo"
        Me.txtCodArticulo.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.txtCodArticulo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtCodArticulo.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCodArticulo.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodArticulo.Properties.Appearance.Options.UseFont = True
        Me.txtCodArticulo.Properties.Appearance.Options.UseForeColor = True
        Me.txtCodArticulo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCodArticulo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCodArticulo.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.txtCodArticulo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtCodArticulo.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCodArticulo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCodArticulo.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodArticulo.Properties.MaxLength = 36
        Me.txtCodArticulo.Size = New System.Drawing.Size(245, 20)
        Me.txtCodArticulo.TabIndex = 2
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(9, 119)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl5.TabIndex = 47
        Me.LabelControl5.Text = "Descripción"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(9, 93)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl6.TabIndex = 46
        Me.LabelControl6.Text = "Artículo"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(9, 67)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl7.TabIndex = 45
        Me.LabelControl7.Text = "Código Artículo"
        '
        'lblTipo
        '
        Me.lblTipo.Appearance.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.lblTipo.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTipo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblTipo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTipo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblTipo.Location = New System.Drawing.Point(103, 64)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 20)
        Me.lblTipo.TabIndex = 48
        Me.lblTipo.Text = "X"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 156)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(67, 67, 67)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(674, 40)
        Me.BOTONERA.TabIndex = 85
        '
        'AbmArticuloPreOt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 196)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.lblTipo)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtArticulo)
        Me.Controls.Add(Me.txtCodArticulo)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.txtSubRubro)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.txtRubro)
        Me.Controls.Add(Me.LabelControl13)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(680, 224)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(680, 224)
        Me.Name = "AbmArticuloPreOt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alta Artículo Pre / Ot"
        CType(Me.txtRubro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubRubro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescripcion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtRubro As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSubRubro As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtDescripcion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtArticulo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCodArticulo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTipo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit

End Class
