<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FiltroGrillaOrdenes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FiltroGrillaOrdenes))
        Me.btnBUSCAR = New DevExpress.XtraEditors.SimpleButton
        Me.RadioGroup2 = New DevExpress.XtraEditors.RadioGroup
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup
        Me.RadioGroup4 = New DevExpress.XtraEditors.RadioGroup
        Me.PANEL_FECHAS = New DevExpress.XtraEditors.PanelControl
        Me.txtHasta = New DevExpress.XtraEditors.DateEdit
        Me.txtDesde = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.RadioGroupFECHAS = New DevExpress.XtraEditors.RadioGroup
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PANEL_FECHAS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PANEL_FECHAS.SuspendLayout()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupFECHAS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnBUSCAR
        '
        Me.btnBUSCAR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBUSCAR.Image = CType(resources.GetObject("btnBUSCAR.Image"), System.Drawing.Image)
        Me.btnBUSCAR.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnBUSCAR.Location = New System.Drawing.Point(702, 9)
        Me.btnBUSCAR.Name = "btnBUSCAR"
        Me.btnBUSCAR.Size = New System.Drawing.Size(75, 26)
        Me.btnBUSCAR.TabIndex = 25
        Me.btnBUSCAR.Text = "Filtrar"
        Me.btnBUSCAR.ToolTip = "Busca los resultados aplicando el filtro seleccionado."
        Me.btnBUSCAR.Visible = False
        '
        'RadioGroup2
        '
        Me.RadioGroup2.Location = New System.Drawing.Point(220, 9)
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.RadioGroup2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Sin Anular"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Anuladas"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todas")})
        Me.RadioGroup2.Size = New System.Drawing.Size(220, 26)
        Me.RadioGroup2.TabIndex = 27
        '
        'RadioGroup1
        '
        Me.RadioGroup1.Location = New System.Drawing.Point(12, 9)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abiertas"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Cerradas"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todas")})
        Me.RadioGroup1.Size = New System.Drawing.Size(202, 26)
        Me.RadioGroup1.TabIndex = 29
        '
        'RadioGroup4
        '
        Me.RadioGroup4.Location = New System.Drawing.Point(446, 9)
        Me.RadioGroup4.Name = "RadioGroup4"
        Me.RadioGroup4.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Con OR"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Sin OR"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todas")})
        Me.RadioGroup4.Size = New System.Drawing.Size(202, 26)
        Me.RadioGroup4.TabIndex = 30
        '
        'PANEL_FECHAS
        '
        Me.PANEL_FECHAS.Controls.Add(Me.txtHasta)
        Me.PANEL_FECHAS.Controls.Add(Me.txtDesde)
        Me.PANEL_FECHAS.Controls.Add(Me.LabelControl6)
        Me.PANEL_FECHAS.Controls.Add(Me.LabelControl1)
        Me.PANEL_FECHAS.Location = New System.Drawing.Point(446, 42)
        Me.PANEL_FECHAS.Name = "PANEL_FECHAS"
        Me.PANEL_FECHAS.Size = New System.Drawing.Size(279, 32)
        Me.PANEL_FECHAS.TabIndex = 31
        '
        'txtHasta
        '
        Me.txtHasta.EditValue = Nothing
        Me.txtHasta.EnterMoveNextControl = True
        Me.txtHasta.Location = New System.Drawing.Point(175, 6)
        Me.txtHasta.Name = "txtHasta"
        Me.txtHasta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHasta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtHasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtHasta.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtHasta.Size = New System.Drawing.Size(94, 20)
        Me.txtHasta.TabIndex = 34
        '
        'txtDesde
        '
        Me.txtDesde.EditValue = Nothing
        Me.txtDesde.EnterMoveNextControl = True
        Me.txtDesde.Location = New System.Drawing.Point(41, 7)
        Me.txtDesde.Name = "txtDesde"
        Me.txtDesde.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDesde.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDesde.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtDesde.Size = New System.Drawing.Size(94, 20)
        Me.txtDesde.TabIndex = 33
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(141, 9)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl6.TabIndex = 32
        Me.LabelControl6.Text = "Hasta"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 9)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl1.TabIndex = 32
        Me.LabelControl1.Text = "Desde"
        '
        'RadioGroupFECHAS
        '
        Me.RadioGroupFECHAS.Location = New System.Drawing.Point(12, 45)
        Me.RadioGroupFECHAS.Name = "RadioGroupFECHAS"
        Me.RadioGroupFECHAS.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "F.Alta"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "F.Entrega"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "F.Vencimiento"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Ninguna")})
        Me.RadioGroupFECHAS.Size = New System.Drawing.Size(428, 26)
        Me.RadioGroupFECHAS.TabIndex = 29
        '
        'FiltroGrillaOrdenes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(789, 79)
        Me.Controls.Add(Me.PANEL_FECHAS)
        Me.Controls.Add(Me.RadioGroup4)
        Me.Controls.Add(Me.RadioGroupFECHAS)
        Me.Controls.Add(Me.RadioGroup1)
        Me.Controls.Add(Me.RadioGroup2)
        Me.Controls.Add(Me.btnBUSCAR)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FiltroGrillaOrdenes"
        Me.Text = "FiltroGrillaCampos"
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PANEL_FECHAS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PANEL_FECHAS.ResumeLayout(False)
        Me.PANEL_FECHAS.PerformLayout()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupFECHAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnBUSCAR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RadioGroup2 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGroup4 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents PANEL_FECHAS As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtHasta As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtDesde As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupFECHAS As DevExpress.XtraEditors.RadioGroup
End Class
