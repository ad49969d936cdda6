<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProformaFotos
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProformaFotos))
        Me.Foto = New DevExpress.XtraEditors.PictureEdit
        Me.btnAnterior = New DevExpress.XtraEditors.SimpleButton
        Me.btnSiguiente = New DevExpress.XtraEditors.SimpleButton
        Me.lblInfo = New DevExpress.XtraEditors.LabelControl
        Me.txtPathFoto = New DevExpress.XtraEditors.TextEdit
        CType(Me.Foto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPathFoto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Foto
        '
        Me.Foto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Foto.Dock = System.Windows.Forms.DockStyle.Top
        Me.Foto.EditValue = resources.GetObject("Foto.EditValue")
        Me.Foto.Location = New System.Drawing.Point(0, 0)
        Me.Foto.Name = "Foto"
        Me.Foto.Properties.Appearance.BackColor = System.Drawing.Color.Black
        Me.Foto.Properties.Appearance.Options.UseBackColor = True
        Me.Foto.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.Foto.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.Foto.Size = New System.Drawing.Size(840, 487)
        Me.Foto.TabIndex = 115
        '
        'btnAnterior
        '
        Me.btnAnterior.Appearance.BackColor = System.Drawing.Color.Black
        Me.btnAnterior.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(22, Byte), Integer), CType(CType(22, Byte), Integer))
        Me.btnAnterior.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnAnterior.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnAnterior.Appearance.Options.UseBackColor = True
        Me.btnAnterior.Appearance.Options.UseBorderColor = True
        Me.btnAnterior.Appearance.Options.UseFont = True
        Me.btnAnterior.Appearance.Options.UseForeColor = True
        Me.btnAnterior.Appearance.Options.UseTextOptions = True
        Me.btnAnterior.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnAnterior.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnAnterior.Image = CType(resources.GetObject("btnAnterior.Image"), System.Drawing.Image)
        Me.btnAnterior.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnAnterior.Location = New System.Drawing.Point(639, 493)
        Me.btnAnterior.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnAnterior.Name = "btnAnterior"
        Me.btnAnterior.Size = New System.Drawing.Size(91, 35)
        Me.btnAnterior.TabIndex = 117
        '
        'btnSiguiente
        '
        Me.btnSiguiente.Appearance.BackColor = System.Drawing.Color.Black
        Me.btnSiguiente.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(22, Byte), Integer), CType(CType(22, Byte), Integer))
        Me.btnSiguiente.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnSiguiente.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSiguiente.Appearance.Options.UseBackColor = True
        Me.btnSiguiente.Appearance.Options.UseBorderColor = True
        Me.btnSiguiente.Appearance.Options.UseFont = True
        Me.btnSiguiente.Appearance.Options.UseForeColor = True
        Me.btnSiguiente.Appearance.Options.UseTextOptions = True
        Me.btnSiguiente.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnSiguiente.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSiguiente.Image = CType(resources.GetObject("btnSiguiente.Image"), System.Drawing.Image)
        Me.btnSiguiente.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnSiguiente.Location = New System.Drawing.Point(736, 493)
        Me.btnSiguiente.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSiguiente.Name = "btnSiguiente"
        Me.btnSiguiente.Size = New System.Drawing.Size(91, 35)
        Me.btnSiguiente.TabIndex = 117
        '
        'lblInfo
        '
        Me.lblInfo.Appearance.BackColor = System.Drawing.Color.Black
        Me.lblInfo.Appearance.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.lblInfo.Location = New System.Drawing.Point(12, 502)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(208, 21)
        Me.lblInfo.TabIndex = 118
        Me.lblInfo.Text = "..."
        '
        'txtPathFoto
        '
        Me.txtPathFoto.EnterMoveNextControl = True
        Me.txtPathFoto.Location = New System.Drawing.Point(397, 503)
        Me.txtPathFoto.Name = "txtPathFoto"
        Me.txtPathFoto.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPathFoto.Properties.Appearance.Options.UseForeColor = True
        Me.txtPathFoto.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtPathFoto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtPathFoto.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtPathFoto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtPathFoto.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPathFoto.Size = New System.Drawing.Size(49, 20)
        Me.txtPathFoto.TabIndex = 123
        Me.txtPathFoto.Visible = False
        '
        'ProformaFotos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(840, 535)
        Me.Controls.Add(Me.txtPathFoto)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnSiguiente)
        Me.Controls.Add(Me.btnAnterior)
        Me.Controls.Add(Me.Foto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ProformaFotos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Proforma Fotos"
        CType(Me.Foto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPathFoto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Foto As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents btnAnterior As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSiguiente As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPathFoto As DevExpress.XtraEditors.TextEdit
End Class
