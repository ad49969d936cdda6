<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReciboRetencion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReciboRetencion))
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtNumero = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtEmisor = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaEmision = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaOperacion = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtReferencia = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtAuxiliar = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtBase = New DevExpress.XtraEditors.SpinEdit
        Me.txtImporteSimbolo = New DevExpress.XtraEditors.LabelControl
        Me.txtAlicuota = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.txtImporte = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditTR = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmisor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaEmision.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaEmision.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaOperacion.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaOperacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReferencia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAuxiliar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAlicuota.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtImporte.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditTR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(417, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl1.TabIndex = 73
        Me.LabelControl1.Text = "RETENCION"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Location = New System.Drawing.Point(12, 38)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl6.TabIndex = 75
        Me.LabelControl6.Text = "Tipo"
        '
        'txtNumero
        '
        Me.txtNumero.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtNumero.Location = New System.Drawing.Point(467, 35)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNumero.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNumero.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtNumero.Properties.Appearance.Options.UseBackColor = True
        Me.txtNumero.Properties.Appearance.Options.UseFont = True
        Me.txtNumero.Properties.Appearance.Options.UseForeColor = True
        Me.txtNumero.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNumero.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        CType(Me.txtNumero.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "\d+"
        CType(Me.txtNumero.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        CType(Me.txtNumero.Properties, DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit).MaxValue = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.txtNumero.Size = New System.Drawing.Size(119, 20)
        Me.txtNumero.TabIndex = 1
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Location = New System.Drawing.Point(417, 38)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl7.TabIndex = 78
        Me.LabelControl7.Text = "Número"
        '
        'txtEmisor
        '
        Me.txtEmisor.Location = New System.Drawing.Point(79, 61)
        Me.txtEmisor.Name = "txtEmisor"
        Me.txtEmisor.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtEmisor.Properties.Appearance.Options.UseFont = True
        Me.txtEmisor.Size = New System.Drawing.Size(315, 20)
        Me.txtEmisor.TabIndex = 2
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Location = New System.Drawing.Point(12, 64)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl5.TabIndex = 80
        Me.LabelControl5.Text = "Emisor"
        '
        'txtFechaEmision
        '
        Me.txtFechaEmision.EditValue = Nothing
        Me.txtFechaEmision.EnterMoveNextControl = True
        Me.txtFechaEmision.Location = New System.Drawing.Point(79, 86)
        Me.txtFechaEmision.Name = "txtFechaEmision"
        Me.txtFechaEmision.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFechaEmision.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaEmision.Properties.Appearance.Options.UseFont = True
        Me.txtFechaEmision.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaEmision.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaEmision.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaEmision.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaEmision.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaEmision.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaEmision.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(12, 89)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl2.TabIndex = 82
        Me.LabelControl2.Text = "Emisión"
        '
        'txtFechaOperacion
        '
        Me.txtFechaOperacion.EditValue = Nothing
        Me.txtFechaOperacion.EnterMoveNextControl = True
        Me.txtFechaOperacion.Location = New System.Drawing.Point(300, 86)
        Me.txtFechaOperacion.Name = "txtFechaOperacion"
        Me.txtFechaOperacion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFechaOperacion.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaOperacion.Properties.Appearance.Options.UseFont = True
        Me.txtFechaOperacion.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaOperacion.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaOperacion.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaOperacion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaOperacion.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaOperacion.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaOperacion.TabIndex = 4
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(229, 89)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl3.TabIndex = 84
        Me.LabelControl3.Text = "Operación"
        '
        'txtReferencia
        '
        Me.txtReferencia.Location = New System.Drawing.Point(79, 112)
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtReferencia.Properties.Appearance.Options.UseFont = True
        Me.txtReferencia.Properties.MaxLength = 18
        Me.txtReferencia.Size = New System.Drawing.Size(315, 20)
        Me.txtReferencia.TabIndex = 5
        Me.txtReferencia.Visible = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(12, 115)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl4.TabIndex = 86
        Me.LabelControl4.Text = "Referencia"
        Me.LabelControl4.Visible = False
        '
        'txtAuxiliar
        '
        Me.txtAuxiliar.Location = New System.Drawing.Point(79, 138)
        Me.txtAuxiliar.Name = "txtAuxiliar"
        Me.txtAuxiliar.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtAuxiliar.Properties.Appearance.Options.UseFont = True
        Me.txtAuxiliar.Properties.MaxLength = 10
        Me.txtAuxiliar.Size = New System.Drawing.Size(104, 20)
        Me.txtAuxiliar.TabIndex = 6
        Me.txtAuxiliar.Visible = False
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Location = New System.Drawing.Point(12, 141)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl8.TabIndex = 88
        Me.LabelControl8.Text = "Auxiliar"
        Me.LabelControl8.Visible = False
        '
        'txtBase
        '
        Me.txtBase.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtBase.Location = New System.Drawing.Point(500, 86)
        Me.txtBase.Name = "txtBase"
        Me.txtBase.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtBase.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtBase.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtBase.Properties.Appearance.Options.UseBackColor = True
        Me.txtBase.Properties.Appearance.Options.UseFont = True
        Me.txtBase.Properties.Appearance.Options.UseForeColor = True
        Me.txtBase.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtBase.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtBase.Properties.DisplayFormat.FormatString = "n2"
        Me.txtBase.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        CType(Me.txtBase.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "n2"
        CType(Me.txtBase.Properties, DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit).MaxValue = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.txtBase.Size = New System.Drawing.Size(86, 20)
        Me.txtBase.TabIndex = 7
        '
        'txtImporteSimbolo
        '
        Me.txtImporteSimbolo.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporteSimbolo.Location = New System.Drawing.Point(417, 89)
        Me.txtImporteSimbolo.Name = "txtImporteSimbolo"
        Me.txtImporteSimbolo.Size = New System.Drawing.Size(37, 13)
        Me.txtImporteSimbolo.TabIndex = 89
        Me.txtImporteSimbolo.Text = "Base $"
        '
        'txtAlicuota
        '
        Me.txtAlicuota.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtAlicuota.Location = New System.Drawing.Point(499, 112)
        Me.txtAlicuota.Name = "txtAlicuota"
        Me.txtAlicuota.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtAlicuota.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtAlicuota.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtAlicuota.Properties.Appearance.Options.UseBackColor = True
        Me.txtAlicuota.Properties.Appearance.Options.UseFont = True
        Me.txtAlicuota.Properties.Appearance.Options.UseForeColor = True
        Me.txtAlicuota.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtAlicuota.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtAlicuota.Properties.DisplayFormat.FormatString = "n2"
        Me.txtAlicuota.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        CType(Me.txtAlicuota.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "n2"
        CType(Me.txtAlicuota.Properties, DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit).MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtAlicuota.Size = New System.Drawing.Size(86, 20)
        Me.txtAlicuota.TabIndex = 8
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Location = New System.Drawing.Point(417, 115)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl9.TabIndex = 91
        Me.LabelControl9.Text = "Alícuota (%)"
        '
        'txtImporte
        '
        Me.txtImporte.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtImporte.Location = New System.Drawing.Point(499, 138)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtImporte.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtImporte.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtImporte.Properties.Appearance.Options.UseBackColor = True
        Me.txtImporte.Properties.Appearance.Options.UseFont = True
        Me.txtImporte.Properties.Appearance.Options.UseForeColor = True
        Me.txtImporte.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtImporte.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtImporte.Properties.DisplayFormat.FormatString = "n2"
        Me.txtImporte.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        CType(Me.txtImporte.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "n2"
        CType(Me.txtImporte.Properties, DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit).MaxValue = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.txtImporte.Size = New System.Drawing.Size(86, 20)
        Me.txtImporte.TabIndex = 9
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Location = New System.Drawing.Point(417, 141)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl10.TabIndex = 93
        Me.LabelControl10.Text = "Importe"
        '
        'GridLookUpEditTR
        '
        Me.GridLookUpEditTR.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditTR.EnterMoveNextControl = True
        Me.GridLookUpEditTR.Location = New System.Drawing.Point(79, 35)
        Me.GridLookUpEditTR.Name = "GridLookUpEditTR"
        Me.GridLookUpEditTR.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditTR.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditTR.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.GridLookUpEditTR.Properties.ImmediatePopup = True
        Me.GridLookUpEditTR.Properties.PopupFormSize = New System.Drawing.Size(294, 150)
        Me.GridLookUpEditTR.Properties.View = Me.GridView2
        Me.GridLookUpEditTR.Size = New System.Drawing.Size(315, 20)
        Me.GridLookUpEditTR.TabIndex = 0
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsCustomization.AllowColumnMoving = False
        Me.GridView2.OptionsCustomization.AllowFilter = False
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 184)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Ingresar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(597, 40)
        Me.BOTONERA.TabIndex = 101
        '
        'Form
        '
        Me.Appearance.BackColor = System.Drawing.Color.LemonChiffon
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(597, 224)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.GridLookUpEditTR)
        Me.Controls.Add(Me.txtImporte)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.txtAlicuota)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.txtBase)
        Me.Controls.Add(Me.txtImporteSimbolo)
        Me.Controls.Add(Me.txtAuxiliar)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.txtReferencia)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtFechaOperacion)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtFechaEmision)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtEmisor)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.txtNumero)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(603, 252)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(603, 252)
        Me.Name = "ReciboRetencion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recibo - Ingreso de Retención"
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmisor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaEmision.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaEmision.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaOperacion.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaOperacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReferencia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuxiliar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAlicuota.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImporte.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditTR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNumero As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmisor As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaEmision As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaOperacion As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtReferencia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAuxiliar As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtBase As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtImporteSimbolo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAlicuota As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtImporte As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditTR As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
