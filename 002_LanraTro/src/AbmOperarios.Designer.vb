<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbmOperarios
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AbmOperarios))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtApellidoNombres = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditEspecialidades = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridLookUpEditUT = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtValorUnidad = New DevExpress.XtraEditors.SpinEdit
        Me.CheckEditVigente = New DevExpress.XtraEditors.CheckEdit
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.txtApellidoNombres.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditEspecialidades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditUT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValorUnidad.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditVigente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(11, 13)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl3.TabIndex = 35
        Me.LabelControl3.Text = "Apellido y Nombres"
        '
        'txtApellidoNombres
        '
        Me.txtApellidoNombres.EnterMoveNextControl = True
        Me.txtApellidoNombres.Location = New System.Drawing.Point(119, 12)
        Me.txtApellidoNombres.Name = "txtApellidoNombres"
        Me.txtApellidoNombres.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtApellidoNombres.Properties.Appearance.Options.UseForeColor = True
        Me.txtApellidoNombres.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtApellidoNombres.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtApellidoNombres.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtApellidoNombres.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtApellidoNombres.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtApellidoNombres.Size = New System.Drawing.Size(294, 20)
        Me.txtApellidoNombres.TabIndex = 0
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(11, 41)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl6.TabIndex = 37
        Me.LabelControl6.Text = "Especialidad"
        '
        'GridLookUpEditEspecialidades
        '
        Me.GridLookUpEditEspecialidades.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditEspecialidades.EnterMoveNextControl = True
        Me.GridLookUpEditEspecialidades.Location = New System.Drawing.Point(119, 38)
        Me.GridLookUpEditEspecialidades.Name = "GridLookUpEditEspecialidades"
        Me.GridLookUpEditEspecialidades.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditEspecialidades.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditEspecialidades.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditEspecialidades.Properties.View = Me.GridView1
        Me.GridLookUpEditEspecialidades.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditEspecialidades.TabIndex = 1
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridLookUpEditUT
        '
        Me.GridLookUpEditUT.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditUT.EnterMoveNextControl = True
        Me.GridLookUpEditUT.Location = New System.Drawing.Point(119, 64)
        Me.GridLookUpEditUT.Name = "GridLookUpEditUT"
        Me.GridLookUpEditUT.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditUT.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditUT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditUT.Properties.View = Me.GridView2
        Me.GridLookUpEditUT.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditUT.TabIndex = 2
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(11, 67)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl2.TabIndex = 39
        Me.LabelControl2.Text = "Unidad de Tiempo"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(144, 93)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(184, 13)
        Me.LabelControl7.TabIndex = 41
        Me.LabelControl7.Text = "Valor x Unidad de Tiempo ( $ ) con IVA"
        '
        'txtValorUnidad
        '
        Me.txtValorUnidad.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtValorUnidad.Location = New System.Drawing.Point(334, 90)
        Me.txtValorUnidad.Name = "txtValorUnidad"
        Me.txtValorUnidad.Properties.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtValorUnidad.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtValorUnidad.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtValorUnidad.Properties.Appearance.Options.UseBackColor = True
        Me.txtValorUnidad.Properties.Appearance.Options.UseFont = True
        Me.txtValorUnidad.Properties.Appearance.Options.UseForeColor = True
        Me.txtValorUnidad.Properties.DisplayFormat.FormatString = "n2"
        Me.txtValorUnidad.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtValorUnidad.Properties.Mask.EditMask = "n2"
        Me.txtValorUnidad.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtValorUnidad.Size = New System.Drawing.Size(79, 20)
        Me.txtValorUnidad.TabIndex = 3
        '
        'CheckEditVigente
        '
        Me.CheckEditVigente.Location = New System.Drawing.Point(9, 131)
        Me.CheckEditVigente.Name = "CheckEditVigente"
        Me.CheckEditVigente.Properties.Caption = "Vigente"
        Me.CheckEditVigente.Size = New System.Drawing.Size(71, 19)
        Me.CheckEditVigente.TabIndex = 5
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 163)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(422, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'AbmOperarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(422, 203)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.CheckEditVigente)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.txtValorUnidad)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.GridLookUpEditUT)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.GridLookUpEditEspecialidades)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtApellidoNombres)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(428, 231)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(428, 231)
        Me.Name = "AbmOperarios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Operarios"
        CType(Me.txtApellidoNombres.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditEspecialidades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditUT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValorUnidad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditVigente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtApellidoNombres As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditEspecialidades As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLookUpEditUT As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtValorUnidad As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents CheckEditVigente As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
