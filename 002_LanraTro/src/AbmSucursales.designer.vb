<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbmSucursales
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AbmSucursales))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtSucursal = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditEmpresas = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridLookUpEditLocalidades = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.lblcolor = New System.Windows.Forms.Label
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtCalendario = New DevExpress.XtraEditors.SpinEdit
        CType(Me.txtSucursal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditEmpresas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditLocalidades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCalendario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(9, 13)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl3.TabIndex = 35
        Me.LabelControl3.Text = "Nombre Sucursal"
        '
        'txtSucursal
        '
        Me.txtSucursal.EnterMoveNextControl = True
        Me.txtSucursal.Location = New System.Drawing.Point(117, 12)
        Me.txtSucursal.Name = "txtSucursal"
        Me.txtSucursal.Properties.Appearance.BackColor = System.Drawing.Color.Cyan
        Me.txtSucursal.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtSucursal.Properties.Appearance.Options.UseBackColor = True
        Me.txtSucursal.Properties.Appearance.Options.UseForeColor = True
        Me.txtSucursal.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtSucursal.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtSucursal.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtSucursal.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSucursal.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSucursal.Size = New System.Drawing.Size(294, 20)
        Me.txtSucursal.TabIndex = 0
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(9, 41)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl5.TabIndex = 39
        Me.LabelControl5.Text = "Empresa Asociada"
        '
        'GridLookUpEditEmpresas
        '
        Me.GridLookUpEditEmpresas.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditEmpresas.EnterMoveNextControl = True
        Me.GridLookUpEditEmpresas.Location = New System.Drawing.Point(117, 38)
        Me.GridLookUpEditEmpresas.Name = "GridLookUpEditEmpresas"
        Me.GridLookUpEditEmpresas.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditEmpresas.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditEmpresas.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.GridLookUpEditEmpresas.Properties.View = Me.GridView2
        Me.GridLookUpEditEmpresas.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditEmpresas.TabIndex = 1
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'GridLookUpEditLocalidades
        '
        Me.GridLookUpEditLocalidades.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditLocalidades.EnterMoveNextControl = True
        Me.GridLookUpEditLocalidades.Location = New System.Drawing.Point(117, 64)
        Me.GridLookUpEditLocalidades.Name = "GridLookUpEditLocalidades"
        Me.GridLookUpEditLocalidades.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditLocalidades.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditLocalidades.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditLocalidades.Properties.PopupFormSize = New System.Drawing.Size(400, 150)
        Me.GridLookUpEditLocalidades.Properties.View = Me.GridView3
        Me.GridLookUpEditLocalidades.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditLocalidades.TabIndex = 2
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsCustomization.AllowColumnMoving = False
        Me.GridView3.OptionsCustomization.AllowFilter = False
        Me.GridView3.OptionsCustomization.AllowGroup = False
        Me.GridView3.OptionsFilter.AllowFilterEditor = False
        Me.GridView3.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView3.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(9, 67)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl4.TabIndex = 41
        Me.LabelControl4.Text = "Localidad"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 161)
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
        SerializableAppearanceObject2.Image = CType(resources.GetObject("SerializableAppearanceObject2.Image"), System.Drawing.Image)
        SerializableAppearanceObject2.Options.UseForeColor = True
        SerializableAppearanceObject2.Options.UseImage = True
        SerializableAppearanceObject3.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject3.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Configurar Impresoras", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(425, 40)
        Me.BOTONERA.TabIndex = 4
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Location = New System.Drawing.Point(9, 107)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(354, 11)
        Me.LabelControl2.TabIndex = 96
        Me.LabelControl2.Text = "( Haga clic en el cuadro para cambiar el color de calendario de turnos )"
        '
        'lblcolor
        '
        Me.lblcolor.BackColor = System.Drawing.Color.Red
        Me.lblcolor.Location = New System.Drawing.Point(369, 96)
        Me.lblcolor.Name = "lblcolor"
        Me.lblcolor.Size = New System.Drawing.Size(42, 30)
        Me.lblcolor.TabIndex = 95
        Me.lblcolor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(194, 138)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(169, 11)
        Me.LabelControl1.TabIndex = 97
        Me.LabelControl1.Text = "( Especifique un indice del 1 al 5 )"
        '
        'txtCalendario
        '
        Me.txtCalendario.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtCalendario.Location = New System.Drawing.Point(369, 135)
        Me.txtCalendario.Name = "txtCalendario"
        Me.txtCalendario.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCalendario.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCalendario.Properties.Appearance.Options.UseBackColor = True
        Me.txtCalendario.Properties.Appearance.Options.UseForeColor = True
        Me.txtCalendario.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCalendario.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtCalendario.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtCalendario.Properties.IsFloatValue = False
        Me.txtCalendario.Properties.Mask.EditMask = "N00"
        Me.txtCalendario.Properties.MaxValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.txtCalendario.Size = New System.Drawing.Size(42, 20)
        Me.txtCalendario.TabIndex = 3
        '
        'AbmSucursales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(425, 201)
        Me.Controls.Add(Me.txtCalendario)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.lblcolor)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.GridLookUpEditLocalidades)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.GridLookUpEditEmpresas)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtSucursal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(431, 229)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(431, 229)
        Me.Name = "AbmSucursales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abm Sucursales"
        CType(Me.txtSucursal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditEmpresas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditLocalidades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCalendario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSucursal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditEmpresas As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLookUpEditLocalidades As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblcolor As System.Windows.Forms.Label
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCalendario As DevExpress.XtraEditors.SpinEdit
End Class
