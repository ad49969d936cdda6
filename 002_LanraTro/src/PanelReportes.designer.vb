<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelReportes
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
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl00 = New DevExpress.XtraEditors.LabelControl
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lbl04 = New DevExpress.XtraEditors.LabelControl
        Me.lbl03 = New DevExpress.XtraEditors.LabelControl
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbl01 = New DevExpress.XtraEditors.LabelControl
        Me.lbl02 = New DevExpress.XtraEditors.LabelControl
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.lbl05 = New DevExpress.XtraEditors.LabelControl
        Me.lbl06 = New DevExpress.XtraEditors.LabelControl
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.DarkRed
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.ContentImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.PanelControl1.Controls.Add(Me.Label2)
        Me.PanelControl1.Controls.Add(Me.Label1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1139, 44)
        Me.PanelControl1.TabIndex = 27
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.DarkRed
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Location = New System.Drawing.Point(597, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(165, 19)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "AREA ADMINISTRACION"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.DarkRed
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 19)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "AREA TALLER"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 19)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Presupuestos"
        '
        'lbl00
        '
        Me.lbl00.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl00.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl00.Location = New System.Drawing.Point(7, 34)
        Me.lbl00.Name = "lbl00"
        Me.lbl00.Size = New System.Drawing.Size(195, 14)
        Me.lbl00.TabIndex = 29
        Me.lbl00.Tag = ""
        Me.lbl00.Text = "Siniestros por Compañia de Seguros"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 19)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Ordenes de Trabajo"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbl04)
        Me.Panel1.Controls.Add(Me.lbl03)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(12, 47)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(285, 329)
        Me.Panel1.TabIndex = 31
        '
        'lbl04
        '
        Me.lbl04.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl04.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl04.Location = New System.Drawing.Point(7, 54)
        Me.lbl04.Name = "lbl04"
        Me.lbl04.Size = New System.Drawing.Size(216, 14)
        Me.lbl04.TabIndex = 33
        Me.lbl04.Tag = ""
        Me.lbl04.Text = "Siniestros x Fecha Entrega OT y Estado"
        '
        'lbl03
        '
        Me.lbl03.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl03.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl03.Location = New System.Drawing.Point(7, 34)
        Me.lbl03.Name = "lbl03"
        Me.lbl03.Size = New System.Drawing.Size(273, 14)
        Me.lbl03.TabIndex = 32
        Me.lbl03.Tag = ""
        Me.lbl03.Text = "Siniestros por Estados de Presupuestos (Abiertos)"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbl01)
        Me.Panel2.Controls.Add(Me.lbl02)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.lbl00)
        Me.Panel2.Location = New System.Drawing.Point(303, 47)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(288, 329)
        Me.Panel2.TabIndex = 32
        '
        'lbl01
        '
        Me.lbl01.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl01.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl01.Location = New System.Drawing.Point(7, 54)
        Me.lbl01.Name = "lbl01"
        Me.lbl01.Size = New System.Drawing.Size(175, 14)
        Me.lbl01.TabIndex = 32
        Me.lbl01.Tag = ""
        Me.lbl01.Text = "Siniestros por Estados de Orden"
        '
        'lbl02
        '
        Me.lbl02.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl02.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl02.Location = New System.Drawing.Point(7, 74)
        Me.lbl02.Name = "lbl02"
        Me.lbl02.Size = New System.Drawing.Size(96, 14)
        Me.lbl02.TabIndex = 31
        Me.lbl02.Tag = ""
        Me.lbl02.Text = "Ordenes Cerradas"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lbl06)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.lbl05)
        Me.Panel3.Location = New System.Drawing.Point(597, 47)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(288, 329)
        Me.Panel3.TabIndex = 33
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Location = New System.Drawing.Point(3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 19)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "Administración"
        '
        'lbl05
        '
        Me.lbl05.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl05.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl05.Location = New System.Drawing.Point(7, 34)
        Me.lbl05.Name = "lbl05"
        Me.lbl05.Size = New System.Drawing.Size(119, 14)
        Me.lbl05.TabIndex = 29
        Me.lbl05.Tag = ""
        Me.lbl05.Text = "Facturación por Items"
        '
        'lbl06
        '
        Me.lbl06.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl06.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl06.Location = New System.Drawing.Point(7, 54)
        Me.lbl06.Name = "lbl06"
        Me.lbl06.Size = New System.Drawing.Size(103, 14)
        Me.lbl06.TabIndex = 31
        Me.lbl06.Tag = ""
        Me.lbl06.Text = "Compras por Items"
        '
        'PanelReportes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1139, 411)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "PanelReportes"
        Me.Text = "PanelReportes"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl00 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl02 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl01 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl03 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl04 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl05 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl06 As DevExpress.XtraEditors.LabelControl
End Class
