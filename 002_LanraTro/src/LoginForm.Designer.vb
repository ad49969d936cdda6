<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginForm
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
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtUSUARIO = New DevExpress.XtraEditors.TextEdit()
        Me.txtCLAVE = New DevExpress.XtraEditors.TextEdit()
        Me.btnACEPTAR = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCANCELAR = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.txtUSUARIO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCLAVE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(24, 27)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "&Usuario"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(24, 61)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "&Contraseña"
        '
        'txtUSUARIO
        '
        Me.txtUSUARIO.Location = New System.Drawing.Point(110, 24)
        Me.txtUSUARIO.Name = "txtUSUARIO"
        Me.txtUSUARIO.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUSUARIO.Properties.MaxLength = 50
        Me.txtUSUARIO.Size = New System.Drawing.Size(190, 20)
        Me.txtUSUARIO.TabIndex = 1
        '
        'txtCLAVE
        '
        Me.txtCLAVE.Location = New System.Drawing.Point(110, 58)
        Me.txtCLAVE.Name = "txtCLAVE"
        Me.txtCLAVE.Properties.MaxLength = 100
        Me.txtCLAVE.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtCLAVE.Size = New System.Drawing.Size(190, 20)
        Me.txtCLAVE.TabIndex = 3
        '
        'btnACEPTAR
        '
        Me.btnACEPTAR.Location = New System.Drawing.Point(110, 98)
        Me.btnACEPTAR.Name = "btnACEPTAR"
        Me.btnACEPTAR.Size = New System.Drawing.Size(92, 27)
        Me.btnACEPTAR.TabIndex = 4
        Me.btnACEPTAR.Text = "&Aceptar"
        '
        'btnCANCELAR
        '
        Me.btnCANCELAR.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCANCELAR.Location = New System.Drawing.Point(208, 98)
        Me.btnCANCELAR.Name = "btnCANCELAR"
        Me.btnCANCELAR.Size = New System.Drawing.Size(92, 27)
        Me.btnCANCELAR.TabIndex = 5
        Me.btnCANCELAR.Text = "&Cancelar"
        '
        'LoginForm
        '
        Me.AcceptButton = Me.btnACEPTAR
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCANCELAR
        Me.ClientSize = New System.Drawing.Size(326, 146)
        Me.Controls.Add(Me.btnCANCELAR)
        Me.Controls.Add(Me.btnACEPTAR)
        Me.Controls.Add(Me.txtCLAVE)
        Me.Controls.Add(Me.txtUSUARIO)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LoginForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LanraTro - Ingreso al Sistema"
        CType(Me.txtUSUARIO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCLAVE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtUSUARIO As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCLAVE As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnACEPTAR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCANCELAR As DevExpress.XtraEditors.SimpleButton
End Class
