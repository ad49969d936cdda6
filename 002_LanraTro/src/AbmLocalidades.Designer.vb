<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbmLocalidades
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AbmLocalidades))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.ImageListMENU16x16 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListMENU32x32 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditPaises = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridLookUpEditProvincias = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtCodPostal = New DevExpress.XtraEditors.TextEdit()
        Me.txtLocalidad = New DevExpress.XtraEditors.TextEdit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditPaises.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditProvincias.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodPostal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocalidad.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'ImageListMENU32x32
        '
        Me.ImageListMENU32x32.ImageStream = CType(resources.GetObject("ImageListMENU32x32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMENU32x32.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMENU32x32.Images.SetKeyName(0, "guardarcerrar.png")
        Me.ImageListMENU32x32.Images.SetKeyName(1, "volver.png")
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.BOTONERA)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditPaises)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditProvincias)
        Me.GroupControl1.Controls.Add(Me.txtCodPostal)
        Me.GroupControl1.Controls.Add(Me.txtLocalidad)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(397, 187)
        Me.GroupControl1.TabIndex = 29
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(2, 145)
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
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(393, 40)
        Me.BOTONERA.TabIndex = 85
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(9, 110)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(19, 13)
        Me.LabelControl4.TabIndex = 23
        Me.LabelControl4.Text = "País"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(9, 84)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl3.TabIndex = 23
        Me.LabelControl3.Text = "Provincia"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(9, 58)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl1.TabIndex = 23
        Me.LabelControl1.Text = "Cod.Postal"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(9, 31)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl2.TabIndex = 23
        Me.LabelControl2.Text = "Localidad"
        '
        'GridLookUpEditPaises
        '
        Me.GridLookUpEditPaises.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditPaises.EnterMoveNextControl = True
        Me.GridLookUpEditPaises.Location = New System.Drawing.Point(78, 107)
        Me.GridLookUpEditPaises.Name = "GridLookUpEditPaises"
        Me.GridLookUpEditPaises.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditPaises.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditPaises.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.GridLookUpEditPaises.Properties.PopupFormSize = New System.Drawing.Size(294, 150)
        Me.GridLookUpEditPaises.Properties.View = Me.GridView1
        Me.GridLookUpEditPaises.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditPaises.TabIndex = 4
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridLookUpEditProvincias
        '
        Me.GridLookUpEditProvincias.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditProvincias.EnterMoveNextControl = True
        Me.GridLookUpEditProvincias.Location = New System.Drawing.Point(78, 81)
        Me.GridLookUpEditProvincias.Name = "GridLookUpEditProvincias"
        Me.GridLookUpEditProvincias.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditProvincias.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditProvincias.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.GridLookUpEditProvincias.Properties.PopupFormSize = New System.Drawing.Size(294, 150)
        Me.GridLookUpEditProvincias.Properties.View = Me.GridView2
        Me.GridLookUpEditProvincias.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditProvincias.TabIndex = 3
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'txtCodPostal
        '
        Me.txtCodPostal.EditValue = ""
        Me.txtCodPostal.EnterMoveNextControl = True
        Me.txtCodPostal.Location = New System.Drawing.Point(78, 55)
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodPostal.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCodPostal.Properties.Appearance.Options.UseForeColor = True
        Me.txtCodPostal.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCodPostal.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCodPostal.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCodPostal.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtCodPostal.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCodPostal.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCodPostal.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodPostal.Properties.Mask.EditMask = "d"
        Me.txtCodPostal.Properties.MaxLength = 8
        Me.txtCodPostal.Size = New System.Drawing.Size(111, 20)
        Me.txtCodPostal.TabIndex = 2
        '
        'txtLocalidad
        '
        Me.txtLocalidad.EnterMoveNextControl = True
        Me.txtLocalidad.Location = New System.Drawing.Point(78, 28)
        Me.txtLocalidad.Name = "txtLocalidad"
        Me.txtLocalidad.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtLocalidad.Properties.Appearance.Options.UseForeColor = True
        Me.txtLocalidad.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtLocalidad.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtLocalidad.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtLocalidad.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtLocalidad.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalidad.Size = New System.Drawing.Size(294, 20)
        Me.txtLocalidad.TabIndex = 1
        '
        'AbmLocalidades
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(397, 187)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(403, 215)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(403, 215)
        Me.Name = "AbmLocalidades"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Localidades"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditPaises.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditProvincias.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodPostal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocalidad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageListMENU16x16 As System.Windows.Forms.ImageList
    Friend WithEvents ImageListMENU32x32 As System.Windows.Forms.ImageList
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridLookUpEditPaises As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLookUpEditProvincias As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtCodPostal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLocalidad As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
