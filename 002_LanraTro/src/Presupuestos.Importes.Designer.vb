Partial Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentImportes()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Presupuestos))
        '
        'btnGenerarRemito
        '
        Me.btnGenerarRemito.Name = "btnGenerarRemito"
        Me.btnGenerarRemito.Size = New System.Drawing.Size(117, 22)
        Me.btnGenerarRemito.TabIndex = 42
        Me.btnGenerarRemito.Text = "Generar Remito"
        '
        'btnVerFacturas
        '
        Me.btnVerFacturas.Image = CType(resources.GetObject("btnVerFacturas.Image"), System.Drawing.Image)
        Me.btnVerFacturas.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnVerFacturas.Location = New System.Drawing.Point(12, 105)
        Me.btnVerFacturas.Name = "btnVerFacturas"
        Me.btnVerFacturas.Size = New System.Drawing.Size(117, 22)
        Me.btnVerFacturas.TabIndex = 42
        Me.btnVerFacturas.Text = "Ver Facturas"
        '
        'btnGenerarFactura
        '
        Me.btnGenerarFactura.Image = CType(resources.GetObject("btnGenerarFactura.Image"), System.Drawing.Image)
        Me.btnGenerarFactura.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnGenerarFactura.Location = New System.Drawing.Point(12, 79)
        Me.btnGenerarFactura.Name = "btnGenerarFactura"
        Me.btnGenerarFactura.Size = New System.Drawing.Size(117, 22)
        Me.btnGenerarFactura.TabIndex = 42
        Me.btnGenerarFactura.Text = "Generar Factura"
        '
        'btnGenerarOT
        '
        Me.btnGenerarOT.Image = CType(resources.GetObject("btnGenerarOT.Image"), System.Drawing.Image)
        Me.btnGenerarOT.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnGenerarOT.Location = New System.Drawing.Point(12, 53)
        Me.btnGenerarOT.Name = "btnGenerarOT"
        Me.btnGenerarOT.Size = New System.Drawing.Size(117, 22)
        Me.btnGenerarOT.TabIndex = 42
        Me.btnGenerarOT.Text = "Generar OT"
        '
        'btnDuplPre
        '
        Me.btnDuplPre.Image = CType(resources.GetObject("btnDuplPre.Image"), System.Drawing.Image)
        Me.btnDuplPre.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDuplPre.Location = New System.Drawing.Point(12, 27)
        Me.btnDuplPre.Name = "btnDuplPre"
        Me.btnDuplPre.Size = New System.Drawing.Size(117, 22)
        Me.btnDuplPre.TabIndex = 42
        Me.btnDuplPre.Text = "Duplicar Presup."
        '
        'GridLookUpEditMONEDAS
        '
        Me.GridLookUpEditMONEDAS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditMONEDAS.Enabled = False
        Me.GridLookUpEditMONEDAS.EnterMoveNextControl = True
        Me.GridLookUpEditMONEDAS.Location = New System.Drawing.Point(5, 135)
        Me.GridLookUpEditMONEDAS.Name = "GridLookUpEditMONEDAS"
        Me.GridLookUpEditMONEDAS.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditMONEDAS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditMONEDAS.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditMONEDAS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditMONEDAS.Properties.Appearance.Options.UseTextOptions = True
        Me.GridLookUpEditMONEDAS.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridLookUpEditMONEDAS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditMONEDAS.Properties.PopupFormSize = New System.Drawing.Size(76, 10)
        Me.GridLookUpEditMONEDAS.Properties.View = Me.GridView5
        Me.GridLookUpEditMONEDAS.Size = New System.Drawing.Size(76, 20)
        Me.GridLookUpEditMONEDAS.TabIndex = 10
        Me.GridLookUpEditMONEDAS.Visible = False
        '
        'GridView5
        '
        Me.GridView5.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsCustomization.AllowColumnMoving = False
        Me.GridView5.OptionsCustomization.AllowFilter = False
        Me.GridView5.OptionsCustomization.AllowGroup = False
        Me.GridView5.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(5, 161)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl23.TabIndex = 37
        Me.LabelControl23.Text = "Moneda"
        Me.LabelControl23.Visible = False
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(7, 159)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl21.TabIndex = 35
        Me.LabelControl21.Text = "Fecha Cot."
        '
        'txtFechaCot
        '
        Me.txtFechaCot.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtFechaCot.EditValue = Nothing
        Me.txtFechaCot.EnterMoveNextControl = True
        Me.txtFechaCot.Location = New System.Drawing.Point(5, 181)
        Me.txtFechaCot.Name = "txtFechaCot"
        Me.txtFechaCot.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtFechaCot.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtFechaCot.Properties.Appearance.Options.UseBackColor = True
        Me.txtFechaCot.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaCot.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaCot.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaCot.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaCot.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaCot.Size = New System.Drawing.Size(79, 20)
        Me.txtFechaCot.TabIndex = 12
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(66, 162)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl14.TabIndex = 36
        Me.LabelControl14.Text = "Cotización"
        '
        'GroupControlIMPORTES
        '
        Me.GroupControlIMPORTES.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtSubS)
        Me.GroupControlIMPORTES.Controls.Add(Me.btnDelServicios)
        Me.GroupControlIMPORTES.Controls.Add(Me.btnPasajeServiciosOt)
        Me.GroupControlIMPORTES.Controls.Add(Me.lblTotal)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtTotal)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtSubtotal)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtSubO)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtSubM)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtSubC)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtSubR)
        Me.GroupControlIMPORTES.Controls.Add(Me.LabelControl2)
        Me.GroupControlIMPORTES.Controls.Add(Me.LabelControl12)
        Me.GroupControlIMPORTES.Controls.Add(Me.CheckEditDESCUENTO)
        Me.GroupControlIMPORTES.Controls.Add(Me.GridLookUpEditIVA)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtIVA)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtGravado)
        Me.GroupControlIMPORTES.Controls.Add(Me.LabelControl8)
        Me.GroupControlIMPORTES.Controls.Add(Me.LabelControl24)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtExento)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtII)
        Me.GroupControlIMPORTES.Controls.Add(Me.LabelControl25)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtPIBPROV)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtPIB)
        Me.GroupControlIMPORTES.Controls.Add(Me.LabelControl29)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtPIVA)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtBonificacion)
        Me.GroupControlIMPORTES.Controls.Add(Me.LabelControl17)
        Me.GroupControlIMPORTES.Location = New System.Drawing.Point(815, 2)
        Me.GroupControlIMPORTES.Name = "GroupControlIMPORTES"
        Me.GroupControlIMPORTES.Size = New System.Drawing.Size(207, 232)
        Me.GroupControlIMPORTES.TabIndex = 5
        Me.GroupControlIMPORTES.Text = "Importes Comprobante"
        Me.GroupControlIMPORTES.UseDisabledStatePainter = False
        Me.GroupControlIMPORTES.Visible = False
        '
        'txtSubS
        '
        Me.txtSubS.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtSubS.Enabled = False
        Me.txtSubS.Location = New System.Drawing.Point(121, 103)
        Me.txtSubS.Name = "txtSubS"
        Me.txtSubS.Properties.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtSubS.Properties.Appearance.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtSubS.Properties.Appearance.Options.UseBackColor = True
        Me.txtSubS.Properties.Appearance.Options.UseForeColor = True
        Me.txtSubS.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSubS.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtSubS.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtSubS.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSubS.Properties.DisplayFormat.FormatString = "n2"
        Me.txtSubS.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtSubS.Properties.Mask.EditMask = "n2"
        Me.txtSubS.Properties.MaxValue = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.txtSubS.Size = New System.Drawing.Size(80, 20)
        Me.txtSubS.TabIndex = 43
        '
        'btnDelServicios
        '
        Me.btnDelServicios.Image = CType(resources.GetObject("btnDelServicios.Image"), System.Drawing.Image)
        Me.btnDelServicios.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnDelServicios.Location = New System.Drawing.Point(67, 103)
        Me.btnDelServicios.Name = "btnDelServicios"
        Me.btnDelServicios.Size = New System.Drawing.Size(24, 20)
        Me.btnDelServicios.TabIndex = 47
        Me.btnDelServicios.ToolTipTitle = "Pasar Importes"
        Me.btnDelServicios.Visible = False
        '
        'btnPasajeServiciosOt
        '
        Me.btnPasajeServiciosOt.Image = CType(resources.GetObject("btnPasajeServiciosOt.Image"), System.Drawing.Image)
        Me.btnPasajeServiciosOt.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnPasajeServiciosOt.Location = New System.Drawing.Point(93, 103)
        Me.btnPasajeServiciosOt.Name = "btnPasajeServiciosOt"
        Me.btnPasajeServiciosOt.Size = New System.Drawing.Size(24, 20)
        Me.btnPasajeServiciosOt.TabIndex = 44
        Me.btnPasajeServiciosOt.ToolTipTitle = "Pasar Importes"
        Me.btnPasajeServiciosOt.Visible = False
        '
        'lblTotal
        '
        Me.lblTotal.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotal.Location = New System.Drawing.Point(5, 204)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(46, 13)
        Me.lblTotal.TabIndex = 28
        Me.lblTotal.Text = "TOTAL $"
        '
        'txtTotal
        '
        Me.txtTotal.EditValue = ""
        Me.txtTotal.Enabled = False
        Me.txtTotal.Location = New System.Drawing.Point(57, 203)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTotal.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtTotal.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTotal.Properties.Appearance.Options.UseBackColor = True
        Me.txtTotal.Properties.Appearance.Options.UseFont = True
        Me.txtTotal.Properties.Appearance.Options.UseForeColor = True
        Me.txtTotal.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTotal.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtTotal.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtTotal.Properties.DisplayFormat.FormatString = "n2"
        Me.txtTotal.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtTotal.Properties.Mask.EditMask = "n2"
        Me.txtTotal.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTotal.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTotal.Size = New System.Drawing.Size(143, 26)
        Me.txtTotal.TabIndex = 21
        '
        'txtSubtotal
        '
        Me.txtSubtotal.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtSubtotal.Enabled = False
        Me.txtSubtotal.Location = New System.Drawing.Point(122, 154)
        Me.txtSubtotal.Name = "txtSubtotal"
        Me.txtSubtotal.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSubtotal.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtSubtotal.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtSubtotal.Properties.Appearance.Options.UseBackColor = True
        Me.txtSubtotal.Properties.Appearance.Options.UseFont = True
        Me.txtSubtotal.Properties.Appearance.Options.UseForeColor = True
        Me.txtSubtotal.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtSubtotal.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSubtotal.Properties.DisplayFormat.FormatString = "n2"
        Me.txtSubtotal.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtSubtotal.Properties.Mask.EditMask = "n2"
        Me.txtSubtotal.Properties.MaxValue = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.txtSubtotal.Size = New System.Drawing.Size(79, 20)
        Me.txtSubtotal.TabIndex = 36
        '
        'txtSubO
        '
        Me.txtSubO.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtSubO.Enabled = False
        Me.txtSubO.Location = New System.Drawing.Point(121, 128)
        Me.txtSubO.Name = "txtSubO"
        Me.txtSubO.Properties.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtSubO.Properties.Appearance.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtSubO.Properties.Appearance.Options.UseBackColor = True
        Me.txtSubO.Properties.Appearance.Options.UseForeColor = True
        Me.txtSubO.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSubO.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtSubO.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtSubO.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSubO.Properties.DisplayFormat.FormatString = "n2"
        Me.txtSubO.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtSubO.Properties.Mask.EditMask = "n2"
        Me.txtSubO.Properties.MaxValue = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.txtSubO.Size = New System.Drawing.Size(79, 20)
        Me.txtSubO.TabIndex = 43
        '
        'txtSubM
        '
        Me.txtSubM.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtSubM.Enabled = False
        Me.txtSubM.Location = New System.Drawing.Point(121, 77)
        Me.txtSubM.Name = "txtSubM"
        Me.txtSubM.Properties.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtSubM.Properties.Appearance.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtSubM.Properties.Appearance.Options.UseBackColor = True
        Me.txtSubM.Properties.Appearance.Options.UseForeColor = True
        Me.txtSubM.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSubM.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtSubM.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtSubM.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSubM.Properties.DisplayFormat.FormatString = "n2"
        Me.txtSubM.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtSubM.Properties.Mask.EditMask = "n2"
        Me.txtSubM.Properties.MaxValue = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.txtSubM.Size = New System.Drawing.Size(79, 20)
        Me.txtSubM.TabIndex = 43
        '
        'txtSubC
        '
        Me.txtSubC.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtSubC.Enabled = False
        Me.txtSubC.Location = New System.Drawing.Point(121, 51)
        Me.txtSubC.Name = "txtSubC"
        Me.txtSubC.Properties.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtSubC.Properties.Appearance.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtSubC.Properties.Appearance.Options.UseBackColor = True
        Me.txtSubC.Properties.Appearance.Options.UseForeColor = True
        Me.txtSubC.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSubC.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtSubC.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtSubC.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSubC.Properties.DisplayFormat.FormatString = "n2"
        Me.txtSubC.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtSubC.Properties.Mask.EditMask = "n2"
        Me.txtSubC.Properties.MaxValue = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.txtSubC.Size = New System.Drawing.Size(79, 20)
        Me.txtSubC.TabIndex = 43
        '
        'txtSubR
        '
        Me.txtSubR.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtSubR.Enabled = False
        Me.txtSubR.Location = New System.Drawing.Point(121, 25)
        Me.txtSubR.Name = "txtSubR"
        Me.txtSubR.Properties.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtSubR.Properties.Appearance.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtSubR.Properties.Appearance.Options.UseBackColor = True
        Me.txtSubR.Properties.Appearance.Options.UseForeColor = True
        Me.txtSubR.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSubR.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtSubR.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtSubR.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSubR.Properties.DisplayFormat.FormatString = "n2"
        Me.txtSubR.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtSubR.Properties.Mask.EditMask = "n2"
        Me.txtSubR.Properties.MaxValue = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.txtSubR.Size = New System.Drawing.Size(79, 20)
        Me.txtSubR.TabIndex = 43
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 132)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl2.TabIndex = 36
        Me.LabelControl2.Text = "O - Otros"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(5, 157)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl12.TabIndex = 35
        Me.LabelControl12.Text = "Subtotal"
        '
        'CheckEditDESCUENTO
        '
        Me.CheckEditDESCUENTO.Location = New System.Drawing.Point(83, 179)
        Me.CheckEditDESCUENTO.Name = "CheckEditDESCUENTO"
        Me.CheckEditDESCUENTO.Properties.Caption = ""
        Me.CheckEditDESCUENTO.Size = New System.Drawing.Size(20, 19)
        Me.CheckEditDESCUENTO.TabIndex = 33
        '
        'GridLookUpEditIVA
        '
        Me.GridLookUpEditIVA.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditIVA.EnterMoveNextControl = True
        Me.GridLookUpEditIVA.Location = New System.Drawing.Point(17, 223)
        Me.GridLookUpEditIVA.Name = "GridLookUpEditIVA"
        Me.GridLookUpEditIVA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridLookUpEditIVA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditIVA.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditIVA.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditIVA.Properties.Appearance.Options.UseTextOptions = True
        Me.GridLookUpEditIVA.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridLookUpEditIVA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditIVA.Properties.PopupFormSize = New System.Drawing.Size(73, 0)
        Me.GridLookUpEditIVA.Properties.View = Me.GridView7
        Me.GridLookUpEditIVA.Size = New System.Drawing.Size(63, 20)
        Me.GridLookUpEditIVA.TabIndex = 21
        Me.GridLookUpEditIVA.Visible = False
        '
        'GridView7
        '
        Me.GridView7.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView7.Name = "GridView7"
        Me.GridView7.OptionsCustomization.AllowColumnMoving = False
        Me.GridView7.OptionsCustomization.AllowFilter = False
        Me.GridView7.OptionsCustomization.AllowGroup = False
        Me.GridView7.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView7.OptionsView.ShowGroupPanel = False
        '
        'txtIVA
        '
        Me.txtIVA.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtIVA.Enabled = False
        Me.txtIVA.Location = New System.Drawing.Point(0, 223)
        Me.txtIVA.Name = "txtIVA"
        Me.txtIVA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtIVA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtIVA.Properties.Appearance.Options.UseBackColor = True
        Me.txtIVA.Properties.Appearance.Options.UseForeColor = True
        Me.txtIVA.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtIVA.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtIVA.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIVA.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtIVA.Properties.Mask.EditMask = "n2"
        Me.txtIVA.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtIVA.Size = New System.Drawing.Size(79, 20)
        Me.txtIVA.TabIndex = 16
        Me.txtIVA.Visible = False
        '
        'txtGravado
        '
        Me.txtGravado.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtGravado.Enabled = False
        Me.txtGravado.Location = New System.Drawing.Point(17, 227)
        Me.txtGravado.Name = "txtGravado"
        Me.txtGravado.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtGravado.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtGravado.Properties.Appearance.Options.UseBackColor = True
        Me.txtGravado.Properties.Appearance.Options.UseForeColor = True
        Me.txtGravado.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtGravado.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtGravado.Properties.DisplayFormat.FormatString = "n2"
        Me.txtGravado.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtGravado.Properties.Mask.EditMask = "n2"
        Me.txtGravado.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtGravado.Size = New System.Drawing.Size(79, 20)
        Me.txtGravado.TabIndex = 15
        Me.txtGravado.Visible = False
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 106)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl8.TabIndex = 36
        Me.LabelControl8.Text = "S- Servicios"
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(5, 80)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl24.TabIndex = 36
        Me.LabelControl24.Text = "M - Mec y Electricidad"
        '
        'txtExento
        '
        Me.txtExento.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtExento.Location = New System.Drawing.Point(12, 223)
        Me.txtExento.Name = "txtExento"
        Me.txtExento.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtExento.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtExento.Properties.Appearance.Options.UseBackColor = True
        Me.txtExento.Properties.Appearance.Options.UseForeColor = True
        Me.txtExento.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtExento.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtExento.Properties.DisplayFormat.FormatString = "n2"
        Me.txtExento.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtExento.Properties.Mask.EditMask = "n2"
        Me.txtExento.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtExento.Size = New System.Drawing.Size(79, 20)
        Me.txtExento.TabIndex = 14
        Me.txtExento.Visible = False
        '
        'txtII
        '
        Me.txtII.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtII.Location = New System.Drawing.Point(24, 223)
        Me.txtII.Name = "txtII"
        Me.txtII.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtII.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtII.Properties.Appearance.Options.UseBackColor = True
        Me.txtII.Properties.Appearance.Options.UseForeColor = True
        Me.txtII.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtII.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtII.Properties.DisplayFormat.FormatString = "n2"
        Me.txtII.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtII.Properties.Mask.EditMask = "n2"
        Me.txtII.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtII.Size = New System.Drawing.Size(79, 20)
        Me.txtII.TabIndex = 20
        Me.txtII.Visible = False
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(5, 54)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl25.TabIndex = 36
        Me.LabelControl25.Text = "C - Repuestos"
        '
        'txtPIBPROV
        '
        Me.txtPIBPROV.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPIBPROV.Location = New System.Drawing.Point(1, 223)
        Me.txtPIBPROV.Name = "txtPIBPROV"
        Me.txtPIBPROV.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPIBPROV.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPIBPROV.Properties.Appearance.Options.UseBackColor = True
        Me.txtPIBPROV.Properties.Appearance.Options.UseForeColor = True
        Me.txtPIBPROV.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtPIBPROV.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtPIBPROV.Properties.DisplayFormat.FormatString = "n2"
        Me.txtPIBPROV.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPIBPROV.Properties.Mask.EditMask = "n2"
        Me.txtPIBPROV.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtPIBPROV.Size = New System.Drawing.Size(79, 20)
        Me.txtPIBPROV.TabIndex = 19
        Me.txtPIBPROV.Visible = False
        '
        'txtPIB
        '
        Me.txtPIB.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPIB.Location = New System.Drawing.Point(10, 223)
        Me.txtPIB.Name = "txtPIB"
        Me.txtPIB.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPIB.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPIB.Properties.Appearance.Options.UseBackColor = True
        Me.txtPIB.Properties.Appearance.Options.UseForeColor = True
        Me.txtPIB.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtPIB.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtPIB.Properties.DisplayFormat.FormatString = "n2"
        Me.txtPIB.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPIB.Properties.Mask.EditMask = "n2"
        Me.txtPIB.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtPIB.Size = New System.Drawing.Size(79, 20)
        Me.txtPIB.TabIndex = 18
        Me.txtPIB.Visible = False
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(5, 28)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl29.TabIndex = 36
        Me.LabelControl29.Text = "R - Mano de Obra"

    End Sub

End Class
