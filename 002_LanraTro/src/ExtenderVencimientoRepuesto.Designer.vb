<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExtenderVencimientoRepuesto
    Inherits DevExpress.XtraEditors.XtraForm

    'Descartar reemplazos de formulario para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExtenderVencimientoRepuesto))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.txtHasta = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.RadioGroupRANGOVENCIMIENTO = New DevExpress.XtraEditors.RadioGroup
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupRANGOVENCIMIENTO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 188)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject1.Image = CType(resources.GetObject("SerializableAppearanceObject1.Image"), System.Drawing.Image)
        SerializableAppearanceObject1.Options.UseForeColor = True
        SerializableAppearanceObject1.Options.UseImage = True
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject2.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Extender Vencimiento", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(355, 40)
        Me.BOTONERA.TabIndex = 2
        '
        'txtHasta
        '
        Me.txtHasta.EditValue = Nothing
        Me.txtHasta.EnterMoveNextControl = True
        Me.txtHasta.Location = New System.Drawing.Point(224, 135)
        Me.txtHasta.Name = "txtHasta"
        Me.txtHasta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHasta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtHasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtHasta.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtHasta.Size = New System.Drawing.Size(94, 20)
        Me.txtHasta.TabIndex = 1
        Me.txtHasta.Visible = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(21, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(313, 13)
        Me.LabelControl1.TabIndex = 90
        Me.LabelControl1.Text = "Seleccione el próximo Vencimiento contando desde hoy"
        '
        'RadioGroupRANGOVENCIMIENTO
        '
        Me.RadioGroupRANGOVENCIMIENTO.Location = New System.Drawing.Point(21, 31)
        Me.RadioGroupRANGOVENCIMIENTO.Name = "RadioGroupRANGOVENCIMIENTO"
        Me.RadioGroupRANGOVENCIMIENTO.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioGroupRANGOVENCIMIENTO.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroupRANGOVENCIMIENTO.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadioGroupRANGOVENCIMIENTO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "30 días"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "60 días"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "90 días"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Hasta el (Máx.60 días a la fecha)")})
        Me.RadioGroupRANGOVENCIMIENTO.Size = New System.Drawing.Size(313, 135)
        Me.RadioGroupRANGOVENCIMIENTO.TabIndex = 0
        '
        'ExtenderVencimientoRepuesto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(355, 228)
        Me.Controls.Add(Me.txtHasta)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.RadioGroupRANGOVENCIMIENTO)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(361, 256)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(361, 256)
        Me.Name = "ExtenderVencimientoRepuesto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Extender Vencimiento de Publicación del Repuesto"
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupRANGOVENCIMIENTO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtHasta As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupRANGOVENCIMIENTO As DevExpress.XtraEditors.RadioGroup
End Class
