Partial Class Remitos
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Remitos))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.GroupControlDATOS = New DevExpress.XtraEditors.GroupControl()
        Me.ldlDepOrigen = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditDEP_ORIG = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtBultos = New DevExpress.XtraEditors.SpinEdit()
        Me.txtValorDeclarado = New DevExpress.XtraEditors.SpinEdit()
        Me.GridLookUpEditTRANSPORTES = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtLETRA = New DevExpress.XtraEditors.LabelControl()
        Me.txtAnulada = New DevExpress.XtraEditors.LabelControl()
        Me.lblEtiqueta = New DevExpress.XtraEditors.LabelControl()
        Me.txtFechaVencimiento = New DevExpress.XtraEditors.DateEdit()
        Me.txtFacAsociada = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFechaComprobante = New DevExpress.XtraEditors.DateEdit()
        Me.txtCONTROL = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.lblDetalleEntidad = New DevExpress.XtraEditors.LabelControl()
        Me.txtNroTalonario = New DevExpress.XtraEditors.TextEdit()
        Me.txtNroComprobante = New DevExpress.XtraEditors.TextEdit()
        Me.GridLookUpEditEntidades = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblEntidad = New DevExpress.XtraEditors.LabelControl()
        Me.GridControlITEMS = New DevExpress.XtraGrid.GridControl()
        Me.GridViewITEMS = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemGridLookUpEditARTICULOS = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEditCANT = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        Me.PanelControlPIE = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtObservaciones = New DevExpress.XtraEditors.MemoEdit()
        Me.txtCotMoneda = New DevExpress.XtraEditors.SpinEdit()
        Me.GridLookUpEditMONEDAS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFechaCot = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.GroupControlDATOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlDATOS.SuspendLayout()
        CType(Me.GridLookUpEditDEP_ORIG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBultos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValorDeclarado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditTRANSPORTES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaVencimiento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaComprobante.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaComprobante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.txtNroTalonario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroComprobante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditEntidades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditARTICULOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditCANT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlPIE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlPIE.SuspendLayout()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCotMoneda.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditMONEDAS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaCot.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaCot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControlDATOS
        '
        Me.GroupControlDATOS.Appearance.BackColor = System.Drawing.Color.DarkKhaki
        Me.GroupControlDATOS.Appearance.Options.UseBackColor = True
        Me.GroupControlDATOS.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControlDATOS.Controls.Add(Me.ldlDepOrigen)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditDEP_ORIG)
        Me.GroupControlDATOS.Controls.Add(Me.txtBultos)
        Me.GroupControlDATOS.Controls.Add(Me.txtValorDeclarado)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditTRANSPORTES)
        Me.GroupControlDATOS.Controls.Add(Me.txtLETRA)
        Me.GroupControlDATOS.Controls.Add(Me.txtAnulada)
        Me.GroupControlDATOS.Controls.Add(Me.lblEtiqueta)
        Me.GroupControlDATOS.Controls.Add(Me.txtFechaVencimiento)
        Me.GroupControlDATOS.Controls.Add(Me.txtFacAsociada)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl5)
        Me.GroupControlDATOS.Controls.Add(Me.txtFechaComprobante)
        Me.GroupControlDATOS.Controls.Add(Me.txtCONTROL)
        Me.GroupControlDATOS.Controls.Add(Me.GroupControl3)
        Me.GroupControlDATOS.Controls.Add(Me.txtNroTalonario)
        Me.GroupControlDATOS.Controls.Add(Me.txtNroComprobante)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditEntidades)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl9)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl4)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl3)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl2)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl1)
        Me.GroupControlDATOS.Controls.Add(Me.lblEntidad)
        Me.GroupControlDATOS.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControlDATOS.Location = New System.Drawing.Point(0, 0)
        Me.GroupControlDATOS.Name = "GroupControlDATOS"
        Me.GroupControlDATOS.ShowCaption = False
        Me.GroupControlDATOS.Size = New System.Drawing.Size(625, 206)
        Me.GroupControlDATOS.TabIndex = 4
        Me.GroupControlDATOS.Text = "Datos Comprobante"
        Me.GroupControlDATOS.UseDisabledStatePainter = False
        '
        'ldlDepOrigen
        '
        Me.ldlDepOrigen.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ldlDepOrigen.Location = New System.Drawing.Point(6, 139)
        Me.ldlDepOrigen.Name = "ldlDepOrigen"
        Me.ldlDepOrigen.Size = New System.Drawing.Size(50, 13)
        Me.ldlDepOrigen.TabIndex = 79
        Me.ldlDepOrigen.Text = "Depósito"
        '
        'GridLookUpEditDEP_ORIG
        '
        Me.GridLookUpEditDEP_ORIG.EditValue = "2"
        Me.GridLookUpEditDEP_ORIG.EnterMoveNextControl = True
        Me.GridLookUpEditDEP_ORIG.Location = New System.Drawing.Point(75, 136)
        Me.GridLookUpEditDEP_ORIG.Name = "GridLookUpEditDEP_ORIG"
        Me.GridLookUpEditDEP_ORIG.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridLookUpEditDEP_ORIG.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditDEP_ORIG.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditDEP_ORIG.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditDEP_ORIG.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditDEP_ORIG.Properties.PopupFormSize = New System.Drawing.Size(290, 280)
        Me.GridLookUpEditDEP_ORIG.Properties.View = Me.GridView3
        Me.GridLookUpEditDEP_ORIG.Size = New System.Drawing.Size(283, 20)
        Me.GridLookUpEditDEP_ORIG.TabIndex = 2
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'txtBultos
        '
        Me.txtBultos.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtBultos.Location = New System.Drawing.Point(241, 182)
        Me.txtBultos.Name = "txtBultos"
        Me.txtBultos.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtBultos.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtBultos.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtBultos.Properties.Appearance.Options.UseBackColor = True
        Me.txtBultos.Properties.Appearance.Options.UseFont = True
        Me.txtBultos.Properties.Appearance.Options.UseForeColor = True
        Me.txtBultos.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBultos.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtBultos.Properties.Mask.EditMask = "\d+"
        Me.txtBultos.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtBultos.Properties.MaxLength = 3
        Me.txtBultos.Properties.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtBultos.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtBultos.Size = New System.Drawing.Size(52, 20)
        Me.txtBultos.TabIndex = 5
        '
        'txtValorDeclarado
        '
        Me.txtValorDeclarado.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtValorDeclarado.Location = New System.Drawing.Point(75, 182)
        Me.txtValorDeclarado.Name = "txtValorDeclarado"
        Me.txtValorDeclarado.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtValorDeclarado.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtValorDeclarado.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtValorDeclarado.Properties.Appearance.Options.UseBackColor = True
        Me.txtValorDeclarado.Properties.Appearance.Options.UseFont = True
        Me.txtValorDeclarado.Properties.Appearance.Options.UseForeColor = True
        Me.txtValorDeclarado.Properties.DisplayFormat.FormatString = "n2"
        Me.txtValorDeclarado.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtValorDeclarado.Properties.Mask.EditMask = "n2"
        Me.txtValorDeclarado.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtValorDeclarado.Size = New System.Drawing.Size(79, 20)
        Me.txtValorDeclarado.TabIndex = 4
        '
        'GridLookUpEditTRANSPORTES
        '
        Me.GridLookUpEditTRANSPORTES.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditTRANSPORTES.EnterMoveNextControl = True
        Me.GridLookUpEditTRANSPORTES.Location = New System.Drawing.Point(75, 159)
        Me.GridLookUpEditTRANSPORTES.Name = "GridLookUpEditTRANSPORTES"
        Me.GridLookUpEditTRANSPORTES.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditTRANSPORTES.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditTRANSPORTES.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditTRANSPORTES.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditTRANSPORTES.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditTRANSPORTES.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditTRANSPORTES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.GridLookUpEditTRANSPORTES.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditTRANSPORTES.Properties.View = Me.GridView2
        Me.GridLookUpEditTRANSPORTES.Size = New System.Drawing.Size(384, 20)
        Me.GridLookUpEditTRANSPORTES.TabIndex = 3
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
        'txtLETRA
        '
        Me.txtLETRA.Appearance.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLETRA.Location = New System.Drawing.Point(285, 2)
        Me.txtLETRA.Name = "txtLETRA"
        Me.txtLETRA.Size = New System.Drawing.Size(20, 33)
        Me.txtLETRA.TabIndex = 32
        Me.txtLETRA.Text = "R"
        '
        'txtAnulada
        '
        Me.txtAnulada.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAnulada.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnulada.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtAnulada.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAnulada.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtAnulada.Location = New System.Drawing.Point(472, 101)
        Me.txtAnulada.Name = "txtAnulada"
        Me.txtAnulada.Size = New System.Drawing.Size(145, 24)
        Me.txtAnulada.TabIndex = 69
        Me.txtAnulada.Text = "Anulado"
        Me.txtAnulada.Visible = False
        '
        'lblEtiqueta
        '
        Me.lblEtiqueta.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblEtiqueta.Location = New System.Drawing.Point(398, 11)
        Me.lblEtiqueta.Name = "lblEtiqueta"
        Me.lblEtiqueta.Size = New System.Drawing.Size(61, 18)
        Me.lblEtiqueta.TabIndex = 74
        Me.lblEtiqueta.Text = "REMITO"
        '
        'txtFechaVencimiento
        '
        Me.txtFechaVencimiento.EditValue = Nothing
        Me.txtFechaVencimiento.EnterMoveNextControl = True
        Me.txtFechaVencimiento.Location = New System.Drawing.Point(523, 65)
        Me.txtFechaVencimiento.Name = "txtFechaVencimiento"
        Me.txtFechaVencimiento.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaVencimiento.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaVencimiento.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaVencimiento.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaVencimiento.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaVencimiento.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaVencimiento.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaVencimiento.TabIndex = 8
        '
        'txtFacAsociada
        '
        Me.txtFacAsociada.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtFacAsociada.Location = New System.Drawing.Point(528, 131)
        Me.txtFacAsociada.Name = "txtFacAsociada"
        Me.txtFacAsociada.Size = New System.Drawing.Size(52, 13)
        Me.txtFacAsociada.TabIndex = 72
        Me.txtFacAsociada.Text = "(Fac.Asoc)"
        Me.txtFacAsociada.Visible = False
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(461, 68)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl5.TabIndex = 72
        Me.LabelControl5.Text = "Venc.Comp."
        '
        'txtFechaComprobante
        '
        Me.txtFechaComprobante.EditValue = Nothing
        Me.txtFechaComprobante.EnterMoveNextControl = True
        Me.txtFechaComprobante.Location = New System.Drawing.Point(523, 13)
        Me.txtFechaComprobante.Name = "txtFechaComprobante"
        Me.txtFechaComprobante.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaComprobante.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaComprobante.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaComprobante.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaComprobante.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaComprobante.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaComprobante.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaComprobante.TabIndex = 2
        '
        'txtCONTROL
        '
        Me.txtCONTROL.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtCONTROL.Location = New System.Drawing.Point(45, 4)
        Me.txtCONTROL.Name = "txtCONTROL"
        Me.txtCONTROL.Size = New System.Drawing.Size(68, 13)
        Me.txtCONTROL.TabIndex = 70
        Me.txtCONTROL.Text = "Control_Clave"
        Me.txtCONTROL.Visible = False
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.DarkKhaki
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControl3.Controls.Add(Me.lblDetalleEntidad)
        Me.GroupControl3.Location = New System.Drawing.Point(75, 62)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.ShowCaption = False
        Me.GroupControl3.Size = New System.Drawing.Size(283, 68)
        Me.GroupControl3.TabIndex = 36
        Me.GroupControl3.Text = "GroupControl3"
        Me.GroupControl3.UseDisabledStatePainter = False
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
        Me.txtNroTalonario.EditValue = ""
        Me.txtNroTalonario.EnterMoveNextControl = True
        Me.txtNroTalonario.Location = New System.Drawing.Point(505, 39)
        Me.txtNroTalonario.Name = "txtNroTalonario"
        Me.txtNroTalonario.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNroTalonario.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroTalonario.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtNroTalonario.Properties.Appearance.Options.UseBackColor = True
        Me.txtNroTalonario.Properties.Appearance.Options.UseFont = True
        Me.txtNroTalonario.Properties.Appearance.Options.UseForeColor = True
        Me.txtNroTalonario.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNroTalonario.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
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
        Me.txtNroComprobante.EditValue = ""
        Me.txtNroComprobante.EnterMoveNextControl = True
        Me.txtNroComprobante.Location = New System.Drawing.Point(546, 39)
        Me.txtNroComprobante.Name = "txtNroComprobante"
        Me.txtNroComprobante.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNroComprobante.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroComprobante.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtNroComprobante.Properties.Appearance.Options.UseBackColor = True
        Me.txtNroComprobante.Properties.Appearance.Options.UseFont = True
        Me.txtNroComprobante.Properties.Appearance.Options.UseForeColor = True
        Me.txtNroComprobante.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNroComprobante.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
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
        Me.GridLookUpEditEntidades.Location = New System.Drawing.Point(75, 36)
        Me.GridLookUpEditEntidades.Name = "GridLookUpEditEntidades"
        Me.GridLookUpEditEntidades.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditEntidades.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditEntidades.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditEntidades.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.GridLookUpEditEntidades.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditEntidades.Properties.View = Me.GridView1
        Me.GridLookUpEditEntidades.Size = New System.Drawing.Size(384, 20)
        Me.GridLookUpEditEntidades.TabIndex = 1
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
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(490, 16)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl9.TabIndex = 27
        Me.LabelControl9.Text = "Fecha"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Location = New System.Drawing.Point(461, 131)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl4.TabIndex = 22
        Me.LabelControl4.Text = "Referencia"
        Me.LabelControl4.Visible = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Location = New System.Drawing.Point(171, 185)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl3.TabIndex = 22
        Me.LabelControl3.Text = "Cant.Bultos"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Location = New System.Drawing.Point(6, 185)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl2.TabIndex = 22
        Me.LabelControl2.Text = "Valor Decl."
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(6, 162)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl1.TabIndex = 22
        Me.LabelControl1.Text = "Transporte"
        '
        'lblEntidad
        '
        Me.lblEntidad.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEntidad.Location = New System.Drawing.Point(6, 39)
        Me.lblEntidad.Name = "lblEntidad"
        Me.lblEntidad.Size = New System.Drawing.Size(39, 13)
        Me.lblEntidad.TabIndex = 22
        Me.lblEntidad.Text = "Cliente"
        '
        'GridControlITEMS
        '
        Me.GridControlITEMS.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridControlITEMS.Location = New System.Drawing.Point(0, 206)
        Me.GridControlITEMS.MainView = Me.GridViewITEMS
        Me.GridControlITEMS.Name = "GridControlITEMS"
        Me.GridControlITEMS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit2, Me.RepositoryItemGridLookUpEditARTICULOS, Me.RepositoryItemCalcEdit2, Me.RepositoryItemTextEditCANT})
        Me.GridControlITEMS.Size = New System.Drawing.Size(625, 272)
        Me.GridControlITEMS.TabIndex = 6
        Me.GridControlITEMS.UseDisabledStatePainter = False
        Me.GridControlITEMS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewITEMS})
        '
        'GridViewITEMS
        '
        Me.GridViewITEMS.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn10, Me.GridColumn1, Me.GridColumn11, Me.GridColumn13, Me.GridColumn4, Me.GridColumn2})
        Me.GridViewITEMS.GridControl = Me.GridControlITEMS
        Me.GridViewITEMS.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewITEMS.Name = "GridViewITEMS"
        Me.GridViewITEMS.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewITEMS.OptionsCustomization.AllowFilter = False
        Me.GridViewITEMS.OptionsCustomization.AllowGroup = False
        Me.GridViewITEMS.OptionsCustomization.AllowSort = False
        Me.GridViewITEMS.OptionsFind.AllowFindPanel = False
        Me.GridViewITEMS.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewITEMS.OptionsView.ColumnAutoWidth = False
        Me.GridViewITEMS.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewITEMS.OptionsView.ShowFooter = True
        Me.GridViewITEMS.OptionsView.ShowGroupPanel = False
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "IdIC"
        Me.GridColumn10.FieldName = "ID_IC"
        Me.GridColumn10.Name = "GridColumn10"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "IdCC"
        Me.GridColumn1.FieldName = "ID_CC"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Item"
        Me.GridColumn11.ColumnEdit = Me.RepositoryItemGridLookUpEditARTICULOS
        Me.GridColumn11.FieldName = "ID_ARTICULO"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowMove = False
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 1
        Me.GridColumn11.Width = 250
        '
        'RepositoryItemGridLookUpEditARTICULOS
        '
        Me.RepositoryItemGridLookUpEditARTICULOS.AutoHeight = False
        Me.RepositoryItemGridLookUpEditARTICULOS.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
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
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Descripción"
        Me.GridColumn13.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.GridColumn13.FieldName = "DESCRIPCION"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.AllowMove = False
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 2
        Me.GridColumn13.Width = 250
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "Cantidad"
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemTextEditCANT
        Me.GridColumn4.FieldName = "CANTIDAD"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowMove = False
        Me.GridColumn4.OptionsColumn.AllowSize = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 0
        '
        'RepositoryItemTextEditCANT
        '
        Me.RepositoryItemTextEditCANT.AutoHeight = False
        Me.RepositoryItemTextEditCANT.DisplayFormat.FormatString = "N2"
        Me.RepositoryItemTextEditCANT.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEditCANT.EditFormat.FormatString = "N2"
        Me.RepositoryItemTextEditCANT.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEditCANT.Mask.EditMask = "N2"
        Me.RepositoryItemTextEditCANT.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEditCANT.Name = "RepositoryItemTextEditCANT"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Codigo"
        Me.GridColumn2.FieldName = "CODIGO"
        Me.GridColumn2.Name = "GridColumn2"
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatString = "N2"
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.Mask.EditMask = "N2"
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 594)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.LightYellow
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Cancelar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Anular Remito", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Imprimir Remito", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.SkinName = "McSkin"
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(625, 38)
        Me.BOTONERA.TabIndex = 7
        '
        'PanelControlPIE
        '
        Me.PanelControlPIE.Controls.Add(Me.LabelControl7)
        Me.PanelControlPIE.Controls.Add(Me.txtObservaciones)
        Me.PanelControlPIE.Controls.Add(Me.txtCotMoneda)
        Me.PanelControlPIE.Controls.Add(Me.GridLookUpEditMONEDAS)
        Me.PanelControlPIE.Controls.Add(Me.LabelControl23)
        Me.PanelControlPIE.Controls.Add(Me.LabelControl21)
        Me.PanelControlPIE.Controls.Add(Me.txtFechaCot)
        Me.PanelControlPIE.Controls.Add(Me.LabelControl14)
        Me.PanelControlPIE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControlPIE.Location = New System.Drawing.Point(0, 478)
        Me.PanelControlPIE.Name = "PanelControlPIE"
        Me.PanelControlPIE.Size = New System.Drawing.Size(625, 154)
        Me.PanelControlPIE.TabIndex = 34
        Me.PanelControlPIE.UseDisabledStatePainter = False
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(12, 47)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl7.TabIndex = 39
        Me.LabelControl7.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Location = New System.Drawing.Point(7, 66)
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(610, 47)
        Me.txtObservaciones.TabIndex = 38
        '
        'txtCotMoneda
        '
        Me.txtCotMoneda.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtCotMoneda.Location = New System.Drawing.Point(198, 6)
        Me.txtCotMoneda.Name = "txtCotMoneda"
        Me.txtCotMoneda.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCotMoneda.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCotMoneda.Properties.Appearance.Options.UseBackColor = True
        Me.txtCotMoneda.Properties.Appearance.Options.UseForeColor = True
        Me.txtCotMoneda.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCotMoneda.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCotMoneda.Properties.DisplayFormat.FormatString = "n2"
        Me.txtCotMoneda.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtCotMoneda.Properties.Mask.EditMask = "n2"
        Me.txtCotMoneda.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtCotMoneda.Size = New System.Drawing.Size(79, 20)
        Me.txtCotMoneda.TabIndex = 11
        '
        'GridLookUpEditMONEDAS
        '
        Me.GridLookUpEditMONEDAS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditMONEDAS.Enabled = False
        Me.GridLookUpEditMONEDAS.EnterMoveNextControl = True
        Me.GridLookUpEditMONEDAS.Location = New System.Drawing.Point(61, 6)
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
        Me.LabelControl23.Location = New System.Drawing.Point(12, 9)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl23.TabIndex = 37
        Me.LabelControl23.Text = "Moneda"
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(143, 9)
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
        Me.txtFechaCot.Location = New System.Drawing.Point(198, 32)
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
        Me.LabelControl14.Location = New System.Drawing.Point(143, 35)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl14.TabIndex = 36
        Me.LabelControl14.Text = "Cotización"
        '
        'Remitos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 632)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.PanelControlPIE)
        Me.Controls.Add(Me.GridControlITEMS)
        Me.Controls.Add(Me.GroupControlDATOS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Remitos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Remitos"
        CType(Me.GroupControlDATOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlDATOS.ResumeLayout(False)
        Me.GroupControlDATOS.PerformLayout()
        CType(Me.GridLookUpEditDEP_ORIG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBultos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValorDeclarado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditTRANSPORTES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaVencimiento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaComprobante.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaComprobante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.txtNroTalonario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroComprobante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditEntidades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditARTICULOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditCANT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlPIE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlPIE.ResumeLayout(False)
        Me.PanelControlPIE.PerformLayout()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCotMoneda.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditMONEDAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaCot.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaCot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
