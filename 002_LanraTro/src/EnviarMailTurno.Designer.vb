<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EnviarMailTurno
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EnviarMailTurno))
      Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
      Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
      Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
      Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
      Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
      Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
      Me.txtEmailTaller = New DevExpress.XtraEditors.TextEdit
      Me.txtMensaje = New DevExpress.XtraEditors.MemoEdit
      Me.txtAsunto = New DevExpress.XtraEditors.TextEdit
      Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
      Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
      Me.PictureBox1 = New System.Windows.Forms.PictureBox
      Me.txtEmailCliente = New DevExpress.XtraEditors.TextEdit
      CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.txtEmailTaller.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.txtMensaje.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.txtAsunto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.txtEmailCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'BOTONERA
      '
      Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
      Me.BOTONERA.EditValue = ""
      Me.BOTONERA.EnterMoveNextControl = True
      Me.BOTONERA.Location = New System.Drawing.Point(0, 461)
      Me.BOTONERA.Name = "BOTONERA"
      Me.BOTONERA.Properties.AllowFocused = False
      Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
      Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
      Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
      Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
      Me.BOTONERA.Properties.Appearance.Options.UseImage = True
      Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
      SerializableAppearanceObject3.ForeColor = System.Drawing.Color.White
      SerializableAppearanceObject3.Image = CType(resources.GetObject("SerializableAppearanceObject3.Image"), System.Drawing.Image)
      SerializableAppearanceObject3.Options.UseForeColor = True
      SerializableAppearanceObject3.Options.UseImage = True
      SerializableAppearanceObject4.ForeColor = System.Drawing.Color.White
      SerializableAppearanceObject4.Options.UseForeColor = True
      Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Enviar Email y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
      Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
      Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
      Me.BOTONERA.Size = New System.Drawing.Size(545, 40)
      Me.BOTONERA.TabIndex = 4
      '
      'LabelControl1
      '
      Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Black
      Me.LabelControl1.Location = New System.Drawing.Point(15, 159)
      Me.LabelControl1.LookAndFeel.SkinName = "Office 2010 Blue"
      Me.LabelControl1.LookAndFeel.UseDefaultLookAndFeel = False
      Me.LabelControl1.Name = "LabelControl1"
      Me.LabelControl1.Size = New System.Drawing.Size(503, 32)
      Me.LabelControl1.TabIndex = 87
      Me.LabelControl1.Text = "Nota: Este proceso se encarga de envíar un recordatorio de turno al email registr" & _
          "ado" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "en el cliente del presupuesto y envía copia al email del taller para " & _
          "mayor seguridad."
      '
      'LabelControl2
      '
      Me.LabelControl2.Location = New System.Drawing.Point(15, 216)
      Me.LabelControl2.Name = "LabelControl2"
      Me.LabelControl2.Size = New System.Drawing.Size(84, 13)
      Me.LabelControl2.TabIndex = 88
      Me.LabelControl2.Text = "Email Cliente    ->"
      '
      'LabelControl3
      '
      Me.LabelControl3.Location = New System.Drawing.Point(15, 245)
      Me.LabelControl3.Name = "LabelControl3"
      Me.LabelControl3.Size = New System.Drawing.Size(85, 13)
      Me.LabelControl3.TabIndex = 88
      Me.LabelControl3.Text = "CC Email Taller ->"
      '
      'txtEmailTaller
      '
      Me.txtEmailTaller.Enabled = False
      Me.txtEmailTaller.EnterMoveNextControl = True
      Me.txtEmailTaller.Location = New System.Drawing.Point(105, 242)
      Me.txtEmailTaller.Name = "txtEmailTaller"
      Me.txtEmailTaller.Properties.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtEmailTaller.Properties.Appearance.Options.UseForeColor = True
      Me.txtEmailTaller.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
      Me.txtEmailTaller.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
      Me.txtEmailTaller.Properties.AppearanceDisabled.Options.UseBackColor = True
      Me.txtEmailTaller.Properties.AppearanceDisabled.Options.UseForeColor = True
      Me.txtEmailTaller.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
      Me.txtEmailTaller.Properties.Mask.EditMask = "[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}"
      Me.txtEmailTaller.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
      Me.txtEmailTaller.Size = New System.Drawing.Size(416, 20)
      Me.txtEmailTaller.TabIndex = 1
      '
      'txtMensaje
      '
      Me.txtMensaje.Location = New System.Drawing.Point(105, 297)
      Me.txtMensaje.Name = "txtMensaje"
      Me.txtMensaje.Size = New System.Drawing.Size(416, 158)
      Me.txtMensaje.TabIndex = 3
      '
      'txtAsunto
      '
      Me.txtAsunto.EnterMoveNextControl = True
      Me.txtAsunto.Location = New System.Drawing.Point(105, 271)
      Me.txtAsunto.Name = "txtAsunto"
      Me.txtAsunto.Properties.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtAsunto.Properties.Appearance.Options.UseForeColor = True
      Me.txtAsunto.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
      Me.txtAsunto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
      Me.txtAsunto.Properties.AppearanceDisabled.Options.UseBackColor = True
      Me.txtAsunto.Properties.AppearanceDisabled.Options.UseForeColor = True
      Me.txtAsunto.Properties.MaxLength = 50
      Me.txtAsunto.Size = New System.Drawing.Size(416, 20)
      Me.txtAsunto.TabIndex = 2
      '
      'LabelControl5
      '
      Me.LabelControl5.Location = New System.Drawing.Point(59, 300)
      Me.LabelControl5.Name = "LabelControl5"
      Me.LabelControl5.Size = New System.Drawing.Size(40, 13)
      Me.LabelControl5.TabIndex = 93
      Me.LabelControl5.Text = "Mensaje"
      '
      'LabelControl4
      '
      Me.LabelControl4.Location = New System.Drawing.Point(59, 274)
      Me.LabelControl4.Name = "LabelControl4"
      Me.LabelControl4.Size = New System.Drawing.Size(34, 13)
      Me.LabelControl4.TabIndex = 92
      Me.LabelControl4.Text = "Asunto"
      '
      'PictureBox1
      '
      Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
      Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
      Me.PictureBox1.Location = New System.Drawing.Point(-247, 0)
      Me.PictureBox1.Name = "PictureBox1"
      Me.PictureBox1.Size = New System.Drawing.Size(792, 143)
      Me.PictureBox1.TabIndex = 94
      Me.PictureBox1.TabStop = False
      '
      'txtEmailCliente
      '
      Me.txtEmailCliente.EnterMoveNextControl = True
      Me.txtEmailCliente.Location = New System.Drawing.Point(105, 213)
      Me.txtEmailCliente.Name = "txtEmailCliente"
      Me.txtEmailCliente.Properties.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtEmailCliente.Properties.Appearance.Options.UseForeColor = True
      Me.txtEmailCliente.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
      Me.txtEmailCliente.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
      Me.txtEmailCliente.Properties.AppearanceDisabled.Options.UseBackColor = True
      Me.txtEmailCliente.Properties.AppearanceDisabled.Options.UseForeColor = True
      Me.txtEmailCliente.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
      Me.txtEmailCliente.Properties.Mask.EditMask = "[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}"
      Me.txtEmailCliente.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
      Me.txtEmailCliente.Size = New System.Drawing.Size(416, 20)
      Me.txtEmailCliente.TabIndex = 0
      '
      'EnviarMailTurno
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(545, 501)
      Me.Controls.Add(Me.txtEmailCliente)
      Me.Controls.Add(Me.PictureBox1)
      Me.Controls.Add(Me.txtMensaje)
      Me.Controls.Add(Me.txtAsunto)
      Me.Controls.Add(Me.LabelControl5)
      Me.Controls.Add(Me.LabelControl4)
      Me.Controls.Add(Me.txtEmailTaller)
      Me.Controls.Add(Me.LabelControl3)
      Me.Controls.Add(Me.LabelControl2)
      Me.Controls.Add(Me.LabelControl1)
      Me.Controls.Add(Me.BOTONERA)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.KeyPreview = True
      Me.MaximizeBox = False
      Me.MaximumSize = New System.Drawing.Size(551, 529)
      Me.MinimizeBox = False
      Me.MinimumSize = New System.Drawing.Size(551, 529)
      Me.Name = "EnviarMailTurno"
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "Enviar recordatorio de turno al cliente"
      CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.txtEmailTaller.Properties, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.txtMensaje.Properties, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.txtAsunto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.txtEmailCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub
   Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
   Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
   Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
   Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
   Friend WithEvents txtEmailTaller As DevExpress.XtraEditors.TextEdit
   Friend WithEvents txtMensaje As DevExpress.XtraEditors.MemoEdit
   Friend WithEvents txtAsunto As DevExpress.XtraEditors.TextEdit
   Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
   Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
   Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
   Friend WithEvents txtEmailCliente As DevExpress.XtraEditors.TextEdit
End Class
