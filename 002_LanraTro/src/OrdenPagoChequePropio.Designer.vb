<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OrdenPagoChequePropio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OrdenPagoChequePropio))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtImporte = New DevExpress.XtraEditors.SpinEdit
        Me.txtImporteSimbolo = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditBP = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaEmision = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaVencimiento = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtImporteLetras = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtNumero = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.CheckDiferido = New DevExpress.XtraEditors.CheckEdit
        Me.txtBeneficiario = New DevExpress.XtraEditors.TextEdit
        Me.GridLookUpEditChequeras = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.txtImporte.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditBP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaEmision.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaEmision.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaVencimiento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckDiferido.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBeneficiario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditChequeras.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(482, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl1.TabIndex = 82
        Me.LabelControl1.Text = "CHEQUE PROPIO"
        '
        'txtImporte
        '
        Me.txtImporte.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtImporte.Location = New System.Drawing.Point(510, 47)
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
        Me.txtImporte.Properties.Mask.EditMask = "n2"
        Me.txtImporte.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.txtImporte.Size = New System.Drawing.Size(86, 20)
        Me.txtImporte.TabIndex = 1
        '
        'txtImporteSimbolo
        '
        Me.txtImporteSimbolo.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporteSimbolo.Location = New System.Drawing.Point(447, 50)
        Me.txtImporteSimbolo.Name = "txtImporteSimbolo"
        Me.txtImporteSimbolo.Size = New System.Drawing.Size(57, 13)
        Me.txtImporteSimbolo.TabIndex = 85
        Me.txtImporteSimbolo.Text = "Importe $"
        '
        'GridLookUpEditBP
        '
        Me.GridLookUpEditBP.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditBP.EnterMoveNextControl = True
        Me.GridLookUpEditBP.Location = New System.Drawing.Point(95, 47)
        Me.GridLookUpEditBP.Name = "GridLookUpEditBP"
        Me.GridLookUpEditBP.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditBP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridLookUpEditBP.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditBP.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditBP.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditBP.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditBP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditBP.Properties.PopupFormSize = New System.Drawing.Size(455, 90)
        Me.GridLookUpEditBP.Properties.View = Me.GridView4
        Me.GridLookUpEditBP.Size = New System.Drawing.Size(336, 20)
        Me.GridLookUpEditBP.TabIndex = 0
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
        Me.LabelControl6.Location = New System.Drawing.Point(7, 50)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl6.TabIndex = 95
        Me.LabelControl6.Text = "Banco"
        '
        'txtFechaEmision
        '
        Me.txtFechaEmision.EditValue = Nothing
        Me.txtFechaEmision.EnterMoveNextControl = True
        Me.txtFechaEmision.Location = New System.Drawing.Point(95, 73)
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
        Me.txtFechaEmision.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(7, 76)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl2.TabIndex = 97
        Me.LabelControl2.Text = "Fecha Emisión"
        '
        'txtFechaVencimiento
        '
        Me.txtFechaVencimiento.EditValue = Nothing
        Me.txtFechaVencimiento.EnterMoveNextControl = True
        Me.txtFechaVencimiento.Location = New System.Drawing.Point(337, 73)
        Me.txtFechaVencimiento.Name = "txtFechaVencimiento"
        Me.txtFechaVencimiento.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFechaVencimiento.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaVencimiento.Properties.Appearance.Options.UseFont = True
        Me.txtFechaVencimiento.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaVencimiento.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaVencimiento.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaVencimiento.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaVencimiento.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaVencimiento.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaVencimiento.TabIndex = 3
        Me.txtFechaVencimiento.Visible = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(225, 76)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(106, 13)
        Me.LabelControl3.TabIndex = 99
        Me.LabelControl3.Text = "Fecha Vencimiento"
        Me.LabelControl3.Visible = False
        '
        'txtImporteLetras
        '
        Me.txtImporteLetras.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporteLetras.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.txtImporteLetras.Location = New System.Drawing.Point(45, 137)
        Me.txtImporteLetras.Name = "txtImporteLetras"
        Me.txtImporteLetras.Size = New System.Drawing.Size(492, 13)
        Me.txtImporteLetras.TabIndex = 101
        Me.txtImporteLetras.Text = "----------------------------------------------------------------------------------------------------"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(8, 137)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl4.TabIndex = 100
        Me.LabelControl4.Text = "Son $"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Location = New System.Drawing.Point(7, 106)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl5.TabIndex = 97
        Me.LabelControl5.Text = "Páguese a"
        '
        'txtNumero
        '
        Me.txtNumero.EditValue = New Decimal(New Integer() {4551, 0, 0, 0})
        Me.txtNumero.Location = New System.Drawing.Point(95, 198)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNumero.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNumero.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtNumero.Properties.Appearance.Options.UseBackColor = True
        Me.txtNumero.Properties.Appearance.Options.UseFont = True
        Me.txtNumero.Properties.Appearance.Options.UseForeColor = True
        Me.txtNumero.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNumero.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNumero.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtNumero.Properties.Mask.EditMask = "\d+"
        Me.txtNumero.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtNumero.Properties.MaxValue = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.txtNumero.Size = New System.Drawing.Size(156, 20)
        Me.txtNumero.TabIndex = 7
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Location = New System.Drawing.Point(8, 201)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl7.TabIndex = 103
        Me.LabelControl7.Text = "Número"
        '
        'CheckDiferido
        '
        Me.CheckDiferido.Enabled = False
        Me.CheckDiferido.Location = New System.Drawing.Point(508, 172)
        Me.CheckDiferido.Name = "CheckDiferido"
        Me.CheckDiferido.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckDiferido.Properties.Appearance.Options.UseFont = True
        Me.CheckDiferido.Properties.Caption = "Diferido"
        Me.CheckDiferido.Size = New System.Drawing.Size(75, 19)
        Me.CheckDiferido.TabIndex = 6
        '
        'txtBeneficiario
        '
        Me.txtBeneficiario.Location = New System.Drawing.Point(95, 103)
        Me.txtBeneficiario.Name = "txtBeneficiario"
        Me.txtBeneficiario.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtBeneficiario.Properties.Appearance.Options.UseFont = True
        Me.txtBeneficiario.Size = New System.Drawing.Size(336, 20)
        Me.txtBeneficiario.TabIndex = 4
        '
        'GridLookUpEditChequeras
        '
        Me.GridLookUpEditChequeras.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditChequeras.EnterMoveNextControl = True
        Me.GridLookUpEditChequeras.Location = New System.Drawing.Point(95, 171)
        Me.GridLookUpEditChequeras.Name = "GridLookUpEditChequeras"
        Me.GridLookUpEditChequeras.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditChequeras.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridLookUpEditChequeras.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditChequeras.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditChequeras.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditChequeras.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditChequeras.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditChequeras.Properties.PopupFormSize = New System.Drawing.Size(455, 90)
        Me.GridLookUpEditChequeras.Properties.View = Me.GridView1
        Me.GridLookUpEditChequeras.Size = New System.Drawing.Size(336, 20)
        Me.GridLookUpEditChequeras.TabIndex = 5
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsFilter.AllowFilterEditor = False
        Me.GridView1.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView1.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Location = New System.Drawing.Point(7, 174)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl8.TabIndex = 105
        Me.LabelControl8.Text = "Chequera "
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 230)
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
        SerializableAppearanceObject3.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject3.Options.UseForeColor = True
        SerializableAppearanceObject4.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject4.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Confirmar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Ver Chequeras", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Cancelar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons3"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(608, 40)
        Me.BOTONERA.TabIndex = 107
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.LemonChiffon
        Me.Appearance.Options.UseBackColor = True
        '
        'OrdenPagoChequePropio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 270)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.GridLookUpEditChequeras)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.txtBeneficiario)
        Me.Controls.Add(Me.CheckDiferido)
        Me.Controls.Add(Me.txtNumero)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.txtImporteLetras)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtFechaVencimiento)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtFechaEmision)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.GridLookUpEditBP)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.txtImporte)
        Me.Controls.Add(Me.txtImporteSimbolo)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(614, 298)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(614, 298)
        Me.Name = "OrdenPagoChequePropio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pagos - Egreso de Cheque Propio"
        CType(Me.txtImporte.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditBP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaEmision.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaEmision.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaVencimiento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckDiferido.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBeneficiario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditChequeras.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtImporte As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtImporteSimbolo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditBP As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaEmision As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaVencimiento As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtImporteLetras As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNumero As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckDiferido As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtBeneficiario As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridLookUpEditChequeras As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
