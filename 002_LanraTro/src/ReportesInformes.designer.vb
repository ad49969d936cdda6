<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportesInformes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportesInformes))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        Me.PanelControlSUP = New DevExpress.XtraEditors.PanelControl()
        Me.txtSubTituloReporte = New DevExpress.XtraEditors.LabelControl()
        Me.txtTituloReporte = New DevExpress.XtraEditors.LabelControl()
        Me.ComboBoxEditTP = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Lista = New DevExpress.XtraEditors.ListBoxControl()
        Me.GroupControlFILTROS = New DevExpress.XtraEditors.GroupControl()
        Me.Etiqueta10 = New DevExpress.XtraEditors.LabelControl()
        Me.Etiqueta9 = New DevExpress.XtraEditors.LabelControl()
        Me.Etiqueta8 = New DevExpress.XtraEditors.LabelControl()
        Me.Etiqueta7 = New DevExpress.XtraEditors.LabelControl()
        Me.Etiqueta6 = New DevExpress.XtraEditors.LabelControl()
        Me.Etiqueta5 = New DevExpress.XtraEditors.LabelControl()
        Me.Etiqueta4 = New DevExpress.XtraEditors.LabelControl()
        Me.Etiqueta3 = New DevExpress.XtraEditors.LabelControl()
        Me.Etiqueta2 = New DevExpress.XtraEditors.LabelControl()
        Me.Etiqueta1 = New DevExpress.XtraEditors.LabelControl()
        Me.Etiqueta0 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlSUP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlSUP.SuspendLayout()
        CType(Me.ComboBoxEditTP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.Lista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlFILTROS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlFILTROS.SuspendLayout()
        Me.SuspendLayout()
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 419)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject1.Options.UseForeColor = True
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject2.Options.UseForeColor = True
        SerializableAppearanceObject3.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject3.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Previsualizar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Obtener Reportes de la Nube", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(944, 40)
        Me.BOTONERA.TabIndex = 91
        '
        'PanelControlSUP
        '
        Me.PanelControlSUP.Controls.Add(Me.txtSubTituloReporte)
        Me.PanelControlSUP.Controls.Add(Me.txtTituloReporte)
        Me.PanelControlSUP.Controls.Add(Me.ComboBoxEditTP)
        Me.PanelControlSUP.Controls.Add(Me.LabelControl1)
        Me.PanelControlSUP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControlSUP.Location = New System.Drawing.Point(0, 0)
        Me.PanelControlSUP.Name = "PanelControlSUP"
        Me.PanelControlSUP.Size = New System.Drawing.Size(944, 54)
        Me.PanelControlSUP.TabIndex = 92
        '
        'txtSubTituloReporte
        '
        Me.txtSubTituloReporte.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.txtSubTituloReporte.Location = New System.Drawing.Point(293, 25)
        Me.txtSubTituloReporte.Name = "txtSubTituloReporte"
        Me.txtSubTituloReporte.Size = New System.Drawing.Size(0, 13)
        Me.txtSubTituloReporte.TabIndex = 35
        '
        'txtTituloReporte
        '
        Me.txtTituloReporte.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtTituloReporte.Location = New System.Drawing.Point(293, 5)
        Me.txtTituloReporte.Name = "txtTituloReporte"
        Me.txtTituloReporte.Size = New System.Drawing.Size(0, 16)
        Me.txtTituloReporte.TabIndex = 35
        '
        'ComboBoxEditTP
        '
        Me.ComboBoxEditTP.Location = New System.Drawing.Point(61, 9)
        Me.ComboBoxEditTP.Name = "ComboBoxEditTP"
        Me.ComboBoxEditTP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEditTP.Properties.Items.AddRange(New Object() {"(Todos)", "Compras", "Ventas", "Finanzas", "Administracion", "Stock", "Taller", "Fiscal", "Sistema"})
        Me.ComboBoxEditTP.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEditTP.Size = New System.Drawing.Size(132, 20)
        Me.ComboBoxEditTP.TabIndex = 26
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl1.TabIndex = 25
        Me.LabelControl1.Text = "Circuito"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 54)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControlFILTROS)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(944, 365)
        Me.SplitContainerControl1.SplitterPosition = 283
        Me.SplitContainerControl1.TabIndex = 95
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.Lista)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(283, 365)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "Reportes/Informes Disponibles"
        '
        'Lista
        '
        Me.Lista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lista.Location = New System.Drawing.Point(2, 22)
        Me.Lista.Name = "Lista"
        Me.Lista.Size = New System.Drawing.Size(279, 341)
        Me.Lista.TabIndex = 0
        '
        'GroupControlFILTROS
        '
        Me.GroupControlFILTROS.Controls.Add(Me.Etiqueta10)
        Me.GroupControlFILTROS.Controls.Add(Me.Etiqueta9)
        Me.GroupControlFILTROS.Controls.Add(Me.Etiqueta8)
        Me.GroupControlFILTROS.Controls.Add(Me.Etiqueta7)
        Me.GroupControlFILTROS.Controls.Add(Me.Etiqueta6)
        Me.GroupControlFILTROS.Controls.Add(Me.Etiqueta5)
        Me.GroupControlFILTROS.Controls.Add(Me.Etiqueta4)
        Me.GroupControlFILTROS.Controls.Add(Me.Etiqueta3)
        Me.GroupControlFILTROS.Controls.Add(Me.Etiqueta2)
        Me.GroupControlFILTROS.Controls.Add(Me.Etiqueta1)
        Me.GroupControlFILTROS.Controls.Add(Me.Etiqueta0)
        Me.GroupControlFILTROS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControlFILTROS.Location = New System.Drawing.Point(0, 0)
        Me.GroupControlFILTROS.Name = "GroupControlFILTROS"
        Me.GroupControlFILTROS.Size = New System.Drawing.Size(656, 365)
        Me.GroupControlFILTROS.TabIndex = 95
        Me.GroupControlFILTROS.Text = "Filtros Disponibles"
        Me.GroupControlFILTROS.Visible = False
        '
        'Etiqueta10
        '
        Me.Etiqueta10.Location = New System.Drawing.Point(5, 320)
        Me.Etiqueta10.Name = "Etiqueta10"
        Me.Etiqueta10.Size = New System.Drawing.Size(55, 13)
        Me.Etiqueta10.TabIndex = 33
        Me.Etiqueta10.Text = "Etiqueta 10"
        Me.Etiqueta10.Visible = False
        '
        'Etiqueta9
        '
        Me.Etiqueta9.Location = New System.Drawing.Point(5, 294)
        Me.Etiqueta9.Name = "Etiqueta9"
        Me.Etiqueta9.Size = New System.Drawing.Size(49, 13)
        Me.Etiqueta9.TabIndex = 33
        Me.Etiqueta9.Text = "Etiqueta 9"
        Me.Etiqueta9.Visible = False
        '
        'Etiqueta8
        '
        Me.Etiqueta8.Location = New System.Drawing.Point(5, 268)
        Me.Etiqueta8.Name = "Etiqueta8"
        Me.Etiqueta8.Size = New System.Drawing.Size(49, 13)
        Me.Etiqueta8.TabIndex = 33
        Me.Etiqueta8.Text = "Etiqueta 8"
        Me.Etiqueta8.Visible = False
        '
        'Etiqueta7
        '
        Me.Etiqueta7.Location = New System.Drawing.Point(5, 242)
        Me.Etiqueta7.Name = "Etiqueta7"
        Me.Etiqueta7.Size = New System.Drawing.Size(49, 13)
        Me.Etiqueta7.TabIndex = 33
        Me.Etiqueta7.Text = "Etiqueta 7"
        Me.Etiqueta7.Visible = False
        '
        'Etiqueta6
        '
        Me.Etiqueta6.Location = New System.Drawing.Point(5, 216)
        Me.Etiqueta6.Name = "Etiqueta6"
        Me.Etiqueta6.Size = New System.Drawing.Size(49, 13)
        Me.Etiqueta6.TabIndex = 33
        Me.Etiqueta6.Text = "Etiqueta 6"
        Me.Etiqueta6.Visible = False
        '
        'Etiqueta5
        '
        Me.Etiqueta5.Location = New System.Drawing.Point(5, 190)
        Me.Etiqueta5.Name = "Etiqueta5"
        Me.Etiqueta5.Size = New System.Drawing.Size(49, 13)
        Me.Etiqueta5.TabIndex = 33
        Me.Etiqueta5.Text = "Etiqueta 5"
        Me.Etiqueta5.Visible = False
        '
        'Etiqueta4
        '
        Me.Etiqueta4.Location = New System.Drawing.Point(5, 164)
        Me.Etiqueta4.Name = "Etiqueta4"
        Me.Etiqueta4.Size = New System.Drawing.Size(49, 13)
        Me.Etiqueta4.TabIndex = 33
        Me.Etiqueta4.Text = "Etiqueta 4"
        Me.Etiqueta4.Visible = False
        '
        'Etiqueta3
        '
        Me.Etiqueta3.Location = New System.Drawing.Point(5, 138)
        Me.Etiqueta3.Name = "Etiqueta3"
        Me.Etiqueta3.Size = New System.Drawing.Size(49, 13)
        Me.Etiqueta3.TabIndex = 33
        Me.Etiqueta3.Text = "Etiqueta 3"
        Me.Etiqueta3.Visible = False
        '
        'Etiqueta2
        '
        Me.Etiqueta2.Location = New System.Drawing.Point(5, 112)
        Me.Etiqueta2.Name = "Etiqueta2"
        Me.Etiqueta2.Size = New System.Drawing.Size(49, 13)
        Me.Etiqueta2.TabIndex = 33
        Me.Etiqueta2.Text = "Etiqueta 2"
        Me.Etiqueta2.Visible = False
        '
        'Etiqueta1
        '
        Me.Etiqueta1.Location = New System.Drawing.Point(5, 86)
        Me.Etiqueta1.Name = "Etiqueta1"
        Me.Etiqueta1.Size = New System.Drawing.Size(49, 13)
        Me.Etiqueta1.TabIndex = 33
        Me.Etiqueta1.Text = "Etiqueta 1"
        Me.Etiqueta1.Visible = False
        '
        'Etiqueta0
        '
        Me.Etiqueta0.Location = New System.Drawing.Point(5, 60)
        Me.Etiqueta0.Name = "Etiqueta0"
        Me.Etiqueta0.Size = New System.Drawing.Size(49, 13)
        Me.Etiqueta0.TabIndex = 33
        Me.Etiqueta0.Text = "Etiqueta 0"
        Me.Etiqueta0.Visible = False
        '
        'ReportesInformes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(944, 459)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.PanelControlSUP)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReportesInformes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Centro de Generación de Reportes e Informes"
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlSUP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlSUP.ResumeLayout(False)
        Me.PanelControlSUP.PerformLayout()
        CType(Me.ComboBoxEditTP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.Lista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlFILTROS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlFILTROS.ResumeLayout(False)
        Me.GroupControlFILTROS.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents PanelControlSUP As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ComboBoxEditTP As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GroupControlFILTROS As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Lista As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents Etiqueta1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Etiqueta0 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Etiqueta10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Etiqueta9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Etiqueta8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Etiqueta7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Etiqueta6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Etiqueta5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Etiqueta4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Etiqueta3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Etiqueta2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTituloReporte As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSubTituloReporte As DevExpress.XtraEditors.LabelControl
End Class
