<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FiltroComposicionSaldos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FiltroComposicionSaldos))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.RadioGroupDETALLE = New DevExpress.XtraEditors.RadioGroup()
        Me.RadioGroupTIPO = New DevExpress.XtraEditors.RadioGroup()
        Me.RadioGroupENTIDAD = New DevExpress.XtraEditors.RadioGroup()
        Me.txtSaldo = New DevExpress.XtraEditors.LabelControl()
        Me.txtFiltro = New DevExpress.XtraEditors.LabelControl()
        Me.txtSubtitulo = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditENTIDAD = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        Me.RadioGroupVENCIDO = New DevExpress.XtraEditors.RadioGroup()
        Me.txtDesde = New DevExpress.XtraEditors.DateEdit()
        Me.RadioGroupDEBITOSCREDITOS = New DevExpress.XtraEditors.RadioGroup()
        CType(Me.RadioGroupDETALLE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupTIPO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupENTIDAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditENTIDAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupVENCIDO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupDEBITOSCREDITOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadioGroupDETALLE
        '
        Me.RadioGroupDETALLE.Location = New System.Drawing.Point(289, 2)
        Me.RadioGroupDETALLE.Name = "RadioGroupDETALLE"
        Me.RadioGroupDETALLE.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Resumido"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Detallado")})
        Me.RadioGroupDETALLE.Size = New System.Drawing.Size(351, 26)
        Me.RadioGroupDETALLE.TabIndex = 1
        '
        'RadioGroupTIPO
        '
        Me.RadioGroupTIPO.Location = New System.Drawing.Point(1, 2)
        Me.RadioGroupTIPO.Name = "RadioGroupTIPO"
        Me.RadioGroupTIPO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Proveedores"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Clientes"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos", False)})
        Me.RadioGroupTIPO.Size = New System.Drawing.Size(287, 26)
        Me.RadioGroupTIPO.TabIndex = 0
        '
        'RadioGroupENTIDAD
        '
        Me.RadioGroupENTIDAD.Location = New System.Drawing.Point(0, 67)
        Me.RadioGroupENTIDAD.Name = "RadioGroupENTIDAD"
        Me.RadioGroupENTIDAD.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todas las Entidades"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Entidad")})
        Me.RadioGroupENTIDAD.Size = New System.Drawing.Size(640, 70)
        Me.RadioGroupENTIDAD.TabIndex = 3
        '
        'txtSaldo
        '
        Me.txtSaldo.Location = New System.Drawing.Point(157, 238)
        Me.txtSaldo.Name = "txtSaldo"
        Me.txtSaldo.Size = New System.Drawing.Size(40, 13)
        Me.txtSaldo.TabIndex = 37
        Me.txtSaldo.Text = "txtSaldo"
        Me.txtSaldo.Visible = False
        '
        'txtFiltro
        '
        Me.txtFiltro.Location = New System.Drawing.Point(18, 237)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(38, 13)
        Me.txtFiltro.TabIndex = 35
        Me.txtFiltro.Text = "txtFiltro"
        Me.txtFiltro.Visible = False
        '
        'txtSubtitulo
        '
        Me.txtSubtitulo.Location = New System.Drawing.Point(74, 238)
        Me.txtSubtitulo.Name = "txtSubtitulo"
        Me.txtSubtitulo.Size = New System.Drawing.Size(56, 13)
        Me.txtSubtitulo.TabIndex = 36
        Me.txtSubtitulo.Text = "txtSubtitulo"
        Me.txtSubtitulo.Visible = False
        '
        'GridLookUpEditENTIDAD
        '
        Me.GridLookUpEditENTIDAD.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditENTIDAD.EnterMoveNextControl = True
        Me.GridLookUpEditENTIDAD.Location = New System.Drawing.Point(66, 104)
        Me.GridLookUpEditENTIDAD.Name = "GridLookUpEditENTIDAD"
        Me.GridLookUpEditENTIDAD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditENTIDAD.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditENTIDAD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditENTIDAD.Properties.ImmediatePopup = True
        Me.GridLookUpEditENTIDAD.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditENTIDAD.Properties.View = Me.GridView5
        Me.GridLookUpEditENTIDAD.Size = New System.Drawing.Size(402, 20)
        Me.GridLookUpEditENTIDAD.TabIndex = 4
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
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 174)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(647, 40)
        Me.BOTONERA.TabIndex = 5
        '
        'RadioGroupVENCIDO
        '
        Me.RadioGroupVENCIDO.Location = New System.Drawing.Point(1, 32)
        Me.RadioGroupVENCIDO.Name = "RadioGroupVENCIDO"
        Me.RadioGroupVENCIDO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "A Fecha de Vencimiento"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todo lo Pendiente"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "A fecha:")})
        Me.RadioGroupVENCIDO.Size = New System.Drawing.Size(639, 29)
        Me.RadioGroupVENCIDO.TabIndex = 2
        '
        'txtDesde
        '
        Me.txtDesde.EditValue = Nothing
        Me.txtDesde.EnterMoveNextControl = True
        Me.txtDesde.Location = New System.Drawing.Point(505, 36)
        Me.txtDesde.Name = "txtDesde"
        Me.txtDesde.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDesde.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDesde.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtDesde.Size = New System.Drawing.Size(94, 20)
        Me.txtDesde.TabIndex = 38
        '
        'RadioGroupDEBITOSCREDITOS
        '
        Me.RadioGroupDEBITOSCREDITOS.Location = New System.Drawing.Point(1, 143)
        Me.RadioGroupDEBITOSCREDITOS.Name = "RadioGroupDEBITOSCREDITOS"
        Me.RadioGroupDEBITOSCREDITOS.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todos"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Crédito/Débito")})
        Me.RadioGroupDEBITOSCREDITOS.Size = New System.Drawing.Size(639, 26)
        Me.RadioGroupDEBITOSCREDITOS.TabIndex = 39
        '
        'FiltroComposicionSaldos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(647, 214)
        Me.ControlBox = False
        Me.Controls.Add(Me.RadioGroupDEBITOSCREDITOS)
        Me.Controls.Add(Me.txtDesde)
        Me.Controls.Add(Me.RadioGroupVENCIDO)
        Me.Controls.Add(Me.GridLookUpEditENTIDAD)
        Me.Controls.Add(Me.txtSaldo)
        Me.Controls.Add(Me.txtFiltro)
        Me.Controls.Add(Me.txtSubtitulo)
        Me.Controls.Add(Me.RadioGroupENTIDAD)
        Me.Controls.Add(Me.RadioGroupDETALLE)
        Me.Controls.Add(Me.RadioGroupTIPO)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(653, 207)
        Me.Name = "FiltroComposicionSaldos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filtro Composición de Saldos"
        CType(Me.RadioGroupDETALLE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupTIPO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupENTIDAD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditENTIDAD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupVENCIDO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupDEBITOSCREDITOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadioGroupDETALLE As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGroupTIPO As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGroupENTIDAD As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents txtSaldo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFiltro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSubtitulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditENTIDAD As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents RadioGroupVENCIDO As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents txtDesde As DevExpress.XtraEditors.DateEdit
    Friend WithEvents RadioGroupDEBITOSCREDITOS As DevExpress.XtraEditors.RadioGroup
End Class
