<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginAccess
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoginAccess))
        Me.Copyright = New System.Windows.Forms.Label
        Me.Version = New System.Windows.Forms.Label
        Me.ApplicationTitle = New System.Windows.Forms.Label
        Me.LISTA_ESTADO = New System.Windows.Forms.Label
        Me.btnCONFIGURACION = New DevExpress.XtraEditors.SimpleButton
        Me.btnSALIR = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        '
        'Copyright
        '
        Me.Copyright.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Copyright.BackColor = System.Drawing.Color.Transparent
        Me.Copyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Copyright.Location = New System.Drawing.Point(128, 131)
        Me.Copyright.Name = "Copyright"
        Me.Copyright.Size = New System.Drawing.Size(204, 20)
        Me.Copyright.TabIndex = 4
        Me.Copyright.Text = "Copyright"
        '
        'Version
        '
        Me.Version.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Version.BackColor = System.Drawing.Color.Transparent
        Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.Location = New System.Drawing.Point(128, 111)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(182, 20)
        Me.Version.TabIndex = 5
        Me.Version.Text = "Versión {0}.{1:00}"
        '
        'ApplicationTitle
        '
        Me.ApplicationTitle.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ApplicationTitle.BackColor = System.Drawing.Color.Transparent
        Me.ApplicationTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationTitle.Location = New System.Drawing.Point(82, 23)
        Me.ApplicationTitle.Name = "ApplicationTitle"
        Me.ApplicationTitle.Size = New System.Drawing.Size(247, 30)
        Me.ApplicationTitle.TabIndex = 6
        Me.ApplicationTitle.Text = "Título de aplicación"
        Me.ApplicationTitle.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ApplicationTitle.Visible = False
        '
        'LISTA_ESTADO
        '
        Me.LISTA_ESTADO.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LISTA_ESTADO.BackColor = System.Drawing.Color.Transparent
        Me.LISTA_ESTADO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LISTA_ESTADO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LISTA_ESTADO.Location = New System.Drawing.Point(128, 151)
        Me.LISTA_ESTADO.Name = "LISTA_ESTADO"
        Me.LISTA_ESTADO.Size = New System.Drawing.Size(266, 20)
        Me.LISTA_ESTADO.TabIndex = 7
        Me.LISTA_ESTADO.Text = "Estado..."
        '
        'btnCONFIGURACION
        '
        Me.btnCONFIGURACION.Location = New System.Drawing.Point(199, 191)
        Me.btnCONFIGURACION.Name = "btnCONFIGURACION"
        Me.btnCONFIGURACION.Size = New System.Drawing.Size(103, 29)
        Me.btnCONFIGURACION.TabIndex = 10
        Me.btnCONFIGURACION.Text = "&Ver Configuración"
        '
        'btnSALIR
        '
        Me.btnSALIR.Location = New System.Drawing.Point(308, 191)
        Me.btnSALIR.Name = "btnSALIR"
        Me.btnSALIR.Size = New System.Drawing.Size(103, 29)
        Me.btnSALIR.TabIndex = 11
        Me.btnSALIR.Text = "&Salir"
        '
        'LoginAccess
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(423, 222)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSALIR)
        Me.Controls.Add(Me.btnCONFIGURACION)
        Me.Controls.Add(Me.LISTA_ESTADO)
        Me.Controls.Add(Me.ApplicationTitle)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.Copyright)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LoginAccess"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Copyright As System.Windows.Forms.Label
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents ApplicationTitle As System.Windows.Forms.Label
    Friend WithEvents LISTA_ESTADO As System.Windows.Forms.Label
    Friend WithEvents btnCONFIGURACION As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSALIR As DevExpress.XtraEditors.SimpleButton

End Class
