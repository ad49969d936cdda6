<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectorSalida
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectorSalida))
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnPantalla = New DevExpress.XtraEditors.SimpleButton
        Me.btnImpresora = New DevExpress.XtraEditors.SimpleButton
        Me.btnEmail = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancelar = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(77, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(360, 24)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "¿Dónde quiere enviar la información?"
        '
        'btnPantalla
        '
        Me.btnPantalla.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnPantalla.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.btnPantalla.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btnPantalla.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPantalla.Appearance.Options.UseBackColor = True
        Me.btnPantalla.Appearance.Options.UseBorderColor = True
        Me.btnPantalla.Appearance.Options.UseFont = True
        Me.btnPantalla.Appearance.Options.UseForeColor = True
        Me.btnPantalla.Appearance.Options.UseTextOptions = True
        Me.btnPantalla.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.btnPantalla.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnPantalla.Image = CType(resources.GetObject("btnPantalla.Image"), System.Drawing.Image)
        Me.btnPantalla.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPantalla.Location = New System.Drawing.Point(57, 63)
        Me.btnPantalla.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnPantalla.Name = "btnPantalla"
        Me.btnPantalla.Size = New System.Drawing.Size(115, 100)
        Me.btnPantalla.TabIndex = 0
        Me.btnPantalla.Text = "(F6) Pantalla PDF"
        '
        'btnImpresora
        '
        Me.btnImpresora.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnImpresora.Appearance.BorderColor = System.Drawing.Color.RoyalBlue
        Me.btnImpresora.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btnImpresora.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnImpresora.Appearance.Options.UseBackColor = True
        Me.btnImpresora.Appearance.Options.UseBorderColor = True
        Me.btnImpresora.Appearance.Options.UseFont = True
        Me.btnImpresora.Appearance.Options.UseForeColor = True
        Me.btnImpresora.Appearance.Options.UseTextOptions = True
        Me.btnImpresora.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.btnImpresora.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnImpresora.Image = CType(resources.GetObject("btnImpresora.Image"), System.Drawing.Image)
        Me.btnImpresora.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnImpresora.Location = New System.Drawing.Point(434, 197)
        Me.btnImpresora.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnImpresora.Name = "btnImpresora"
        Me.btnImpresora.Size = New System.Drawing.Size(86, 86)
        Me.btnImpresora.TabIndex = 1
        Me.btnImpresora.Text = "(F7) Papel"
        Me.btnImpresora.Visible = False
        '
        'btnEmail
        '
        Me.btnEmail.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnEmail.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.btnEmail.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btnEmail.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEmail.Appearance.Options.UseBackColor = True
        Me.btnEmail.Appearance.Options.UseBorderColor = True
        Me.btnEmail.Appearance.Options.UseFont = True
        Me.btnEmail.Appearance.Options.UseForeColor = True
        Me.btnEmail.Appearance.Options.UseTextOptions = True
        Me.btnEmail.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.btnEmail.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnEmail.Image = CType(resources.GetObject("btnEmail.Image"), System.Drawing.Image)
        Me.btnEmail.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnEmail.Location = New System.Drawing.Point(217, 63)
        Me.btnEmail.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(115, 100)
        Me.btnEmail.TabIndex = 2
        Me.btnEmail.Text = "(F8) Email"
        '
        'btnCancelar
        '
        Me.btnCancelar.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelar.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.btnCancelar.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btnCancelar.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancelar.Appearance.Options.UseBackColor = True
        Me.btnCancelar.Appearance.Options.UseBorderColor = True
        Me.btnCancelar.Appearance.Options.UseFont = True
        Me.btnCancelar.Appearance.Options.UseForeColor = True
        Me.btnCancelar.Appearance.Options.UseTextOptions = True
        Me.btnCancelar.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.btnCancelar.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnCancelar.Image = CType(resources.GetObject("btnCancelar.Image"), System.Drawing.Image)
        Me.btnCancelar.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnCancelar.Location = New System.Drawing.Point(378, 63)
        Me.btnCancelar.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(98, 100)
        Me.btnCancelar.TabIndex = 36
        Me.btnCancelar.Text = "(F12) Cancelar"
        '
        'SelectorSalida
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(532, 220)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnEmail)
        Me.Controls.Add(Me.btnImpresora)
        Me.Controls.Add(Me.btnPantalla)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(538, 248)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(538, 248)
        Me.Name = "SelectorSalida"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Destino"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnPantalla As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnImpresora As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEmail As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancelar As DevExpress.XtraEditors.SimpleButton
End Class
