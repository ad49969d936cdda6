<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EsquemaSegmento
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EsquemaSegmento))
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.PictureEdit3 = New DevExpress.XtraEditors.PictureEdit
        Me.btnTR = New DevExpress.XtraEditors.SimpleButton
        Me.btnTE = New DevExpress.XtraEditors.SimpleButton
        Me.btnF = New DevExpress.XtraEditors.SimpleButton
        Me.btnTRI = New DevExpress.XtraEditors.SimpleButton
        Me.btnTRD = New DevExpress.XtraEditors.SimpleButton
        Me.btnFI = New DevExpress.XtraEditors.SimpleButton
        Me.btnFD = New DevExpress.XtraEditors.SimpleButton
        Me.btnIS = New DevExpress.XtraEditors.SimpleButton
        Me.btnID = New DevExpress.XtraEditors.SimpleButton
        Me.btnITR = New DevExpress.XtraEditors.SimpleButton
        Me.btnDTR = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.SEGMENTO4P = New DevExpress.XtraEditors.PictureEdit
        Me.SEGMENTO3P = New DevExpress.XtraEditors.PictureEdit
        Me.SEGMENTOCAMIONETAS = New DevExpress.XtraEditors.PictureEdit
        Me.SEGMENTOCOMBIS = New DevExpress.XtraEditors.PictureEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.GridControlITEMS = New DevExpress.XtraGrid.GridControl
        Me.GridViewITEMS = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCheckEditSELECCION = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemTextEditFECHA = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemTextEditN2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.SEGMENTO5P = New DevExpress.XtraEditors.PictureEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SEGMENTO4P.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SEGMENTO3P.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SEGMENTOCAMIONETAS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SEGMENTOCOMBIS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEditSELECCION, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditFECHA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SEGMENTO5P.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SimpleButton1
        '
        Me.SimpleButton1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.SimpleButton1.Location = New System.Drawing.Point(64, 419)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(23, 22)
        Me.SimpleButton1.TabIndex = 7
        Me.SimpleButton1.Text = "0"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.SimpleButton2.Appearance.Options.UseBackColor = True
        Me.SimpleButton2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.SimpleButton2.Location = New System.Drawing.Point(93, 419)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(23, 22)
        Me.SimpleButton2.TabIndex = 7
        Me.SimpleButton2.Text = "1"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Appearance.BackColor = System.Drawing.Color.Crimson
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton4.Appearance.Options.UseBackColor = True
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.SimpleButton4.Location = New System.Drawing.Point(123, 419)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(23, 22)
        Me.SimpleButton4.TabIndex = 7
        Me.SimpleButton4.Text = "2"
        '
        'PictureEdit3
        '
        Me.PictureEdit3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureEdit3.EditValue = CType(resources.GetObject("PictureEdit3.EditValue"), Object)
        Me.PictureEdit3.Location = New System.Drawing.Point(43, 63)
        Me.PictureEdit3.Name = "PictureEdit3"
        Me.PictureEdit3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit3.Size = New System.Drawing.Size(125, 255)
        Me.PictureEdit3.TabIndex = 5
        '
        'btnTR
        '
        Me.btnTR.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnTR.Location = New System.Drawing.Point(85, 343)
        Me.btnTR.Name = "btnTR"
        Me.btnTR.Size = New System.Drawing.Size(40, 36)
        Me.btnTR.TabIndex = 7
        Me.btnTR.Text = "0"
        '
        'btnTE
        '
        Me.btnTE.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnTE.Location = New System.Drawing.Point(85, 186)
        Me.btnTE.Name = "btnTE"
        Me.btnTE.Size = New System.Drawing.Size(40, 36)
        Me.btnTE.TabIndex = 7
        Me.btnTE.Text = "0"
        '
        'btnF
        '
        Me.btnF.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnF.Location = New System.Drawing.Point(85, 12)
        Me.btnF.Name = "btnF"
        Me.btnF.Size = New System.Drawing.Size(40, 36)
        Me.btnF.TabIndex = 7
        Me.btnF.Text = "0"
        '
        'btnTRI
        '
        Me.btnTRI.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnTRI.Location = New System.Drawing.Point(7, 313)
        Me.btnTRI.Name = "btnTRI"
        Me.btnTRI.Size = New System.Drawing.Size(40, 36)
        Me.btnTRI.TabIndex = 7
        Me.btnTRI.Text = "0"
        '
        'btnTRD
        '
        Me.btnTRD.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnTRD.Location = New System.Drawing.Point(163, 313)
        Me.btnTRD.Name = "btnTRD"
        Me.btnTRD.Size = New System.Drawing.Size(40, 36)
        Me.btnTRD.TabIndex = 7
        Me.btnTRD.Text = "0"
        '
        'btnFI
        '
        Me.btnFI.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFI.Location = New System.Drawing.Point(7, 44)
        Me.btnFI.Name = "btnFI"
        Me.btnFI.Size = New System.Drawing.Size(40, 36)
        Me.btnFI.TabIndex = 7
        Me.btnFI.Text = "0"
        '
        'btnFD
        '
        Me.btnFD.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFD.Location = New System.Drawing.Point(163, 44)
        Me.btnFD.Name = "btnFD"
        Me.btnFD.Size = New System.Drawing.Size(40, 36)
        Me.btnFD.TabIndex = 7
        Me.btnFD.Text = "0"
        '
        'btnIS
        '
        Me.btnIS.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnIS.Location = New System.Drawing.Point(7, 144)
        Me.btnIS.Name = "btnIS"
        Me.btnIS.Size = New System.Drawing.Size(40, 36)
        Me.btnIS.TabIndex = 7
        Me.btnIS.Text = "0"
        '
        'btnID
        '
        Me.btnID.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnID.Location = New System.Drawing.Point(163, 144)
        Me.btnID.Name = "btnID"
        Me.btnID.Size = New System.Drawing.Size(40, 36)
        Me.btnID.TabIndex = 7
        Me.btnID.Text = "0"
        '
        'btnITR
        '
        Me.btnITR.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnITR.Location = New System.Drawing.Point(12, 231)
        Me.btnITR.Name = "btnITR"
        Me.btnITR.Size = New System.Drawing.Size(40, 36)
        Me.btnITR.TabIndex = 7
        Me.btnITR.Text = "0"
        '
        'btnDTR
        '
        Me.btnDTR.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnDTR.Location = New System.Drawing.Point(163, 231)
        Me.btnDTR.Name = "btnDTR"
        Me.btnDTR.Size = New System.Drawing.Size(40, 36)
        Me.btnDTR.TabIndex = 7
        Me.btnDTR.Text = "0"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Location = New System.Drawing.Point(70, 400)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl8.TabIndex = 31
        Me.LabelControl8.Text = "Nivel de Daño"
        '
        'SEGMENTO4P
        '
        Me.SEGMENTO4P.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SEGMENTO4P.EditValue = CType(resources.GetObject("SEGMENTO4P.EditValue"), Object)
        Me.SEGMENTO4P.Location = New System.Drawing.Point(230, 176)
        Me.SEGMENTO4P.Name = "SEGMENTO4P"
        Me.SEGMENTO4P.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SEGMENTO4P.Size = New System.Drawing.Size(159, 81)
        Me.SEGMENTO4P.TabIndex = 34
        '
        'SEGMENTO3P
        '
        Me.SEGMENTO3P.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SEGMENTO3P.EditValue = CType(resources.GetObject("SEGMENTO3P.EditValue"), Object)
        Me.SEGMENTO3P.Location = New System.Drawing.Point(230, 2)
        Me.SEGMENTO3P.Name = "SEGMENTO3P"
        Me.SEGMENTO3P.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SEGMENTO3P.Size = New System.Drawing.Size(159, 81)
        Me.SEGMENTO3P.TabIndex = 37
        '
        'SEGMENTOCAMIONETAS
        '
        Me.SEGMENTOCAMIONETAS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SEGMENTOCAMIONETAS.EditValue = CType(resources.GetObject("SEGMENTOCAMIONETAS.EditValue"), Object)
        Me.SEGMENTOCAMIONETAS.Location = New System.Drawing.Point(230, 263)
        Me.SEGMENTOCAMIONETAS.Name = "SEGMENTOCAMIONETAS"
        Me.SEGMENTOCAMIONETAS.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SEGMENTOCAMIONETAS.Size = New System.Drawing.Size(159, 81)
        Me.SEGMENTOCAMIONETAS.TabIndex = 38
        '
        'SEGMENTOCOMBIS
        '
        Me.SEGMENTOCOMBIS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SEGMENTOCOMBIS.EditValue = CType(resources.GetObject("SEGMENTOCOMBIS.EditValue"), Object)
        Me.SEGMENTOCOMBIS.Location = New System.Drawing.Point(230, 355)
        Me.SEGMENTOCOMBIS.Name = "SEGMENTOCOMBIS"
        Me.SEGMENTOCOMBIS.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SEGMENTOCOMBIS.Size = New System.Drawing.Size(159, 81)
        Me.SEGMENTOCOMBIS.TabIndex = 40
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Location = New System.Drawing.Point(276, 336)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl3.TabIndex = 31
        Me.LabelControl3.Text = "Camionetas"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Location = New System.Drawing.Point(249, 70)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(117, 13)
        Me.LabelControl4.TabIndex = 31
        Me.LabelControl4.Text = "HatchBack 3 Puertas"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Location = New System.Drawing.Point(249, 157)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(117, 13)
        Me.LabelControl5.TabIndex = 31
        Me.LabelControl5.Text = "HatchBack 5 Puertas"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Location = New System.Drawing.Point(262, 244)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl6.TabIndex = 31
        Me.LabelControl6.Text = "Sedán 4 Puertas"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 475)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject5.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject5.Image = CType(resources.GetObject("SerializableAppearanceObject5.Image"), System.Drawing.Image)
        SerializableAppearanceObject5.Options.UseForeColor = True
        SerializableAppearanceObject5.Options.UseImage = True
        SerializableAppearanceObject6.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject6.Options.UseForeColor = True
        SerializableAppearanceObject7.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject7.Options.UseForeColor = True
        SerializableAppearanceObject8.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject8.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Asignar Items al Presupuesto", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Armar Paquete según lo Seleccionado", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Obtener Items de la WS", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons3"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject8, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(1086, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'GridControlITEMS
        '
        Me.GridControlITEMS.Dock = System.Windows.Forms.DockStyle.Right
        Me.GridControlITEMS.Location = New System.Drawing.Point(409, 0)
        Me.GridControlITEMS.MainView = Me.GridViewITEMS
        Me.GridControlITEMS.Name = "GridControlITEMS"
        Me.GridControlITEMS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditFECHA, Me.RepositoryItemTextEditN2, Me.RepositoryItemCheckEditSELECCION})
        Me.GridControlITEMS.Size = New System.Drawing.Size(677, 475)
        Me.GridControlITEMS.TabIndex = 87
        Me.GridControlITEMS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewITEMS})
        '
        'GridViewITEMS
        '
        Me.GridViewITEMS.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewITEMS.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewITEMS.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.GridViewITEMS.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewITEMS.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewITEMS.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewITEMS.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewITEMS.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewITEMS.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewITEMS.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewITEMS.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewITEMS.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewITEMS.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewITEMS.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewITEMS.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewITEMS.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewITEMS.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewITEMS.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewITEMS.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.Row.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.Row.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridViewITEMS.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewITEMS.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewITEMS.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn3, Me.GridColumn7, Me.GridColumn2, Me.GridColumn4})
        Me.GridViewITEMS.GridControl = Me.GridControlITEMS
        Me.GridViewITEMS.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewITEMS.Name = "GridViewITEMS"
        Me.GridViewITEMS.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewITEMS.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewITEMS.OptionsBehavior.AllowIncrementalSearch = True
        Me.GridViewITEMS.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewITEMS.OptionsCustomization.AllowFilter = False
        Me.GridViewITEMS.OptionsCustomization.AllowGroup = False
        Me.GridViewITEMS.OptionsFind.AlwaysVisible = True
        Me.GridViewITEMS.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewITEMS.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewITEMS.OptionsSelection.MultiSelect = True
        Me.GridViewITEMS.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewITEMS.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewITEMS.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn3.Caption = "Item"
        Me.GridColumn3.FieldName = "BANCO"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowMove = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 0
        Me.GridColumn3.Width = 532
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn7.Caption = "Cambiar"
        Me.GridColumn7.ColumnEdit = Me.RepositoryItemCheckEditSELECCION
        Me.GridColumn7.FieldName = "SELECCION_B"
        Me.GridColumn7.MaxWidth = 50
        Me.GridColumn7.MinWidth = 50
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowMove = False
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 1
        Me.GridColumn7.Width = 50
        '
        'RepositoryItemCheckEditSELECCION
        '
        Me.RepositoryItemCheckEditSELECCION.AutoHeight = False
        Me.RepositoryItemCheckEditSELECCION.Name = "RepositoryItemCheckEditSELECCION"
        Me.RepositoryItemCheckEditSELECCION.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.RepositoryItemCheckEditSELECCION.ValueGrayed = False
        '
        'RepositoryItemTextEditFECHA
        '
        Me.RepositoryItemTextEditFECHA.AutoHeight = False
        Me.RepositoryItemTextEditFECHA.DisplayFormat.FormatString = "d"
        Me.RepositoryItemTextEditFECHA.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RepositoryItemTextEditFECHA.Name = "RepositoryItemTextEditFECHA"
        '
        'RepositoryItemTextEditN2
        '
        Me.RepositoryItemTextEditN2.AutoHeight = False
        Me.RepositoryItemTextEditN2.DisplayFormat.FormatString = "N2"
        Me.RepositoryItemTextEditN2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEditN2.Name = "RepositoryItemTextEditN2"
        '
        'SEGMENTO5P
        '
        Me.SEGMENTO5P.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SEGMENTO5P.EditValue = CType(resources.GetObject("SEGMENTO5P.EditValue"), Object)
        Me.SEGMENTO5P.Location = New System.Drawing.Point(230, 89)
        Me.SEGMENTO5P.Name = "SEGMENTO5P"
        Me.SEGMENTO5P.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SEGMENTO5P.Size = New System.Drawing.Size(159, 81)
        Me.SEGMENTO5P.TabIndex = 37
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(292, 428)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl1.TabIndex = 31
        Me.LabelControl1.Text = "Combis"
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.Caption = "Reparar"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemCheckEditSELECCION
        Me.GridColumn2.MaxWidth = 50
        Me.GridColumn2.MinWidth = 50
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 2
        Me.GridColumn2.Width = 50
        '
        'GridColumn4
        '
        Me.GridColumn4.MaxWidth = 20
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 20
        '
        'EsquemaSegmento
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1086, 515)
        Me.Controls.Add(Me.GridControlITEMS)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.SimpleButton4)
        Me.Controls.Add(Me.btnF)
        Me.Controls.Add(Me.btnTE)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.btnFD)
        Me.Controls.Add(Me.btnTRD)
        Me.Controls.Add(Me.btnFI)
        Me.Controls.Add(Me.btnID)
        Me.Controls.Add(Me.btnIS)
        Me.Controls.Add(Me.btnDTR)
        Me.Controls.Add(Me.btnITR)
        Me.Controls.Add(Me.btnTRI)
        Me.Controls.Add(Me.btnTR)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.PictureEdit3)
        Me.Controls.Add(Me.SEGMENTOCAMIONETAS)
        Me.Controls.Add(Me.SEGMENTO4P)
        Me.Controls.Add(Me.SEGMENTO5P)
        Me.Controls.Add(Me.SEGMENTO3P)
        Me.Controls.Add(Me.SEGMENTOCOMBIS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "Office 2007 Silver"
        Me.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1092, 543)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1092, 543)
        Me.Name = "EsquemaSegmento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Esquema por Segmento"
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SEGMENTO4P.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SEGMENTO3P.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SEGMENTOCAMIONETAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SEGMENTOCOMBIS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEditSELECCION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditFECHA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SEGMENTO5P.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureEdit3 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents btnTR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnF As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTRI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTRD As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFD As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnIS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnID As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnITR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDTR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SEGMENTO4P As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents SEGMENTO3P As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents SEGMENTOCAMIONETAS As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents SEGMENTOCOMBIS As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents GridControlITEMS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewITEMS As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditFECHA As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditN2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEditSELECCION As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents SEGMENTO5P As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
End Class
