<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EnviarEmailComprobante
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EnviarEmailComprobante))
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.txtEmailCliente = New DevExpress.XtraEditors.TextEdit
        Me.CheckEditCliente = New DevExpress.XtraEditors.CheckEdit
        Me.txtContactosCliente = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GridLookUpEditCLIENTES = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lblCliente2 = New DevExpress.XtraEditors.LabelControl
        Me.lblcntcliente = New DevExpress.XtraEditors.LabelControl
        Me.txtEmailOtros2 = New DevExpress.XtraEditors.TextEdit
        Me.txtEmailOtros = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.txtMensaje = New DevExpress.XtraEditors.MemoEdit
        Me.txtAsunto = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.btnAdjuntarArchivos = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.ListViewArchivos = New System.Windows.Forms.ListView
        Me.ImageListMENU16x16 = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.btnBorrarLista = New DevExpress.XtraEditors.SimpleButton
        Me.btnAbrirArchivos = New DevExpress.XtraEditors.SimpleButton
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtEmailCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactosCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCLIENTES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailOtros2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailOtros.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtMensaje.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAsunto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.SuspendLayout()
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 349)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Enviar Emails y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(796, 40)
        Me.BOTONERA.TabIndex = 7
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.txtEmailCliente)
        Me.GroupControl1.Controls.Add(Me.CheckEditCliente)
        Me.GroupControl1.Controls.Add(Me.txtContactosCliente)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditCLIENTES)
        Me.GroupControl1.Controls.Add(Me.lblCliente2)
        Me.GroupControl1.Controls.Add(Me.lblcntcliente)
        Me.GroupControl1.Controls.Add(Me.txtEmailOtros2)
        Me.GroupControl1.Controls.Add(Me.txtEmailOtros)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(5, 173)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(512, 171)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Seleccione el los destinatario/s"
        '
        'txtEmailCliente
        '
        Me.txtEmailCliente.EnterMoveNextControl = True
        Me.txtEmailCliente.Location = New System.Drawing.Point(183, 59)
        Me.txtEmailCliente.Name = "txtEmailCliente"
        Me.txtEmailCliente.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtEmailCliente.Properties.Appearance.Options.UseForeColor = True
        Me.txtEmailCliente.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtEmailCliente.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtEmailCliente.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtEmailCliente.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtEmailCliente.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmailCliente.Properties.Mask.EditMask = "[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}"
        Me.txtEmailCliente.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtEmailCliente.Size = New System.Drawing.Size(308, 20)
        Me.txtEmailCliente.TabIndex = 41
        Me.txtEmailCliente.Visible = False
        '
        'CheckEditCliente
        '
        Me.CheckEditCliente.Location = New System.Drawing.Point(10, 34)
        Me.CheckEditCliente.Name = "CheckEditCliente"
        Me.CheckEditCliente.Properties.Caption = "CheckEdit1"
        Me.CheckEditCliente.Size = New System.Drawing.Size(21, 19)
        Me.CheckEditCliente.TabIndex = 40
        '
        'txtContactosCliente
        '
        Me.txtContactosCliente.EditValue = ""
        Me.txtContactosCliente.Location = New System.Drawing.Point(183, 85)
        Me.txtContactosCliente.Name = "txtContactosCliente"
        Me.txtContactosCliente.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtContactosCliente.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtContactosCliente.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtContactosCliente.Properties.Items.AddRange(New Object() {"Ninguno"})
        Me.txtContactosCliente.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtContactosCliente.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtContactosCliente.Size = New System.Drawing.Size(308, 20)
        Me.txtContactosCliente.TabIndex = 39
        Me.txtContactosCliente.Visible = False
        '
        'GridLookUpEditCLIENTES
        '
        Me.GridLookUpEditCLIENTES.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCLIENTES.EnterMoveNextControl = True
        Me.GridLookUpEditCLIENTES.Location = New System.Drawing.Point(183, 33)
        Me.GridLookUpEditCLIENTES.Name = "GridLookUpEditCLIENTES"
        Me.GridLookUpEditCLIENTES.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCLIENTES.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCLIENTES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GridLookUpEditCLIENTES.Properties.PopupFormSize = New System.Drawing.Size(320, 300)
        Me.GridLookUpEditCLIENTES.Properties.View = Me.GridView5
        Me.GridLookUpEditCLIENTES.Size = New System.Drawing.Size(308, 20)
        Me.GridLookUpEditCLIENTES.TabIndex = 37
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
        'lblCliente2
        '
        Me.lblCliente2.Location = New System.Drawing.Point(75, 62)
        Me.lblCliente2.Name = "lblCliente2"
        Me.lblCliente2.Size = New System.Drawing.Size(60, 13)
        Me.lblCliente2.TabIndex = 38
        Me.lblCliente2.Text = "Email Cliente"
        Me.lblCliente2.Visible = False
        '
        'lblcntcliente
        '
        Me.lblcntcliente.Location = New System.Drawing.Point(75, 88)
        Me.lblcntcliente.Name = "lblcntcliente"
        Me.lblcntcliente.Size = New System.Drawing.Size(102, 13)
        Me.lblcntcliente.TabIndex = 38
        Me.lblcntcliente.Text = "Contactos del Cliente"
        Me.lblcntcliente.Visible = False
        '
        'txtEmailOtros2
        '
        Me.txtEmailOtros2.EnterMoveNextControl = True
        Me.txtEmailOtros2.Location = New System.Drawing.Point(183, 137)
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
        Me.txtEmailOtros2.Size = New System.Drawing.Size(308, 20)
        Me.txtEmailOtros2.TabIndex = 4
        '
        'txtEmailOtros
        '
        Me.txtEmailOtros.EnterMoveNextControl = True
        Me.txtEmailOtros.Location = New System.Drawing.Point(183, 111)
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
        Me.txtEmailOtros.Size = New System.Drawing.Size(308, 20)
        Me.txtEmailOtros.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Location = New System.Drawing.Point(75, 140)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(14, 13)
        Me.LabelControl2.TabIndex = 35
        Me.LabelControl2.Text = "CC"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Location = New System.Drawing.Point(75, 114)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl3.TabIndex = 35
        Me.LabelControl3.Text = "Otros"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(37, 36)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl1.TabIndex = 35
        Me.LabelControl1.Text = "Cliente"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.txtMensaje)
        Me.GroupControl2.Controls.Add(Me.txtAsunto)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Location = New System.Drawing.Point(5, 3)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(512, 164)
        Me.GroupControl2.TabIndex = 5
        Me.GroupControl2.Text = "Complete los datos de envío"
        '
        'txtMensaje
        '
        Me.txtMensaje.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMensaje.Location = New System.Drawing.Point(85, 58)
        Me.txtMensaje.Name = "txtMensaje"
        Me.txtMensaje.Size = New System.Drawing.Size(410, 101)
        Me.txtMensaje.TabIndex = 6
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
        Me.txtAsunto.Size = New System.Drawing.Size(410, 20)
        Me.txtAsunto.TabIndex = 5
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
        'btnAdjuntarArchivos
        '
        Me.btnAdjuntarArchivos.Image = CType(resources.GetObject("btnAdjuntarArchivos.Image"), System.Drawing.Image)
        Me.btnAdjuntarArchivos.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnAdjuntarArchivos.Location = New System.Drawing.Point(564, 3)
        Me.btnAdjuntarArchivos.Name = "btnAdjuntarArchivos"
        Me.btnAdjuntarArchivos.Size = New System.Drawing.Size(35, 22)
        Me.btnAdjuntarArchivos.TabIndex = 88
        Me.btnAdjuntarArchivos.ToolTipTitle = "Pasar Importes"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.ListViewArchivos)
        Me.GroupControl4.Location = New System.Drawing.Point(521, 31)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(275, 313)
        Me.GroupControl4.TabIndex = 89
        Me.GroupControl4.Text = "Adjuntos Seleccionados"
        '
        'ListViewArchivos
        '
        Me.ListViewArchivos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListViewArchivos.Location = New System.Drawing.Point(2, 22)
        Me.ListViewArchivos.Name = "ListViewArchivos"
        Me.ListViewArchivos.Size = New System.Drawing.Size(271, 289)
        Me.ListViewArchivos.TabIndex = 0
        Me.ListViewArchivos.UseCompatibleStateImageBehavior = False
        Me.ListViewArchivos.View = System.Windows.Forms.View.List
        '
        'ImageListMENU16x16
        '
        Me.ImageListMENU16x16.ImageStream = CType(resources.GetObject("ImageListMENU16x16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMENU16x16.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMENU16x16.Images.SetKeyName(0, "attachment blue16.png")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Multiselect = True
        '
        'btnBorrarLista
        '
        Me.btnBorrarLista.Image = CType(resources.GetObject("btnBorrarLista.Image"), System.Drawing.Image)
        Me.btnBorrarLista.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnBorrarLista.Location = New System.Drawing.Point(605, 3)
        Me.btnBorrarLista.Name = "btnBorrarLista"
        Me.btnBorrarLista.Size = New System.Drawing.Size(35, 22)
        Me.btnBorrarLista.TabIndex = 90
        Me.btnBorrarLista.ToolTipTitle = "Pasar Importes"
        '
        'btnAbrirArchivos
        '
        Me.btnAbrirArchivos.Image = CType(resources.GetObject("btnAbrirArchivos.Image"), System.Drawing.Image)
        Me.btnAbrirArchivos.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnAbrirArchivos.Location = New System.Drawing.Point(523, 3)
        Me.btnAbrirArchivos.Name = "btnAbrirArchivos"
        Me.btnAbrirArchivos.Size = New System.Drawing.Size(37, 22)
        Me.btnAbrirArchivos.TabIndex = 91
        Me.btnAbrirArchivos.ToolTipTitle = "Pasar Importes"
        '
        'EnviarEmailComprobante
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(796, 389)
        Me.Controls.Add(Me.btnAbrirArchivos)
        Me.Controls.Add(Me.btnBorrarLista)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.btnAdjuntarArchivos)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(802, 417)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(802, 417)
        Me.Name = "EnviarEmailComprobante"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enviar Comprobante a Destinatario"
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtEmailCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactosCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCLIENTES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailOtros2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailOtros.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtMensaje.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAsunto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtEmailOtros2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEmailOtros As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtMensaje As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtAsunto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAdjuntarArchivos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnBorrarLista As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImageListMENU16x16 As System.Windows.Forms.ImageList
    Friend WithEvents txtContactosCliente As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GridLookUpEditCLIENTES As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblcntcliente As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEditCliente As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCliente2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmailCliente As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ListViewArchivos As System.Windows.Forms.ListView
    Friend WithEvents btnAbrirArchivos As DevExpress.XtraEditors.SimpleButton
End Class
