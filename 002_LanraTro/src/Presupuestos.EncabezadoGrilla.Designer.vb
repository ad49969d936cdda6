Partial Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentEncabezadoGrilla()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Presupuestos))
        Me.GridLookUpEditSEGUROS.Properties.View = Me.GridView3
        Me.GridLookUpEditSEGUROS.Size = New System.Drawing.Size(366, 20)
        Me.GridLookUpEditSEGUROS.TabIndex = 1
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsCustomization.AllowColumnMoving = False
        Me.GridView3.OptionsCustomization.AllowFilter = False
        Me.GridView3.OptionsCustomization.AllowGroup = False
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Location = New System.Drawing.Point(6, 122)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl3.TabIndex = 77
        Me.LabelControl3.Text = "C.Seguro"
        '
        'GroupControlVEHICULO
        '
        Me.GroupControlVEHICULO.Appearance.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupControlVEHICULO.Appearance.Options.UseBackColor = True
        Me.GroupControlVEHICULO.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControlVEHICULO.Controls.Add(Me.lblDetalleVehiculos)
        Me.GroupControlVEHICULO.Location = New System.Drawing.Point(75, 171)
        Me.GroupControlVEHICULO.Name = "GroupControlVEHICULO"
        Me.GroupControlVEHICULO.ShowCaption = False
        Me.GroupControlVEHICULO.Size = New System.Drawing.Size(323, 30)
        Me.GroupControlVEHICULO.TabIndex = 75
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
        Me.GridLookUpEditVEHICULOS.Location = New System.Drawing.Point(75, 145)
        Me.GridLookUpEditVEHICULOS.Name = "GridLookUpEditVEHICULOS"
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseTextOptions = True
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridLookUpEditVEHICULOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete), New DevExpress.XtraEditors.Controls.EditorButton(), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.GridLookUpEditVEHICULOS.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditVEHICULOS.Properties.View = Me.GridView2
        Me.GridLookUpEditVEHICULOS.Size = New System.Drawing.Size(156, 20)
        Me.GridLookUpEditVEHICULOS.TabIndex = 2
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
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl32.Location = New System.Drawing.Point(237, 148)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl32.TabIndex = 74
        Me.LabelControl32.Text = "Kms."
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(6, 146)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl1.TabIndex = 74
        Me.LabelControl1.Text = "Vehículo"
        '
        'txtFechaVencimiento
        '
        Me.txtFechaVencimiento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFechaVencimiento.EditValue = Nothing
        Me.txtFechaVencimiento.EnterMoveNextControl = True
        Me.txtFechaVencimiento.Location = New System.Drawing.Point(912, 65)
        Me.txtFechaVencimiento.Name = "txtFechaVencimiento"
        Me.txtFechaVencimiento.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaVencimiento.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaVencimiento.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaVencimiento.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaVencimiento.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaVencimiento.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaVencimiento.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaVencimiento.TabIndex = 7
        '
        'LabelControl5
        '
        Me.LabelControl5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl5.Location = New System.Drawing.Point(850, 68)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl5.TabIndex = 72
        Me.LabelControl5.Text = "Venc.Comp."
        '
        'txtFechaComprobante
        '
        Me.txtFechaComprobante.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFechaComprobante.EditValue = Nothing
        Me.txtFechaComprobante.Enabled = False
        Me.txtFechaComprobante.EnterMoveNextControl = True
        Me.txtFechaComprobante.Location = New System.Drawing.Point(912, 13)
        Me.txtFechaComprobante.Name = "txtFechaComprobante"
        Me.txtFechaComprobante.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaComprobante.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaComprobante.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaComprobante.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaComprobante.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtFechaComprobante.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtFechaComprobante.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaComprobante.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaComprobante.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaComprobante.TabIndex = 2
        '
        'GroupControlENTIDAD
        '
        Me.GroupControlENTIDAD.Appearance.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupControlENTIDAD.Appearance.Options.UseBackColor = True
        Me.GroupControlENTIDAD.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControlENTIDAD.Controls.Add(Me.lblDetalleEntidad)
        Me.GroupControlENTIDAD.Location = New System.Drawing.Point(75, 29)
        Me.GroupControlENTIDAD.Name = "GroupControlENTIDAD"
        Me.GroupControlENTIDAD.ShowCaption = False
        Me.GroupControlENTIDAD.Size = New System.Drawing.Size(323, 78)
        Me.GroupControlENTIDAD.TabIndex = 36
        Me.GroupControlENTIDAD.Text = "GroupControl3"
        Me.GroupControlENTIDAD.UseDisabledStatePainter = False
        '
        'lblDetalleEntidad
        '
        Me.lblDetalleEntidad.Location = New System.Drawing.Point(5, 0)
        Me.lblDetalleEntidad.Name = "lblDetalleEntidad"
        Me.lblDetalleEntidad.Size = New System.Drawing.Size(12, 13)
        Me.lblDetalleEntidad.TabIndex = 27
        Me.lblDetalleEntidad.Text = "..."
        '
        'txtNroTalonario
        '
        Me.txtNroTalonario.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNroTalonario.EditValue = ""
        Me.txtNroTalonario.Enabled = False
        Me.txtNroTalonario.EnterMoveNextControl = True
        Me.txtNroTalonario.Location = New System.Drawing.Point(894, 39)
        Me.txtNroTalonario.Name = "txtNroTalonario"
        Me.txtNroTalonario.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNroTalonario.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroTalonario.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtNroTalonario.Properties.Appearance.Options.UseBackColor = True
        Me.txtNroTalonario.Properties.Appearance.Options.UseFont = True
        Me.txtNroTalonario.Properties.Appearance.Options.UseForeColor = True
        Me.txtNroTalonario.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNroTalonario.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNroTalonario.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtNroTalonario.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtNroTalonario.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNroTalonario.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtNroTalonario.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtNroTalonario.Properties.Mask.EditMask = "\d+"
        Me.txtNroTalonario.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtNroTalonario.Properties.MaxLength = 4
        Me.txtNroTalonario.Size = New System.Drawing.Size(38, 20)
        Me.txtNroTalonario.TabIndex = 5
        '
        'txtNroComprobante
        '
        Me.txtNroComprobante.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNroComprobante.EditValue = ""
        Me.txtNroComprobante.Enabled = False
        Me.txtNroComprobante.EnterMoveNextControl = True
        Me.txtNroComprobante.Location = New System.Drawing.Point(935, 39)
        Me.txtNroComprobante.Name = "txtNroComprobante"
        Me.txtNroComprobante.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNroComprobante.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroComprobante.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtNroComprobante.Properties.Appearance.Options.UseBackColor = True
        Me.txtNroComprobante.Properties.Appearance.Options.UseFont = True
        Me.txtNroComprobante.Properties.Appearance.Options.UseForeColor = True
        Me.txtNroComprobante.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNroComprobante.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNroComprobante.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtNroComprobante.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtNroComprobante.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNroComprobante.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtNroComprobante.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtNroComprobante.Properties.Mask.EditMask = "\d+"
        Me.txtNroComprobante.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtNroComprobante.Properties.MaxLength = 8
        Me.txtNroComprobante.Size = New System.Drawing.Size(71, 20)
        Me.txtNroComprobante.TabIndex = 6
        '
        'GridLookUpEditEntidades
        '
        Me.GridLookUpEditEntidades.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditEntidades.EnterMoveNextControl = True
        Me.GridLookUpEditEntidades.Location = New System.Drawing.Point(75, 3)
        Me.GridLookUpEditEntidades.Name = "GridLookUpEditEntidades"
        Me.GridLookUpEditEntidades.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridLookUpEditEntidades.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditEntidades.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditEntidades.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete), New DevExpress.XtraEditors.Controls.EditorButton(), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.GridLookUpEditEntidades.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditEntidades.Properties.View = Me.GridView1
        Me.GridLookUpEditEntidades.Size = New System.Drawing.Size(366, 20)
        Me.GridLookUpEditEntidades.TabIndex = 0
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'LabelControl22
        '
        Me.LabelControl22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl22.Location = New System.Drawing.Point(799, 42)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl22.TabIndex = 27
        Me.LabelControl22.Text = "PRESUPUESTO X"
        '
        'lblNroSiniestro
        '
        Me.lblNroSiniestro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNroSiniestro.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNroSiniestro.Location = New System.Drawing.Point(578, 146)
        Me.lblNroSiniestro.Name = "lblNroSiniestro"
        Me.lblNroSiniestro.Size = New System.Drawing.Size(72, 13)
        Me.lblNroSiniestro.TabIndex = 27
        Me.lblNroSiniestro.Text = "Nro.Siniestro"
        Me.lblNroSiniestro.Visible = False
        '
        'lblCausa
        '
        Me.lblCausa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCausa.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCausa.Location = New System.Drawing.Point(578, 120)
        Me.lblCausa.Name = "lblCausa"
        Me.lblCausa.Size = New System.Drawing.Size(34, 13)
        Me.lblCausa.TabIndex = 27
        Me.lblCausa.Text = "Causa"
        Me.lblCausa.Visible = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl9.Location = New System.Drawing.Point(879, 16)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl9.TabIndex = 27
        Me.LabelControl9.Text = "Fecha"
        '
        'lblEntidad
        '
        Me.lblEntidad.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEntidad.Location = New System.Drawing.Point(6, 6)
        Me.lblEntidad.Name = "lblEntidad"
        Me.lblEntidad.Size = New System.Drawing.Size(63, 13)
        Me.lblEntidad.TabIndex = 22
        Me.lblEntidad.Text = "Interesado"
        '
        'btnSucesos
        '
        Me.btnSucesos.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSucesos.Appearance.Options.UseBackColor = True
        Me.btnSucesos.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnSucesos.Image = CType(resources.GetObject("btnSucesos.Image"), System.Drawing.Image)
        Me.btnSucesos.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnSucesos.Location = New System.Drawing.Point(12, 159)
        Me.btnSucesos.Name = "btnSucesos"
        Me.btnSucesos.Size = New System.Drawing.Size(117, 22)
        Me.btnSucesos.TabIndex = 43
        Me.btnSucesos.Text = "Sucesos"
        '
        'txtDiasTaltedex
        '
        Me.txtDiasTaltedex.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtDiasTaltedex.EnterMoveNextControl = True
        Me.txtDiasTaltedex.Location = New System.Drawing.Point(6, 97)
        Me.txtDiasTaltedex.Name = "txtDiasTaltedex"
        Me.txtDiasTaltedex.Properties.Appearance.BackColor = System.Drawing.Color.DodgerBlue
        Me.txtDiasTaltedex.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtDiasTaltedex.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtDiasTaltedex.Properties.Appearance.Options.UseBackColor = True
        Me.txtDiasTaltedex.Properties.Appearance.Options.UseFont = True
        Me.txtDiasTaltedex.Properties.Appearance.Options.UseForeColor = True
        Me.txtDiasTaltedex.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDiasTaltedex.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDiasTaltedex.Properties.DisplayFormat.FormatString = "n2"
        Me.txtDiasTaltedex.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtDiasTaltedex.Properties.Mask.EditMask = "n2"
        Me.txtDiasTaltedex.Properties.MaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtDiasTaltedex.Size = New System.Drawing.Size(81, 26)
        Me.txtDiasTaltedex.TabIndex = 10
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl30.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl30.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl30.Location = New System.Drawing.Point(9, 79)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(69, 15)
        Me.LabelControl30.TabIndex = 84
        Me.LabelControl30.Text = "Días Taltedex"
        '
        'txtNroPaños
        '
        Me.txtNroPaños.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtNroPaños.EnterMoveNextControl = True
        Me.txtNroPaños.Location = New System.Drawing.Point(6, 47)
        Me.txtNroPaños.Name = "txtNroPaños"
        Me.txtNroPaños.Properties.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtNroPaños.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroPaños.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtNroPaños.Properties.Appearance.Options.UseBackColor = True
        Me.txtNroPaños.Properties.Appearance.Options.UseFont = True
        Me.txtNroPaños.Properties.Appearance.Options.UseForeColor = True
        Me.txtNroPaños.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNroPaños.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNroPaños.Properties.DisplayFormat.FormatString = "n2"
        Me.txtNroPaños.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtNroPaños.Properties.Mask.EditMask = "n2"
        Me.txtNroPaños.Properties.MaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtNroPaños.Size = New System.Drawing.Size(81, 26)
        Me.txtNroPaños.TabIndex = 9
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl13.Location = New System.Drawing.Point(13, 28)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl13.TabIndex = 80
        Me.LabelControl13.Text = "Nro.Paños"
        '
        'GridControlITEMS
        '
        Me.GridControlITEMS.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridControlITEMS.Location = New System.Drawing.Point(0, 210)
        Me.GridControlITEMS.MainView = Me.GridViewITEMS
        Me.GridControlITEMS.Name = "GridControlITEMS"
        Me.GridControlITEMS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit2, Me.RepositoryItemGridLookUpEditARTICULOS, Me.RepositoryItemCalcEditPUNIT, Me.RepositoryItemCheckEditFUERA, Me.RepositoryItemGridLookUpEditACCIONES})
        Me.GridControlITEMS.Size = New System.Drawing.Size(1022, 207)
        Me.GridControlITEMS.TabIndex = 8
        Me.GridControlITEMS.UseDisabledStatePainter = False
        Me.GridControlITEMS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewITEMS})
        '
        'GridViewITEMS
        '
        Me.GridViewITEMS.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn10, Me.GridColumn1, Me.GridColumnID_ARTICULO, Me.GridColumn9, Me.GridColumn13, Me.GridColumn7, Me.GridColumn5, Me.GridColumn4, Me.GridColumn3, Me.GridColumn2, Me.GridColumn18, Me.GridColumn6, Me.GridColumn8, Me.GridColumn11})
        Me.GridViewITEMS.CustomizationFormBounds = New System.Drawing.Rectangle(708, 489, 216, 178)
        Me.GridViewITEMS.GridControl = Me.GridControlITEMS
        Me.GridViewITEMS.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewITEMS.Name = "GridViewITEMS"
        Me.GridViewITEMS.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewITEMS.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewITEMS.OptionsCustomization.AllowFilter = False
        Me.GridViewITEMS.OptionsCustomization.AllowGroup = False
        Me.GridViewITEMS.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridViewITEMS.OptionsCustomization.AllowSort = False
        Me.GridViewITEMS.OptionsFind.AllowFindPanel = False
        Me.GridViewITEMS.OptionsMenu.EnableFooterMenu = False
        Me.GridViewITEMS.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridViewITEMS.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewITEMS.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewITEMS.OptionsView.ColumnAutoWidth = False
        Me.GridViewITEMS.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewITEMS.OptionsView.ShowGroupPanel = False
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "IdIC"
        Me.GridColumn10.FieldName = "ID_IC"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowShowHide = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "IdCC"
        Me.GridColumn1.FieldName = "ID_CC"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowShowHide = False
        '
        'GridColumnID_ARTICULO
        '
        Me.GridColumnID_ARTICULO.Caption = "Item"
        Me.GridColumnID_ARTICULO.ColumnEdit = Me.RepositoryItemGridLookUpEditARTICULOS
        Me.GridColumnID_ARTICULO.FieldName = "ID_ARTICULO"
        Me.GridColumnID_ARTICULO.Name = "GridColumnID_ARTICULO"
        Me.GridColumnID_ARTICULO.Visible = True
        Me.GridColumnID_ARTICULO.VisibleIndex = 0
        Me.GridColumnID_ARTICULO.Width = 130
        '
        'RepositoryItemGridLookUpEditARTICULOS
        '
        Me.RepositoryItemGridLookUpEditARTICULOS.AutoHeight = False
        Me.RepositoryItemGridLookUpEditARTICULOS.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.RepositoryItemGridLookUpEditARTICULOS.ImmediatePopup = True
        Me.RepositoryItemGridLookUpEditARTICULOS.Name = "RepositoryItemGridLookUpEditARTICULOS"
        Me.RepositoryItemGridLookUpEditARTICULOS.PopupFormMinSize = New System.Drawing.Size(738, 250)
        Me.RepositoryItemGridLookUpEditARTICULOS.PopupFormSize = New System.Drawing.Size(738, 250)
        Me.RepositoryItemGridLookUpEditARTICULOS.View = Me.RepositoryItemGridLookUpEdit1View
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        Me.RepositoryItemGridLookUpEdit1View.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Acción"
        Me.GridColumn9.ColumnEdit = Me.RepositoryItemGridLookUpEditACCIONES
        Me.GridColumn9.FieldName = "ID_ACCION"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.FixedWidth = True
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 1
        Me.GridColumn9.Width = 118
        '
        'RepositoryItemGridLookUpEditACCIONES
        '
        Me.RepositoryItemGridLookUpEditACCIONES.AutoHeight = False
        Me.RepositoryItemGridLookUpEditACCIONES.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.RepositoryItemGridLookUpEditACCIONES.Name = "RepositoryItemGridLookUpEditACCIONES"
        Me.RepositoryItemGridLookUpEditACCIONES.View = Me.GridView8
        '
        'GridView8
        '
        Me.GridView8.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView8.Name = "GridView8"
        Me.GridView8.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView8.OptionsView.ShowGroupPanel = False
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Descripción"
        Me.GridColumn13.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.GridColumn13.FieldName = "DESCRIPCION"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 2
        Me.GridColumn13.Width = 253
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Origen"
        Me.GridColumn7.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.GridColumn7.FieldName = "RUBRO"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.OptionsColumn.AllowFocus = False
        Me.GridColumn7.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn7.OptionsColumn.AllowMove = False
        Me.GridColumn7.OptionsColumn.AllowShowHide = False
        Me.GridColumn7.OptionsColumn.AllowSize = False
        Me.GridColumn7.OptionsColumn.FixedWidth = True
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 3
        Me.GridColumn7.Width = 80
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.Caption = "P.Unit."
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemCalcEditPUNIT
        Me.GridColumn5.FieldName = "PUNIT"
        Me.GridColumn5.MaxWidth = 100
        Me.GridColumn5.MinWidth = 90
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowSize = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
        Me.GridColumn5.Width = 90
        '
        'RepositoryItemCalcEditPUNIT
        '
        Me.RepositoryItemCalcEditPUNIT.AutoHeight = False
        Me.RepositoryItemCalcEditPUNIT.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEditPUNIT.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Multiply)
        Me.RepositoryItemCalcEditPUNIT.DisplayFormat.FormatString = "N2"
        Me.RepositoryItemCalcEditPUNIT.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditPUNIT.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEditPUNIT.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditPUNIT.Mask.EditMask = "N2"
        Me.RepositoryItemCalcEditPUNIT.Name = "RepositoryItemCalcEditPUNIT"
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "Cantidad"
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemCalcEditPUNIT
        Me.GridColumn4.FieldName = "CANTIDAD"
        Me.GridColumn4.MaxWidth = 90
        Me.GridColumn4.MinWidth = 90
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowSize = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 5
        Me.GridColumn4.Width = 90
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "% Iva"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemCalcEditPUNIT
        Me.GridColumn3.FieldName = "PORC_IVA"
        Me.GridColumn3.MaxWidth = 60
        Me.GridColumn3.MinWidth = 60
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowFocus = False
        Me.GridColumn3.OptionsColumn.AllowSize = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 6
        Me.GridColumn3.Width = 60
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Iva"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemCalcEditPUNIT
        Me.GridColumn2.FieldName = "IVA"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowFocus = False
        Me.GridColumn2.OptionsColumn.AllowMove = False
        Me.GridColumn2.OptionsColumn.AllowSize = False
        Me.GridColumn2.Width = 50
        '
        'GridColumn18
        '
        Me.GridColumn18.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn18.AppearanceCell.Options.UseFont = True
        Me.GridColumn18.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn18.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn18.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn18.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn18.Caption = "Total"
        Me.GridColumn18.ColumnEdit = Me.RepositoryItemCalcEditPUNIT
        Me.GridColumn18.FieldName = "TOTAL"
        Me.GridColumn18.MaxWidth = 100
        Me.GridColumn18.MinWidth = 90
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.OptionsColumn.AllowEdit = False
        Me.GridColumn18.OptionsColumn.AllowFocus = False
        Me.GridColumn18.OptionsColumn.AllowMove = False
        Me.GridColumn18.OptionsColumn.AllowSize = False
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 7
        Me.GridColumn18.Width = 90
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "IDph"
        Me.GridColumn6.FieldName = "ID_PH"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowShowHide = False
        '
        'GridColumn8
        '
        Me.GridColumn8.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn8.Caption = "Fuera"
        Me.GridColumn8.ColumnEdit = Me.RepositoryItemCheckEditFUERA
        Me.GridColumn8.FieldName = "FUERA_B"
        Me.GridColumn8.MaxWidth = 40
        Me.GridColumn8.MinWidth = 40
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowSize = False
        Me.GridColumn8.OptionsColumn.FixedWidth = True
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 8
        Me.GridColumn8.Width = 40
        '
        'RepositoryItemCheckEditFUERA
        '
        Me.RepositoryItemCheckEditFUERA.AutoHeight = False
        Me.RepositoryItemCheckEditFUERA.Name = "RepositoryItemCheckEditFUERA"
        Me.RepositoryItemCheckEditFUERA.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'GridColumn11
        '
        Me.GridColumn11.MaxWidth = 40
        Me.GridColumn11.MinWidth = 40
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowEdit = False
        Me.GridColumn11.OptionsColumn.AllowFocus = False
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 9
        Me.GridColumn11.Width = 40
        '
        'PanelControlPIE
        '
        Me.PanelControlPIE.Controls.Add(Me.GroupControlRESPUESTA)
        Me.PanelControlPIE.Controls.Add(Me.BOTONERA)
        Me.PanelControlPIE.Controls.Add(Me.GroupControlPAÑOS)
        Me.PanelControlPIE.Controls.Add(Me.GroupControlACCIONES)
        Me.PanelControlPIE.Controls.Add(Me.GridLookUpEditMONEDAS)
        Me.PanelControlPIE.Controls.Add(Me.LabelControl23)
        Me.PanelControlPIE.Controls.Add(Me.LabelControl21)
        Me.PanelControlPIE.Controls.Add(Me.txtFechaCot)
        Me.PanelControlPIE.Controls.Add(Me.LabelControl14)
        Me.PanelControlPIE.Controls.Add(Me.GroupControlIMPORTES)
        Me.PanelControlPIE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControlPIE.Location = New System.Drawing.Point(0, 417)
        Me.PanelControlPIE.Name = "PanelControlPIE"
        Me.PanelControlPIE.Size = New System.Drawing.Size(1022, 278)
        Me.PanelControlPIE.TabIndex = 32
        Me.PanelControlPIE.UseDisabledStatePainter = False
        '
        'GroupControlRESPUESTA
        '
        Me.GroupControlRESPUESTA.Controls.Add(Me.txtObservaciones)
        Me.GroupControlRESPUESTA.Controls.Add(Me.CONTADOR_RESPUESTA)
        Me.GroupControlRESPUESTA.Location = New System.Drawing.Point(7, 7)
        Me.GroupControlRESPUESTA.Name = "GroupControlRESPUESTA"
        Me.GroupControlRESPUESTA.Size = New System.Drawing.Size(436, 224)
        Me.GroupControlRESPUESTA.TabIndex = 94
        Me.GroupControlRESPUESTA.Text = "Observaciones (escribir de corrido)"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtObservaciones.Location = New System.Drawing.Point(2, 22)
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtObservaciones.Properties.Appearance.Options.UseBackColor = True
        Me.txtObservaciones.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtObservaciones.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtObservaciones.Properties.MaxLength = 4000
        Me.txtObservaciones.Size = New System.Drawing.Size(432, 200)
        Me.txtObservaciones.TabIndex = 90
        Me.txtObservaciones.Visible = False
        '
        'CONTADOR_RESPUESTA
        '
        Me.CONTADOR_RESPUESTA.Location = New System.Drawing.Point(346, 3)
        Me.CONTADOR_RESPUESTA.Name = "CONTADOR_RESPUESTA"
        Me.CONTADOR_RESPUESTA.Size = New System.Drawing.Size(88, 13)
        Me.CONTADOR_RESPUESTA.TabIndex = 51
        Me.CONTADOR_RESPUESTA.Text = "XXXX de 4000 car."
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
    End Sub

End Class
