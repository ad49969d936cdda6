<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DatosAdicionales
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatosAdicionales))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtNroSiniestro = New DevExpress.XtraEditors.TextEdit()
        Me.txtNroPoliza = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtNroCarpeta = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditAGENCIAS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtEntregadoA = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditLocalidades = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTelefonos = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtRemitos = New DevExpress.XtraEditors.MemoEdit()
        Me.GridLookUpEditPERITOS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GroupControlVEHICULO = New DevExpress.XtraEditors.GroupControl()
        Me.lblDetalleVehiculos = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditVEHICULOS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControlDATOS = New DevExpress.XtraEditors.PanelControl()
        Me.txtKMS = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.txtNroSiniestro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroPoliza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroCarpeta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditAGENCIAS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEntregadoA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditLocalidades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelefonos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemitos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditPERITOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlVEHICULO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlVEHICULO.SuspendLayout()
        CType(Me.GridLookUpEditVEHICULOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlDATOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlDATOS.SuspendLayout()
        CType(Me.txtKMS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(10, 15)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(0, 13)
        Me.LabelControl2.TabIndex = 36
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(6, 101)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl14.TabIndex = 49
        Me.LabelControl14.Text = "Nro.Siniestro"
        '
        'txtNroSiniestro
        '
        Me.txtNroSiniestro.EditValue = ""
        Me.txtNroSiniestro.EnterMoveNextControl = True
        Me.txtNroSiniestro.Location = New System.Drawing.Point(74, 98)
        Me.txtNroSiniestro.Name = "txtNroSiniestro"
        Me.txtNroSiniestro.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtNroSiniestro.Properties.Appearance.Options.UseForeColor = True
        Me.txtNroSiniestro.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNroSiniestro.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtNroSiniestro.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtNroSiniestro.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtNroSiniestro.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtNroSiniestro.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtNroSiniestro.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNroSiniestro.Properties.MaxLength = 20
        Me.txtNroSiniestro.Size = New System.Drawing.Size(331, 20)
        Me.txtNroSiniestro.TabIndex = 2
        '
        'txtNroPoliza
        '
        Me.txtNroPoliza.EditValue = ""
        Me.txtNroPoliza.EnterMoveNextControl = True
        Me.txtNroPoliza.Location = New System.Drawing.Point(74, 124)
        Me.txtNroPoliza.Name = "txtNroPoliza"
        Me.txtNroPoliza.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtNroPoliza.Properties.Appearance.Options.UseForeColor = True
        Me.txtNroPoliza.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNroPoliza.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtNroPoliza.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtNroPoliza.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtNroPoliza.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtNroPoliza.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtNroPoliza.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNroPoliza.Properties.MaxLength = 30
        Me.txtNroPoliza.Size = New System.Drawing.Size(331, 20)
        Me.txtNroPoliza.TabIndex = 3
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(6, 127)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl4.TabIndex = 49
        Me.LabelControl4.Text = "Nro.Poliza"
        '
        'txtNroCarpeta
        '
        Me.txtNroCarpeta.EditValue = ""
        Me.txtNroCarpeta.EnterMoveNextControl = True
        Me.txtNroCarpeta.Location = New System.Drawing.Point(74, 150)
        Me.txtNroCarpeta.Name = "txtNroCarpeta"
        Me.txtNroCarpeta.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtNroCarpeta.Properties.Appearance.Options.UseForeColor = True
        Me.txtNroCarpeta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNroCarpeta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtNroCarpeta.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtNroCarpeta.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtNroCarpeta.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtNroCarpeta.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtNroCarpeta.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNroCarpeta.Properties.MaxLength = 30
        Me.txtNroCarpeta.Size = New System.Drawing.Size(331, 20)
        Me.txtNroCarpeta.TabIndex = 4
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(6, 153)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl6.TabIndex = 49
        Me.LabelControl6.Text = "Nro.Carpeta"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(6, 179)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl7.TabIndex = 49
        Me.LabelControl7.Text = "Perito"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 205)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl8.TabIndex = 36
        Me.LabelControl8.Text = "Agencia"
        '
        'GridLookUpEditAGENCIAS
        '
        Me.GridLookUpEditAGENCIAS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditAGENCIAS.EnterMoveNextControl = True
        Me.GridLookUpEditAGENCIAS.Location = New System.Drawing.Point(74, 202)
        Me.GridLookUpEditAGENCIAS.Name = "GridLookUpEditAGENCIAS"
        Me.GridLookUpEditAGENCIAS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditAGENCIAS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditAGENCIAS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditAGENCIAS.Properties.PopupFormSize = New System.Drawing.Size(245, 150)
        Me.GridLookUpEditAGENCIAS.Properties.View = Me.GridView3
        Me.GridLookUpEditAGENCIAS.Size = New System.Drawing.Size(331, 20)
        Me.GridLookUpEditAGENCIAS.TabIndex = 6
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'txtEntregadoA
        '
        Me.txtEntregadoA.EditValue = ""
        Me.txtEntregadoA.EnterMoveNextControl = True
        Me.txtEntregadoA.Location = New System.Drawing.Point(74, 228)
        Me.txtEntregadoA.Name = "txtEntregadoA"
        Me.txtEntregadoA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtEntregadoA.Properties.Appearance.Options.UseForeColor = True
        Me.txtEntregadoA.Properties.Appearance.Options.UseTextOptions = True
        Me.txtEntregadoA.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtEntregadoA.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtEntregadoA.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtEntregadoA.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtEntregadoA.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtEntregadoA.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEntregadoA.Properties.MaxLength = 30
        Me.txtEntregadoA.Size = New System.Drawing.Size(331, 20)
        Me.txtEntregadoA.TabIndex = 7
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(6, 231)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl9.TabIndex = 49
        Me.LabelControl9.Text = "Entregado A"
        '
        'GridLookUpEditLocalidades
        '
        Me.GridLookUpEditLocalidades.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditLocalidades.EnterMoveNextControl = True
        Me.GridLookUpEditLocalidades.Location = New System.Drawing.Point(74, 254)
        Me.GridLookUpEditLocalidades.Name = "GridLookUpEditLocalidades"
        Me.GridLookUpEditLocalidades.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditLocalidades.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditLocalidades.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditLocalidades.Properties.PopupFormSize = New System.Drawing.Size(400, 150)
        Me.GridLookUpEditLocalidades.Properties.View = Me.GridView4
        Me.GridLookUpEditLocalidades.Size = New System.Drawing.Size(331, 20)
        Me.GridLookUpEditLocalidades.TabIndex = 8
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsCustomization.AllowColumnMoving = False
        Me.GridView4.OptionsCustomization.AllowFilter = False
        Me.GridView4.OptionsCustomization.AllowGroup = False
        Me.GridView4.OptionsFilter.AllowFilterEditor = False
        Me.GridView4.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView4.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(5, 257)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl10.TabIndex = 49
        Me.LabelControl10.Text = "Lugar Entrega"
        '
        'txtTelefonos
        '
        Me.txtTelefonos.EditValue = ""
        Me.txtTelefonos.EnterMoveNextControl = True
        Me.txtTelefonos.Location = New System.Drawing.Point(74, 280)
        Me.txtTelefonos.Name = "txtTelefonos"
        Me.txtTelefonos.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTelefonos.Properties.Appearance.Options.UseForeColor = True
        Me.txtTelefonos.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTelefonos.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtTelefonos.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtTelefonos.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtTelefonos.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtTelefonos.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTelefonos.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelefonos.Properties.MaxLength = 30
        Me.txtTelefonos.Size = New System.Drawing.Size(331, 20)
        Me.txtTelefonos.TabIndex = 9
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(3, 283)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl11.TabIndex = 49
        Me.LabelControl11.Text = "Teléfono/s"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(3, 309)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl12.TabIndex = 49
        Me.LabelControl12.Text = "Remito/s"
        '
        'txtRemitos
        '
        Me.txtRemitos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtRemitos.Location = New System.Drawing.Point(74, 306)
        Me.txtRemitos.Name = "txtRemitos"
        Me.txtRemitos.Size = New System.Drawing.Size(331, 56)
        Me.txtRemitos.TabIndex = 10
        '
        'GridLookUpEditPERITOS
        '
        Me.GridLookUpEditPERITOS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditPERITOS.EnterMoveNextControl = True
        Me.GridLookUpEditPERITOS.Location = New System.Drawing.Point(74, 176)
        Me.GridLookUpEditPERITOS.Name = "GridLookUpEditPERITOS"
        Me.GridLookUpEditPERITOS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditPERITOS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditPERITOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditPERITOS.Properties.PopupFormSize = New System.Drawing.Size(245, 150)
        Me.GridLookUpEditPERITOS.Properties.View = Me.GridView5
        Me.GridLookUpEditPERITOS.Size = New System.Drawing.Size(331, 20)
        Me.GridLookUpEditPERITOS.TabIndex = 5
        '
        'GridView5
        '
        Me.GridView5.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'GroupControlVEHICULO
        '
        Me.GroupControlVEHICULO.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControlVEHICULO.Appearance.Options.UseBackColor = True
        Me.GroupControlVEHICULO.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControlVEHICULO.Controls.Add(Me.lblDetalleVehiculos)
        Me.GroupControlVEHICULO.Location = New System.Drawing.Point(74, 35)
        Me.GroupControlVEHICULO.Name = "GroupControlVEHICULO"
        Me.GroupControlVEHICULO.ShowCaption = False
        Me.GroupControlVEHICULO.Size = New System.Drawing.Size(331, 30)
        Me.GroupControlVEHICULO.TabIndex = 78
        Me.GroupControlVEHICULO.Text = "GroupControl1"
        Me.GroupControlVEHICULO.UseDisabledStatePainter = False
        '
        'lblDetalleVehiculos
        '
        Me.lblDetalleVehiculos.Location = New System.Drawing.Point(5, 0)
        Me.lblDetalleVehiculos.Name = "lblDetalleVehiculos"
        Me.lblDetalleVehiculos.Size = New System.Drawing.Size(12, 13)
        Me.lblDetalleVehiculos.TabIndex = 27
        Me.lblDetalleVehiculos.Text = "..."
        '
        'GridLookUpEditVEHICULOS
        '
        Me.GridLookUpEditVEHICULOS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditVEHICULOS.EnterMoveNextControl = True
        Me.GridLookUpEditVEHICULOS.Location = New System.Drawing.Point(74, 9)
        Me.GridLookUpEditVEHICULOS.Name = "GridLookUpEditVEHICULOS"
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseTextOptions = True
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridLookUpEditVEHICULOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditVEHICULOS.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditVEHICULOS.Properties.View = Me.GridView2
        Me.GridLookUpEditVEHICULOS.Size = New System.Drawing.Size(132, 20)
        Me.GridLookUpEditVEHICULOS.TabIndex = 0
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsCustomization.AllowColumnMoving = False
        Me.GridView2.OptionsCustomization.AllowFilter = False
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(5, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl1.TabIndex = 77
        Me.LabelControl1.Text = "Vehículo"
        '
        'PanelControlDATOS
        '
        Me.PanelControlDATOS.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControlDATOS.Controls.Add(Me.txtKMS)
        Me.PanelControlDATOS.Controls.Add(Me.LabelControl32)
        Me.PanelControlDATOS.Controls.Add(Me.LabelControl1)
        Me.PanelControlDATOS.Controls.Add(Me.txtRemitos)
        Me.PanelControlDATOS.Controls.Add(Me.GroupControlVEHICULO)
        Me.PanelControlDATOS.Controls.Add(Me.GridLookUpEditLocalidades)
        Me.PanelControlDATOS.Controls.Add(Me.GridLookUpEditVEHICULOS)
        Me.PanelControlDATOS.Controls.Add(Me.txtNroSiniestro)
        Me.PanelControlDATOS.Controls.Add(Me.LabelControl10)
        Me.PanelControlDATOS.Controls.Add(Me.LabelControl8)
        Me.PanelControlDATOS.Controls.Add(Me.LabelControl12)
        Me.PanelControlDATOS.Controls.Add(Me.GridLookUpEditAGENCIAS)
        Me.PanelControlDATOS.Controls.Add(Me.LabelControl9)
        Me.PanelControlDATOS.Controls.Add(Me.GridLookUpEditPERITOS)
        Me.PanelControlDATOS.Controls.Add(Me.LabelControl11)
        Me.PanelControlDATOS.Controls.Add(Me.txtNroPoliza)
        Me.PanelControlDATOS.Controls.Add(Me.LabelControl7)
        Me.PanelControlDATOS.Controls.Add(Me.txtNroCarpeta)
        Me.PanelControlDATOS.Controls.Add(Me.LabelControl6)
        Me.PanelControlDATOS.Controls.Add(Me.txtTelefonos)
        Me.PanelControlDATOS.Controls.Add(Me.LabelControl4)
        Me.PanelControlDATOS.Controls.Add(Me.txtEntregadoA)
        Me.PanelControlDATOS.Controls.Add(Me.LabelControl14)
        Me.PanelControlDATOS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControlDATOS.Location = New System.Drawing.Point(0, 0)
        Me.PanelControlDATOS.Name = "PanelControlDATOS"
        Me.PanelControlDATOS.Size = New System.Drawing.Size(419, 367)
        Me.PanelControlDATOS.TabIndex = 0
        '
        'txtKMS
        '
        Me.txtKMS.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtKMS.Location = New System.Drawing.Point(74, 72)
        Me.txtKMS.Name = "txtKMS"
        Me.txtKMS.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtKMS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtKMS.Properties.Appearance.Options.UseBackColor = True
        Me.txtKMS.Properties.Appearance.Options.UseForeColor = True
        Me.txtKMS.Properties.Appearance.Options.UseTextOptions = True
        Me.txtKMS.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtKMS.Properties.DisplayFormat.FormatString = "n0"
        Me.txtKMS.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtKMS.Properties.Mask.EditMask = "n0"
        Me.txtKMS.Properties.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtKMS.Size = New System.Drawing.Size(76, 20)
        Me.txtKMS.TabIndex = 1
        '
        'LabelControl32
        '
        Me.LabelControl32.Location = New System.Drawing.Point(5, 75)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl32.TabIndex = 80
        Me.LabelControl32.Text = "Kms."
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 367)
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
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(419, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'DatosAdicionales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(419, 407)
        Me.Controls.Add(Me.PanelControlDATOS)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(425, 435)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(425, 435)
        Me.Name = "DatosAdicionales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datos Adicionales Comprobante"
        CType(Me.txtNroSiniestro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroPoliza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroCarpeta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditAGENCIAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEntregadoA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditLocalidades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelefonos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemitos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditPERITOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlVEHICULO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlVEHICULO.ResumeLayout(False)
        Me.GroupControlVEHICULO.PerformLayout()
        CType(Me.GridLookUpEditVEHICULOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlDATOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlDATOS.ResumeLayout(False)
        Me.PanelControlDATOS.PerformLayout()
        CType(Me.txtKMS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroSiniestro As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNroPoliza As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroCarpeta As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditAGENCIAS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtEntregadoA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditLocalidades As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTelefonos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRemitos As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents GridLookUpEditPERITOS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GroupControlVEHICULO As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblDetalleVehiculos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditVEHICULOS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControlDATOS As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtKMS As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
