<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Peritaje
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Peritaje))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTerminos = New DevExpress.XtraEditors.MemoEdit()
        Me.txtObservaciones = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.RadioGroupCRIQUE = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.RadioGroupAUXILIO = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.RadioGroupMATAFUEGO = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.RadioGroupBALIZA = New DevExpress.XtraEditors.RadioGroup()
        Me.txtOtros = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.TrackBarControlCOMBUSTIBLE = New DevExpress.XtraEditors.TrackBarControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.RadioGroupSTEREO = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.RadioGroupDOCUMENTOS = New DevExpress.XtraEditors.RadioGroup()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        Me.RadioGroupTARJVERDE = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.RadioGroupANTENA = New DevExpress.XtraEditors.RadioGroup()
        Me.RadioGroupCHAPAPATENTE = New DevExpress.XtraEditors.RadioGroup()
        Me.RadioGroupAUTOLIMPIO = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTerminos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupCRIQUE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupAUXILIO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupMATAFUEGO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupBALIZA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtros.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarControlCOMBUSTIBLE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarControlCOMBUSTIBLE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupSTEREO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupDOCUMENTOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupTARJVERDE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupANTENA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupCHAPAPATENTE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupAUTOLIMPIO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureEdit1
        '
        Me.PictureEdit1.BackgroundImage = My.Resources.Resources.autobase
        Me.PictureEdit1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureEdit1.Location = New System.Drawing.Point(12, 12)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.NullText = " "
        Me.PictureEdit1.Size = New System.Drawing.Size(201, 92)
        Me.PictureEdit1.TabIndex = 17
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(6, 379)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(112, 13)
        Me.LabelControl7.TabIndex = 41
        Me.LabelControl7.Text = "Términos y Condiciones"
        '
        'txtTerminos
        '
        Me.txtTerminos.Location = New System.Drawing.Point(140, 376)
        Me.txtTerminos.Name = "txtTerminos"
        Me.txtTerminos.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTerminos.Properties.Appearance.Options.UseBackColor = True
        Me.txtTerminos.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtTerminos.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTerminos.Size = New System.Drawing.Size(447, 68)
        Me.txtTerminos.TabIndex = 14
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Location = New System.Drawing.Point(140, 265)
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtObservaciones.Properties.Appearance.Options.UseBackColor = True
        Me.txtObservaciones.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtObservaciones.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtObservaciones.Size = New System.Drawing.Size(447, 105)
        Me.txtObservaciones.TabIndex = 13
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(6, 267)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(128, 13)
        Me.LabelControl1.TabIndex = 41
        Me.LabelControl1.Text = "Observaciones del Peritaje"
        '
        'RadioGroupCRIQUE
        '
        Me.RadioGroupCRIQUE.Location = New System.Drawing.Point(299, 23)
        Me.RadioGroupCRIQUE.Name = "RadioGroupCRIQUE"
        Me.RadioGroupCRIQUE.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "SI"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "NO")})
        Me.RadioGroupCRIQUE.Size = New System.Drawing.Size(100, 21)
        Me.RadioGroupCRIQUE.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(229, 31)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(0, 13)
        Me.LabelControl2.TabIndex = 41
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(232, 23)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl3.TabIndex = 41
        Me.LabelControl3.Text = "Crique"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(232, 50)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl4.TabIndex = 41
        Me.LabelControl4.Text = "Auxilio"
        '
        'RadioGroupAUXILIO
        '
        Me.RadioGroupAUXILIO.Location = New System.Drawing.Point(299, 50)
        Me.RadioGroupAUXILIO.Name = "RadioGroupAUXILIO"
        Me.RadioGroupAUXILIO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "SI"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "NO")})
        Me.RadioGroupAUXILIO.Size = New System.Drawing.Size(100, 21)
        Me.RadioGroupAUXILIO.TabIndex = 3
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(232, 77)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl5.TabIndex = 41
        Me.LabelControl5.Text = "Matafuego"
        '
        'RadioGroupMATAFUEGO
        '
        Me.RadioGroupMATAFUEGO.Location = New System.Drawing.Point(299, 77)
        Me.RadioGroupMATAFUEGO.Name = "RadioGroupMATAFUEGO"
        Me.RadioGroupMATAFUEGO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "SI"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "NO")})
        Me.RadioGroupMATAFUEGO.Size = New System.Drawing.Size(100, 21)
        Me.RadioGroupMATAFUEGO.TabIndex = 4
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(232, 104)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl6.TabIndex = 41
        Me.LabelControl6.Text = "Baliza"
        '
        'RadioGroupBALIZA
        '
        Me.RadioGroupBALIZA.Location = New System.Drawing.Point(299, 104)
        Me.RadioGroupBALIZA.Name = "RadioGroupBALIZA"
        Me.RadioGroupBALIZA.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "SI"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "NO")})
        Me.RadioGroupBALIZA.Size = New System.Drawing.Size(100, 21)
        Me.RadioGroupBALIZA.TabIndex = 5
        '
        'txtOtros
        '
        Me.txtOtros.Location = New System.Drawing.Point(140, 194)
        Me.txtOtros.Name = "txtOtros"
        Me.txtOtros.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOtros.Properties.Appearance.Options.UseBackColor = True
        Me.txtOtros.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtOtros.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtOtros.Size = New System.Drawing.Size(447, 68)
        Me.txtOtros.TabIndex = 12
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(6, 197)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(129, 13)
        Me.LabelControl8.TabIndex = 41
        Me.LabelControl8.Text = "Otros elementos relevados"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(72, 110)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl9.TabIndex = 41
        Me.LabelControl9.Text = "Combustible"
        '
        'TrackBarControlCOMBUSTIBLE
        '
        Me.TrackBarControlCOMBUSTIBLE.EditValue = Nothing
        Me.TrackBarControlCOMBUSTIBLE.Location = New System.Drawing.Point(40, 129)
        Me.TrackBarControlCOMBUSTIBLE.Name = "TrackBarControlCOMBUSTIBLE"
        Me.TrackBarControlCOMBUSTIBLE.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TrackBarControlCOMBUSTIBLE.Properties.Maximum = 3
        Me.TrackBarControlCOMBUSTIBLE.Size = New System.Drawing.Size(126, 45)
        Me.TrackBarControlCOMBUSTIBLE.TabIndex = 1
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl10.Location = New System.Drawing.Point(50, 172)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(6, 13)
        Me.LabelControl10.TabIndex = 41
        Me.LabelControl10.Text = "E"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl11.Location = New System.Drawing.Point(151, 172)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(6, 13)
        Me.LabelControl11.TabIndex = 41
        Me.LabelControl11.Text = "F"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl12.Location = New System.Drawing.Point(75, 172)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl12.TabIndex = 41
        Me.LabelControl12.Text = "1/2"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl13.Location = New System.Drawing.Point(110, 172)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl13.TabIndex = 41
        Me.LabelControl13.Text = "3/4"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(232, 131)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl14.TabIndex = 41
        Me.LabelControl14.Text = "Stereo"
        '
        'RadioGroupSTEREO
        '
        Me.RadioGroupSTEREO.Location = New System.Drawing.Point(299, 131)
        Me.RadioGroupSTEREO.Name = "RadioGroupSTEREO"
        Me.RadioGroupSTEREO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "SI"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "NO")})
        Me.RadioGroupSTEREO.Size = New System.Drawing.Size(100, 21)
        Me.RadioGroupSTEREO.TabIndex = 6
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(231, 158)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl15.TabIndex = 41
        Me.LabelControl15.Text = "Documentos"
        '
        'RadioGroupDOCUMENTOS
        '
        Me.RadioGroupDOCUMENTOS.Location = New System.Drawing.Point(298, 158)
        Me.RadioGroupDOCUMENTOS.Name = "RadioGroupDOCUMENTOS"
        Me.RadioGroupDOCUMENTOS.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "SI"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "NO")})
        Me.RadioGroupDOCUMENTOS.Size = New System.Drawing.Size(101, 21)
        Me.RadioGroupDOCUMENTOS.TabIndex = 7
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 458)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Imprimir Peritaje en Blanco", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Imprimir Peritaje", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons3"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(599, 40)
        Me.BOTONERA.TabIndex = 15
        '
        'RadioGroupTARJVERDE
        '
        Me.RadioGroupTARJVERDE.Location = New System.Drawing.Point(487, 23)
        Me.RadioGroupTARJVERDE.Name = "RadioGroupTARJVERDE"
        Me.RadioGroupTARJVERDE.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "SI"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "NO")})
        Me.RadioGroupTARJVERDE.Size = New System.Drawing.Size(100, 21)
        Me.RadioGroupTARJVERDE.TabIndex = 8
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(407, 23)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl16.TabIndex = 88
        Me.LabelControl16.Text = "Tarjeta Verde"
        '
        'RadioGroupANTENA
        '
        Me.RadioGroupANTENA.Location = New System.Drawing.Point(487, 50)
        Me.RadioGroupANTENA.Name = "RadioGroupANTENA"
        Me.RadioGroupANTENA.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "SI"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "NO")})
        Me.RadioGroupANTENA.Size = New System.Drawing.Size(100, 21)
        Me.RadioGroupANTENA.TabIndex = 9
        '
        'RadioGroupCHAPAPATENTE
        '
        Me.RadioGroupCHAPAPATENTE.Location = New System.Drawing.Point(487, 77)
        Me.RadioGroupCHAPAPATENTE.Name = "RadioGroupCHAPAPATENTE"
        Me.RadioGroupCHAPAPATENTE.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "SI"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "NO")})
        Me.RadioGroupCHAPAPATENTE.Size = New System.Drawing.Size(100, 21)
        Me.RadioGroupCHAPAPATENTE.TabIndex = 10
        '
        'RadioGroupAUTOLIMPIO
        '
        Me.RadioGroupAUTOLIMPIO.Location = New System.Drawing.Point(487, 104)
        Me.RadioGroupAUTOLIMPIO.Name = "RadioGroupAUTOLIMPIO"
        Me.RadioGroupAUTOLIMPIO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "SI"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "NO")})
        Me.RadioGroupAUTOLIMPIO.Size = New System.Drawing.Size(100, 21)
        Me.RadioGroupAUTOLIMPIO.TabIndex = 11
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(407, 50)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl17.TabIndex = 88
        Me.LabelControl17.Text = "Antena"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(407, 77)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl18.TabIndex = 88
        Me.LabelControl18.Text = "Taltedex Patente"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(407, 104)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl19.TabIndex = 88
        Me.LabelControl19.Text = "Auto Limpio"
        '
        'Peritaje
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(599, 498)
        Me.Controls.Add(Me.RadioGroupAUTOLIMPIO)
        Me.Controls.Add(Me.RadioGroupCHAPAPATENTE)
        Me.Controls.Add(Me.RadioGroupANTENA)
        Me.Controls.Add(Me.RadioGroupTARJVERDE)
        Me.Controls.Add(Me.LabelControl19)
        Me.Controls.Add(Me.LabelControl18)
        Me.Controls.Add(Me.LabelControl17)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.TrackBarControlCOMBUSTIBLE)
        Me.Controls.Add(Me.RadioGroupDOCUMENTOS)
        Me.Controls.Add(Me.RadioGroupSTEREO)
        Me.Controls.Add(Me.RadioGroupBALIZA)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.RadioGroupMATAFUEGO)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.RadioGroupAUXILIO)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.RadioGroupCRIQUE)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.txtObservaciones)
        Me.Controls.Add(Me.txtOtros)
        Me.Controls.Add(Me.txtTerminos)
        Me.Controls.Add(Me.PictureEdit1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(605, 526)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(605, 526)
        Me.Name = "Peritaje"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Peritaje"
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTerminos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupCRIQUE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupAUXILIO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupMATAFUEGO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupBALIZA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtros.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarControlCOMBUSTIBLE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarControlCOMBUSTIBLE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupSTEREO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupDOCUMENTOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupTARJVERDE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupANTENA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupCHAPAPATENTE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupAUTOLIMPIO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTerminos As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtObservaciones As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupCRIQUE As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupAUXILIO As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupMATAFUEGO As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupBALIZA As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents txtOtros As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TrackBarControlCOMBUSTIBLE As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupSTEREO As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupDOCUMENTOS As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents RadioGroupTARJVERDE As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupANTENA As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGroupCHAPAPATENTE As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGroupAUTOLIMPIO As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
End Class
