<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FiltroGrillaArticulos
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
        Me.RadioGroupTIPO_ITEM = New DevExpress.XtraEditors.RadioGroup()
        Me.RadioGroup_VIGENTE = New DevExpress.XtraEditors.RadioGroup()
        Me.RadioGroup_INVENTARIO = New DevExpress.XtraEditors.RadioGroup()
        CType(Me.RadioGroupTIPO_ITEM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup_VIGENTE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup_INVENTARIO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'RadioGroupTIPO_ITEM
        '
        Me.RadioGroupTIPO_ITEM.Location = New System.Drawing.Point(12, 9)
        Me.RadioGroupTIPO_ITEM.Name = "RadioGroupTIPO_ITEM"
        Me.RadioGroupTIPO_ITEM.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Mano de Obra"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Repuestos"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Mecánica"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Servicios"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Otros Conceptos")})
        Me.RadioGroupTIPO_ITEM.Size = New System.Drawing.Size(636, 26)
        Me.RadioGroupTIPO_ITEM.TabIndex = 29
        '
        'RadioGroup_VIGENTE
        '
        Me.RadioGroup_VIGENTE.Location = New System.Drawing.Point(12, 42)
        Me.RadioGroup_VIGENTE.Name = "RadioGroup_VIGENTE"
        Me.RadioGroup_VIGENTE.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Vigentes"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "De Baja")})
        Me.RadioGroup_VIGENTE.Size = New System.Drawing.Size(300, 26)
        Me.RadioGroup_VIGENTE.TabIndex = 30
        '
        'RadioGroup_INVENTARIO
        '
        Me.RadioGroup_INVENTARIO.Location = New System.Drawing.Point(318, 42)
        Me.RadioGroup_INVENTARIO.Name = "RadioGroup_INVENTARIO"
        Me.RadioGroup_INVENTARIO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Inventario"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "No Inventario"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos")})
        Me.RadioGroup_INVENTARIO.Size = New System.Drawing.Size(330, 26)
        Me.RadioGroup_INVENTARIO.TabIndex = 31
        '
        'FiltroGrillaArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(789, 106)
        Me.Controls.Add(Me.RadioGroup_INVENTARIO)
        Me.Controls.Add(Me.RadioGroup_VIGENTE)
        Me.Controls.Add(Me.RadioGroupTIPO_ITEM)
        Me.Controls.Add(Me.btnBUSCAR)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FiltroGrillaArticulos"
        Me.Text = "FiltroGrillaArticulos"
        CType(Me.RadioGroupTIPO_ITEM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup_VIGENTE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup_INVENTARIO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnBUSCAR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RadioGroupTIPO_ITEM As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGroup_VIGENTE As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGroup_INVENTARIO As DevExpress.XtraEditors.RadioGroup
End Class
