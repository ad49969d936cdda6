<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbmTarjetasCredito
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AbmTarjetasCredito))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditLocalidades = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtTarjeta = New DevExpress.XtraEditors.TextEdit()
        Me.txtNroComercio = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDireccion = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTelefonos = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditBANCOS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.GridLookUpEditLocalidades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTarjeta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroComercio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDireccion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelefonos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditBANCOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(12, 145)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl3.TabIndex = 32
        Me.LabelControl3.Text = "Localidad"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 15)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl2.TabIndex = 33
        Me.LabelControl2.Text = "Tarjeta"
        '
        'GridLookUpEditLocalidades
        '
        Me.GridLookUpEditLocalidades.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditLocalidades.EnterMoveNextControl = True
        Me.GridLookUpEditLocalidades.Location = New System.Drawing.Point(107, 142)
        Me.GridLookUpEditLocalidades.Name = "GridLookUpEditLocalidades"
        Me.GridLookUpEditLocalidades.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditLocalidades.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditLocalidades.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditLocalidades.Properties.PopupFormSize = New System.Drawing.Size(400, 300)
        Me.GridLookUpEditLocalidades.Properties.View = Me.GridView2
        Me.GridLookUpEditLocalidades.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditLocalidades.TabIndex = 5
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
        'txtTarjeta
        '
        Me.txtTarjeta.EnterMoveNextControl = True
        Me.txtTarjeta.Location = New System.Drawing.Point(107, 12)
        Me.txtTarjeta.Name = "txtTarjeta"
        Me.txtTarjeta.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTarjeta.Properties.Appearance.Options.UseForeColor = True
        Me.txtTarjeta.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtTarjeta.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtTarjeta.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtTarjeta.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTarjeta.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTarjeta.Size = New System.Drawing.Size(294, 20)
        Me.txtTarjeta.TabIndex = 0
        '
        'txtNroComercio
        '
        Me.txtNroComercio.EditValue = ""
        Me.txtNroComercio.Location = New System.Drawing.Point(107, 38)
        Me.txtNroComercio.Name = "txtNroComercio"
        Me.txtNroComercio.Properties.Mask.EditMask = "\d+"
        Me.txtNroComercio.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtNroComercio.Properties.MaxLength = 20
        Me.txtNroComercio.Size = New System.Drawing.Size(144, 20)
        Me.txtNroComercio.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 41)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl1.TabIndex = 33
        Me.LabelControl1.Text = "Comercio Nro."
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(12, 93)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl4.TabIndex = 36
        Me.LabelControl4.Text = "Dirección"
        '
        'txtDireccion
        '
        Me.txtDireccion.EnterMoveNextControl = True
        Me.txtDireccion.Location = New System.Drawing.Point(107, 90)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDireccion.Properties.Appearance.Options.UseForeColor = True
        Me.txtDireccion.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtDireccion.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtDireccion.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtDireccion.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtDireccion.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDireccion.Size = New System.Drawing.Size(294, 20)
        Me.txtDireccion.TabIndex = 3
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(12, 119)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl5.TabIndex = 38
        Me.LabelControl5.Text = "Teléfono/s"
        '
        'txtTelefonos
        '
        Me.txtTelefonos.EnterMoveNextControl = True
        Me.txtTelefonos.Location = New System.Drawing.Point(107, 116)
        Me.txtTelefonos.Name = "txtTelefonos"
        Me.txtTelefonos.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTelefonos.Properties.Appearance.Options.UseForeColor = True
        Me.txtTelefonos.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtTelefonos.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtTelefonos.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtTelefonos.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTelefonos.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelefonos.Size = New System.Drawing.Size(294, 20)
        Me.txtTelefonos.TabIndex = 4
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(12, 67)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl6.TabIndex = 32
        Me.LabelControl6.Text = "Cuenta Bancaria"
        '
        'GridLookUpEditBANCOS
        '
        Me.GridLookUpEditBANCOS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditBANCOS.EnterMoveNextControl = True
        Me.GridLookUpEditBANCOS.Location = New System.Drawing.Point(107, 64)
        Me.GridLookUpEditBANCOS.Name = "GridLookUpEditBANCOS"
        Me.GridLookUpEditBANCOS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditBANCOS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditBANCOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditBANCOS.Properties.PopupFormSize = New System.Drawing.Size(400, 300)
        Me.GridLookUpEditBANCOS.Properties.View = Me.GridView1
        Me.GridLookUpEditBANCOS.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditBANCOS.TabIndex = 2
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 192)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(413, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'AbmTarjetasCredito
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(413, 232)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.GridLookUpEditBANCOS)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.txtTelefonos)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtDireccion)
        Me.Controls.Add(Me.txtNroComercio)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.GridLookUpEditLocalidades)
        Me.Controls.Add(Me.txtTarjeta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(419, 260)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(419, 260)
        Me.Name = "AbmTarjetasCredito"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abm Tarjetas De Crédito"
        CType(Me.GridLookUpEditLocalidades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTarjeta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroComercio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDireccion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelefonos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditBANCOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditLocalidades As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtTarjeta As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNroComercio As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDireccion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTelefonos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditBANCOS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
