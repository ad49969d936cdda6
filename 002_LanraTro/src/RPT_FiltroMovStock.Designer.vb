<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RPT_FiltroMovStock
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RPT_FiltroMovStock))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.txtSubtitulo = New DevExpress.XtraEditors.LabelControl()
        Me.txtFiltro = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.btnRESET = New DevExpress.XtraEditors.SimpleButton()
        Me.RadioGroupNIVEL = New DevExpress.XtraEditors.RadioGroup()
        Me.RadioGroupDETALLE = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditARTICULOS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridLookUpEditDEPOSITOS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PANEL_FECHAS = New DevExpress.XtraEditors.PanelControl()
        Me.txtHasta = New DevExpress.XtraEditors.DateEdit()
        Me.txtDesde = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.RadioGroupNIVEL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupDETALLE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditARTICULOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditDEPOSITOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PANEL_FECHAS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PANEL_FECHAS.SuspendLayout()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSubtitulo
        '
        Me.txtSubtitulo.Location = New System.Drawing.Point(357, 5)
        Me.txtSubtitulo.Name = "txtSubtitulo"
        Me.txtSubtitulo.Size = New System.Drawing.Size(56, 13)
        Me.txtSubtitulo.TabIndex = 17
        Me.txtSubtitulo.Text = "txtSubtitulo"
        Me.txtSubtitulo.Visible = False
        '
        'txtFiltro
        '
        Me.txtFiltro.Location = New System.Drawing.Point(311, 5)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(38, 13)
        Me.txtFiltro.TabIndex = 16
        Me.txtFiltro.Text = "txtFiltro"
        Me.txtFiltro.Visible = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.btnRESET)
        Me.GroupControl1.Controls.Add(Me.RadioGroupNIVEL)
        Me.GroupControl1.Controls.Add(Me.RadioGroupDETALLE)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditARTICULOS)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditDEPOSITOS)
        Me.GroupControl1.Controls.Add(Me.PANEL_FECHAS)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(433, 182)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Filtros Disponibles"
        '
        'btnRESET
        '
        Me.btnRESET.Location = New System.Drawing.Point(348, 150)
        Me.btnRESET.Name = "btnRESET"
        Me.btnRESET.Size = New System.Drawing.Size(75, 23)
        Me.btnRESET.TabIndex = 7
        Me.btnRESET.Text = "Vaciar Filtros"
        '
        'RadioGroupNIVEL
        '
        Me.RadioGroupNIVEL.Location = New System.Drawing.Point(78, 147)
        Me.RadioGroupNIVEL.Name = "RadioGroupNIVEL"
        Me.RadioGroupNIVEL.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Resumido"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Detallado")})
        Me.RadioGroupNIVEL.Size = New System.Drawing.Size(160, 26)
        Me.RadioGroupNIVEL.TabIndex = 37
        '
        'RadioGroupDETALLE
        '
        Me.RadioGroupDETALLE.Location = New System.Drawing.Point(78, 115)
        Me.RadioGroupDETALLE.Name = "RadioGroupDETALLE"
        Me.RadioGroupDETALLE.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Artículo"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Depósito")})
        Me.RadioGroupDETALLE.Size = New System.Drawing.Size(160, 26)
        Me.RadioGroupDETALLE.TabIndex = 36
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(10, 120)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl3.TabIndex = 27
        Me.LabelControl3.Text = "Detallado por"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(10, 92)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl2.TabIndex = 27
        Me.LabelControl2.Text = "Artículo"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(10, 66)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl5.TabIndex = 27
        Me.LabelControl5.Text = "Depósito"
        '
        'GridLookUpEditARTICULOS
        '
        Me.GridLookUpEditARTICULOS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditARTICULOS.EnterMoveNextControl = True
        Me.GridLookUpEditARTICULOS.Location = New System.Drawing.Point(78, 89)
        Me.GridLookUpEditARTICULOS.Name = "GridLookUpEditARTICULOS"
        Me.GridLookUpEditARTICULOS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditARTICULOS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditARTICULOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditARTICULOS.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditARTICULOS.Properties.View = Me.GridView1
        Me.GridLookUpEditARTICULOS.Size = New System.Drawing.Size(350, 20)
        Me.GridLookUpEditARTICULOS.TabIndex = 4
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
        'GridLookUpEditDEPOSITOS
        '
        Me.GridLookUpEditDEPOSITOS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditDEPOSITOS.EnterMoveNextControl = True
        Me.GridLookUpEditDEPOSITOS.Location = New System.Drawing.Point(78, 63)
        Me.GridLookUpEditDEPOSITOS.Name = "GridLookUpEditDEPOSITOS"
        Me.GridLookUpEditDEPOSITOS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditDEPOSITOS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditDEPOSITOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditDEPOSITOS.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditDEPOSITOS.Properties.View = Me.GridView5
        Me.GridLookUpEditDEPOSITOS.Size = New System.Drawing.Size(350, 20)
        Me.GridLookUpEditDEPOSITOS.TabIndex = 3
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
        'PANEL_FECHAS
        '
        Me.PANEL_FECHAS.Controls.Add(Me.txtHasta)
        Me.PANEL_FECHAS.Controls.Add(Me.txtSubtitulo)
        Me.PANEL_FECHAS.Controls.Add(Me.txtFiltro)
        Me.PANEL_FECHAS.Controls.Add(Me.txtDesde)
        Me.PANEL_FECHAS.Controls.Add(Me.LabelControl6)
        Me.PANEL_FECHAS.Controls.Add(Me.LabelControl1)
        Me.PANEL_FECHAS.Location = New System.Drawing.Point(10, 25)
        Me.PANEL_FECHAS.Name = "PANEL_FECHAS"
        Me.PANEL_FECHAS.Size = New System.Drawing.Size(418, 32)
        Me.PANEL_FECHAS.TabIndex = 2
        '
        'txtHasta
        '
        Me.txtHasta.EditValue = Nothing
        Me.txtHasta.EnterMoveNextControl = True
        Me.txtHasta.Location = New System.Drawing.Point(195, 7)
        Me.txtHasta.Name = "txtHasta"
        Me.txtHasta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHasta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtHasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtHasta.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtHasta.Size = New System.Drawing.Size(94, 20)
        Me.txtHasta.TabIndex = 2
        '
        'txtDesde
        '
        Me.txtDesde.EditValue = Nothing
        Me.txtDesde.EnterMoveNextControl = True
        Me.txtDesde.Location = New System.Drawing.Point(41, 6)
        Me.txtDesde.Name = "txtDesde"
        Me.txtDesde.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDesde.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDesde.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtDesde.Size = New System.Drawing.Size(94, 20)
        Me.txtDesde.TabIndex = 1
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
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 211)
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
        Me.BOTONERA.Size = New System.Drawing.Size(457, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'RPT_FiltroMovStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(457, 251)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(463, 279)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(463, 279)
        Me.Name = "RPT_FiltroMovStock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ingrese los parámetros de la visualización"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.RadioGroupNIVEL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupDETALLE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditARTICULOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditDEPOSITOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PANEL_FECHAS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PANEL_FECHAS.ResumeLayout(False)
        Me.PANEL_FECHAS.PerformLayout()
        CType(Me.txtHasta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtSubtitulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFiltro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditDEPOSITOS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PANEL_FECHAS As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtHasta As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtDesde As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditARTICULOS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnRESET As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RadioGroupDETALLE As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupNIVEL As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
