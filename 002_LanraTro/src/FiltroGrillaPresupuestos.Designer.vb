<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FiltroGrillaPresupuestos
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
        Me.btnBUSCAR = New DevExpress.XtraEditors.SimpleButton()
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup()
        Me.RadioGroup2 = New DevExpress.XtraEditors.RadioGroup()
        Me.RadioGroup3 = New DevExpress.XtraEditors.RadioGroup()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnBUSCAR
        '
        Me.btnBUSCAR.Location = New System.Drawing.Point(702, 9)
        Me.btnBUSCAR.Name = "btnBUSCAR"
        Me.btnBUSCAR.Size = New System.Drawing.Size(75, 26)
        Me.btnBUSCAR.TabIndex = 25
        Me.btnBUSCAR.Text = "Filtrar"
        Me.btnBUSCAR.ToolTip = "Busca los resultados aplicando el filtro seleccionado."
        Me.btnBUSCAR.Visible = False
        '
        'RadioGroup1
        '
        Me.RadioGroup1.Location = New System.Drawing.Point(12, 9)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abiertos"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Cerrados"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos")})
        Me.RadioGroup1.Size = New System.Drawing.Size(202, 26)
        Me.RadioGroup1.TabIndex = 29
        '
        'RadioGroup2
        '
        Me.RadioGroup2.Location = New System.Drawing.Point(220, 9)
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.RadioGroup2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Sin Anular"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Anulados"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos")})
        Me.RadioGroup2.Size = New System.Drawing.Size(220, 26)
        Me.RadioGroup2.TabIndex = 27
        '
        'RadioGroup3
        '
        Me.RadioGroup3.Location = New System.Drawing.Point(446, 9)
        Me.RadioGroup3.Name = "RadioGroup3"
        Me.RadioGroup3.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Con OT"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Sin OT"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos")})
        Me.RadioGroup3.Size = New System.Drawing.Size(202, 26)
        Me.RadioGroup3.TabIndex = 30
        '
        'FiltroGrillaPresupuestos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(789, 44)
        Me.Controls.Add(Me.RadioGroup3)
        Me.Controls.Add(Me.RadioGroup1)
        Me.Controls.Add(Me.RadioGroup2)
        Me.Controls.Add(Me.btnBUSCAR)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FiltroGrillaPresupuestos"
        Me.Text = "FiltroGrillaPresupuestos"
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnBUSCAR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGroup2 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGroup3 As DevExpress.XtraEditors.RadioGroup
End Class
