<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbmContactos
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AbmContactos))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.ImageListMENU32x32 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListMENU16x16 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtObservaciones = New DevExpress.XtraEditors.MemoEdit
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit
        Me.txtTelLab = New DevExpress.XtraEditors.TextEdit
        Me.txtTelCel = New DevExpress.XtraEditors.TextEdit
        Me.txtTelPar = New DevExpress.XtraEditors.TextEdit
        Me.txtDireccion = New DevExpress.XtraEditors.TextEdit
        Me.GridLookUpEditLocalidades = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridLookUpEditCategorias = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtContacto = New DevExpress.XtraEditors.TextEdit
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelLab.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelCel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelPar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDireccion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditLocalidades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCategorias.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContacto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageListMENU32x32
        '
        Me.ImageListMENU32x32.ImageStream = CType(resources.GetObject("ImageListMENU32x32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMENU32x32.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMENU32x32.Images.SetKeyName(0, "guardarcerrar.png")
        Me.ImageListMENU32x32.Images.SetKeyName(1, "volver.png")
        '
        'ImageListMENU16x16
        '
        Me.ImageListMENU16x16.ImageStream = CType(resources.GetObject("ImageListMENU16x16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMENU16x16.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMENU16x16.Images.SetKeyName(0, "deletecell.png")
        Me.ImageListMENU16x16.Images.SetKeyName(1, "filefind.png")
        Me.ImageListMENU16x16.Images.SetKeyName(2, "add_16.ico")
        Me.ImageListMENU16x16.Images.SetKeyName(3, "remov_16.ico")
        Me.ImageListMENU16x16.Images.SetKeyName(4, "dedoup.png")
        Me.ImageListMENU16x16.Images.SetKeyName(5, "dedodown.png")
        Me.ImageListMENU16x16.Images.SetKeyName(6, "url_16.gif")
        Me.ImageListMENU16x16.Images.SetKeyName(7, "noleido162.png")
        Me.ImageListMENU16x16.Images.SetKeyName(8, "FlagRoja.png")
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.LabelControl9)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.txtObservaciones)
        Me.GroupControl1.Controls.Add(Me.txtEmail)
        Me.GroupControl1.Controls.Add(Me.txtTelLab)
        Me.GroupControl1.Controls.Add(Me.txtTelCel)
        Me.GroupControl1.Controls.Add(Me.txtTelPar)
        Me.GroupControl1.Controls.Add(Me.txtDireccion)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditLocalidades)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditCategorias)
        Me.GroupControl1.Controls.Add(Me.txtContacto)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(426, 398)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "General"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(11, 244)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl9.TabIndex = 22
        Me.LabelControl9.Text = "Observaciones"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(12, 215)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl8.TabIndex = 22
        Me.LabelControl8.Text = "Email"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(11, 188)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl7.TabIndex = 22
        Me.LabelControl7.Text = "Localidad"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(11, 162)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl6.TabIndex = 22
        Me.LabelControl6.Text = "Tel.Laboral"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(11, 136)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl5.TabIndex = 22
        Me.LabelControl5.Text = "Tel.Celular"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(11, 110)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl4.TabIndex = 22
        Me.LabelControl4.Text = "Tel.Particular"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(11, 84)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl3.TabIndex = 22
        Me.LabelControl3.Text = "Dirección"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(9, 58)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl2.TabIndex = 22
        Me.LabelControl2.Text = "Categoría"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(9, 31)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl1.TabIndex = 22
        Me.LabelControl1.Text = "Contacto"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObservaciones.Location = New System.Drawing.Point(103, 242)
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(318, 150)
        Me.txtObservaciones.TabIndex = 8
        '
        'txtEmail
        '
        Me.txtEmail.EnterMoveNextControl = True
        Me.txtEmail.Location = New System.Drawing.Point(103, 212)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtEmail.Properties.Appearance.Options.UseForeColor = True
        Me.txtEmail.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtEmail.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtEmail.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtEmail.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtEmail.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmail.Properties.Mask.EditMask = "[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}"
        Me.txtEmail.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtEmail.Properties.MaxLength = 50
        Me.txtEmail.Size = New System.Drawing.Size(318, 20)
        Me.txtEmail.TabIndex = 7
        '
        'txtTelLab
        '
        Me.txtTelLab.EnterMoveNextControl = True
        Me.txtTelLab.Location = New System.Drawing.Point(103, 159)
        Me.txtTelLab.Name = "txtTelLab"
        Me.txtTelLab.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTelLab.Properties.Appearance.Options.UseForeColor = True
        Me.txtTelLab.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtTelLab.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtTelLab.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtTelLab.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTelLab.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelLab.Properties.MaxLength = 50
        Me.txtTelLab.Size = New System.Drawing.Size(318, 20)
        Me.txtTelLab.TabIndex = 5
        '
        'txtTelCel
        '
        Me.txtTelCel.EnterMoveNextControl = True
        Me.txtTelCel.Location = New System.Drawing.Point(103, 133)
        Me.txtTelCel.Name = "txtTelCel"
        Me.txtTelCel.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTelCel.Properties.Appearance.Options.UseForeColor = True
        Me.txtTelCel.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtTelCel.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtTelCel.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtTelCel.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTelCel.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelCel.Properties.MaxLength = 50
        Me.txtTelCel.Size = New System.Drawing.Size(318, 20)
        Me.txtTelCel.TabIndex = 4
        '
        'txtTelPar
        '
        Me.txtTelPar.EnterMoveNextControl = True
        Me.txtTelPar.Location = New System.Drawing.Point(103, 107)
        Me.txtTelPar.Name = "txtTelPar"
        Me.txtTelPar.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTelPar.Properties.Appearance.Options.UseForeColor = True
        Me.txtTelPar.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtTelPar.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtTelPar.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtTelPar.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTelPar.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelPar.Properties.MaxLength = 50
        Me.txtTelPar.Size = New System.Drawing.Size(318, 20)
        Me.txtTelPar.TabIndex = 3
        '
        'txtDireccion
        '
        Me.txtDireccion.EnterMoveNextControl = True
        Me.txtDireccion.Location = New System.Drawing.Point(103, 81)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDireccion.Properties.Appearance.Options.UseForeColor = True
        Me.txtDireccion.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtDireccion.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtDireccion.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtDireccion.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtDireccion.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDireccion.Properties.MaxLength = 50
        Me.txtDireccion.Size = New System.Drawing.Size(318, 20)
        Me.txtDireccion.TabIndex = 2
        '
        'GridLookUpEditLocalidades
        '
        Me.GridLookUpEditLocalidades.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditLocalidades.EnterMoveNextControl = True
        Me.GridLookUpEditLocalidades.Location = New System.Drawing.Point(103, 185)
        Me.GridLookUpEditLocalidades.Name = "GridLookUpEditLocalidades"
        Me.GridLookUpEditLocalidades.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditLocalidades.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditLocalidades.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditLocalidades.Properties.ImmediatePopup = True
        Me.GridLookUpEditLocalidades.Properties.PopupFormSize = New System.Drawing.Size(294, 150)
        Me.GridLookUpEditLocalidades.Properties.View = Me.GridView1
        Me.GridLookUpEditLocalidades.Size = New System.Drawing.Size(318, 20)
        Me.GridLookUpEditLocalidades.TabIndex = 6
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
        'GridLookUpEditCategorias
        '
        Me.GridLookUpEditCategorias.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCategorias.EnterMoveNextControl = True
        Me.GridLookUpEditCategorias.Location = New System.Drawing.Point(103, 55)
        Me.GridLookUpEditCategorias.Name = "GridLookUpEditCategorias"
        Me.GridLookUpEditCategorias.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCategorias.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCategorias.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditCategorias.Properties.ImmediatePopup = True
        Me.GridLookUpEditCategorias.Properties.PopupFormSize = New System.Drawing.Size(294, 150)
        Me.GridLookUpEditCategorias.Properties.View = Me.GridView2
        Me.GridLookUpEditCategorias.Size = New System.Drawing.Size(318, 20)
        Me.GridLookUpEditCategorias.TabIndex = 1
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
        'txtContacto
        '
        Me.txtContacto.EnterMoveNextControl = True
        Me.txtContacto.Location = New System.Drawing.Point(103, 28)
        Me.txtContacto.Name = "txtContacto"
        Me.txtContacto.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtContacto.Properties.Appearance.Options.UseForeColor = True
        Me.txtContacto.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtContacto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtContacto.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtContacto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtContacto.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContacto.Size = New System.Drawing.Size(318, 20)
        Me.txtContacto.TabIndex = 0
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 398)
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
        Me.BOTONERA.Size = New System.Drawing.Size(426, 40)
        Me.BOTONERA.TabIndex = 85
        '
        'AbmContactos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(426, 438)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(432, 466)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(432, 466)
        Me.Name = "AbmContactos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contactos"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelLab.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelCel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelPar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDireccion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditLocalidades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCategorias.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContacto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageListMENU32x32 As System.Windows.Forms.ImageList
    Friend WithEvents ImageListMENU16x16 As System.Windows.Forms.ImageList
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtObservaciones As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTelLab As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTelCel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTelPar As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDireccion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridLookUpEditLocalidades As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLookUpEditCategorias As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtContacto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
