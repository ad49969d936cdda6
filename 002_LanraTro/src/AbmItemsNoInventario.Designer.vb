<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbmItemsNoInventario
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AbmItemsNoInventario))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtDescripcion = New DevExpress.XtraEditors.TextEdit()
        Me.txtArticulo = New DevExpress.XtraEditors.TextEdit()
        Me.txtCodArticulo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditRUBROS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.CheckEditArticuloSuspendido = New DevExpress.XtraEditors.CheckEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.GridLookUpEditTASAS_IVA = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPVenta = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMargenUtilidad = New DevExpress.XtraEditors.SpinEdit()
        Me.txtPrecioCosto = New DevExpress.XtraEditors.SpinEdit()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.GridLookUpEditCCC = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView8 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridLookUpEditCC = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescripcion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditRUBROS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditArticuloSuspendido.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.GridLookUpEditTASAS_IVA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPVenta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMargenUtilidad.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrecioCosto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.GridLookUpEditCCC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 318)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject1.Image = CType(resources.GetObject("SerializableAppearanceObject3.Image"), System.Drawing.Image)
        SerializableAppearanceObject1.Options.UseForeColor = True
        SerializableAppearanceObject1.Options.UseImage = True
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject2.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(521, 40)
        Me.BOTONERA.TabIndex = 10
        '
        'txtDescripcion
        '
        Me.txtDescripcion.EnterMoveNextControl = True
        Me.txtDescripcion.Location = New System.Drawing.Point(142, 64)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDescripcion.Properties.Appearance.Options.UseForeColor = True
        Me.txtDescripcion.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtDescripcion.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtDescripcion.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtDescripcion.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtDescripcion.Properties.MaxLength = 50
        Me.txtDescripcion.Size = New System.Drawing.Size(365, 20)
        Me.txtDescripcion.TabIndex = 2
        '
        'txtArticulo
        '
        Me.txtArticulo.EnterMoveNextControl = True
        Me.txtArticulo.Location = New System.Drawing.Point(142, 38)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Properties.Appearance.BackColor = System.Drawing.Color.Cyan
        Me.txtArticulo.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtArticulo.Properties.Appearance.Options.UseBackColor = True
        Me.txtArticulo.Properties.Appearance.Options.UseForeColor = True
        Me.txtArticulo.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtArticulo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtArticulo.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtArticulo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtArticulo.Properties.MaxLength = 50
        Me.txtArticulo.Size = New System.Drawing.Size(365, 20)
        Me.txtArticulo.TabIndex = 1
        '
        'txtCodArticulo
        '
        Me.txtCodArticulo.EditValue = ""
        Me.txtCodArticulo.EnterMoveNextControl = True
        Me.txtCodArticulo.Location = New System.Drawing.Point(142, 12)
        Me.txtCodArticulo.Name = "txtCodArticulo"
        Me.txtCodArticulo.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCodArticulo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtCodArticulo.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCodArticulo.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodArticulo.Properties.Appearance.Options.UseFont = True
        Me.txtCodArticulo.Properties.Appearance.Options.UseForeColor = True
        Me.txtCodArticulo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCodArticulo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCodArticulo.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCodArticulo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtCodArticulo.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCodArticulo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCodArticulo.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodArticulo.Properties.MaxLength = 36
        Me.txtCodArticulo.Size = New System.Drawing.Size(146, 20)
        Me.txtCodArticulo.TabIndex = 0
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(20, 67)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl4.TabIndex = 100
        Me.LabelControl4.Text = "Descripción"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.LabelControl3.Location = New System.Drawing.Point(20, 41)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl3.TabIndex = 99
        Me.LabelControl3.Text = "Parte"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.LabelControl1.Location = New System.Drawing.Point(20, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl1.TabIndex = 98
        Me.LabelControl1.Text = "Código Parte"
        '
        'GridLookUpEditRUBROS
        '
        Me.GridLookUpEditRUBROS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditRUBROS.EnterMoveNextControl = True
        Me.GridLookUpEditRUBROS.Location = New System.Drawing.Point(142, 90)
        Me.GridLookUpEditRUBROS.Name = "GridLookUpEditRUBROS"
        Me.GridLookUpEditRUBROS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditRUBROS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditRUBROS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditRUBROS.Properties.PopupFormSize = New System.Drawing.Size(290, 280)
        Me.GridLookUpEditRUBROS.Properties.View = Me.GridView1
        Me.GridLookUpEditRUBROS.Size = New System.Drawing.Size(260, 20)
        Me.GridLookUpEditRUBROS.TabIndex = 3
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(20, 93)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl2.TabIndex = 104
        Me.LabelControl2.Text = "Rubro de la Parte"
        '
        'CheckEditArticuloSuspendido
        '
        Me.CheckEditArticuloSuspendido.Location = New System.Drawing.Point(385, 12)
        Me.CheckEditArticuloSuspendido.Name = "CheckEditArticuloSuspendido"
        Me.CheckEditArticuloSuspendido.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckEditArticuloSuspendido.Properties.Appearance.Options.UseFont = True
        Me.CheckEditArticuloSuspendido.Properties.Caption = "Item Suspendido"
        Me.CheckEditArticuloSuspendido.Size = New System.Drawing.Size(122, 19)
        Me.CheckEditArticuloSuspendido.TabIndex = 106
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.PanelControl1.Controls.Add(Me.GridLookUpEditTASAS_IVA)
        Me.PanelControl1.Controls.Add(Me.LabelControl23)
        Me.PanelControl1.Controls.Add(Me.LabelControl8)
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.txtPVenta)
        Me.PanelControl1.Controls.Add(Me.LabelControl9)
        Me.PanelControl1.Controls.Add(Me.txtMargenUtilidad)
        Me.PanelControl1.Controls.Add(Me.txtPrecioCosto)
        Me.PanelControl1.Location = New System.Drawing.Point(6, 116)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(396, 97)
        Me.PanelControl1.TabIndex = 135
        '
        'GridLookUpEditTASAS_IVA
        '
        Me.GridLookUpEditTASAS_IVA.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditTASAS_IVA.EnterMoveNextControl = True
        Me.GridLookUpEditTASAS_IVA.Location = New System.Drawing.Point(284, 38)
        Me.GridLookUpEditTASAS_IVA.Name = "GridLookUpEditTASAS_IVA"
        Me.GridLookUpEditTASAS_IVA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditTASAS_IVA.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditTASAS_IVA.Properties.Appearance.Options.UseTextOptions = True
        Me.GridLookUpEditTASAS_IVA.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridLookUpEditTASAS_IVA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditTASAS_IVA.Properties.PopupFormSize = New System.Drawing.Size(144, 150)
        Me.GridLookUpEditTASAS_IVA.Properties.View = Me.GridView7
        Me.GridLookUpEditTASAS_IVA.Size = New System.Drawing.Size(94, 20)
        Me.GridLookUpEditTASAS_IVA.TabIndex = 8
        '
        'GridView7
        '
        Me.GridView7.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView7.Name = "GridView7"
        Me.GridView7.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView7.OptionsView.ShowGroupPanel = False
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(220, 41)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl23.TabIndex = 135
        Me.LabelControl23.Text = "Tasa de IVA"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(14, 15)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl8.TabIndex = 132
        Me.LabelControl8.Text = "Precio de Costo"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(14, 67)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(111, 13)
        Me.LabelControl7.TabIndex = 133
        Me.LabelControl7.Text = "Precio Venta Sug. s/iva"
        '
        'txtPVenta
        '
        Me.txtPVenta.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPVenta.Location = New System.Drawing.Point(136, 64)
        Me.txtPVenta.Name = "txtPVenta"
        Me.txtPVenta.Properties.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtPVenta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtPVenta.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtPVenta.Properties.Appearance.Options.UseBackColor = True
        Me.txtPVenta.Properties.Appearance.Options.UseFont = True
        Me.txtPVenta.Properties.Appearance.Options.UseForeColor = True
        Me.txtPVenta.Properties.DisplayFormat.FormatString = "n2"
        Me.txtPVenta.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPVenta.Properties.Mask.EditMask = "n2"
        Me.txtPVenta.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtPVenta.Size = New System.Drawing.Size(79, 20)
        Me.txtPVenta.TabIndex = 9
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(14, 41)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl9.TabIndex = 131
        Me.LabelControl9.Text = "Margen de Utilidad %"
        '
        'txtMargenUtilidad
        '
        Me.txtMargenUtilidad.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtMargenUtilidad.Location = New System.Drawing.Point(136, 38)
        Me.txtMargenUtilidad.Name = "txtMargenUtilidad"
        Me.txtMargenUtilidad.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtMargenUtilidad.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtMargenUtilidad.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtMargenUtilidad.Properties.Appearance.Options.UseBackColor = True
        Me.txtMargenUtilidad.Properties.Appearance.Options.UseFont = True
        Me.txtMargenUtilidad.Properties.Appearance.Options.UseForeColor = True
        Me.txtMargenUtilidad.Properties.DisplayFormat.FormatString = "n2"
        Me.txtMargenUtilidad.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtMargenUtilidad.Properties.Mask.EditMask = "n2"
        Me.txtMargenUtilidad.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtMargenUtilidad.Size = New System.Drawing.Size(79, 20)
        Me.txtMargenUtilidad.TabIndex = 7
        '
        'txtPrecioCosto
        '
        Me.txtPrecioCosto.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPrecioCosto.Location = New System.Drawing.Point(136, 12)
        Me.txtPrecioCosto.Name = "txtPrecioCosto"
        Me.txtPrecioCosto.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPrecioCosto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtPrecioCosto.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPrecioCosto.Properties.Appearance.Options.UseBackColor = True
        Me.txtPrecioCosto.Properties.Appearance.Options.UseFont = True
        Me.txtPrecioCosto.Properties.Appearance.Options.UseForeColor = True
        Me.txtPrecioCosto.Properties.DisplayFormat.FormatString = "n2"
        Me.txtPrecioCosto.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPrecioCosto.Properties.Mask.EditMask = "n2"
        Me.txtPrecioCosto.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtPrecioCosto.Size = New System.Drawing.Size(79, 20)
        Me.txtPrecioCosto.TabIndex = 6
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.PanelControl2.Controls.Add(Me.GridLookUpEditCCC)
        Me.PanelControl2.Controls.Add(Me.GridLookUpEditCC)
        Me.PanelControl2.Controls.Add(Me.LabelControl12)
        Me.PanelControl2.Controls.Add(Me.LabelControl31)
        Me.PanelControl2.Location = New System.Drawing.Point(6, 219)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(396, 84)
        Me.PanelControl2.TabIndex = 165
        '
        'GridLookUpEditCCC
        '
        Me.GridLookUpEditCCC.EditValue = "(Cuentas)"
        Me.GridLookUpEditCCC.EnterMoveNextControl = True
        Me.GridLookUpEditCCC.Location = New System.Drawing.Point(69, 38)
        Me.GridLookUpEditCCC.Name = "GridLookUpEditCCC"
        Me.GridLookUpEditCCC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCCC.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCCC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditCCC.Properties.NullText = "(Concepto Centro de Costos)"
        Me.GridLookUpEditCCC.Properties.PopupFormSize = New System.Drawing.Size(245, 150)
        Me.GridLookUpEditCCC.Properties.View = Me.GridView8
        Me.GridLookUpEditCCC.Size = New System.Drawing.Size(309, 20)
        Me.GridLookUpEditCCC.TabIndex = 164
        '
        'GridView8
        '
        Me.GridView8.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView8.Name = "GridView8"
        Me.GridView8.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView8.OptionsView.ShowGroupPanel = False
        '
        'GridLookUpEditCC
        '
        Me.GridLookUpEditCC.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCC.EnterMoveNextControl = True
        Me.GridLookUpEditCC.Location = New System.Drawing.Point(69, 12)
        Me.GridLookUpEditCC.Name = "GridLookUpEditCC"
        Me.GridLookUpEditCC.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditCC.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditCC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditCC.Properties.PopupFormSize = New System.Drawing.Size(262, 250)
        Me.GridLookUpEditCC.Properties.View = Me.GridView4
        Me.GridLookUpEditCC.Size = New System.Drawing.Size(309, 20)
        Me.GridLookUpEditCC.TabIndex = 162
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsCustomization.AllowColumnMoving = False
        Me.GridView4.OptionsCustomization.AllowFilter = False
        Me.GridView4.OptionsCustomization.AllowGroup = False
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(8, 41)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl12.TabIndex = 163
        Me.LabelControl12.Text = "Concepto"
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(8, 15)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl31.TabIndex = 163
        Me.LabelControl31.Text = "Cent.Costo"
        '
        'AbmItemsNoInventario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(521, 358)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.CheckEditArticuloSuspendido)
        Me.Controls.Add(Me.GridLookUpEditRUBROS)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtArticulo)
        Me.Controls.Add(Me.txtCodArticulo)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(527, 386)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(527, 386)
        Me.Name = "AbmItemsNoInventario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Partes de No Inventario (C-) (Sin Kardex)"
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescripcion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditRUBROS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditArticuloSuspendido.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.GridLookUpEditTASAS_IVA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPVenta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMargenUtilidad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrecioCosto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.GridLookUpEditCCC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtDescripcion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtArticulo As DevExpress.XtraEditors.TextEdit

    Friend WithEvents txtCodArticulo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditRUBROS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEditArticuloSuspendido As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridLookUpEditTASAS_IVA As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView7 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPVenta As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMargenUtilidad As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtPrecioCosto As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridLookUpEditCCC As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView8 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLookUpEditCC As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
End Class
