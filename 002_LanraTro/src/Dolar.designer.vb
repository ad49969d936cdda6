<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dolar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dolar))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.ImageListMENU16x16 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListMENU32x32 = New System.Windows.Forms.ImageList(Me.components)
        Me.GRUPO_CENTRAL = New DevExpress.XtraEditors.GroupControl()
        Me.txtCotDolar = New DevExpress.XtraEditors.SpinEdit()
        Me.lblCaption = New DevExpress.XtraEditors.LabelControl()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.GRUPO_CENTRAL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRUPO_CENTRAL.SuspendLayout()
        CType(Me.txtCotDolar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ImageListMENU16x16.Images.SetKeyName(9, "borrar_correo16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(10, "modificar16.jpg")
        '
        'ImageListMENU32x32
        '
        Me.ImageListMENU32x32.ImageStream = CType(resources.GetObject("ImageListMENU32x32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMENU32x32.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMENU32x32.Images.SetKeyName(0, "guardarcerrar.png")
        Me.ImageListMENU32x32.Images.SetKeyName(1, "volver.png")
        Me.ImageListMENU32x32.Images.SetKeyName(2, "tarjeta32.png")
        '
        'GRUPO_CENTRAL
        '
        Me.GRUPO_CENTRAL.Controls.Add(Me.txtCotDolar)
        Me.GRUPO_CENTRAL.Controls.Add(Me.lblCaption)
        Me.GRUPO_CENTRAL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GRUPO_CENTRAL.Location = New System.Drawing.Point(0, 0)
        Me.GRUPO_CENTRAL.Name = "GRUPO_CENTRAL"
        Me.GRUPO_CENTRAL.ShowCaption = False
        Me.GRUPO_CENTRAL.Size = New System.Drawing.Size(267, 112)
        Me.GRUPO_CENTRAL.TabIndex = 0
        Me.GRUPO_CENTRAL.Text = "GroupControl1"
        '
        'txtCotDolar
        '
        Me.txtCotDolar.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtCotDolar.Location = New System.Drawing.Point(121, 51)
        Me.txtCotDolar.Name = "txtCotDolar"
        Me.txtCotDolar.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCotDolar.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtCotDolar.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCotDolar.Properties.Appearance.Options.UseBackColor = True
        Me.txtCotDolar.Properties.Appearance.Options.UseFont = True
        Me.txtCotDolar.Properties.Appearance.Options.UseForeColor = True
        Me.txtCotDolar.Properties.DisplayFormat.FormatString = "n2"
        Me.txtCotDolar.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtCotDolar.Properties.Mask.EditMask = "n2"
        Me.txtCotDolar.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtCotDolar.Size = New System.Drawing.Size(79, 20)
        Me.txtCotDolar.TabIndex = 0
        '
        'lblCaption
        '
        Me.lblCaption.Location = New System.Drawing.Point(38, 54)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(77, 13)
        Me.lblCaption.TabIndex = 24
        Me.lblCaption.Text = "Cotización Dólar"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Top
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 0)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.LightYellow
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        SerializableAppearanceObject1.Image = CType(resources.GetObject("SerializableAppearanceObject1.Image"), System.Drawing.Image)
        SerializableAppearanceObject1.Options.UseImage = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.SkinName = "McSkin"
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(267, 22)
        Me.BOTONERA.TabIndex = 28
        '
        'Dolar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(267, 112)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.GRUPO_CENTRAL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(273, 144)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(273, 140)
        Me.Name = "Dolar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Establecer Cotización Dólar"
        CType(Me.GRUPO_CENTRAL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRUPO_CENTRAL.ResumeLayout(False)
        Me.GRUPO_CENTRAL.PerformLayout()
        CType(Me.txtCotDolar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageListMENU16x16 As System.Windows.Forms.ImageList
    Friend WithEvents ImageListMENU32x32 As System.Windows.Forms.ImageList
    Friend WithEvents GRUPO_CENTRAL As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblCaption As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCotDolar As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit

End Class
