<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RPT_FiltroEntidades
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RPT_FiltroEntidades))
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.txtFiltro = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditENTIDAD = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtSubtitulo = New DevExpress.XtraEditors.LabelControl
        Me.RadioGroupModo = New DevExpress.XtraEditors.RadioGroup
        Me.RadioGroupTIPO = New DevExpress.XtraEditors.RadioGroup
        Me.RadioGroupENTIDAD = New DevExpress.XtraEditors.RadioGroup
        Me.RadioGroupDETALLE = New DevExpress.XtraEditors.RadioGroup
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.GridLookUpEditENTIDAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupModo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupTIPO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupENTIDAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupDETALLE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtFiltro
        '
        Me.txtFiltro.Location = New System.Drawing.Point(334, 41)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(38, 13)
        Me.txtFiltro.TabIndex = 27
        Me.txtFiltro.Text = "txtFiltro"
        Me.txtFiltro.Visible = False
        '
        'GridLookUpEditENTIDAD
        '
        Me.GridLookUpEditENTIDAD.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditENTIDAD.EnterMoveNextControl = True
        Me.GridLookUpEditENTIDAD.Location = New System.Drawing.Point(68, 91)
        Me.GridLookUpEditENTIDAD.Name = "GridLookUpEditENTIDAD"
        Me.GridLookUpEditENTIDAD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditENTIDAD.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditENTIDAD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditENTIDAD.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditENTIDAD.Properties.View = Me.GridView5
        Me.GridLookUpEditENTIDAD.Size = New System.Drawing.Size(400, 20)
        Me.GridLookUpEditENTIDAD.TabIndex = 2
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
        'txtSubtitulo
        '
        Me.txtSubtitulo.Location = New System.Drawing.Point(378, 41)
        Me.txtSubtitulo.Name = "txtSubtitulo"
        Me.txtSubtitulo.Size = New System.Drawing.Size(56, 13)
        Me.txtSubtitulo.TabIndex = 28
        Me.txtSubtitulo.Text = "txtSubtitulo"
        Me.txtSubtitulo.Visible = False
        '
        'RadioGroupModo
        '
        Me.RadioGroupModo.Location = New System.Drawing.Point(0, 133)
        Me.RadioGroupModo.Name = "RadioGroupModo"
        Me.RadioGroupModo.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Saldos Acreedores"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Saldos Deudores"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos")})
        Me.RadioGroupModo.Size = New System.Drawing.Size(480, 31)
        Me.RadioGroupModo.TabIndex = 3
        '
        'RadioGroupTIPO
        '
        Me.RadioGroupTIPO.Location = New System.Drawing.Point(0, -1)
        Me.RadioGroupTIPO.Name = "RadioGroupTIPO"
        Me.RadioGroupTIPO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Proveedores"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Clientes")})
        Me.RadioGroupTIPO.Size = New System.Drawing.Size(192, 26)
        Me.RadioGroupTIPO.TabIndex = 0
        '
        'RadioGroupENTIDAD
        '
        Me.RadioGroupENTIDAD.Location = New System.Drawing.Point(0, 31)
        Me.RadioGroupENTIDAD.Name = "RadioGroupENTIDAD"
        Me.RadioGroupENTIDAD.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todas las Entidades"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Entidad")})
        Me.RadioGroupENTIDAD.Size = New System.Drawing.Size(480, 96)
        Me.RadioGroupENTIDAD.TabIndex = 1
        '
        'RadioGroupDETALLE
        '
        Me.RadioGroupDETALLE.Location = New System.Drawing.Point(288, -1)
        Me.RadioGroupDETALLE.Name = "RadioGroupDETALLE"
        Me.RadioGroupDETALLE.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Resumido"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Detallado")})
        Me.RadioGroupDETALLE.Size = New System.Drawing.Size(192, 26)
        Me.RadioGroupDETALLE.TabIndex = 29
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 170)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(480, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'RPT_FiltroEntidades
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 210)
        Me.ControlBox = False
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.RadioGroupDETALLE)
        Me.Controls.Add(Me.RadioGroupTIPO)
        Me.Controls.Add(Me.RadioGroupModo)
        Me.Controls.Add(Me.txtFiltro)
        Me.Controls.Add(Me.GridLookUpEditENTIDAD)
        Me.Controls.Add(Me.txtSubtitulo)
        Me.Controls.Add(Me.RadioGroupENTIDAD)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(486, 238)
        Me.MinimumSize = New System.Drawing.Size(486, 238)
        Me.Name = "RPT_FiltroEntidades"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Realice el filtro necesario de visualización"
        CType(Me.GridLookUpEditENTIDAD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupModo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupTIPO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupENTIDAD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupDETALLE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtFiltro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditENTIDAD As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtSubtitulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupModo As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGroupTIPO As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGroupENTIDAD As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGroupDETALLE As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
