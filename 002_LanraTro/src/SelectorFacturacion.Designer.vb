<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectorFacturacion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectorFacturacion))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.FRE = New DevExpress.XtraEditors.CheckEdit
        Me.FMO = New DevExpress.XtraEditors.CheckEdit
        Me.FMEC = New DevExpress.XtraEditors.CheckEdit
        Me.FOTR = New DevExpress.XtraEditors.CheckEdit
        Me.FTODO = New DevExpress.XtraEditors.CheckEdit
        Me.ComboBoxEditDESTINO = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditEntidades = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.FSER = New DevExpress.XtraEditors.CheckEdit
        Me.lblFacturarA = New DevExpress.XtraEditors.LabelControl
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.FRE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FMO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FMEC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FOTR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FTODO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEditDESTINO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditEntidades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FSER.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FRE
        '
        Me.FRE.Location = New System.Drawing.Point(12, 37)
        Me.FRE.Name = "FRE"
        Me.FRE.Properties.Caption = "(C) Facturar Cambios Repuestos"
        Me.FRE.Size = New System.Drawing.Size(185, 19)
        Me.FRE.TabIndex = 1
        '
        'FMO
        '
        Me.FMO.Location = New System.Drawing.Point(12, 12)
        Me.FMO.Name = "FMO"
        Me.FMO.Properties.Caption = "(R) Facturar Reparación Mano de Obra"
        Me.FMO.Size = New System.Drawing.Size(224, 19)
        Me.FMO.TabIndex = 0
        '
        'FMEC
        '
        Me.FMEC.Location = New System.Drawing.Point(12, 62)
        Me.FMEC.Name = "FMEC"
        Me.FMEC.Properties.Caption = "(M) Facturar Mecánica y Electricidad"
        Me.FMEC.Size = New System.Drawing.Size(199, 19)
        Me.FMEC.TabIndex = 2
        '
        'FOTR
        '
        Me.FOTR.Location = New System.Drawing.Point(12, 111)
        Me.FOTR.Name = "FOTR"
        Me.FOTR.Properties.Caption = "(O) Facturar Otros"
        Me.FOTR.Size = New System.Drawing.Size(135, 19)
        Me.FOTR.TabIndex = 4
        '
        'FTODO
        '
        Me.FTODO.Location = New System.Drawing.Point(12, 136)
        Me.FTODO.Name = "FTODO"
        Me.FTODO.Properties.Caption = "Facturar Todo"
        Me.FTODO.Size = New System.Drawing.Size(120, 19)
        Me.FTODO.TabIndex = 5
        '
        'ComboBoxEditDESTINO
        '
        Me.ComboBoxEditDESTINO.Location = New System.Drawing.Point(85, 164)
        Me.ComboBoxEditDESTINO.Name = "ComboBoxEditDESTINO"
        Me.ComboBoxEditDESTINO.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEditDESTINO.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEditDESTINO.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxEditDESTINO.Properties.Appearance.Options.UseBackColor = True
        Me.ComboBoxEditDESTINO.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEditDESTINO.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEditDESTINO.Properties.Appearance.Options.UseTextOptions = True
        Me.ComboBoxEditDESTINO.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ComboBoxEditDESTINO.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxEditDESTINO.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.ComboBoxEditDESTINO.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close, "", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.TopCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.ComboBoxEditDESTINO.Properties.Items.AddRange(New Object() {"Cliente", "Franquicia", "Seguro"})
        Me.ComboBoxEditDESTINO.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.ComboBoxEditDESTINO.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEditDESTINO.Size = New System.Drawing.Size(112, 20)
        Me.ComboBoxEditDESTINO.TabIndex = 6
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Location = New System.Drawing.Point(14, 167)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl3.TabIndex = 72
        Me.LabelControl3.Text = "Facturar a"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(14, 193)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl1.TabIndex = 72
        Me.LabelControl1.Text = "Entidad"
        Me.LabelControl1.Visible = False
        '
        'GridLookUpEditEntidades
        '
        Me.GridLookUpEditEntidades.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditEntidades.EnterMoveNextControl = True
        Me.GridLookUpEditEntidades.Location = New System.Drawing.Point(85, 190)
        Me.GridLookUpEditEntidades.Name = "GridLookUpEditEntidades"
        Me.GridLookUpEditEntidades.Properties.Appearance.BackColor = System.Drawing.Color.Aqua
        Me.GridLookUpEditEntidades.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditEntidades.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditEntidades.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditEntidades.Properties.ImmediatePopup = True
        Me.GridLookUpEditEntidades.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditEntidades.Properties.View = Me.GridView1
        Me.GridLookUpEditEntidades.Size = New System.Drawing.Size(466, 20)
        Me.GridLookUpEditEntidades.TabIndex = 7
        Me.GridLookUpEditEntidades.Visible = False
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'FSER
        '
        Me.FSER.Location = New System.Drawing.Point(12, 87)
        Me.FSER.Name = "FSER"
        Me.FSER.Properties.Caption = "(S) Servicios Propios / Terceros"
        Me.FSER.Size = New System.Drawing.Size(185, 19)
        Me.FSER.TabIndex = 3
        '
        'lblFacturarA
        '
        Me.lblFacturarA.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFacturarA.Location = New System.Drawing.Point(203, 167)
        Me.lblFacturarA.Name = "lblFacturarA"
        Me.lblFacturarA.Size = New System.Drawing.Size(9, 13)
        Me.lblFacturarA.TabIndex = 72
        Me.lblFacturarA.Text = "..."
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 223)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject2.Image = CType(resources.GetObject("SerializableAppearanceObject2.Image"), System.Drawing.Image)
        SerializableAppearanceObject2.Options.UseForeColor = True
        SerializableAppearanceObject2.Options.UseImage = True
        SerializableAppearanceObject3.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject3.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(563, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'SelectorFacturacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(563, 263)
        Me.ControlBox = False
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.FSER)
        Me.Controls.Add(Me.GridLookUpEditEntidades)
        Me.Controls.Add(Me.ComboBoxEditDESTINO)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.lblFacturarA)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.FTODO)
        Me.Controls.Add(Me.FOTR)
        Me.Controls.Add(Me.FMEC)
        Me.Controls.Add(Me.FMO)
        Me.Controls.Add(Me.FRE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(569, 291)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(569, 291)
        Me.Name = "SelectorFacturacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selector de Facturación"
        CType(Me.FRE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FMO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FMEC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FOTR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FTODO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEditDESTINO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditEntidades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FSER.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FRE As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents FMO As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents FMEC As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents FOTR As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents FTODO As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ComboBoxEditDESTINO As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditEntidades As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents FSER As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblFacturarA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
