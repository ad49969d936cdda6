<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RPT_SaldosVencidos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RPT_SaldosVencidos))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.RadioGroupTIPO = New DevExpress.XtraEditors.RadioGroup
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.txtFiltro = New DevExpress.XtraEditors.LabelControl
        Me.txtSubtitulo = New DevExpress.XtraEditors.LabelControl
        Me.RadioGroupENTIDAD = New DevExpress.XtraEditors.RadioGroup
        Me.GridLookUpEditENTIDAD = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RadioGroupModo = New DevExpress.XtraEditors.RadioGroup
        Me.txtSaldo = New DevExpress.XtraEditors.LabelControl
        Me.RadioGroupDETALLE = New DevExpress.XtraEditors.RadioGroup
        Me.GridLookUpEditVIAJANTES = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RadioGroupVIAJANTES = New DevExpress.XtraEditors.RadioGroup
        Me.PANEL_FECHAS = New DevExpress.XtraEditors.PanelControl
        Me.RadioGroupFECHA = New DevExpress.XtraEditors.RadioGroup
        Me.txtHasta = New DevExpress.XtraEditors.DateEdit
        Me.txtDesde = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.RadioGroupNEGRO = New DevExpress.XtraEditors.RadioGroup
        CType(Me.RadioGroupTIPO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupENTIDAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditENTIDAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupModo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupDETALLE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditVIAJANTES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupVIAJANTES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PANEL_FECHAS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PANEL_FECHAS.SuspendLayout()
        CType(Me.RadioGroupFECHA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupNEGRO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadioGroupTIPO
        '
        Me.RadioGroupTIPO.Location = New System.Drawing.Point(1, 1)
        Me.RadioGroupTIPO.Name = "RadioGroupTIPO"
        Me.RadioGroupTIPO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Proveedores"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Clientes"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos", False)})
        Me.RadioGroupTIPO.Size = New System.Drawing.Size(287, 26)
        Me.RadioGroupTIPO.TabIndex = 1
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 291)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        SerializableAppearanceObject1.Image = CType(resources.GetObject("SerializableAppearanceObject1.Image"), System.Drawing.Image)
        SerializableAppearanceObject1.Options.UseImage = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Aceptar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Cancelar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(480, 38)
        Me.BOTONERA.TabIndex = 5
        '
        'txtFiltro
        '
        Me.txtFiltro.Location = New System.Drawing.Point(150, 43)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(38, 13)
        Me.txtFiltro.TabIndex = 29
        Me.txtFiltro.Text = "txtFiltro"
        Me.txtFiltro.Visible = False
        '
        'txtSubtitulo
        '
        Me.txtSubtitulo.Location = New System.Drawing.Point(206, 44)
        Me.txtSubtitulo.Name = "txtSubtitulo"
        Me.txtSubtitulo.Size = New System.Drawing.Size(56, 13)
        Me.txtSubtitulo.TabIndex = 30
        Me.txtSubtitulo.Text = "txtSubtitulo"
        Me.txtSubtitulo.Visible = False
        '
        'RadioGroupENTIDAD
        '
        Me.RadioGroupENTIDAD.Location = New System.Drawing.Point(1, 33)
        Me.RadioGroupENTIDAD.Name = "RadioGroupENTIDAD"
        Me.RadioGroupENTIDAD.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todas las Entidades"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Entidad")})
        Me.RadioGroupENTIDAD.Size = New System.Drawing.Size(480, 70)
        Me.RadioGroupENTIDAD.TabIndex = 31
        '
        'GridLookUpEditENTIDAD
        '
        Me.GridLookUpEditENTIDAD.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditENTIDAD.EnterMoveNextControl = True
        Me.GridLookUpEditENTIDAD.Location = New System.Drawing.Point(68, 73)
        Me.GridLookUpEditENTIDAD.Name = "GridLookUpEditENTIDAD"
        Me.GridLookUpEditENTIDAD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditENTIDAD.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditENTIDAD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditENTIDAD.Properties.ImmediatePopup = True
        Me.GridLookUpEditENTIDAD.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditENTIDAD.Properties.View = Me.GridView5
        Me.GridLookUpEditENTIDAD.Size = New System.Drawing.Size(400, 20)
        Me.GridLookUpEditENTIDAD.TabIndex = 32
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
        'RadioGroupModo
        '
        Me.RadioGroupModo.Location = New System.Drawing.Point(0, 257)
        Me.RadioGroupModo.Name = "RadioGroupModo"
        Me.RadioGroupModo.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Saldos Acreedores"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Saldos Deudores"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos")})
        Me.RadioGroupModo.Size = New System.Drawing.Size(480, 20)
        Me.RadioGroupModo.TabIndex = 33
        Me.RadioGroupModo.Visible = False
        '
        'txtSaldo
        '
        Me.txtSaldo.Location = New System.Drawing.Point(289, 44)
        Me.txtSaldo.Name = "txtSaldo"
        Me.txtSaldo.Size = New System.Drawing.Size(40, 13)
        Me.txtSaldo.TabIndex = 34
        Me.txtSaldo.Text = "txtSaldo"
        Me.txtSaldo.Visible = False
        '
        'RadioGroupDETALLE
        '
        Me.RadioGroupDETALLE.Location = New System.Drawing.Point(289, 1)
        Me.RadioGroupDETALLE.Name = "RadioGroupDETALLE"
        Me.RadioGroupDETALLE.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Resumido"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Detallado")})
        Me.RadioGroupDETALLE.Size = New System.Drawing.Size(192, 26)
        Me.RadioGroupDETALLE.TabIndex = 35
        '
        'GridLookUpEditVIAJANTES
        '
        Me.GridLookUpEditVIAJANTES.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditVIAJANTES.EnterMoveNextControl = True
        Me.GridLookUpEditVIAJANTES.Location = New System.Drawing.Point(68, 221)
        Me.GridLookUpEditVIAJANTES.Name = "GridLookUpEditVIAJANTES"
        Me.GridLookUpEditVIAJANTES.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditVIAJANTES.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditVIAJANTES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditVIAJANTES.Properties.ImmediatePopup = True
        Me.GridLookUpEditVIAJANTES.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditVIAJANTES.Properties.View = Me.GridView1
        Me.GridLookUpEditVIAJANTES.Size = New System.Drawing.Size(400, 20)
        Me.GridLookUpEditVIAJANTES.TabIndex = 37
        Me.GridLookUpEditVIAJANTES.Visible = False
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
        'RadioGroupVIAJANTES
        '
        Me.RadioGroupVIAJANTES.Location = New System.Drawing.Point(2, 181)
        Me.RadioGroupVIAJANTES.Name = "RadioGroupVIAJANTES"
        Me.RadioGroupVIAJANTES.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos los Viajantes"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Viajante")})
        Me.RadioGroupVIAJANTES.Size = New System.Drawing.Size(481, 70)
        Me.RadioGroupVIAJANTES.TabIndex = 38
        Me.RadioGroupVIAJANTES.Visible = False
        '
        'PANEL_FECHAS
        '
        Me.PANEL_FECHAS.Appearance.BackColor = System.Drawing.Color.White
        Me.PANEL_FECHAS.Appearance.Options.UseBackColor = True
        Me.PANEL_FECHAS.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PANEL_FECHAS.Controls.Add(Me.RadioGroupFECHA)
        Me.PANEL_FECHAS.Controls.Add(Me.txtHasta)
        Me.PANEL_FECHAS.Controls.Add(Me.txtDesde)
        Me.PANEL_FECHAS.Controls.Add(Me.LabelControl6)
        Me.PANEL_FECHAS.Controls.Add(Me.LabelControl1)
        Me.PANEL_FECHAS.Location = New System.Drawing.Point(2, 142)
        Me.PANEL_FECHAS.Name = "PANEL_FECHAS"
        Me.PANEL_FECHAS.Size = New System.Drawing.Size(479, 32)
        Me.PANEL_FECHAS.TabIndex = 40
        '
        'RadioGroupFECHA
        '
        Me.RadioGroupFECHA.Location = New System.Drawing.Point(3, 4)
        Me.RadioGroupFECHA.Name = "RadioGroupFECHA"
        Me.RadioGroupFECHA.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Alta"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Vencimiento")})
        Me.RadioGroupFECHA.Size = New System.Drawing.Size(183, 22)
        Me.RadioGroupFECHA.TabIndex = 33
        '
        'txtHasta
        '
        Me.txtHasta.EditValue = Nothing
        Me.txtHasta.EnterMoveNextControl = True
        Me.txtHasta.Location = New System.Drawing.Point(372, 6)
        Me.txtHasta.Name = "txtHasta"
        Me.txtHasta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHasta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtHasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtHasta.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtHasta.Size = New System.Drawing.Size(94, 20)
        Me.txtHasta.TabIndex = 3
        '
        'txtDesde
        '
        Me.txtDesde.EditValue = Nothing
        Me.txtDesde.EnterMoveNextControl = True
        Me.txtDesde.Location = New System.Drawing.Point(238, 6)
        Me.txtDesde.Name = "txtDesde"
        Me.txtDesde.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDesde.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDesde.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtDesde.Size = New System.Drawing.Size(94, 20)
        Me.txtDesde.TabIndex = 2
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(338, 9)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl6.TabIndex = 32
        Me.LabelControl6.Text = "Hasta"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(202, 9)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl1.TabIndex = 32
        Me.LabelControl1.Text = "Desde"
        '
        'RadioGroupNEGRO
        '
        Me.RadioGroupNEGRO.Location = New System.Drawing.Point(2, 109)
        Me.RadioGroupNEGRO.Name = "RadioGroupNEGRO"
        Me.RadioGroupNEGRO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Comprobantes"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Mov.Internos"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos")})
        Me.RadioGroupNEGRO.Size = New System.Drawing.Size(479, 27)
        Me.RadioGroupNEGRO.TabIndex = 41
        '
        'RPT_SaldosVencidos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 329)
        Me.ControlBox = False
        Me.Controls.Add(Me.RadioGroupNEGRO)
        Me.Controls.Add(Me.txtSaldo)
        Me.Controls.Add(Me.txtFiltro)
        Me.Controls.Add(Me.txtSubtitulo)
        Me.Controls.Add(Me.PANEL_FECHAS)
        Me.Controls.Add(Me.GridLookUpEditVIAJANTES)
        Me.Controls.Add(Me.RadioGroupDETALLE)
        Me.Controls.Add(Me.RadioGroupModo)
        Me.Controls.Add(Me.GridLookUpEditENTIDAD)
        Me.Controls.Add(Me.RadioGroupENTIDAD)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.RadioGroupTIPO)
        Me.Controls.Add(Me.RadioGroupVIAJANTES)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(486, 357)
        Me.MinimumSize = New System.Drawing.Size(486, 357)
        Me.Name = "RPT_SaldosVencidos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filtros Saldos Pendientes"
        CType(Me.RadioGroupTIPO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupENTIDAD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditENTIDAD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupModo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupDETALLE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditVIAJANTES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupVIAJANTES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PANEL_FECHAS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PANEL_FECHAS.ResumeLayout(False)
        Me.PANEL_FECHAS.PerformLayout()
        CType(Me.RadioGroupFECHA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupNEGRO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadioGroupTIPO As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtFiltro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSubtitulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupENTIDAD As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GridLookUpEditENTIDAD As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RadioGroupModo As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents txtSaldo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupDETALLE As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GridLookUpEditVIAJANTES As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RadioGroupVIAJANTES As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents PANEL_FECHAS As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtHasta As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtDesde As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupNEGRO As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGroupFECHA As DevExpress.XtraEditors.RadioGroup
End Class
