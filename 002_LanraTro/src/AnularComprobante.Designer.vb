<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AnularComprobante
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AnularComprobante))
    Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Me.txtTC = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.txtLETRA = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.txtNroTalonario = New DevExpress.XtraEditors.TextEdit()
    Me.txtNroComprobante = New DevExpress.XtraEditors.TextEdit()
    Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
    Me.txtCircuito = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.GridLookUpEditENTIDADES = New DevExpress.XtraEditors.GridLookUpEdit()
    Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
    Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
    Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
    CType(Me.txtTC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtLETRA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtNroTalonario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtNroComprobante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCircuito.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GridLookUpEditENTIDADES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'txtTC
    '
    Me.txtTC.Location = New System.Drawing.Point(175, 45)
    Me.txtTC.Name = "txtTC"
    Me.txtTC.Properties.Appearance.Options.UseTextOptions = True
    Me.txtTC.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    Me.txtTC.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
    Me.txtTC.Properties.AppearanceDisabled.Options.UseForeColor = True
    Me.txtTC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.txtTC.Properties.Items.AddRange(New Object() {"Factura", "Nota de Crédito", "Nota de Débito"})
    Me.txtTC.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
    Me.txtTC.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
    Me.txtTC.Size = New System.Drawing.Size(100, 20)
    Me.txtTC.TabIndex = 2
    '
    'txtLETRA
    '
    Me.txtLETRA.Location = New System.Drawing.Point(281, 45)
    Me.txtLETRA.Name = "txtLETRA"
    Me.txtLETRA.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.txtLETRA.Properties.Appearance.Options.UseFont = True
    Me.txtLETRA.Properties.Appearance.Options.UseTextOptions = True
    Me.txtLETRA.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    Me.txtLETRA.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
    Me.txtLETRA.Properties.AppearanceDisabled.Options.UseForeColor = True
    Me.txtLETRA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.txtLETRA.Properties.Items.AddRange(New Object() {"A", "B", "C", "E", "M"})
    Me.txtLETRA.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
    Me.txtLETRA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
    Me.txtLETRA.Size = New System.Drawing.Size(41, 20)
    Me.txtLETRA.TabIndex = 3
    '
    'txtNroTalonario
    '
    Me.txtNroTalonario.EditValue = ""
    Me.txtNroTalonario.EnterMoveNextControl = True
    Me.txtNroTalonario.Location = New System.Drawing.Point(328, 45)
    Me.txtNroTalonario.Name = "txtNroTalonario"
    Me.txtNroTalonario.Properties.Appearance.BackColor = System.Drawing.Color.White
    Me.txtNroTalonario.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtNroTalonario.Properties.Appearance.ForeColor = System.Drawing.Color.Black
    Me.txtNroTalonario.Properties.Appearance.Options.UseBackColor = True
    Me.txtNroTalonario.Properties.Appearance.Options.UseFont = True
    Me.txtNroTalonario.Properties.Appearance.Options.UseForeColor = True
    Me.txtNroTalonario.Properties.Appearance.Options.UseTextOptions = True
    Me.txtNroTalonario.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    Me.txtNroTalonario.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtNroTalonario.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtNroTalonario.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtNroTalonario.Properties.Mask.EditMask = "\d+"
    Me.txtNroTalonario.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
    Me.txtNroTalonario.Properties.MaxLength = 4
    Me.txtNroTalonario.Size = New System.Drawing.Size(38, 20)
    Me.txtNroTalonario.TabIndex = 4
    '
    'txtNroComprobante
    '
    Me.txtNroComprobante.EditValue = ""
    Me.txtNroComprobante.EnterMoveNextControl = True
    Me.txtNroComprobante.Location = New System.Drawing.Point(372, 45)
    Me.txtNroComprobante.Name = "txtNroComprobante"
    Me.txtNroComprobante.Properties.Appearance.BackColor = System.Drawing.Color.White
    Me.txtNroComprobante.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtNroComprobante.Properties.Appearance.ForeColor = System.Drawing.Color.Black
    Me.txtNroComprobante.Properties.Appearance.Options.UseBackColor = True
    Me.txtNroComprobante.Properties.Appearance.Options.UseFont = True
    Me.txtNroComprobante.Properties.Appearance.Options.UseForeColor = True
    Me.txtNroComprobante.Properties.Appearance.Options.UseTextOptions = True
    Me.txtNroComprobante.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    Me.txtNroComprobante.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtNroComprobante.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtNroComprobante.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtNroComprobante.Properties.Mask.EditMask = "\d+"
    Me.txtNroComprobante.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
    Me.txtNroComprobante.Properties.MaxLength = 8
    Me.txtNroComprobante.Size = New System.Drawing.Size(71, 20)
    Me.txtNroComprobante.TabIndex = 5
    '
    'LabelControl2
    '
    Me.LabelControl2.Location = New System.Drawing.Point(11, 48)
    Me.LabelControl2.Name = "LabelControl2"
    Me.LabelControl2.Size = New System.Drawing.Size(65, 13)
    Me.LabelControl2.TabIndex = 23
    Me.LabelControl2.Text = "Comprobante"
    '
    'txtCircuito
    '
    Me.txtCircuito.Enabled = False
    Me.txtCircuito.Location = New System.Drawing.Point(82, 45)
    Me.txtCircuito.Name = "txtCircuito"
    Me.txtCircuito.Properties.Appearance.Options.UseTextOptions = True
    Me.txtCircuito.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    Me.txtCircuito.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
    Me.txtCircuito.Properties.AppearanceDisabled.Options.UseForeColor = True
    Me.txtCircuito.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.txtCircuito.Properties.Items.AddRange(New Object() {"Compras", "Ventas"})
    Me.txtCircuito.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
    Me.txtCircuito.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
    Me.txtCircuito.Size = New System.Drawing.Size(87, 20)
    Me.txtCircuito.TabIndex = 1
    '
    'GridLookUpEditENTIDADES
    '
    Me.GridLookUpEditENTIDADES.EditValue = "[Seleccione un Item]"
    Me.GridLookUpEditENTIDADES.EnterMoveNextControl = True
    Me.GridLookUpEditENTIDADES.Location = New System.Drawing.Point(82, 19)
    Me.GridLookUpEditENTIDADES.Name = "GridLookUpEditENTIDADES"
    Me.GridLookUpEditENTIDADES.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.GridLookUpEditENTIDADES.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.GridLookUpEditENTIDADES.Properties.Appearance.ForeColor = System.Drawing.Color.Black
    Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseBackColor = True
    Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseFont = True
    Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseForeColor = True
    Me.GridLookUpEditENTIDADES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.GridLookUpEditENTIDADES.Properties.ImmediatePopup = True
    Me.GridLookUpEditENTIDADES.Properties.PopupFormSize = New System.Drawing.Size(339, 400)
    Me.GridLookUpEditENTIDADES.Properties.View = Me.GridView4
    Me.GridLookUpEditENTIDADES.Size = New System.Drawing.Size(530, 20)
    Me.GridLookUpEditENTIDADES.TabIndex = 0
    '
    'GridView4
    '
    Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
    Me.GridView4.Name = "GridView4"
    Me.GridView4.OptionsCustomization.AllowColumnMoving = False
    Me.GridView4.OptionsCustomization.AllowFilter = False
    Me.GridView4.OptionsCustomization.AllowGroup = False
    Me.GridView4.OptionsFilter.AllowFilterEditor = False
    Me.GridView4.OptionsMenu.ShowAutoFilterRowItem = False
    Me.GridView4.OptionsNavigation.AutoMoveRowFocus = False
    Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
    Me.GridView4.OptionsView.ShowGroupPanel = False
    '
    'LabelControl6
    '
    Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl6.Location = New System.Drawing.Point(11, 22)
    Me.LabelControl6.Name = "LabelControl6"
    Me.LabelControl6.Size = New System.Drawing.Size(59, 13)
    Me.LabelControl6.TabIndex = 24
    Me.LabelControl6.Text = "Proveedor"
    '
    'BOTONERA
    '
    Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.BOTONERA.EditValue = ""
    Me.BOTONERA.Location = New System.Drawing.Point(0, 83)
    Me.BOTONERA.Name = "BOTONERA"
    Me.BOTONERA.Properties.AllowFocused = False
    Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
    Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
    Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
    Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
    Me.BOTONERA.Properties.Appearance.Options.UseImage = True
    Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    SerializableAppearanceObject3.ForeColor = System.Drawing.Color.White
    SerializableAppearanceObject3.Image = CType(resources.GetObject("SerializableAppearanceObject3.Image"), System.Drawing.Image)
    SerializableAppearanceObject3.Options.UseForeColor = True
    SerializableAppearanceObject3.Options.UseImage = True
    SerializableAppearanceObject4.ForeColor = System.Drawing.Color.White
    SerializableAppearanceObject4.Options.UseForeColor = True
    Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Anular Comprobante", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
    Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
    Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
    Me.BOTONERA.Size = New System.Drawing.Size(624, 40)
    Me.BOTONERA.TabIndex = 87
    '
    'AnularComprobante
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(624, 123)
    Me.Controls.Add(Me.BOTONERA)
    Me.Controls.Add(Me.GridLookUpEditENTIDADES)
    Me.Controls.Add(Me.LabelControl6)
    Me.Controls.Add(Me.txtCircuito)
    Me.Controls.Add(Me.LabelControl2)
    Me.Controls.Add(Me.txtTC)
    Me.Controls.Add(Me.txtLETRA)
    Me.Controls.Add(Me.txtNroTalonario)
    Me.Controls.Add(Me.txtNroComprobante)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.MaximumSize = New System.Drawing.Size(630, 151)
    Me.MinimizeBox = False
    Me.MinimumSize = New System.Drawing.Size(630, 151)
    Me.Name = "AnularComprobante"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Anular Comprobante"
    CType(Me.txtTC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtLETRA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtNroTalonario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtNroComprobante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCircuito.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GridLookUpEditENTIDADES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents txtTC As DevExpress.XtraEditors.ComboBoxEdit
  Friend WithEvents txtLETRA As DevExpress.XtraEditors.ComboBoxEdit
  Friend WithEvents txtNroTalonario As DevExpress.XtraEditors.TextEdit
  Friend WithEvents txtNroComprobante As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents txtCircuito As DevExpress.XtraEditors.ComboBoxEdit
  Friend WithEvents GridLookUpEditENTIDADES As DevExpress.XtraEditors.GridLookUpEdit
  Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
  Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
