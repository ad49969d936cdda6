<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConstatarAFIP
    Inherits DevExpress.XtraEditors.XtraForm

    '''<summary>
    '''Clean up any resources being used.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConstatarAFIP))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtCUIT = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTC = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtNroTalonario = New DevExpress.XtraEditors.TextEdit()
        Me.txtNroComprobante = New DevExpress.XtraEditors.TextEdit()
        Me.txtCAE = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFechaEmision = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtImporteTotal = New DevExpress.XtraEditors.SpinEdit()
        Me.txtImporteSimbolo = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCUIT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroTalonario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroComprobante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCAE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaEmision.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaEmision.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtImporteTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.SlateGray
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.Label1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.MaximumSize = New System.Drawing.Size(0, 61)
        Me.PanelControl1.MinimumSize = New System.Drawing.Size(0, 61)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(742, 61)
        Me.PanelControl1.TabIndex = 91
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(712, 39)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 234)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Consultar Comprobante en A.F.I.P.", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(742, 40)
        Me.BOTONERA.TabIndex = 7
        '
        'txtCUIT
        '
        Me.txtCUIT.Enabled = False
        Me.txtCUIT.EnterMoveNextControl = True
        Me.txtCUIT.Location = New System.Drawing.Point(202, 78)
        Me.txtCUIT.Name = "txtCUIT"
        Me.txtCUIT.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCUIT.Properties.Appearance.Options.UseForeColor = True
        Me.txtCUIT.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCUIT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCUIT.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCUIT.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtCUIT.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCUIT.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCUIT.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCUIT.Properties.Mask.EditMask = "[0-9][0-9]-[0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9]-[0-9]"
        Me.txtCUIT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtCUIT.Size = New System.Drawing.Size(161, 20)
        Me.txtCUIT.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Location = New System.Drawing.Point(18, 81)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl3.TabIndex = 94
        Me.LabelControl3.Text = "C.U.I.T. Empresa"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(18, 107)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(123, 13)
        Me.LabelControl2.TabIndex = 98
        Me.LabelControl2.Text = "Comprobante a Consultar"
        '
        'txtTC
        '
        Me.txtTC.Location = New System.Drawing.Point(202, 104)
        Me.txtTC.Name = "txtTC"
        Me.txtTC.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTC.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTC.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtTC.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTC.Properties.Items.AddRange(New Object() {"Factura A", "Nota de Débito A", "Nota de Crédito A", "Factura B", "Nota de Débito B", "Nota de Crédito B", "Factura C", "Nota de Débito C", "Nota de Crédito C", "Factura M", "Nota de Débito M", "Nota de Crédito M"})
        Me.txtTC.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtTC.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtTC.Size = New System.Drawing.Size(117, 20)
        Me.txtTC.TabIndex = 1
        '
        'txtNroTalonario
        '
        Me.txtNroTalonario.EditValue = ""
        Me.txtNroTalonario.Enabled = False
        Me.txtNroTalonario.EnterMoveNextControl = True
        Me.txtNroTalonario.Location = New System.Drawing.Point(325, 104)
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
        Me.txtNroTalonario.TabIndex = 2
        '
        'txtNroComprobante
        '
        Me.txtNroComprobante.EditValue = ""
        Me.txtNroComprobante.EnterMoveNextControl = True
        Me.txtNroComprobante.Location = New System.Drawing.Point(369, 104)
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
        Me.txtNroComprobante.TabIndex = 3
        '
        'txtCAE
        '
        Me.txtCAE.EnterMoveNextControl = True
        Me.txtCAE.Location = New System.Drawing.Point(202, 130)
        Me.txtCAE.Name = "txtCAE"
        Me.txtCAE.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCAE.Properties.Appearance.Options.UseForeColor = True
        Me.txtCAE.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCAE.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCAE.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCAE.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtCAE.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCAE.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCAE.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCAE.Properties.Mask.EditMask = "[0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9]"
        Me.txtCAE.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtCAE.Properties.MaxLength = 14
        Me.txtCAE.Size = New System.Drawing.Size(161, 20)
        Me.txtCAE.TabIndex = 4
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(18, 133)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl1.TabIndex = 100
        Me.LabelControl1.Text = "Número de CAE"
        '
        'txtFechaEmision
        '
        Me.txtFechaEmision.EditValue = Nothing
        Me.txtFechaEmision.EnterMoveNextControl = True
        Me.txtFechaEmision.Location = New System.Drawing.Point(202, 156)
        Me.txtFechaEmision.Name = "txtFechaEmision"
        Me.txtFechaEmision.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaEmision.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaEmision.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaEmision.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaEmision.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaEmision.TabIndex = 5
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(18, 159)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(167, 13)
        Me.LabelControl4.TabIndex = 102
        Me.LabelControl4.Text = "Fecha de Emisión del Comprobante"
        '
        'txtImporteTotal
        '
        Me.txtImporteTotal.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtImporteTotal.Location = New System.Drawing.Point(202, 182)
        Me.txtImporteTotal.Name = "txtImporteTotal"
        Me.txtImporteTotal.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtImporteTotal.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtImporteTotal.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtImporteTotal.Properties.Appearance.Options.UseBackColor = True
        Me.txtImporteTotal.Properties.Appearance.Options.UseFont = True
        Me.txtImporteTotal.Properties.Appearance.Options.UseForeColor = True
        Me.txtImporteTotal.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtImporteTotal.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtImporteTotal.Properties.DisplayFormat.FormatString = "n2"
        Me.txtImporteTotal.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtImporteTotal.Properties.Mask.EditMask = "n2"
        Me.txtImporteTotal.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtImporteTotal.Size = New System.Drawing.Size(94, 20)
        Me.txtImporteTotal.TabIndex = 6
        '
        'txtImporteSimbolo
        '
        Me.txtImporteSimbolo.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporteSimbolo.Location = New System.Drawing.Point(18, 185)
        Me.txtImporteSimbolo.Name = "txtImporteSimbolo"
        Me.txtImporteSimbolo.Size = New System.Drawing.Size(178, 13)
        Me.txtImporteSimbolo.TabIndex = 103
        Me.txtImporteSimbolo.Text = "Importe Total de la operación $"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(369, 133)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl5.TabIndex = 98
        Me.LabelControl5.Text = "(14 digitos)"
        '
        'ConstatarAFIP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(742, 274)
        Me.Controls.Add(Me.txtImporteTotal)
        Me.Controls.Add(Me.txtImporteSimbolo)
        Me.Controls.Add(Me.txtFechaEmision)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtCAE)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtTC)
        Me.Controls.Add(Me.txtNroTalonario)
        Me.Controls.Add(Me.txtNroComprobante)
        Me.Controls.Add(Me.txtCUIT)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(748, 302)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(748, 302)
        Me.Name = "ConstatarAFIP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Constatación de Comprobantes con CAE"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCUIT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroTalonario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroComprobante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCAE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaEmision.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaEmision.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImporteTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtCUIT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTC As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtNroTalonario As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNroComprobante As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCAE As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaEmision As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtImporteTotal As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtImporteSimbolo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
End Class
