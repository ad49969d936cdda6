<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FiltroGrillaSeguimientos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FiltroGrillaSeguimientos))
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup()
        Me.btnBUSCAR = New DevExpress.XtraEditors.SimpleButton()
        Me.RadioGroup2 = New DevExpress.XtraEditors.RadioGroup()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadioGroup1
        '
        Me.RadioGroup1.Location = New System.Drawing.Point(12, 9)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Sólo Hoy"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Próx. 5 días"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Pendientes"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Vencidas"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todas")})
        Me.RadioGroup1.Size = New System.Drawing.Size(478, 26)
        Me.RadioGroup1.TabIndex = 30
        '
        'btnBUSCAR
        '
        Me.btnBUSCAR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBUSCAR.Image = CType(resources.GetObject("btnBUSCAR.Image"), System.Drawing.Image)
        Me.btnBUSCAR.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnBUSCAR.Location = New System.Drawing.Point(702, 9)
        Me.btnBUSCAR.Name = "btnBUSCAR"
        Me.btnBUSCAR.Size = New System.Drawing.Size(75, 26)
        Me.btnBUSCAR.TabIndex = 31
        Me.btnBUSCAR.Text = "Filtrar"
        Me.btnBUSCAR.ToolTip = "Busca los resultados aplicando el filtro seleccionado."
        Me.btnBUSCAR.Visible = False
        '
        'RadioGroup2
        '
        Me.RadioGroup2.Location = New System.Drawing.Point(496, 9)
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.RadioGroup2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Usuario Activo"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos")})
        Me.RadioGroup2.Size = New System.Drawing.Size(200, 26)
        Me.RadioGroup2.TabIndex = 32
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        '
        'FiltroGrillaSeguimientos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(789, 43)
        Me.Controls.Add(Me.RadioGroup2)
        Me.Controls.Add(Me.btnBUSCAR)
        Me.Controls.Add(Me.RadioGroup1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "FiltroGrillaSeguimientos"
        Me.Text = "FiltroVencOt"
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents btnBUSCAR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RadioGroup2 As DevExpress.XtraEditors.RadioGroup
End Class
