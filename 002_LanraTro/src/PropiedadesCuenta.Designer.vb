<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PropiedadesCuenta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PropiedadesCuenta))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.txtCodigo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtNombre = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditCUENTAS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.txtMemo = New DevExpress.XtraEditors.MemoEdit
        Me.chkRecibeMov = New DevExpress.XtraEditors.CheckEdit
        Me.chkEsMonetaria = New DevExpress.XtraEditors.CheckEdit
        Me.chkDetallaCtaCte = New DevExpress.XtraEditors.CheckEdit
        Me.chkDetallaRef = New DevExpress.XtraEditors.CheckEdit
        Me.chkSistFinanzas = New DevExpress.XtraEditors.CheckEdit
        Me.GridLookUpEditTC = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridLookUpEditMONEDAS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodigo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNombre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCUENTAS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRecibeMov.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEsMonetaria.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDetallaCtaCte.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDetallaRef.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSistFinanzas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditTC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditMONEDAS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 259)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.LightYellow
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        SerializableAppearanceObject1.Image = CType(resources.GetObject("SerializableAppearanceObject1.Image"), System.Drawing.Image)
        SerializableAppearanceObject1.Options.UseImage = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Volver", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.SkinName = "McSkin"
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(498, 38)
        Me.BOTONERA.TabIndex = 27
        '
        'txtCodigo
        '
        Me.txtCodigo.EditValue = "99999999"
        Me.txtCodigo.EnterMoveNextControl = True
        Me.txtCodigo.Location = New System.Drawing.Point(68, 11)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCodigo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCodigo.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodigo.Properties.Appearance.Options.UseFont = True
        Me.txtCodigo.Properties.Appearance.Options.UseForeColor = True
        Me.txtCodigo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCodigo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCodigo.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCodigo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtCodigo.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCodigo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCodigo.Properties.MaxLength = 8
        Me.txtCodigo.Size = New System.Drawing.Size(104, 20)
        Me.txtCodigo.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(14, 14)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl3.TabIndex = 29
        Me.LabelControl3.Text = "Código"
        '
        'txtNombre
        '
        Me.txtNombre.EnterMoveNextControl = True
        Me.txtNombre.Location = New System.Drawing.Point(68, 37)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNombre.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtNombre.Properties.Appearance.Options.UseBackColor = True
        Me.txtNombre.Properties.Appearance.Options.UseForeColor = True
        Me.txtNombre.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtNombre.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtNombre.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtNombre.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtNombre.Properties.MaxLength = 50
        Me.txtNombre.Size = New System.Drawing.Size(418, 20)
        Me.txtNombre.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(14, 40)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl1.TabIndex = 29
        Me.LabelControl1.Text = "Nombre"
        '
        'GridLookUpEditCUENTAS
        '
        Me.GridLookUpEditCUENTAS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCUENTAS.EnterMoveNextControl = True
        Me.GridLookUpEditCUENTAS.Location = New System.Drawing.Point(68, 63)
        Me.GridLookUpEditCUENTAS.Name = "GridLookUpEditCUENTAS"
        Me.GridLookUpEditCUENTAS.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridLookUpEditCUENTAS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCUENTAS.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditCUENTAS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCUENTAS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditCUENTAS.Properties.PopupFormSize = New System.Drawing.Size(418, 150)
        Me.GridLookUpEditCUENTAS.Properties.View = Me.GridView4
        Me.GridLookUpEditCUENTAS.Size = New System.Drawing.Size(418, 20)
        Me.GridLookUpEditCUENTAS.TabIndex = 2
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(14, 66)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl14.TabIndex = 31
        Me.LabelControl14.Text = "Suma en"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(14, 92)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl9.TabIndex = 33
        Me.LabelControl9.Text = "Memo"
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(68, 89)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(274, 93)
        Me.txtMemo.TabIndex = 3
        '
        'chkRecibeMov
        '
        Me.chkRecibeMov.Location = New System.Drawing.Point(348, 90)
        Me.chkRecibeMov.Name = "chkRecibeMov"
        Me.chkRecibeMov.Properties.Caption = "Recibe movimientos"
        Me.chkRecibeMov.Size = New System.Drawing.Size(122, 19)
        Me.chkRecibeMov.TabIndex = 4
        '
        'chkEsMonetaria
        '
        Me.chkEsMonetaria.Location = New System.Drawing.Point(348, 115)
        Me.chkEsMonetaria.Name = "chkEsMonetaria"
        Me.chkEsMonetaria.Properties.Caption = "Es monetaria"
        Me.chkEsMonetaria.Size = New System.Drawing.Size(94, 19)
        Me.chkEsMonetaria.TabIndex = 5
        '
        'chkDetallaCtaCte
        '
        Me.chkDetallaCtaCte.Location = New System.Drawing.Point(348, 138)
        Me.chkDetallaCtaCte.Name = "chkDetallaCtaCte"
        Me.chkDetallaCtaCte.Properties.Caption = "Detalla Cuenta Corriente"
        Me.chkDetallaCtaCte.Size = New System.Drawing.Size(146, 19)
        Me.chkDetallaCtaCte.TabIndex = 6
        '
        'chkDetallaRef
        '
        Me.chkDetallaRef.Location = New System.Drawing.Point(348, 163)
        Me.chkDetallaRef.Name = "chkDetallaRef"
        Me.chkDetallaRef.Properties.Caption = "Detalla Referencias"
        Me.chkDetallaRef.Size = New System.Drawing.Size(122, 19)
        Me.chkDetallaRef.TabIndex = 7
        '
        'chkSistFinanzas
        '
        Me.chkSistFinanzas.Location = New System.Drawing.Point(66, 203)
        Me.chkSistFinanzas.Name = "chkSistFinanzas"
        Me.chkSistFinanzas.Properties.Caption = "Sistema de Finanzas"
        Me.chkSistFinanzas.Size = New System.Drawing.Size(128, 19)
        Me.chkSistFinanzas.TabIndex = 8
        '
        'GridLookUpEditTC
        '
        Me.GridLookUpEditTC.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditTC.EnterMoveNextControl = True
        Me.GridLookUpEditTC.Location = New System.Drawing.Point(200, 203)
        Me.GridLookUpEditTC.Name = "GridLookUpEditTC"
        Me.GridLookUpEditTC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditTC.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditTC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditTC.Properties.PopupFormSize = New System.Drawing.Size(286, 150)
        Me.GridLookUpEditTC.Properties.View = Me.GridView1
        Me.GridLookUpEditTC.Size = New System.Drawing.Size(286, 20)
        Me.GridLookUpEditTC.TabIndex = 9
        Me.GridLookUpEditTC.Visible = False
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridLookUpEditMONEDAS
        '
        Me.GridLookUpEditMONEDAS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditMONEDAS.EnterMoveNextControl = True
        Me.GridLookUpEditMONEDAS.Location = New System.Drawing.Point(200, 228)
        Me.GridLookUpEditMONEDAS.Name = "GridLookUpEditMONEDAS"
        Me.GridLookUpEditMONEDAS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditMONEDAS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditMONEDAS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditMONEDAS.Properties.PopupFormSize = New System.Drawing.Size(286, 150)
        Me.GridLookUpEditMONEDAS.Properties.View = Me.GridView2
        Me.GridLookUpEditMONEDAS.Size = New System.Drawing.Size(286, 20)
        Me.GridLookUpEditMONEDAS.TabIndex = 10
        Me.GridLookUpEditMONEDAS.Visible = False
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'PropiedadesCuenta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(498, 297)
        Me.Controls.Add(Me.chkSistFinanzas)
        Me.Controls.Add(Me.chkDetallaRef)
        Me.Controls.Add(Me.chkDetallaCtaCte)
        Me.Controls.Add(Me.chkEsMonetaria)
        Me.Controls.Add(Me.chkRecibeMov)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.txtMemo)
        Me.Controls.Add(Me.GridLookUpEditMONEDAS)
        Me.Controls.Add(Me.GridLookUpEditTC)
        Me.Controls.Add(Me.GridLookUpEditCUENTAS)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(504, 329)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(504, 325)
        Me.Name = "PropiedadesCuenta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Plan de Cuentas - Propiedades de la Cuenta"
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodigo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNombre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCUENTAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRecibeMov.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEsMonetaria.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDetallaCtaCte.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDetallaRef.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSistFinanzas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditTC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditMONEDAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtCodigo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNombre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditCUENTAS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMemo As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents chkRecibeMov As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkEsMonetaria As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDetallaCtaCte As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDetallaRef As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSistFinanzas As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridLookUpEditTC As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLookUpEditMONEDAS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
End Class
