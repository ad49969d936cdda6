<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbmUsuarios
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
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtUsuario = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAlias = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtClave = New System.Windows.Forms.TextBox()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditPERFILES = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditCATEGORIAS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditSUCURSALES = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CheckEditSUSPENDIDO = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEditBAJA = New DevExpress.XtraEditors.CheckEdit()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.txtUsuario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAlias.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditPERFILES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCATEGORIAS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditSUCURSALES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditSUSPENDIDO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditBAJA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl1.TabIndex = 20
        Me.LabelControl1.Text = "Usuario"
        '
        'txtUsuario
        '
        Me.txtUsuario.EnterMoveNextControl = True
        Me.txtUsuario.Location = New System.Drawing.Point(117, 12)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Properties.MaxLength = 255
        Me.txtUsuario.Size = New System.Drawing.Size(294, 20)
        Me.txtUsuario.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 41)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl2.TabIndex = 21
        Me.LabelControl2.Text = "Alias"
        '
        'txtAlias
        '
        Me.txtAlias.EnterMoveNextControl = True
        Me.txtAlias.Location = New System.Drawing.Point(117, 38)
        Me.txtAlias.Name = "txtAlias"
        Me.txtAlias.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAlias.Properties.MaxLength = 255
        Me.txtAlias.Size = New System.Drawing.Size(144, 20)
        Me.txtAlias.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(12, 67)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl3.TabIndex = 22
        Me.LabelControl3.Text = "Clave"
        '
        'txtClave
        '
        Me.txtClave.Location = New System.Drawing.Point(117, 64)
        Me.txtClave.MaxLength = 100
        Me.txtClave.Name = "txtClave"
        Me.txtClave.Size = New System.Drawing.Size(144, 20)
        Me.txtClave.TabIndex = 2
        Me.txtClave.UseSystemPasswordChar = True
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(12, 93)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl4.TabIndex = 23
        Me.LabelControl4.Text = "Perfil"
        '
        'GridLookUpEditPERFILES
        '
        Me.GridLookUpEditPERFILES.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditPERFILES.EnterMoveNextControl = True
        Me.GridLookUpEditPERFILES.Location = New System.Drawing.Point(117, 90)
        Me.GridLookUpEditPERFILES.Name = "GridLookUpEditPERFILES"
        Me.GridLookUpEditPERFILES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditPERFILES.Properties.PopupFormSize = New System.Drawing.Size(400, 300)
        Me.GridLookUpEditPERFILES.Properties.View = Me.GridView1
        Me.GridLookUpEditPERFILES.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditPERFILES.TabIndex = 3
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(12, 119)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl5.TabIndex = 24
        Me.LabelControl5.Text = "Categoría"
        '
        'GridLookUpEditCATEGORIAS
        '
        Me.GridLookUpEditCATEGORIAS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCATEGORIAS.EnterMoveNextControl = True
        Me.GridLookUpEditCATEGORIAS.Location = New System.Drawing.Point(117, 116)
        Me.GridLookUpEditCATEGORIAS.Name = "GridLookUpEditCATEGORIAS"
        Me.GridLookUpEditCATEGORIAS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditCATEGORIAS.Properties.PopupFormSize = New System.Drawing.Size(400, 300)
        Me.GridLookUpEditCATEGORIAS.Properties.View = Me.GridView2
        Me.GridLookUpEditCATEGORIAS.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditCATEGORIAS.TabIndex = 4
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsCustomization.AllowColumnMoving = False
        Me.GridView2.OptionsCustomization.AllowFilter = False
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(12, 145)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl6.TabIndex = 25
        Me.LabelControl6.Text = "Empresa / Sucursal"
        '
        'GridLookUpEditSUCURSALES
        '
        Me.GridLookUpEditSUCURSALES.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditSUCURSALES.EnterMoveNextControl = True
        Me.GridLookUpEditSUCURSALES.Location = New System.Drawing.Point(117, 142)
        Me.GridLookUpEditSUCURSALES.Name = "GridLookUpEditSUCURSALES"
        Me.GridLookUpEditSUCURSALES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditSUCURSALES.Properties.PopupFormSize = New System.Drawing.Size(400, 300)
        Me.GridLookUpEditSUCURSALES.Properties.View = Me.GridView3
        Me.GridLookUpEditSUCURSALES.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditSUCURSALES.TabIndex = 5
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsCustomization.AllowColumnMoving = False
        Me.GridView3.OptionsCustomization.AllowFilter = False
        Me.GridView3.OptionsCustomization.AllowGroup = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'CheckEditSUSPENDIDO
        '
        Me.CheckEditSUSPENDIDO.Location = New System.Drawing.Point(115, 168)
        Me.CheckEditSUSPENDIDO.Name = "CheckEditSUSPENDIDO"
        Me.CheckEditSUSPENDIDO.Properties.Caption = "Suspendido"
        Me.CheckEditSUSPENDIDO.Size = New System.Drawing.Size(100, 19)
        Me.CheckEditSUSPENDIDO.TabIndex = 6
        '
        'CheckEditBAJA
        '
        Me.CheckEditBAJA.Location = New System.Drawing.Point(235, 168)
        Me.CheckEditBAJA.Name = "CheckEditBAJA"
        Me.CheckEditBAJA.Properties.Caption = "Baja"
        Me.CheckEditBAJA.Size = New System.Drawing.Size(100, 19)
        Me.CheckEditBAJA.TabIndex = 7
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 200)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject1.Options.UseForeColor = True
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject2.Options.UseForeColor = True
        SerializableAppearanceObject3.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject3.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Permisos del Perfil", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(423, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'AbmUsuarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(423, 240)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.CheckEditBAJA)
        Me.Controls.Add(Me.CheckEditSUSPENDIDO)
        Me.Controls.Add(Me.GridLookUpEditSUCURSALES)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.GridLookUpEditCATEGORIAS)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.GridLookUpEditPERFILES)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtClave)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtAlias)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtUsuario)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AbmUsuarios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abm Usuarios"
        CType(Me.txtUsuario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAlias.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditPERFILES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCATEGORIAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditSUCURSALES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditSUSPENDIDO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditBAJA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtUsuario As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAlias As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtClave As System.Windows.Forms.TextBox
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditPERFILES As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditCATEGORIAS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditSUCURSALES As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CheckEditSUSPENDIDO As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEditBAJA As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
