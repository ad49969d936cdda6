<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EnviarEmail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EnviarEmail))
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GridLookUpEditSEGUROS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridLookUpEditCLIENTES = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtEmailOtros2 = New DevExpress.XtraEditors.TextEdit
        Me.txtEmailOtros = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.CheckEditSeguro = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEditOtros = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEditCliente = New DevExpress.XtraEditors.CheckEdit
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.txtMensaje = New DevExpress.XtraEditors.MemoEdit
        Me.txtAsunto = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridLookUpEditSEGUROS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCLIENTES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailOtros2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailOtros.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditSeguro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditOtros.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtMensaje.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAsunto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditSEGUROS)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditCLIENTES)
        Me.GroupControl1.Controls.Add(Me.txtEmailOtros2)
        Me.GroupControl1.Controls.Add(Me.txtEmailOtros)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.CheckEditSeguro)
        Me.GroupControl1.Controls.Add(Me.CheckEditOtros)
        Me.GroupControl1.Controls.Add(Me.CheckEditCliente)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(508, 137)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Seleccione el los destinatario/s"
        '
        'GridLookUpEditSEGUROS
        '
        Me.GridLookUpEditSEGUROS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditSEGUROS.EnterMoveNextControl = True
        Me.GridLookUpEditSEGUROS.Location = New System.Drawing.Point(85, 59)
        Me.GridLookUpEditSEGUROS.Name = "GridLookUpEditSEGUROS"
        Me.GridLookUpEditSEGUROS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditSEGUROS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditSEGUROS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditSEGUROS.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditSEGUROS.Properties.View = Me.GridView1
        Me.GridLookUpEditSEGUROS.Size = New System.Drawing.Size(406, 20)
        Me.GridLookUpEditSEGUROS.TabIndex = 3
        Me.GridLookUpEditSEGUROS.Visible = False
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
        'GridLookUpEditCLIENTES
        '
        Me.GridLookUpEditCLIENTES.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCLIENTES.EnterMoveNextControl = True
        Me.GridLookUpEditCLIENTES.Location = New System.Drawing.Point(85, 34)
        Me.GridLookUpEditCLIENTES.Name = "GridLookUpEditCLIENTES"
        Me.GridLookUpEditCLIENTES.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCLIENTES.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCLIENTES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditCLIENTES.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditCLIENTES.Properties.View = Me.GridView5
        Me.GridLookUpEditCLIENTES.Size = New System.Drawing.Size(406, 20)
        Me.GridLookUpEditCLIENTES.TabIndex = 1
        Me.GridLookUpEditCLIENTES.Visible = False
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
        'txtEmailOtros2
        '
        Me.txtEmailOtros2.EnterMoveNextControl = True
        Me.txtEmailOtros2.Location = New System.Drawing.Point(85, 110)
        Me.txtEmailOtros2.Name = "txtEmailOtros2"
        Me.txtEmailOtros2.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtEmailOtros2.Properties.Appearance.Options.UseForeColor = True
        Me.txtEmailOtros2.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtEmailOtros2.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtEmailOtros2.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtEmailOtros2.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtEmailOtros2.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmailOtros2.Properties.Mask.EditMask = "[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}"
        Me.txtEmailOtros2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtEmailOtros2.Size = New System.Drawing.Size(406, 20)
        Me.txtEmailOtros2.TabIndex = 6
        Me.txtEmailOtros2.Visible = False
        '
        'txtEmailOtros
        '
        Me.txtEmailOtros.EnterMoveNextControl = True
        Me.txtEmailOtros.Location = New System.Drawing.Point(85, 84)
        Me.txtEmailOtros.Name = "txtEmailOtros"
        Me.txtEmailOtros.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtEmailOtros.Properties.Appearance.Options.UseForeColor = True
        Me.txtEmailOtros.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtEmailOtros.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtEmailOtros.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtEmailOtros.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtEmailOtros.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmailOtros.Properties.Mask.EditMask = "[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}"
        Me.txtEmailOtros.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtEmailOtros.Size = New System.Drawing.Size(406, 20)
        Me.txtEmailOtros.TabIndex = 5
        Me.txtEmailOtros.Visible = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(39, 86)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl3.TabIndex = 35
        Me.LabelControl3.Text = "Otros"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(39, 62)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl2.TabIndex = 35
        Me.LabelControl2.Text = "Seguro"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(39, 37)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl1.TabIndex = 35
        Me.LabelControl1.Text = "Cliente"
        '
        'CheckEditSeguro
        '
        Me.CheckEditSeguro.Location = New System.Drawing.Point(12, 59)
        Me.CheckEditSeguro.Name = "CheckEditSeguro"
        Me.CheckEditSeguro.Properties.Caption = "CheckEdit3"
        Me.CheckEditSeguro.Size = New System.Drawing.Size(21, 19)
        Me.CheckEditSeguro.TabIndex = 2
        '
        'CheckEditOtros
        '
        Me.CheckEditOtros.Location = New System.Drawing.Point(12, 84)
        Me.CheckEditOtros.Name = "CheckEditOtros"
        Me.CheckEditOtros.Properties.Caption = "CheckEdit2"
        Me.CheckEditOtros.Size = New System.Drawing.Size(21, 19)
        Me.CheckEditOtros.TabIndex = 4
        '
        'CheckEditCliente
        '
        Me.CheckEditCliente.Location = New System.Drawing.Point(12, 34)
        Me.CheckEditCliente.Name = "CheckEditCliente"
        Me.CheckEditCliente.Properties.Caption = "CheckEdit1"
        Me.CheckEditCliente.Size = New System.Drawing.Size(21, 19)
        Me.CheckEditCliente.TabIndex = 0
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.txtMensaje)
        Me.GroupControl2.Controls.Add(Me.txtAsunto)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Location = New System.Drawing.Point(0, 143)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(508, 131)
        Me.GroupControl2.TabIndex = 7
        Me.GroupControl2.Text = "Complete los datos de envío"
        '
        'txtMensaje
        '
        Me.txtMensaje.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMensaje.Location = New System.Drawing.Point(85, 58)
        Me.txtMensaje.Name = "txtMensaje"
        Me.txtMensaje.Size = New System.Drawing.Size(406, 68)
        Me.txtMensaje.TabIndex = 9
        '
        'txtAsunto
        '
        Me.txtAsunto.EnterMoveNextControl = True
        Me.txtAsunto.Location = New System.Drawing.Point(85, 32)
        Me.txtAsunto.Name = "txtAsunto"
        Me.txtAsunto.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtAsunto.Properties.Appearance.Options.UseForeColor = True
        Me.txtAsunto.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtAsunto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtAsunto.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtAsunto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtAsunto.Properties.MaxLength = 50
        Me.txtAsunto.Size = New System.Drawing.Size(406, 20)
        Me.txtAsunto.TabIndex = 8
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(12, 60)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl5.TabIndex = 35
        Me.LabelControl5.Text = "Mensaje"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(12, 35)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl4.TabIndex = 35
        Me.LabelControl4.Text = "Asunto"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 274)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject5.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject5.Image = CType(resources.GetObject("SerializableAppearanceObject1.Image"), System.Drawing.Image)
        SerializableAppearanceObject5.Options.UseForeColor = True
        SerializableAppearanceObject5.Options.UseImage = True
        SerializableAppearanceObject6.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject6.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Enviar Email y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(508, 40)
        Me.BOTONERA.TabIndex = 85
        '
        'EnviarEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(508, 314)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(514, 342)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(514, 342)
        Me.Name = "EnviarEmail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enviar Email"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GridLookUpEditSEGUROS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCLIENTES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailOtros2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailOtros.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditSeguro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditOtros.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtMensaje.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAsunto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CheckEditSeguro As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEditOtros As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEditCliente As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAsunto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMensaje As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtEmailOtros As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridLookUpEditSEGUROS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLookUpEditCLIENTES As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtEmailOtros2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
