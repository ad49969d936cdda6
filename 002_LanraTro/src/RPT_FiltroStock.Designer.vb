<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RPT_FiltroStock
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RPT_FiltroStock))
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.GridLookUpEditMARCAS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.RepositoryItemImageComboBoxACTIVO = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.imageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.btnRESET = New DevExpress.XtraEditors.SimpleButton
        Me.RadioGroupStock = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditSR = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridLookUpEditMODELOS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridLookUpEditRUBROS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtFiltro = New DevExpress.XtraEditors.LabelControl
        Me.txtSubtitulo = New DevExpress.XtraEditors.LabelControl
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.GridLookUpEditMARCAS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemImageComboBoxACTIVO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.RadioGroupStock.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditSR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditMODELOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditRUBROS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridLookUpEditMARCAS
        '
        Me.GridLookUpEditMARCAS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditMARCAS.EnterMoveNextControl = True
        Me.GridLookUpEditMARCAS.Location = New System.Drawing.Point(100, 89)
        Me.GridLookUpEditMARCAS.Name = "GridLookUpEditMARCAS"
        Me.GridLookUpEditMARCAS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditMARCAS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditMARCAS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditMARCAS.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditMARCAS.Properties.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemImageComboBoxACTIVO})
        Me.GridLookUpEditMARCAS.Properties.View = Me.GridView1
        Me.GridLookUpEditMARCAS.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditMARCAS.TabIndex = 3
        '
        'RepositoryItemImageComboBoxACTIVO
        '
        Me.RepositoryItemImageComboBoxACTIVO.AutoHeight = False
        Me.RepositoryItemImageComboBoxACTIVO.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemImageComboBoxACTIVO.Name = "RepositoryItemImageComboBoxACTIVO"
        Me.RepositoryItemImageComboBoxACTIVO.SmallImages = Me.imageList3
        '
        'imageList3
        '
        Me.imageList3.ImageStream = CType(resources.GetObject("imageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList3.TransparentColor = System.Drawing.Color.Magenta
        Me.imageList3.Images.SetKeyName(0, "")
        Me.imageList3.Images.SetKeyName(1, "FlagVerde.png")
        Me.imageList3.Images.SetKeyName(2, "FlagAzul.png")
        Me.imageList3.Images.SetKeyName(3, "FlagVacia.png")
        Me.imageList3.Images.SetKeyName(4, "hand-like.png")
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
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
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.btnRESET)
        Me.GroupControl1.Controls.Add(Me.RadioGroupStock)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditSR)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditMODELOS)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditRUBROS)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditMARCAS)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(413, 209)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Filtros Disponibles"
        '
        'btnRESET
        '
        Me.btnRESET.Location = New System.Drawing.Point(319, 173)
        Me.btnRESET.Name = "btnRESET"
        Me.btnRESET.Size = New System.Drawing.Size(75, 23)
        Me.btnRESET.TabIndex = 8
        Me.btnRESET.Text = "Vaciar Filtros"
        '
        'RadioGroupStock
        '
        Me.RadioGroupStock.Enabled = False
        Me.RadioGroupStock.Location = New System.Drawing.Point(100, 141)
        Me.RadioGroupStock.Name = "RadioGroupStock"
        Me.RadioGroupStock.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "por Punto de Pedido"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "por Stock Mínimo")})
        Me.RadioGroupStock.Size = New System.Drawing.Size(294, 26)
        Me.RadioGroupStock.TabIndex = 26
        Me.RadioGroupStock.Visible = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(14, 65)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl3.TabIndex = 25
        Me.LabelControl3.Text = "Subrubro Artículo"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(14, 118)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl2.TabIndex = 25
        Me.LabelControl2.Text = "Modelo Artículo"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(14, 39)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl5.TabIndex = 25
        Me.LabelControl5.Text = "Rubro Artículo"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(14, 92)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl1.TabIndex = 25
        Me.LabelControl1.Text = "Marca Artículo"
        '
        'GridLookUpEditSR
        '
        Me.GridLookUpEditSR.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditSR.EnterMoveNextControl = True
        Me.GridLookUpEditSR.Location = New System.Drawing.Point(100, 62)
        Me.GridLookUpEditSR.Name = "GridLookUpEditSR"
        Me.GridLookUpEditSR.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditSR.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditSR.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditSR.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditSR.Properties.View = Me.GridView3
        Me.GridLookUpEditSR.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditSR.TabIndex = 2
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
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
        'GridLookUpEditMODELOS
        '
        Me.GridLookUpEditMODELOS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditMODELOS.EnterMoveNextControl = True
        Me.GridLookUpEditMODELOS.Location = New System.Drawing.Point(100, 115)
        Me.GridLookUpEditMODELOS.Name = "GridLookUpEditMODELOS"
        Me.GridLookUpEditMODELOS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditMODELOS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditMODELOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditMODELOS.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditMODELOS.Properties.View = Me.GridView2
        Me.GridLookUpEditMODELOS.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditMODELOS.TabIndex = 4
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsCustomization.AllowColumnMoving = False
        Me.GridView2.OptionsCustomization.AllowFilter = False
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsFilter.AllowFilterEditor = False
        Me.GridView2.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView2.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'GridLookUpEditRUBROS
        '
        Me.GridLookUpEditRUBROS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditRUBROS.EnterMoveNextControl = True
        Me.GridLookUpEditRUBROS.Location = New System.Drawing.Point(100, 36)
        Me.GridLookUpEditRUBROS.Name = "GridLookUpEditRUBROS"
        Me.GridLookUpEditRUBROS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditRUBROS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditRUBROS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditRUBROS.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditRUBROS.Properties.View = Me.GridView5
        Me.GridLookUpEditRUBROS.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditRUBROS.TabIndex = 1
        '
        'GridView5
        '
        Me.GridView5.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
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
        'txtFiltro
        '
        Me.txtFiltro.Location = New System.Drawing.Point(316, 3)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(38, 13)
        Me.txtFiltro.TabIndex = 5
        Me.txtFiltro.Text = "txtFiltro"
        Me.txtFiltro.Visible = False
        '
        'txtSubtitulo
        '
        Me.txtSubtitulo.Location = New System.Drawing.Point(364, 3)
        Me.txtSubtitulo.Name = "txtSubtitulo"
        Me.txtSubtitulo.Size = New System.Drawing.Size(56, 13)
        Me.txtSubtitulo.TabIndex = 7
        Me.txtSubtitulo.Text = "txtSubtitulo"
        Me.txtSubtitulo.Visible = False
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 229)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject4.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject4.Image = CType(resources.GetObject("SerializableAppearanceObject1.Image"), System.Drawing.Image)
        SerializableAppearanceObject4.Options.UseForeColor = True
        SerializableAppearanceObject4.Options.UseImage = True
        SerializableAppearanceObject3.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject3.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(438, 40)
        Me.BOTONERA.TabIndex = 87
        '
        'RPT_FiltroStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(438, 269)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.txtSubtitulo)
        Me.Controls.Add(Me.txtFiltro)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(444, 297)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(444, 297)
        Me.Name = "RPT_FiltroStock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Realice el filtro necesario de visualización"
        CType(Me.GridLookUpEditMARCAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemImageComboBoxACTIVO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.RadioGroupStock.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditSR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditMODELOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditRUBROS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridLookUpEditMARCAS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemImageComboBoxACTIVO As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Private WithEvents imageList3 As System.Windows.Forms.ImageList
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditMODELOS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLookUpEditSR As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtFiltro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSubtitulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRESET As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditRUBROS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RadioGroupStock As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
