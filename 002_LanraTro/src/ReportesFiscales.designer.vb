<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportesFiscales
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportesFiscales))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.AxHASAR1 = New AxFiscalPrinterLib.AxHASAR()
        Me.RadioGroupREPORTES = New DevExpress.XtraEditors.RadioGroup()
        Me.PANEL_FECHAS_Z = New DevExpress.XtraEditors.PanelControl()
        Me.txtHastaZ = New DevExpress.XtraEditors.TextEdit()
        Me.txtDesdeZ = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEditDG_Z = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.PANEL_FECHAS_AUDITORIA = New DevExpress.XtraEditors.PanelControl()
        Me.CheckEditDG_AUDIT = New DevExpress.XtraEditors.CheckEdit()
        Me.txtHastaAuditoria = New DevExpress.XtraEditors.DateEdit()
        Me.txtDesdeAuditoria = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.AxHASAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupREPORTES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PANEL_FECHAS_Z, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PANEL_FECHAS_Z.SuspendLayout()
        CType(Me.txtHastaZ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesdeZ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditDG_Z.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PANEL_FECHAS_AUDITORIA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PANEL_FECHAS_AUDITORIA.SuspendLayout()
        CType(Me.CheckEditDG_AUDIT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHastaAuditoria.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHastaAuditoria.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesdeAuditoria.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesdeAuditoria.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxHASAR1
        '
        Me.AxHASAR1.Enabled = True
        Me.AxHASAR1.Location = New System.Drawing.Point(322, 12)
        Me.AxHASAR1.Name = "AxHASAR1"
        Me.AxHASAR1.OcxState = CType(resources.GetObject("AxHASAR1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxHASAR1.Size = New System.Drawing.Size(32, 32)
        Me.AxHASAR1.TabIndex = 73
        '
        'RadioGroupREPORTES
        '
        Me.RadioGroupREPORTES.Location = New System.Drawing.Point(12, 12)
        Me.RadioGroupREPORTES.Name = "RadioGroupREPORTES"
        Me.RadioGroupREPORTES.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.RadioGroupREPORTES.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroupREPORTES.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadioGroupREPORTES.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Emisión Reporte ""Z"""), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Emisión Reporte ""X"""), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Reporte de Auditoría por N° de Z"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Reporte de Auditoría por Fechas")})
        Me.RadioGroupREPORTES.Size = New System.Drawing.Size(201, 140)
        Me.RadioGroupREPORTES.TabIndex = 0
        '
        'PANEL_FECHAS_Z
        '
        Me.PANEL_FECHAS_Z.Controls.Add(Me.txtHastaZ)
        Me.PANEL_FECHAS_Z.Controls.Add(Me.txtDesdeZ)
        Me.PANEL_FECHAS_Z.Controls.Add(Me.CheckEditDG_Z)
        Me.PANEL_FECHAS_Z.Controls.Add(Me.LabelControl6)
        Me.PANEL_FECHAS_Z.Controls.Add(Me.LabelControl1)
        Me.PANEL_FECHAS_Z.Location = New System.Drawing.Point(219, 82)
        Me.PANEL_FECHAS_Z.Name = "PANEL_FECHAS_Z"
        Me.PANEL_FECHAS_Z.Size = New System.Drawing.Size(406, 32)
        Me.PANEL_FECHAS_Z.TabIndex = 1
        Me.PANEL_FECHAS_Z.Visible = False
        '
        'txtHastaZ
        '
        Me.txtHastaZ.Location = New System.Drawing.Point(195, 7)
        Me.txtHastaZ.Name = "txtHastaZ"
        Me.txtHastaZ.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHastaZ.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtHastaZ.Properties.Mask.EditMask = "\d+"
        Me.txtHastaZ.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtHastaZ.Size = New System.Drawing.Size(94, 20)
        Me.txtHastaZ.TabIndex = 2
        '
        'txtDesdeZ
        '
        Me.txtDesdeZ.Location = New System.Drawing.Point(41, 7)
        Me.txtDesdeZ.Name = "txtDesdeZ"
        Me.txtDesdeZ.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDesdeZ.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDesdeZ.Properties.Mask.EditMask = "\d+"
        Me.txtDesdeZ.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtDesdeZ.Size = New System.Drawing.Size(94, 20)
        Me.txtDesdeZ.TabIndex = 1
        '
        'CheckEditDG_Z
        '
        Me.CheckEditDG_Z.Location = New System.Drawing.Point(304, 6)
        Me.CheckEditDG_Z.Name = "CheckEditDG_Z"
        Me.CheckEditDG_Z.Properties.Caption = "Datos Globales"
        Me.CheckEditDG_Z.Size = New System.Drawing.Size(102, 19)
        Me.CheckEditDG_Z.TabIndex = 3
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(161, 9)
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
        'PANEL_FECHAS_AUDITORIA
        '
        Me.PANEL_FECHAS_AUDITORIA.Controls.Add(Me.CheckEditDG_AUDIT)
        Me.PANEL_FECHAS_AUDITORIA.Controls.Add(Me.txtHastaAuditoria)
        Me.PANEL_FECHAS_AUDITORIA.Controls.Add(Me.txtDesdeAuditoria)
        Me.PANEL_FECHAS_AUDITORIA.Controls.Add(Me.LabelControl2)
        Me.PANEL_FECHAS_AUDITORIA.Controls.Add(Me.LabelControl3)
        Me.PANEL_FECHAS_AUDITORIA.Location = New System.Drawing.Point(219, 120)
        Me.PANEL_FECHAS_AUDITORIA.Name = "PANEL_FECHAS_AUDITORIA"
        Me.PANEL_FECHAS_AUDITORIA.Size = New System.Drawing.Size(406, 32)
        Me.PANEL_FECHAS_AUDITORIA.TabIndex = 3
        Me.PANEL_FECHAS_AUDITORIA.Visible = False
        '
        'CheckEditDG_AUDIT
        '
        Me.CheckEditDG_AUDIT.Location = New System.Drawing.Point(304, 7)
        Me.CheckEditDG_AUDIT.Name = "CheckEditDG_AUDIT"
        Me.CheckEditDG_AUDIT.Properties.Caption = "Datos Globales"
        Me.CheckEditDG_AUDIT.Size = New System.Drawing.Size(102, 19)
        Me.CheckEditDG_AUDIT.TabIndex = 6
        '
        'txtHastaAuditoria
        '
        Me.txtHastaAuditoria.EditValue = Nothing
        Me.txtHastaAuditoria.EnterMoveNextControl = True
        Me.txtHastaAuditoria.Location = New System.Drawing.Point(195, 7)
        Me.txtHastaAuditoria.Name = "txtHastaAuditoria"
        Me.txtHastaAuditoria.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHastaAuditoria.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtHastaAuditoria.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtHastaAuditoria.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtHastaAuditoria.Size = New System.Drawing.Size(94, 20)
        Me.txtHastaAuditoria.TabIndex = 5
        '
        'txtDesdeAuditoria
        '
        Me.txtDesdeAuditoria.EditValue = Nothing
        Me.txtDesdeAuditoria.EnterMoveNextControl = True
        Me.txtDesdeAuditoria.Location = New System.Drawing.Point(41, 7)
        Me.txtDesdeAuditoria.Name = "txtDesdeAuditoria"
        Me.txtDesdeAuditoria.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDesdeAuditoria.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDesdeAuditoria.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDesdeAuditoria.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtDesdeAuditoria.Size = New System.Drawing.Size(94, 20)
        Me.txtDesdeAuditoria.TabIndex = 4
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(161, 9)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl2.TabIndex = 32
        Me.LabelControl2.Text = "Hasta"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 9)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl3.TabIndex = 32
        Me.LabelControl3.Text = "Desde"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 185)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Emitir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(642, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'ReportesFiscales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(642, 225)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.PANEL_FECHAS_AUDITORIA)
        Me.Controls.Add(Me.PANEL_FECHAS_Z)
        Me.Controls.Add(Me.RadioGroupREPORTES)
        Me.Controls.Add(Me.AxHASAR1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(648, 253)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(648, 253)
        Me.Name = "ReportesFiscales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Emisión de Reportes Fiscales"
        CType(Me.AxHASAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupREPORTES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PANEL_FECHAS_Z, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PANEL_FECHAS_Z.ResumeLayout(False)
        Me.PANEL_FECHAS_Z.PerformLayout()
        CType(Me.txtHastaZ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesdeZ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditDG_Z.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PANEL_FECHAS_AUDITORIA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PANEL_FECHAS_AUDITORIA.ResumeLayout(False)
        Me.PANEL_FECHAS_AUDITORIA.PerformLayout()
        CType(Me.CheckEditDG_AUDIT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHastaAuditoria.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHastaAuditoria.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesdeAuditoria.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesdeAuditoria.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxHASAR1 As AxFiscalPrinterLib.AxHASAR
    Friend WithEvents RadioGroupREPORTES As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents PANEL_FECHAS_Z As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PANEL_FECHAS_AUDITORIA As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtHastaAuditoria As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtDesdeAuditoria As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEditDG_Z As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEditDG_AUDIT As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtDesdeZ As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtHastaZ As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
