<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FiltroCtaCtes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FiltroCtaCtes))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        Me.RadioGroupENTIDAD = New DevExpress.XtraEditors.RadioGroup()
        Me.RadioGroupDETALLE = New DevExpress.XtraEditors.RadioGroup()
        Me.RadioGroupTIPO = New DevExpress.XtraEditors.RadioGroup()
        Me.txtDesde = New DevExpress.XtraEditors.DateEdit()
        Me.GridLookUpEditENTIDAD = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFiltro = New DevExpress.XtraEditors.LabelControl()
        Me.txtSubtitulo = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtHasta = New DevExpress.XtraEditors.DateEdit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupENTIDAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupDETALLE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupTIPO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditENTIDAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 140)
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
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(495, 40)
        Me.BOTONERA.TabIndex = 6
        '
        'RadioGroupENTIDAD
        '
        Me.RadioGroupENTIDAD.Location = New System.Drawing.Point(0, 33)
        Me.RadioGroupENTIDAD.Name = "RadioGroupENTIDAD"
        Me.RadioGroupENTIDAD.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todas las Entidades"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Entidad")})
        Me.RadioGroupENTIDAD.Size = New System.Drawing.Size(495, 70)
        Me.RadioGroupENTIDAD.TabIndex = 2
        '
        'RadioGroupDETALLE
        '
        Me.RadioGroupDETALLE.Location = New System.Drawing.Point(288, 1)
        Me.RadioGroupDETALLE.Name = "RadioGroupDETALLE"
        Me.RadioGroupDETALLE.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Resumido"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Detallado")})
        Me.RadioGroupDETALLE.Size = New System.Drawing.Size(207, 26)
        Me.RadioGroupDETALLE.TabIndex = 1
        Me.RadioGroupDETALLE.Visible = False
        '
        'RadioGroupTIPO
        '
        Me.RadioGroupTIPO.Location = New System.Drawing.Point(0, 1)
        Me.RadioGroupTIPO.Name = "RadioGroupTIPO"
        Me.RadioGroupTIPO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Proveedores"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Clientes"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos", False)})
        Me.RadioGroupTIPO.Size = New System.Drawing.Size(287, 26)
        Me.RadioGroupTIPO.TabIndex = 0
        '
        'txtDesde
        '
        Me.txtDesde.EditValue = Nothing
        Me.txtDesde.EnterMoveNextControl = True
        Me.txtDesde.Location = New System.Drawing.Point(136, 109)
        Me.txtDesde.Name = "txtDesde"
        Me.txtDesde.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDesde.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDesde.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtDesde.Size = New System.Drawing.Size(94, 20)
        Me.txtDesde.TabIndex = 4
        '
        'GridLookUpEditENTIDAD
        '
        Me.GridLookUpEditENTIDAD.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditENTIDAD.EnterMoveNextControl = True
        Me.GridLookUpEditENTIDAD.Location = New System.Drawing.Point(69, 73)
        Me.GridLookUpEditENTIDAD.Name = "GridLookUpEditENTIDAD"
        Me.GridLookUpEditENTIDAD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditENTIDAD.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditENTIDAD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditENTIDAD.Properties.ImmediatePopup = True
        Me.GridLookUpEditENTIDAD.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditENTIDAD.Properties.View = Me.GridView5
        Me.GridLookUpEditENTIDAD.Size = New System.Drawing.Size(415, 20)
        Me.GridLookUpEditENTIDAD.TabIndex = 3
        Me.GridLookUpEditENTIDAD.Visible = False
        '
        'GridView5
        '
        Me.GridView5.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsCustomization.AllowColumnMoving = False
        Me.GridView5.OptionsCustomization.AllowFilter = False
        Me.GridView5.OptionsCustomization.AllowGroup = False
        Me.GridView5.OptionsFilter.AllowFilterEditor = False
        Me.GridView5.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView5.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView5.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(12, 112)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(120, 13)
        Me.LabelControl19.TabIndex = 41
        Me.LabelControl19.Text = "Fecha Registrada desde:"
        '
        'txtFiltro
        '
        Me.txtFiltro.Location = New System.Drawing.Point(249, 54)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(38, 13)
        Me.txtFiltro.TabIndex = 42
        Me.txtFiltro.Text = "txtFiltro"
        Me.txtFiltro.Visible = False
        '
        'txtSubtitulo
        '
        Me.txtSubtitulo.Location = New System.Drawing.Point(318, 54)
        Me.txtSubtitulo.Name = "txtSubtitulo"
        Me.txtSubtitulo.Size = New System.Drawing.Size(56, 13)
        Me.txtSubtitulo.TabIndex = 43
        Me.txtSubtitulo.Text = "txtSubtitulo"
        Me.txtSubtitulo.Visible = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(264, 112)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(118, 13)
        Me.LabelControl1.TabIndex = 41
        Me.LabelControl1.Text = "Fecha Registrada hasta:"
        '
        'txtHasta
        '
        Me.txtHasta.EditValue = Nothing
        Me.txtHasta.EnterMoveNextControl = True
        Me.txtHasta.Location = New System.Drawing.Point(390, 109)
        Me.txtHasta.Name = "txtHasta"
        Me.txtHasta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHasta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtHasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtHasta.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtHasta.Size = New System.Drawing.Size(94, 20)
        Me.txtHasta.TabIndex = 5
        '
        'FiltroCtaCtes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(495, 180)
        Me.Controls.Add(Me.txtHasta)
        Me.Controls.Add(Me.txtSubtitulo)
        Me.Controls.Add(Me.txtFiltro)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl19)
        Me.Controls.Add(Me.GridLookUpEditENTIDAD)
        Me.Controls.Add(Me.txtDesde)
        Me.Controls.Add(Me.RadioGroupENTIDAD)
        Me.Controls.Add(Me.RadioGroupDETALLE)
        Me.Controls.Add(Me.RadioGroupTIPO)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(501, 208)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(501, 208)
        Me.Name = "FiltroCtaCtes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filtro Cuentas Corrientes"
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupENTIDAD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupDETALLE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupTIPO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditENTIDAD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents RadioGroupENTIDAD As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGroupDETALLE As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGroupTIPO As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents txtDesde As DevExpress.XtraEditors.DateEdit
    Friend WithEvents GridLookUpEditENTIDAD As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFiltro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSubtitulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtHasta As DevExpress.XtraEditors.DateEdit
End Class
