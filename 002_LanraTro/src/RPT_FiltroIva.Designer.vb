<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RPT_FiltroIva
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RPT_FiltroIva))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.btnRESET = New DevExpress.XtraEditors.SimpleButton()
        Me.txtSubtitulo = New DevExpress.XtraEditors.LabelControl()
        Me.txtFiltro = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.PANEL_PERIODOS = New DevExpress.XtraEditors.PanelControl()
        Me.txtAñoFiscal = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMesFiscal = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.PANEL_FECHAS = New DevExpress.XtraEditors.PanelControl()
        Me.txtHasta = New DevExpress.XtraEditors.DateEdit()
        Me.txtDesde = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditENTIDAD = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GRUPO = New DevExpress.XtraEditors.RadioGroup()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.PANEL_PERIODOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PANEL_PERIODOS.SuspendLayout()
        CType(Me.txtAñoFiscal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMesFiscal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PANEL_FECHAS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PANEL_FECHAS.SuspendLayout()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditENTIDAD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GRUPO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnRESET
        '
        Me.btnRESET.Image = CType(resources.GetObject("btnRESET.Image"), System.Drawing.Image)
        Me.btnRESET.Location = New System.Drawing.Point(25, 155)
        Me.btnRESET.Name = "btnRESET"
        Me.btnRESET.Size = New System.Drawing.Size(104, 25)
        Me.btnRESET.TabIndex = 6
        Me.btnRESET.Text = "Vaciar Filtros"
        '
        'txtSubtitulo
        '
        Me.txtSubtitulo.Location = New System.Drawing.Point(331, 155)
        Me.txtSubtitulo.Name = "txtSubtitulo"
        Me.txtSubtitulo.Size = New System.Drawing.Size(56, 13)
        Me.txtSubtitulo.TabIndex = 13
        Me.txtSubtitulo.Text = "txtSubtitulo"
        Me.txtSubtitulo.Visible = False
        '
        'txtFiltro
        '
        Me.txtFiltro.Location = New System.Drawing.Point(237, 155)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(38, 13)
        Me.txtFiltro.TabIndex = 12
        Me.txtFiltro.Text = "txtFiltro"
        Me.txtFiltro.Visible = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.PANEL_PERIODOS)
        Me.GroupControl1.Controls.Add(Me.PANEL_FECHAS)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditENTIDAD)
        Me.GroupControl1.Location = New System.Drawing.Point(161, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(413, 137)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Filtros Disponibles"
        '
        'PANEL_PERIODOS
        '
        Me.PANEL_PERIODOS.Controls.Add(Me.txtAñoFiscal)
        Me.PANEL_PERIODOS.Controls.Add(Me.LabelControl4)
        Me.PANEL_PERIODOS.Controls.Add(Me.txtMesFiscal)
        Me.PANEL_PERIODOS.Controls.Add(Me.LabelControl2)
        Me.PANEL_PERIODOS.Location = New System.Drawing.Point(105, 89)
        Me.PANEL_PERIODOS.Name = "PANEL_PERIODOS"
        Me.PANEL_PERIODOS.Size = New System.Drawing.Size(294, 43)
        Me.PANEL_PERIODOS.TabIndex = 26
        '
        'txtAñoFiscal
        '
        Me.txtAñoFiscal.EditValue = "2012"
        Me.txtAñoFiscal.Location = New System.Drawing.Point(195, 13)
        Me.txtAñoFiscal.Name = "txtAñoFiscal"
        Me.txtAñoFiscal.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtAñoFiscal.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtAñoFiscal.Properties.Appearance.Options.UseBackColor = True
        Me.txtAñoFiscal.Properties.Appearance.Options.UseForeColor = True
        Me.txtAñoFiscal.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAñoFiscal.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAñoFiscal.Properties.Mask.EditMask = "n0"
        Me.txtAñoFiscal.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtAñoFiscal.Size = New System.Drawing.Size(48, 20)
        Me.txtAñoFiscal.TabIndex = 5
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(141, 16)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl4.TabIndex = 30
        Me.LabelControl4.Text = "Año Fiscal"
        '
        'txtMesFiscal
        '
        Me.txtMesFiscal.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtMesFiscal.Location = New System.Drawing.Point(87, 13)
        Me.txtMesFiscal.Name = "txtMesFiscal"
        Me.txtMesFiscal.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtMesFiscal.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtMesFiscal.Properties.Appearance.Options.UseBackColor = True
        Me.txtMesFiscal.Properties.Appearance.Options.UseForeColor = True
        Me.txtMesFiscal.Properties.Appearance.Options.UseTextOptions = True
        Me.txtMesFiscal.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtMesFiscal.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtMesFiscal.Properties.IsFloatValue = False
        Me.txtMesFiscal.Properties.Mask.EditMask = "N00"
        Me.txtMesFiscal.Properties.MaxValue = New Decimal(New Integer() {12, 0, 0, 0})
        Me.txtMesFiscal.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtMesFiscal.Size = New System.Drawing.Size(48, 20)
        Me.txtMesFiscal.TabIndex = 4
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 16)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl2.TabIndex = 28
        Me.LabelControl2.Text = "Período Fiscal"
        '
        'PANEL_FECHAS
        '
        Me.PANEL_FECHAS.Controls.Add(Me.txtHasta)
        Me.PANEL_FECHAS.Controls.Add(Me.txtDesde)
        Me.PANEL_FECHAS.Controls.Add(Me.LabelControl6)
        Me.PANEL_FECHAS.Controls.Add(Me.LabelControl1)
        Me.PANEL_FECHAS.Enabled = False
        Me.PANEL_FECHAS.Location = New System.Drawing.Point(105, 51)
        Me.PANEL_FECHAS.Name = "PANEL_FECHAS"
        Me.PANEL_FECHAS.Size = New System.Drawing.Size(294, 32)
        Me.PANEL_FECHAS.TabIndex = 2
        '
        'txtHasta
        '
        Me.txtHasta.EditValue = Nothing
        Me.txtHasta.EnterMoveNextControl = True
        Me.txtHasta.Location = New System.Drawing.Point(195, 7)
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
        Me.txtDesde.Location = New System.Drawing.Point(41, 6)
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
        Me.LabelControl6.Location = New System.Drawing.Point(161, 9)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl6.TabIndex = 32
        Me.LabelControl6.Text = "Hasta"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 9)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl1.TabIndex = 32
        Me.LabelControl1.Text = "Desde"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(14, 25)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl5.TabIndex = 25
        Me.LabelControl5.Text = "Entidad"
        Me.LabelControl5.Visible = False
        '
        'GridLookUpEditENTIDAD
        '
        Me.GridLookUpEditENTIDAD.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditENTIDAD.Enabled = False
        Me.GridLookUpEditENTIDAD.EnterMoveNextControl = True
        Me.GridLookUpEditENTIDAD.Location = New System.Drawing.Point(105, 25)
        Me.GridLookUpEditENTIDAD.Name = "GridLookUpEditENTIDAD"
        Me.GridLookUpEditENTIDAD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditENTIDAD.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditENTIDAD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditENTIDAD.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditENTIDAD.Properties.View = Me.GridView5
        Me.GridLookUpEditENTIDAD.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditENTIDAD.TabIndex = 1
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
        'GRUPO
        '
        Me.GRUPO.Enabled = False
        Me.GRUPO.Location = New System.Drawing.Point(12, 12)
        Me.GRUPO.Name = "GRUPO"
        Me.GRUPO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Por Rango de Fechas"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Por Período")})
        Me.GRUPO.Size = New System.Drawing.Size(143, 137)
        Me.GRUPO.TabIndex = 0
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 187)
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
        Me.BOTONERA.Size = New System.Drawing.Size(581, 40)
        Me.BOTONERA.TabIndex = 87
        '
        'RPT_FiltroIva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(581, 227)
        Me.ControlBox = False
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.GRUPO)
        Me.Controls.Add(Me.btnRESET)
        Me.Controls.Add(Me.txtSubtitulo)
        Me.Controls.Add(Me.txtFiltro)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(587, 255)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(587, 255)
        Me.Name = "RPT_FiltroIva"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Realice el filtro necesario de visualización"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.PANEL_PERIODOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PANEL_PERIODOS.ResumeLayout(False)
        Me.PANEL_PERIODOS.PerformLayout()
        CType(Me.txtAñoFiscal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMesFiscal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PANEL_FECHAS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PANEL_FECHAS.ResumeLayout(False)
        Me.PANEL_FECHAS.PerformLayout()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditENTIDAD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GRUPO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnRESET As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtSubtitulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFiltro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PANEL_FECHAS As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtHasta As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtDesde As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditENTIDAD As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GRUPO As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents PANEL_PERIODOS As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMesFiscal As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAñoFiscal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
