Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RPT_ComprasVentasRG3685
    Inherits DevExpress.XtraEditors.XtraForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RPT_ComprasVentasRG3685))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblCaption = New DevExpress.XtraEditors.LabelControl()
        Me.txtAño = New DevExpress.XtraEditors.SpinEdit()
        Me.txtMes = New DevExpress.XtraEditors.SpinEdit()
        Me.CheckArchivo = New DevExpress.XtraEditors.CheckEdit()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.txtAño.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtMes.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.CheckArchivo.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.BOTONERA.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(33, 60)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl1.TabIndex = 35
        Me.LabelControl1.Text = "Período Año"
        '
        'lblCaption
        '
        Me.lblCaption.Location = New System.Drawing.Point(33, 25)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(58, 13)
        Me.lblCaption.TabIndex = 34
        Me.lblCaption.Text = "Período Mes"
        '
        'txtAño
        '
        Me.txtAño.EditValue = New Decimal(New Integer() {2013, 0, 0, 0})
        Me.txtAño.Location = New System.Drawing.Point(116, 57)
        Me.txtAño.Name = "txtAño"
        Me.txtAño.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtAño.Properties.Appearance.Options.UseFont = true
        Me.txtAño.Properties.Appearance.Options.UseTextOptions = true
        Me.txtAño.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAño.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtAño.Properties.MaxLength = 4
        Me.txtAño.Properties.MaxValue = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.txtAño.Properties.MinValue = New Decimal(New Integer() {2013, 0, 0, 0})
        Me.txtAño.Size = New System.Drawing.Size(73, 20)
        Me.txtAño.TabIndex = 2
        '
        'txtMes
        '
        Me.txtMes.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtMes.Location = New System.Drawing.Point(116, 22)
        Me.txtMes.Name = "txtMes"
        Me.txtMes.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtMes.Properties.Appearance.Options.UseFont = true
        Me.txtMes.Properties.Appearance.Options.UseTextOptions = true
        Me.txtMes.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtMes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtMes.Properties.MaxLength = 2
        Me.txtMes.Properties.MaxValue = New Decimal(New Integer() {12, 0, 0, 0})
        Me.txtMes.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtMes.Size = New System.Drawing.Size(73, 20)
        Me.txtMes.TabIndex = 0
        '
        'CheckArchivo
        '
        Me.CheckArchivo.Location = New System.Drawing.Point(31, 97)
        Me.CheckArchivo.Name = "CheckArchivo"
        Me.CheckArchivo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckArchivo.Properties.Appearance.Options.UseFont = true
        Me.CheckArchivo.Properties.Caption = "Abrir carpeta al finalizar"
        Me.CheckArchivo.Size = New System.Drawing.Size(158, 19)
        Me.CheckArchivo.TabIndex = 3
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 139)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = false
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67,Byte),Integer), CType(CType(67,Byte),Integer), CType(CType(67,Byte),Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = true
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = true
        Me.BOTONERA.Properties.Appearance.Options.UseImage = true
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject1.Image = CType(resources.GetObject("SerializableAppearanceObject1.Image"),System.Drawing.Image)
        SerializableAppearanceObject1.Options.UseForeColor = true
        SerializableAppearanceObject1.Options.UseImage = true
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject2.Options.UseForeColor = true
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Generar Archivo", -1, true, true, false, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"),System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, true), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, true, true, false, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"),System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, true)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = false
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(257, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'RPT_ComprasVentasRG3685
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(257, 179)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.CheckArchivo)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.txtAño)
        Me.Controls.Add(Me.txtMes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MaximumSize = New System.Drawing.Size(263, 207)
        Me.MinimizeBox = false
        Me.MinimumSize = New System.Drawing.Size(263, 207)
        Me.Name = "RPT_ComprasVentasRG3685"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RG.3685 Compras y Ventas"
        CType(Me.txtAño.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtMes.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.CheckArchivo.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.BOTONERA.Properties,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCaption As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAño As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtMes As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents CheckArchivo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
