<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectorItemEsquema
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectorItemEsquema))
        Me.ImageListITEMS32x32 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnC = New DevExpress.XtraEditors.SimpleButton
        Me.btnR = New DevExpress.XtraEditors.SimpleButton
        Me.btnT = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancelar = New DevExpress.XtraEditors.SimpleButton
        Me.lblDescripcionParte = New System.Windows.Forms.Label
        Me.btnNinguno = New DevExpress.XtraEditors.SimpleButton
        Me.btnLEVE = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        '
        'ImageListITEMS32x32
        '
        Me.ImageListITEMS32x32.ImageStream = CType(resources.GetObject("ImageListITEMS32x32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListITEMS32x32.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListITEMS32x32.Images.SetKeyName(0, "collaborator-32(1).png")
        Me.ImageListITEMS32x32.Images.SetKeyName(1, "pin-32.png")
        Me.ImageListITEMS32x32.Images.SetKeyName(2, "price-tag-32.png")
        Me.ImageListITEMS32x32.Images.SetKeyName(3, "tag-32(1).png")
        '
        'btnC
        '
        Me.btnC.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnC.Appearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.btnC.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btnC.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnC.Appearance.Options.UseBackColor = True
        Me.btnC.Appearance.Options.UseBorderColor = True
        Me.btnC.Appearance.Options.UseFont = True
        Me.btnC.Appearance.Options.UseForeColor = True
        Me.btnC.Appearance.Options.UseTextOptions = True
        Me.btnC.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.btnC.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnC.Image = CType(resources.GetObject("btnC.Image"), System.Drawing.Image)
        Me.btnC.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnC.Location = New System.Drawing.Point(4, 61)
        Me.btnC.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnC.Name = "btnC"
        Me.btnC.Size = New System.Drawing.Size(86, 86)
        Me.btnC.TabIndex = 111
        Me.btnC.Text = "(C) Cambiar"
        '
        'btnR
        '
        Me.btnR.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnR.Appearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.btnR.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btnR.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnR.Appearance.Options.UseBackColor = True
        Me.btnR.Appearance.Options.UseBorderColor = True
        Me.btnR.Appearance.Options.UseFont = True
        Me.btnR.Appearance.Options.UseForeColor = True
        Me.btnR.Appearance.Options.UseTextOptions = True
        Me.btnR.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.btnR.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnR.Image = CType(resources.GetObject("btnR.Image"), System.Drawing.Image)
        Me.btnR.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnR.Location = New System.Drawing.Point(108, 61)
        Me.btnR.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnR.Name = "btnR"
        Me.btnR.Size = New System.Drawing.Size(86, 86)
        Me.btnR.TabIndex = 111
        Me.btnR.Text = "(R) Reparar"
        '
        'btnT
        '
        Me.btnT.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnT.Appearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.btnT.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btnT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnT.Appearance.Options.UseBackColor = True
        Me.btnT.Appearance.Options.UseBorderColor = True
        Me.btnT.Appearance.Options.UseFont = True
        Me.btnT.Appearance.Options.UseForeColor = True
        Me.btnT.Appearance.Options.UseTextOptions = True
        Me.btnT.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.btnT.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnT.Image = CType(resources.GetObject("btnT.Image"), System.Drawing.Image)
        Me.btnT.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnT.Location = New System.Drawing.Point(213, -14)
        Me.btnT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnT.Name = "btnT"
        Me.btnT.Size = New System.Drawing.Size(185, 86)
        Me.btnT.TabIndex = 111
        Me.btnT.Text = "(T) Cambiar y Reparar"
        Me.btnT.Visible = False
        '
        'btnCancelar
        '
        Me.btnCancelar.Appearance.BackColor = System.Drawing.Color.LightCoral
        Me.btnCancelar.Appearance.BorderColor = System.Drawing.Color.RoyalBlue
        Me.btnCancelar.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btnCancelar.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnCancelar.Appearance.Options.UseBackColor = True
        Me.btnCancelar.Appearance.Options.UseBorderColor = True
        Me.btnCancelar.Appearance.Options.UseFont = True
        Me.btnCancelar.Appearance.Options.UseForeColor = True
        Me.btnCancelar.Appearance.Options.UseTextOptions = True
        Me.btnCancelar.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.btnCancelar.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnCancelar.Image = CType(resources.GetObject("btnCancelar.Image"), System.Drawing.Image)
        Me.btnCancelar.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnCancelar.Location = New System.Drawing.Point(436, 61)
        Me.btnCancelar.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(98, 86)
        Me.btnCancelar.TabIndex = 112
        Me.btnCancelar.Text = "(Esc) Cancelar"
        '
        'lblDescripcionParte
        '
        Me.lblDescripcionParte.AutoSize = True
        Me.lblDescripcionParte.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblDescripcionParte.Location = New System.Drawing.Point(7, 9)
        Me.lblDescripcionParte.Name = "lblDescripcionParte"
        Me.lblDescripcionParte.Size = New System.Drawing.Size(12, 17)
        Me.lblDescripcionParte.TabIndex = 165
        Me.lblDescripcionParte.Text = "."
        '
        'btnNinguno
        '
        Me.btnNinguno.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnNinguno.Appearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.btnNinguno.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btnNinguno.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnNinguno.Appearance.Options.UseBackColor = True
        Me.btnNinguno.Appearance.Options.UseBorderColor = True
        Me.btnNinguno.Appearance.Options.UseFont = True
        Me.btnNinguno.Appearance.Options.UseForeColor = True
        Me.btnNinguno.Appearance.Options.UseTextOptions = True
        Me.btnNinguno.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.btnNinguno.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnNinguno.Image = CType(resources.GetObject("btnNinguno.Image"), System.Drawing.Image)
        Me.btnNinguno.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnNinguno.Location = New System.Drawing.Point(213, 61)
        Me.btnNinguno.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnNinguno.Name = "btnNinguno"
        Me.btnNinguno.Size = New System.Drawing.Size(86, 86)
        Me.btnNinguno.TabIndex = 166
        Me.btnNinguno.Text = "Ninguno"
        '
        'btnLEVE
        '
        Me.btnLEVE.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.btnLEVE.Appearance.BorderColor = System.Drawing.Color.Yellow
        Me.btnLEVE.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btnLEVE.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnLEVE.Appearance.Options.UseBackColor = True
        Me.btnLEVE.Appearance.Options.UseBorderColor = True
        Me.btnLEVE.Appearance.Options.UseFont = True
        Me.btnLEVE.Appearance.Options.UseForeColor = True
        Me.btnLEVE.Appearance.Options.UseTextOptions = True
        Me.btnLEVE.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.btnLEVE.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnLEVE.Image = CType(resources.GetObject("btnLEVE.Image"), System.Drawing.Image)
        Me.btnLEVE.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnLEVE.Location = New System.Drawing.Point(4, 153)
        Me.btnLEVE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnLEVE.Name = "btnLEVE"
        Me.btnLEVE.Size = New System.Drawing.Size(86, 86)
        Me.btnLEVE.TabIndex = 167
        Me.btnLEVE.Text = "(L) Leve"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimpleButton1.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseBackColor = True
        Me.SimpleButton1.Appearance.Options.UseBorderColor = True
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Appearance.Options.UseTextOptions = True
        Me.SimpleButton1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton1.Location = New System.Drawing.Point(108, 153)
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(86, 86)
        Me.SimpleButton1.TabIndex = 167
        Me.SimpleButton1.Text = "(M) Medio"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.BackColor = System.Drawing.Color.DarkRed
        Me.SimpleButton2.Appearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton2.Appearance.Options.UseBackColor = True
        Me.SimpleButton2.Appearance.Options.UseBorderColor = True
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Appearance.Options.UseTextOptions = True
        Me.SimpleButton2.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.SimpleButton2.Image = CType(resources.GetObject("SimpleButton2.Image"), System.Drawing.Image)
        Me.SimpleButton2.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton2.Location = New System.Drawing.Point(213, 153)
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(86, 86)
        Me.SimpleButton2.TabIndex = 167
        Me.SimpleButton2.Text = "(F) Fuerte"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.BackColor = System.Drawing.Color.LightCoral
        Me.SimpleButton3.Appearance.BorderColor = System.Drawing.Color.RoyalBlue
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton3.Appearance.Options.UseBackColor = True
        Me.SimpleButton3.Appearance.Options.UseBorderColor = True
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Appearance.Options.UseTextOptions = True
        Me.SimpleButton3.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.SimpleButton3.Image = CType(resources.GetObject("SimpleButton3.Image"), System.Drawing.Image)
        Me.SimpleButton3.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton3.Location = New System.Drawing.Point(436, 153)
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(98, 86)
        Me.SimpleButton3.TabIndex = 112
        Me.SimpleButton3.Text = "(Esc) Cancelar"
        '
        'SelectorItemEsquema
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(556, 152)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.btnLEVE)
        Me.Controls.Add(Me.btnNinguno)
        Me.Controls.Add(Me.lblDescripcionParte)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnT)
        Me.Controls.Add(Me.btnR)
        Me.Controls.Add(Me.btnC)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(562, 180)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(562, 180)
        Me.Name = "SelectorItemEsquema"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selector Item"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageListITEMS32x32 As System.Windows.Forms.ImageList
    Friend WithEvents btnC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancelar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblDescripcionParte As System.Windows.Forms.Label
    Friend WithEvents btnNinguno As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLEVE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
End Class
