<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AvisoControlFE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AvisoControlFE))
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblPaso1 = New DevExpress.XtraEditors.LabelControl
        Me.lblPaso2 = New DevExpress.XtraEditors.LabelControl
        Me.lblPaso3 = New DevExpress.XtraEditors.LabelControl
        Me.lblPaso4 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.Tilde4 = New System.Windows.Forms.PictureBox
        Me.Tilde3 = New System.Windows.Forms.PictureBox
        Me.Tilde1 = New System.Windows.Forms.PictureBox
        Me.Tilde2 = New System.Windows.Forms.PictureBox
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.Tilde4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tilde3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tilde1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tilde2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = CType(resources.GetObject("LogoPictureBox.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(146, 12)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(154, 50)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LogoPictureBox.TabIndex = 1
        Me.LogoPictureBox.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.Location = New System.Drawing.Point(109, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(230, 17)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "Validando información en AFIP"
        '
        'lblPaso1
        '
        Me.lblPaso1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaso1.Appearance.ForeColor = System.Drawing.Color.Silver
        Me.lblPaso1.Location = New System.Drawing.Point(50, 130)
        Me.lblPaso1.Name = "lblPaso1"
        Me.lblPaso1.Size = New System.Drawing.Size(188, 13)
        Me.lblPaso1.TabIndex = 104
        Me.lblPaso1.Text = "Autorizar Comprobante en AFIP..."
        '
        'lblPaso2
        '
        Me.lblPaso2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaso2.Appearance.ForeColor = System.Drawing.Color.Silver
        Me.lblPaso2.Location = New System.Drawing.Point(50, 179)
        Me.lblPaso2.Name = "lblPaso2"
        Me.lblPaso2.Size = New System.Drawing.Size(176, 13)
        Me.lblPaso2.TabIndex = 104
        Me.lblPaso2.Text = "Constatar CAE sistema y AFIP..."
        '
        'lblPaso3
        '
        Me.lblPaso3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaso3.Appearance.ForeColor = System.Drawing.Color.Silver
        Me.lblPaso3.Location = New System.Drawing.Point(50, 228)
        Me.lblPaso3.Name = "lblPaso3"
        Me.lblPaso3.Size = New System.Drawing.Size(325, 13)
        Me.lblPaso3.TabIndex = 104
        Me.lblPaso3.Text = "Verificar integridad de datos del comprobante generado..."
        '
        'lblPaso4
        '
        Me.lblPaso4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaso4.Appearance.ForeColor = System.Drawing.Color.Silver
        Me.lblPaso4.Location = New System.Drawing.Point(50, 277)
        Me.lblPaso4.Name = "lblPaso4"
        Me.lblPaso4.Size = New System.Drawing.Size(202, 13)
        Me.lblPaso4.TabIndex = 104
        Me.lblPaso4.Text = "Asentar comprobante en el sistema"
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LogoPictureBox)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(458, 71)
        Me.PanelControl1.TabIndex = 105
        '
        'Tilde4
        '
        Me.Tilde4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Tilde4.Image = CType(resources.GetObject("Tilde4.Image"), System.Drawing.Image)
        Me.Tilde4.Location = New System.Drawing.Point(12, 270)
        Me.Tilde4.Name = "Tilde4"
        Me.Tilde4.Size = New System.Drawing.Size(32, 37)
        Me.Tilde4.TabIndex = 108
        Me.Tilde4.TabStop = False
        Me.Tilde4.Visible = False
        '
        'Tilde3
        '
        Me.Tilde3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Tilde3.Image = CType(resources.GetObject("Tilde3.Image"), System.Drawing.Image)
        Me.Tilde3.Location = New System.Drawing.Point(12, 222)
        Me.Tilde3.Name = "Tilde3"
        Me.Tilde3.Size = New System.Drawing.Size(32, 37)
        Me.Tilde3.TabIndex = 108
        Me.Tilde3.TabStop = False
        Me.Tilde3.Visible = False
        '
        'Tilde1
        '
        Me.Tilde1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Tilde1.Image = CType(resources.GetObject("Tilde1.Image"), System.Drawing.Image)
        Me.Tilde1.Location = New System.Drawing.Point(12, 125)
        Me.Tilde1.Name = "Tilde1"
        Me.Tilde1.Size = New System.Drawing.Size(32, 37)
        Me.Tilde1.TabIndex = 108
        Me.Tilde1.TabStop = False
        Me.Tilde1.Visible = False
        '
        'Tilde2
        '
        Me.Tilde2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Tilde2.Image = CType(resources.GetObject("Tilde2.Image"), System.Drawing.Image)
        Me.Tilde2.Location = New System.Drawing.Point(12, 175)
        Me.Tilde2.Name = "Tilde2"
        Me.Tilde2.Size = New System.Drawing.Size(32, 37)
        Me.Tilde2.TabIndex = 108
        Me.Tilde2.TabStop = False
        Me.Tilde2.Visible = False
        '
        'AvisoControlFE
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 349)
        Me.Controls.Add(Me.lblPaso4)
        Me.Controls.Add(Me.lblPaso3)
        Me.Controls.Add(Me.lblPaso2)
        Me.Controls.Add(Me.lblPaso1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.Tilde2)
        Me.Controls.Add(Me.Tilde1)
        Me.Controls.Add(Me.Tilde3)
        Me.Controls.Add(Me.Tilde4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "AvisoControlFE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AvisoControlFE"
        Me.TopMost = True
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.Tilde4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tilde3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tilde1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tilde2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblPaso1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPaso2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPaso3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPaso4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Tilde4 As System.Windows.Forms.PictureBox
    Friend WithEvents Tilde3 As System.Windows.Forms.PictureBox
    Friend WithEvents Tilde1 As System.Windows.Forms.PictureBox
    Friend WithEvents Tilde2 As System.Windows.Forms.PictureBox
End Class
