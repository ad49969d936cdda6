<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbmVehiculos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AbmVehiculos))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.txtPatente = New DevExpress.XtraEditors.TextEdit
        Me.GridLookUpEditVEHICULOS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditCOLORES = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtAño = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.txtCHASIS = New DevExpress.XtraEditors.TextEdit
        Me.RadioGroupPatente = New DevExpress.XtraEditors.RadioGroup
        Me.PictureEditPatente = New DevExpress.XtraEditors.PictureEdit
        Me.PictureEditMercosur = New DevExpress.XtraEditors.PictureEdit
        Me.txtPatenteMercosur = New DevExpress.XtraEditors.TextEdit
        Me.txtVIN = New DevExpress.XtraEditors.TextEdit
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.txtFormulaPersonal = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtObservacionesPintura = New DevExpress.XtraEditors.MemoEdit
        Me.txtGrPintura = New DevExpress.XtraEditors.SpinEdit
        Me.txtGrBarniz = New DevExpress.XtraEditors.SpinEdit
        Me.txtVariante = New DevExpress.XtraEditors.TextEdit
        Me.txtCodigoPintura = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditMP = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView10 = New DevExpress.XtraGrid.Views.Grid.GridView
        CType(Me.txtPatente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditVEHICULOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCOLORES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAño.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCHASIS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupPatente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEditPatente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEditMercosur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPatenteMercosur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVIN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtFormulaPersonal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtObservacionesPintura.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrPintura.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrBarniz.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVariante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodigoPintura.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditMP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPatente
        '
        Me.txtPatente.EditValue = ""
        Me.txtPatente.EnterMoveNextControl = True
        Me.txtPatente.Location = New System.Drawing.Point(171, 22)
        Me.txtPatente.Name = "txtPatente"
        Me.txtPatente.Properties.Appearance.BackColor = System.Drawing.Color.Black
        Me.txtPatente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtPatente.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtPatente.Properties.Appearance.Options.UseBackColor = True
        Me.txtPatente.Properties.Appearance.Options.UseFont = True
        Me.txtPatente.Properties.Appearance.Options.UseForeColor = True
        Me.txtPatente.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPatente.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPatente.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.Black
        Me.txtPatente.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.White
        Me.txtPatente.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtPatente.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtPatente.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPatente.Properties.Mask.EditMask = "[A-Z][A-Z][A-Z][0-9][0-9][0-9]"
        Me.txtPatente.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtPatente.Size = New System.Drawing.Size(79, 23)
        Me.txtPatente.TabIndex = 0
        Me.txtPatente.Visible = False
        '
        'GridLookUpEditVEHICULOS
        '
        Me.GridLookUpEditVEHICULOS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditVEHICULOS.EnterMoveNextControl = True
        Me.GridLookUpEditVEHICULOS.Location = New System.Drawing.Point(341, 12)
        Me.GridLookUpEditVEHICULOS.Name = "GridLookUpEditVEHICULOS"
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditVEHICULOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditVEHICULOS.Properties.PopupFormSize = New System.Drawing.Size(460, 200)
        Me.GridLookUpEditVEHICULOS.Properties.View = Me.GridView2
        Me.GridLookUpEditVEHICULOS.Size = New System.Drawing.Size(460, 20)
        Me.GridLookUpEditVEHICULOS.TabIndex = 2
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(278, 15)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl2.TabIndex = 34
        Me.LabelControl2.Text = "Vehículo"
        '
        'GridLookUpEditCOLORES
        '
        Me.GridLookUpEditCOLORES.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCOLORES.EnterMoveNextControl = True
        Me.GridLookUpEditCOLORES.Location = New System.Drawing.Point(341, 38)
        Me.GridLookUpEditCOLORES.Name = "GridLookUpEditCOLORES"
        Me.GridLookUpEditCOLORES.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCOLORES.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCOLORES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditCOLORES.Properties.PopupFormSize = New System.Drawing.Size(245, 150)
        Me.GridLookUpEditCOLORES.Properties.View = Me.GridView1
        Me.GridLookUpEditCOLORES.Size = New System.Drawing.Size(346, 20)
        Me.GridLookUpEditCOLORES.TabIndex = 3
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(278, 41)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl3.TabIndex = 36
        Me.LabelControl3.Text = "Color"
        '
        'txtAño
        '
        Me.txtAño.EditValue = New Decimal(New Integer() {1980, 0, 0, 0})
        Me.txtAño.Location = New System.Drawing.Point(341, 64)
        Me.txtAño.Name = "txtAño"
        Me.txtAño.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtAño.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtAño.Properties.Appearance.Options.UseBackColor = True
        Me.txtAño.Properties.Appearance.Options.UseForeColor = True
        Me.txtAño.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAño.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAño.Properties.DisplayFormat.FormatString = "n0"
        Me.txtAño.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtAño.Properties.Mask.EditMask = "n0"
        Me.txtAño.Properties.MaxValue = New Decimal(New Integer() {2030, 0, 0, 0})
        Me.txtAño.Properties.MinValue = New Decimal(New Integer() {1980, 0, 0, 0})
        Me.txtAño.Size = New System.Drawing.Size(53, 20)
        Me.txtAño.TabIndex = 4
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(278, 67)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(19, 13)
        Me.LabelControl5.TabIndex = 38
        Me.LabelControl5.Text = "Año"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(278, 93)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl14.TabIndex = 47
        Me.LabelControl14.Text = "Chasis"
        '
        'txtCHASIS
        '
        Me.txtCHASIS.EditValue = ""
        Me.txtCHASIS.EnterMoveNextControl = True
        Me.txtCHASIS.Location = New System.Drawing.Point(341, 90)
        Me.txtCHASIS.Name = "txtCHASIS"
        Me.txtCHASIS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCHASIS.Properties.Appearance.Options.UseForeColor = True
        Me.txtCHASIS.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCHASIS.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtCHASIS.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCHASIS.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtCHASIS.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCHASIS.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCHASIS.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCHASIS.Properties.MaxLength = 30
        Me.txtCHASIS.Size = New System.Drawing.Size(346, 20)
        Me.txtCHASIS.TabIndex = 5
        '
        'RadioGroupPatente
        '
        Me.RadioGroupPatente.Location = New System.Drawing.Point(0, 3)
        Me.RadioGroupPatente.Name = "RadioGroupPatente"
        Me.RadioGroupPatente.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadioGroupPatente.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroupPatente.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Patente 1994-2015"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Patente Mercosur 2016"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "VIN Ultimos 8 dig. (Cero KM)")})
        Me.RadioGroupPatente.Size = New System.Drawing.Size(259, 163)
        Me.RadioGroupPatente.TabIndex = 48
        '
        'PictureEditPatente
        '
        Me.PictureEditPatente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureEditPatente.EditValue = resources.GetObject("PictureEditPatente.EditValue")
        Me.PictureEditPatente.Location = New System.Drawing.Point(168, 12)
        Me.PictureEditPatente.Name = "PictureEditPatente"
        Me.PictureEditPatente.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEditPatente.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEditPatente.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEditPatente.Size = New System.Drawing.Size(84, 43)
        Me.PictureEditPatente.TabIndex = 49
        Me.PictureEditPatente.Visible = False
        '
        'PictureEditMercosur
        '
        Me.PictureEditMercosur.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureEditMercosur.EditValue = resources.GetObject("PictureEditMercosur.EditValue")
        Me.PictureEditMercosur.Location = New System.Drawing.Point(168, 61)
        Me.PictureEditMercosur.Name = "PictureEditMercosur"
        Me.PictureEditMercosur.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEditMercosur.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEditMercosur.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEditMercosur.Size = New System.Drawing.Size(84, 43)
        Me.PictureEditMercosur.TabIndex = 49
        Me.PictureEditMercosur.Visible = False
        '
        'txtPatenteMercosur
        '
        Me.txtPatenteMercosur.EditValue = ""
        Me.txtPatenteMercosur.EnterMoveNextControl = True
        Me.txtPatenteMercosur.Location = New System.Drawing.Point(170, 77)
        Me.txtPatenteMercosur.Name = "txtPatenteMercosur"
        Me.txtPatenteMercosur.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtPatenteMercosur.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtPatenteMercosur.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPatenteMercosur.Properties.Appearance.Options.UseBackColor = True
        Me.txtPatenteMercosur.Properties.Appearance.Options.UseFont = True
        Me.txtPatenteMercosur.Properties.Appearance.Options.UseForeColor = True
        Me.txtPatenteMercosur.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPatenteMercosur.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPatenteMercosur.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.txtPatenteMercosur.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtPatenteMercosur.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtPatenteMercosur.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtPatenteMercosur.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPatenteMercosur.Properties.DisplayFormat.FormatString = "[A-Z][A-Z] [0-9][0-9][0-9] [A-Z][A-Z]"
        Me.txtPatenteMercosur.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPatenteMercosur.Properties.Mask.EditMask = "[A-Z][A-Z][0-9][0-9][0-9][A-Z][A-Z]"
        Me.txtPatenteMercosur.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtPatenteMercosur.Size = New System.Drawing.Size(80, 23)
        Me.txtPatenteMercosur.TabIndex = 1
        Me.txtPatenteMercosur.Visible = False
        '
        'txtVIN
        '
        Me.txtVIN.EditValue = ""
        Me.txtVIN.EnterMoveNextControl = True
        Me.txtVIN.Location = New System.Drawing.Point(170, 124)
        Me.txtVIN.Name = "txtVIN"
        Me.txtVIN.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtVIN.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtVIN.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtVIN.Properties.Appearance.Options.UseBackColor = True
        Me.txtVIN.Properties.Appearance.Options.UseFont = True
        Me.txtVIN.Properties.Appearance.Options.UseForeColor = True
        Me.txtVIN.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVIN.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVIN.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.txtVIN.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtVIN.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtVIN.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtVIN.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVIN.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtVIN.Properties.MaxLength = 8
        Me.txtVIN.Size = New System.Drawing.Size(80, 23)
        Me.txtVIN.TabIndex = 2
        Me.txtVIN.Visible = False
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 400)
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
        SerializableAppearanceObject3.Image = CType(resources.GetObject("SerializableAppearanceObject3.Image"), System.Drawing.Image)
        SerializableAppearanceObject3.Options.UseForeColor = True
        SerializableAppearanceObject3.Options.UseImage = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.TopCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.TopCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Ver Historial", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.TopCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(813, 40)
        Me.BOTONERA.TabIndex = 13
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.txtFormulaPersonal)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.txtObservacionesPintura)
        Me.GroupControl1.Controls.Add(Me.txtGrPintura)
        Me.GroupControl1.Controls.Add(Me.txtGrBarniz)
        Me.GroupControl1.Controls.Add(Me.txtVariante)
        Me.GroupControl1.Controls.Add(Me.txtCodigoPintura)
        Me.GroupControl1.Controls.Add(Me.LabelControl17)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl16)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditMP)
        Me.GroupControl1.Location = New System.Drawing.Point(265, 116)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(536, 275)
        Me.GroupControl1.TabIndex = 6
        Me.GroupControl1.Text = "Fórmula de Colorimetría"
        '
        'txtFormulaPersonal
        '
        Me.txtFormulaPersonal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtFormulaPersonal.Location = New System.Drawing.Point(100, 140)
        Me.txtFormulaPersonal.Name = "txtFormulaPersonal"
        Me.txtFormulaPersonal.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtFormulaPersonal.Properties.Appearance.Options.UseBackColor = True
        Me.txtFormulaPersonal.Properties.MaxLength = 400
        Me.txtFormulaPersonal.Size = New System.Drawing.Size(422, 48)
        Me.txtFormulaPersonal.TabIndex = 11
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(12, 142)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl6.TabIndex = 63
        Me.LabelControl6.Text = "Formula Personal"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 194)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl1.TabIndex = 62
        Me.LabelControl1.Text = "Observaciones"
        '
        'txtObservacionesPintura
        '
        Me.txtObservacionesPintura.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtObservacionesPintura.Location = New System.Drawing.Point(100, 194)
        Me.txtObservacionesPintura.Name = "txtObservacionesPintura"
        Me.txtObservacionesPintura.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtObservacionesPintura.Properties.Appearance.Options.UseBackColor = True
        Me.txtObservacionesPintura.Properties.MaxLength = 400
        Me.txtObservacionesPintura.Size = New System.Drawing.Size(422, 76)
        Me.txtObservacionesPintura.TabIndex = 12
        '
        'txtGrPintura
        '
        Me.txtGrPintura.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtGrPintura.Location = New System.Drawing.Point(100, 114)
        Me.txtGrPintura.Name = "txtGrPintura"
        Me.txtGrPintura.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtGrPintura.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtGrPintura.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtGrPintura.Properties.Appearance.Options.UseBackColor = True
        Me.txtGrPintura.Properties.Appearance.Options.UseFont = True
        Me.txtGrPintura.Properties.Appearance.Options.UseForeColor = True
        Me.txtGrPintura.Properties.DisplayFormat.FormatString = "n2"
        Me.txtGrPintura.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtGrPintura.Properties.Mask.EditMask = "n2"
        Me.txtGrPintura.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtGrPintura.Size = New System.Drawing.Size(79, 20)
        Me.txtGrPintura.TabIndex = 10
        '
        'txtGrBarniz
        '
        Me.txtGrBarniz.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtGrBarniz.Location = New System.Drawing.Point(100, 88)
        Me.txtGrBarniz.Name = "txtGrBarniz"
        Me.txtGrBarniz.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtGrBarniz.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtGrBarniz.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtGrBarniz.Properties.Appearance.Options.UseBackColor = True
        Me.txtGrBarniz.Properties.Appearance.Options.UseFont = True
        Me.txtGrBarniz.Properties.Appearance.Options.UseForeColor = True
        Me.txtGrBarniz.Properties.DisplayFormat.FormatString = "n2"
        Me.txtGrBarniz.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtGrBarniz.Properties.Mask.EditMask = "n2"
        Me.txtGrBarniz.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtGrBarniz.Size = New System.Drawing.Size(79, 20)
        Me.txtGrBarniz.TabIndex = 9
        '
        'txtVariante
        '
        Me.txtVariante.EnterMoveNextControl = True
        Me.txtVariante.Location = New System.Drawing.Point(335, 61)
        Me.txtVariante.Name = "txtVariante"
        Me.txtVariante.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtVariante.Properties.Appearance.Options.UseForeColor = True
        Me.txtVariante.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtVariante.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtVariante.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtVariante.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtVariante.Properties.MaxLength = 50
        Me.txtVariante.Size = New System.Drawing.Size(174, 20)
        Me.txtVariante.TabIndex = 8
        '
        'txtCodigoPintura
        '
        Me.txtCodigoPintura.EnterMoveNextControl = True
        Me.txtCodigoPintura.Location = New System.Drawing.Point(100, 61)
        Me.txtCodigoPintura.Name = "txtCodigoPintura"
        Me.txtCodigoPintura.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCodigoPintura.Properties.Appearance.Options.UseForeColor = True
        Me.txtCodigoPintura.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCodigoPintura.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtCodigoPintura.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCodigoPintura.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCodigoPintura.Properties.MaxLength = 50
        Me.txtCodigoPintura.Size = New System.Drawing.Size(173, 20)
        Me.txtCodigoPintura.TabIndex = 7
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(12, 116)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl17.TabIndex = 57
        Me.LabelControl17.Text = "Grs. Pintura"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(289, 64)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl4.TabIndex = 57
        Me.LabelControl4.Text = "Variante"
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(12, 90)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl16.TabIndex = 57
        Me.LabelControl16.Text = "Grs. Barniz"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(12, 64)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl15.TabIndex = 57
        Me.LabelControl15.Text = "Cod.Pintura"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(12, 38)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl11.TabIndex = 57
        Me.LabelControl11.Text = "Marca"
        '
        'GridLookUpEditMP
        '
        Me.GridLookUpEditMP.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditMP.EnterMoveNextControl = True
        Me.GridLookUpEditMP.Location = New System.Drawing.Point(100, 35)
        Me.GridLookUpEditMP.Name = "GridLookUpEditMP"
        Me.GridLookUpEditMP.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditMP.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditMP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditMP.Properties.ImmediatePopup = True
        Me.GridLookUpEditMP.Properties.PopupFormSize = New System.Drawing.Size(294, 150)
        Me.GridLookUpEditMP.Properties.View = Me.GridView10
        Me.GridLookUpEditMP.Size = New System.Drawing.Size(409, 20)
        Me.GridLookUpEditMP.TabIndex = 6
        '
        'GridView10
        '
        Me.GridView10.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView10.Name = "GridView10"
        Me.GridView10.OptionsCustomization.AllowColumnMoving = False
        Me.GridView10.OptionsCustomization.AllowFilter = False
        Me.GridView10.OptionsCustomization.AllowGroup = False
        Me.GridView10.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView10.OptionsView.ShowGroupPanel = False
        '
        'AbmVehiculos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 440)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.txtPatenteMercosur)
        Me.Controls.Add(Me.txtVIN)
        Me.Controls.Add(Me.txtPatente)
        Me.Controls.Add(Me.PictureEditPatente)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.txtCHASIS)
        Me.Controls.Add(Me.txtAño)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.GridLookUpEditCOLORES)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.GridLookUpEditVEHICULOS)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.PictureEditMercosur)
        Me.Controls.Add(Me.RadioGroupPatente)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(819, 468)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(819, 468)
        Me.Name = "AbmVehiculos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abm Vehículos Taller"
        CType(Me.txtPatente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditVEHICULOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCOLORES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAño.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCHASIS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupPatente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEditPatente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEditMercosur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPatenteMercosur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVIN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtFormulaPersonal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtObservacionesPintura.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrPintura.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrBarniz.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVariante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodigoPintura.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditMP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPatente As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridLookUpEditVEHICULOS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditCOLORES As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAño As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCHASIS As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RadioGroupPatente As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents PictureEditPatente As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEditMercosur As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents txtPatenteMercosur As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtVIN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtGrPintura As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtGrBarniz As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtCodigoPintura As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditMP As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView10 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtObservacionesPintura As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVariante As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFormulaPersonal As DevExpress.XtraEditors.MemoEdit
End Class
