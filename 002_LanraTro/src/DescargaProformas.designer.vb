<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DescargaProformas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DescargaProformas))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFicheroXLS = New DevExpress.XtraEditors.LabelControl()
        Me.lblIntro = New DevExpress.XtraEditors.LabelControl()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.TimerDESCARGA = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2.SuspendLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Panel2.Controls.Add(Me.ProgressBar2)
        Me.Panel2.Controls.Add(Me.LabelControl1)
        Me.Panel2.Controls.Add(Me.txtFicheroXLS)
        Me.Panel2.Controls.Add(Me.lblIntro)
        Me.Panel2.Controls.Add(Me.PictureEdit1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(450, 151)
        Me.Panel2.TabIndex = 5
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(20, 83)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(418, 13)
        Me.ProgressBar2.TabIndex = 49
        Me.ProgressBar2.Visible = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl1.Location = New System.Drawing.Point(71, 102)
        Me.LabelControl1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.LabelControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(320, 16)
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = "descarga las solicitudes las 24hs los 365 días del año"
        '
        'txtFicheroXLS
        '
        Me.txtFicheroXLS.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtFicheroXLS.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFicheroXLS.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtFicheroXLS.Location = New System.Drawing.Point(20, 125)
        Me.txtFicheroXLS.Name = "txtFicheroXLS"
        Me.txtFicheroXLS.Size = New System.Drawing.Size(418, 13)
        Me.txtFicheroXLS.TabIndex = 48
        Me.txtFicheroXLS.Text = "."
        Me.txtFicheroXLS.UseWaitCursor = True
        '
        'lblIntro
        '
        Me.lblIntro.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntro.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblIntro.Location = New System.Drawing.Point(158, 53)
        Me.lblIntro.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.lblIntro.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblIntro.Name = "lblIntro"
        Me.lblIntro.Size = New System.Drawing.Size(139, 24)
        Me.lblIntro.TabIndex = 5
        Me.lblIntro.Text = "descarga directa"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureEdit1.EditValue = CType(resources.GetObject("PictureEdit1.EditValue"), Object)
        Me.PictureEdit1.Location = New System.Drawing.Point(196, 8)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Size = New System.Drawing.Size(59, 45)
        Me.PictureEdit1.TabIndex = 6
        '
        'TimerDESCARGA
        '
        Me.TimerDESCARGA.Enabled = True
        Me.TimerDESCARGA.Interval = 1000
        '
        'DescargaProformas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(450, 152)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(456, 257)
        Me.MinimizeBox = False
        Me.Name = "DescargaProformas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Descarga de Proformas"
        Me.TopMost = True
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblIntro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents txtFicheroXLS As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TimerDESCARGA As System.Windows.Forms.Timer
End Class
