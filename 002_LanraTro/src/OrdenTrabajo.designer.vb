Partial Class OrdenTrabajo
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OrdenTrabajo))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.GroupControlDATOS = New DevExpress.XtraEditors.GroupControl()
        Me.txtKMS = New DevExpress.XtraEditors.SpinEdit()
        Me.btnHistorial = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCostos = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEnviarWP = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRecepRepuestos = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSucesos = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPeritaje = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.txtRepuestosCargoSeguro = New DevExpress.XtraEditors.CheckEdit()
        Me.btnFotos = New DevExpress.XtraEditors.SimpleButton()
        Me.txtDiasDM = New DevExpress.XtraEditors.SpinEdit()
        Me.GridLookUpEditEO = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCerrada = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditCHAPISTAS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView9 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridLookUpEditPINTORES = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView8 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtDiasTaltedex = New DevExpress.XtraEditors.SpinEdit()
        Me.txtNroPaños = New DevExpress.XtraEditors.SpinEdit()
        Me.txtAnulada = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTieneOR = New DevExpress.XtraEditors.CheckEdit()
        Me.GridLookUpEditUSUARIOS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditCAUSAS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridLookUpEditSEGUROS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControlVEHICULO = New DevExpress.XtraEditors.GroupControl()
        Me.lblDetalleVehiculos = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditVEHICULOS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFechaVencimiento = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFechaEntrega = New DevExpress.XtraEditors.DateEdit()
        Me.txtFechaComprobante = New DevExpress.XtraEditors.DateEdit()
        Me.txtCONTROL = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControlENTIDAD = New DevExpress.XtraEditors.GroupControl()
        Me.lblDetalleEntidad = New DevExpress.XtraEditors.LabelControl()
        Me.txtNroTalonario = New DevExpress.XtraEditors.TextEdit()
        Me.txtNroComprobante = New DevExpress.XtraEditors.TextEdit()
        Me.GridLookUpEditEntidades = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.lblCausa = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.lblEntidad = New DevExpress.XtraEditors.LabelControl()
        Me.btnIrPresupuesto = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTablaServicios = New DevExpress.XtraEditors.SimpleButton()
        Me.GridControlITEMS = New DevExpress.XtraGrid.GridControl()
        Me.GridViewITEMS = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemGridLookUpEditARTICULOS = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemGridLookUpEditACCIONES = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEditRECIBIDO = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemComboBoxASIGNADOA = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEditFUERA = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.PanelControlPIE = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtObservaciones = New DevExpress.XtraEditors.MemoEdit()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.GroupControlDATOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlDATOS.SuspendLayout()
        CType(Me.txtKMS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRepuestosCargoSeguro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiasDM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditEO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCHAPISTAS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditPINTORES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiasTaltedex.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroPaños.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTieneOR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditUSUARIOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCAUSAS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditSEGUROS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlVEHICULO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlVEHICULO.SuspendLayout()
        CType(Me.GridLookUpEditVEHICULOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaVencimiento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaEntrega.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaEntrega.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaComprobante.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaComprobante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlENTIDAD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlENTIDAD.SuspendLayout()
        CType(Me.txtNroTalonario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroComprobante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditEntidades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditARTICULOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditACCIONES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEditRECIBIDO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBoxASIGNADOA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEditFUERA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlPIE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlPIE.SuspendLayout()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControlDATOS
        '
        Me.GroupControlDATOS.Appearance.BackColor = System.Drawing.Color.Thistle
        Me.GroupControlDATOS.Appearance.Options.UseBackColor = True
        Me.GroupControlDATOS.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControlDATOS.Controls.Add(Me.txtKMS)
        Me.GroupControlDATOS.Controls.Add(Me.btnHistorial)
        Me.GroupControlDATOS.Controls.Add(Me.btnCostos)
        Me.GroupControlDATOS.Controls.Add(Me.btnEnviarWP)
        Me.GroupControlDATOS.Controls.Add(Me.btnRecepRepuestos)
        Me.GroupControlDATOS.Controls.Add(Me.btnSucesos)
        Me.GroupControlDATOS.Controls.Add(Me.btnPeritaje)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl32)
        Me.GroupControlDATOS.Controls.Add(Me.txtRepuestosCargoSeguro)
        Me.GroupControlDATOS.Controls.Add(Me.btnFotos)
        Me.GroupControlDATOS.Controls.Add(Me.txtDiasDM)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditEO)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl2)
        Me.GroupControlDATOS.Controls.Add(Me.txtCerrada)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditCHAPISTAS)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditPINTORES)
        Me.GroupControlDATOS.Controls.Add(Me.txtDiasTaltedex)
        Me.GroupControlDATOS.Controls.Add(Me.txtNroPaños)
        Me.GroupControlDATOS.Controls.Add(Me.txtAnulada)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl10)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl8)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl13)
        Me.GroupControlDATOS.Controls.Add(Me.txtTieneOR)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditUSUARIOS)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl4)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditCAUSAS)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditSEGUROS)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl15)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl6)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl3)
        Me.GroupControlDATOS.Controls.Add(Me.GroupControlVEHICULO)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditVEHICULOS)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl1)
        Me.GroupControlDATOS.Controls.Add(Me.txtFechaVencimiento)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl5)
        Me.GroupControlDATOS.Controls.Add(Me.txtFechaEntrega)
        Me.GroupControlDATOS.Controls.Add(Me.txtFechaComprobante)
        Me.GroupControlDATOS.Controls.Add(Me.txtCONTROL)
        Me.GroupControlDATOS.Controls.Add(Me.GroupControlENTIDAD)
        Me.GroupControlDATOS.Controls.Add(Me.txtNroTalonario)
        Me.GroupControlDATOS.Controls.Add(Me.txtNroComprobante)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditEntidades)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl22)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl11)
        Me.GroupControlDATOS.Controls.Add(Me.lblCausa)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl9)
        Me.GroupControlDATOS.Controls.Add(Me.lblEntidad)
        Me.GroupControlDATOS.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControlDATOS.Location = New System.Drawing.Point(0, 0)
        Me.GroupControlDATOS.Name = "GroupControlDATOS"
        Me.GroupControlDATOS.ShowCaption = False
        Me.GroupControlDATOS.Size = New System.Drawing.Size(719, 276)
        Me.GroupControlDATOS.TabIndex = 4
        Me.GroupControlDATOS.Text = "Datos Comprobante"
        Me.GroupControlDATOS.UseDisabledStatePainter = False
        '
        'txtKMS
        '
        Me.txtKMS.EditValue = New Decimal(New Integer() {150000, 0, 0, 0})
        Me.txtKMS.Location = New System.Drawing.Point(75, 248)
        Me.txtKMS.Name = "txtKMS"
        Me.txtKMS.Properties.Appearance.BackColor = System.Drawing.Color.DarkSlateGray
        Me.txtKMS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtKMS.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtKMS.Properties.Appearance.Options.UseBackColor = True
        Me.txtKMS.Properties.Appearance.Options.UseFont = True
        Me.txtKMS.Properties.Appearance.Options.UseForeColor = True
        Me.txtKMS.Properties.Appearance.Options.UseTextOptions = True
        Me.txtKMS.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtKMS.Properties.DisplayFormat.FormatString = "n0"
        Me.txtKMS.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtKMS.Properties.Mask.EditMask = "n0"
        Me.txtKMS.Properties.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtKMS.Size = New System.Drawing.Size(76, 20)
        Me.txtKMS.TabIndex = 99
        '
        'btnHistorial
        '
        Me.btnHistorial.Image = CType(resources.GetObject("btnHistorial.Image"), System.Drawing.Image)
        Me.btnHistorial.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnHistorial.Location = New System.Drawing.Point(5, 164)
        Me.btnHistorial.Name = "btnHistorial"
        Me.btnHistorial.Size = New System.Drawing.Size(68, 22)
        Me.btnHistorial.TabIndex = 98
        Me.btnHistorial.Text = "Historial"
        Me.btnHistorial.ToolTipTitle = "Pasar Importes"
        '
        'btnCostos
        '
        Me.btnCostos.Image = CType(resources.GetObject("btnCostos.Image"), System.Drawing.Image)
        Me.btnCostos.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnCostos.Location = New System.Drawing.Point(504, 246)
        Me.btnCostos.Name = "btnCostos"
        Me.btnCostos.Size = New System.Drawing.Size(104, 22)
        Me.btnCostos.TabIndex = 97
        Me.btnCostos.Text = "Ingresar Costos"
        Me.btnCostos.ToolTipTitle = "Planilla de Ingresos de Costos Directos e Indirectos"
        '
        'btnEnviarWP
        '
        Me.btnEnviarWP.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnEnviarWP.Appearance.Options.UseFont = True
        Me.btnEnviarWP.Image = CType(resources.GetObject("btnEnviarWP.Image"), System.Drawing.Image)
        Me.btnEnviarWP.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnEnviarWP.Location = New System.Drawing.Point(613, 195)
        Me.btnEnviarWP.Name = "btnEnviarWP"
        Me.btnEnviarWP.Size = New System.Drawing.Size(94, 22)
        Me.btnEnviarWP.TabIndex = 96
        Me.btnEnviarWP.Text = "WhatsApp"
        Me.btnEnviarWP.ToolTipTitle = "Enviar Turno al Cliente"
        '
        'btnRecepRepuestos
        '
        Me.btnRecepRepuestos.Image = CType(resources.GetObject("btnRecepRepuestos.Image"), System.Drawing.Image)
        Me.btnRecepRepuestos.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnRecepRepuestos.Location = New System.Drawing.Point(504, 222)
        Me.btnRecepRepuestos.Name = "btnRecepRepuestos"
        Me.btnRecepRepuestos.Size = New System.Drawing.Size(104, 22)
        Me.btnRecepRepuestos.TabIndex = 95
        Me.btnRecepRepuestos.Text = "Rec.Rep."
        Me.btnRecepRepuestos.ToolTipTitle = "Planilla de Recepción de Repuestos"
        '
        'btnSucesos
        '
        Me.btnSucesos.Image = CType(resources.GetObject("btnSucesos.Image"), System.Drawing.Image)
        Me.btnSucesos.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnSucesos.Location = New System.Drawing.Point(504, 195)
        Me.btnSucesos.Name = "btnSucesos"
        Me.btnSucesos.Size = New System.Drawing.Size(104, 22)
        Me.btnSucesos.TabIndex = 94
        Me.btnSucesos.Text = "Sucesos"
        Me.btnSucesos.ToolTipTitle = "Registro de Sucesos"
        '
        'btnPeritaje
        '
        Me.btnPeritaje.Image = CType(resources.GetObject("btnPeritaje.Image"), System.Drawing.Image)
        Me.btnPeritaje.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnPeritaje.Location = New System.Drawing.Point(614, 222)
        Me.btnPeritaje.Name = "btnPeritaje"
        Me.btnPeritaje.Size = New System.Drawing.Size(93, 22)
        Me.btnPeritaje.TabIndex = 92
        Me.btnPeritaje.Text = "Peritaje"
        Me.btnPeritaje.ToolTipTitle = "Planilla de Peritaje"
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl32.Location = New System.Drawing.Point(6, 251)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl32.TabIndex = 89
        Me.LabelControl32.Text = "Kms."
        '
        'txtRepuestosCargoSeguro
        '
        Me.txtRepuestosCargoSeguro.Location = New System.Drawing.Point(157, 248)
        Me.txtRepuestosCargoSeguro.Name = "txtRepuestosCargoSeguro"
        Me.txtRepuestosCargoSeguro.Properties.Caption = "Repuestos a cargo del Seguro"
        Me.txtRepuestosCargoSeguro.Size = New System.Drawing.Size(170, 19)
        Me.txtRepuestosCargoSeguro.TabIndex = 6
        '
        'btnFotos
        '
        Me.btnFotos.Image = CType(resources.GetObject("btnFotos.Image"), System.Drawing.Image)
        Me.btnFotos.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnFotos.Location = New System.Drawing.Point(614, 246)
        Me.btnFotos.Name = "btnFotos"
        Me.btnFotos.Size = New System.Drawing.Size(93, 22)
        Me.btnFotos.TabIndex = 87
        Me.btnFotos.Text = "Fotos"
        Me.btnFotos.ToolTipTitle = "Cargar Fotos de en la Orden"
        '
        'txtDiasDM
        '
        Me.txtDiasDM.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtDiasDM.Location = New System.Drawing.Point(419, 248)
        Me.txtDiasDM.Name = "txtDiasDM"
        Me.txtDiasDM.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDiasDM.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtDiasDM.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtDiasDM.Properties.Appearance.Options.UseBackColor = True
        Me.txtDiasDM.Properties.Appearance.Options.UseFont = True
        Me.txtDiasDM.Properties.Appearance.Options.UseForeColor = True
        Me.txtDiasDM.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDiasDM.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDiasDM.Properties.DisplayFormat.FormatString = "n2"
        Me.txtDiasDM.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtDiasDM.Properties.Mask.EditMask = "n2"
        Me.txtDiasDM.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtDiasDM.Size = New System.Drawing.Size(79, 20)
        Me.txtDiasDM.TabIndex = 11
        '
        'GridLookUpEditEO
        '
        Me.GridLookUpEditEO.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditEO.EnterMoveNextControl = True
        Me.GridLookUpEditEO.Location = New System.Drawing.Point(434, 166)
        Me.GridLookUpEditEO.Name = "GridLookUpEditEO"
        Me.GridLookUpEditEO.Properties.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.GridLookUpEditEO.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditEO.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditEO.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditEO.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditEO.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditEO.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.GridLookUpEditEO.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditEO.Properties.View = Me.GridView5
        Me.GridLookUpEditEO.Size = New System.Drawing.Size(273, 20)
        Me.GridLookUpEditEO.TabIndex = 9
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
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Location = New System.Drawing.Point(364, 169)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl2.TabIndex = 86
        Me.LabelControl2.Text = "Estado OT"
        '
        'txtCerrada
        '
        Me.txtCerrada.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtCerrada.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCerrada.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtCerrada.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCerrada.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtCerrada.Location = New System.Drawing.Point(360, 64)
        Me.txtCerrada.Name = "txtCerrada"
        Me.txtCerrada.Size = New System.Drawing.Size(123, 24)
        Me.txtCerrada.TabIndex = 83
        Me.txtCerrada.Text = "Cerrada"
        Me.txtCerrada.Visible = False
        '
        'GridLookUpEditCHAPISTAS
        '
        Me.GridLookUpEditCHAPISTAS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCHAPISTAS.EnterMoveNextControl = True
        Me.GridLookUpEditCHAPISTAS.Location = New System.Drawing.Point(75, 224)
        Me.GridLookUpEditCHAPISTAS.Name = "GridLookUpEditCHAPISTAS"
        Me.GridLookUpEditCHAPISTAS.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditCHAPISTAS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditCHAPISTAS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCHAPISTAS.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditCHAPISTAS.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditCHAPISTAS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCHAPISTAS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.GridLookUpEditCHAPISTAS.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditCHAPISTAS.Properties.View = Me.GridView9
        Me.GridLookUpEditCHAPISTAS.Size = New System.Drawing.Size(283, 20)
        Me.GridLookUpEditCHAPISTAS.TabIndex = 4
        '
        'GridView9
        '
        Me.GridView9.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView9.Name = "GridView9"
        Me.GridView9.OptionsCustomization.AllowColumnMoving = False
        Me.GridView9.OptionsCustomization.AllowFilter = False
        Me.GridView9.OptionsCustomization.AllowGroup = False
        Me.GridView9.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView9.OptionsView.ShowGroupPanel = False
        '
        'GridLookUpEditPINTORES
        '
        Me.GridLookUpEditPINTORES.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditPINTORES.EnterMoveNextControl = True
        Me.GridLookUpEditPINTORES.Location = New System.Drawing.Point(75, 201)
        Me.GridLookUpEditPINTORES.Name = "GridLookUpEditPINTORES"
        Me.GridLookUpEditPINTORES.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditPINTORES.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditPINTORES.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditPINTORES.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditPINTORES.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditPINTORES.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditPINTORES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.GridLookUpEditPINTORES.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditPINTORES.Properties.View = Me.GridView8
        Me.GridLookUpEditPINTORES.Size = New System.Drawing.Size(283, 20)
        Me.GridLookUpEditPINTORES.TabIndex = 3
        '
        'GridView8
        '
        Me.GridView8.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView8.Name = "GridView8"
        Me.GridView8.OptionsCustomization.AllowColumnMoving = False
        Me.GridView8.OptionsCustomization.AllowFilter = False
        Me.GridView8.OptionsCustomization.AllowGroup = False
        Me.GridView8.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView8.OptionsView.ShowGroupPanel = False
        '
        'txtDiasTaltedex
        '
        Me.txtDiasTaltedex.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtDiasTaltedex.Location = New System.Drawing.Point(419, 224)
        Me.txtDiasTaltedex.Name = "txtDiasTaltedex"
        Me.txtDiasTaltedex.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDiasTaltedex.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtDiasTaltedex.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtDiasTaltedex.Properties.Appearance.Options.UseBackColor = True
        Me.txtDiasTaltedex.Properties.Appearance.Options.UseFont = True
        Me.txtDiasTaltedex.Properties.Appearance.Options.UseForeColor = True
        Me.txtDiasTaltedex.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDiasTaltedex.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDiasTaltedex.Properties.DisplayFormat.FormatString = "n2"
        Me.txtDiasTaltedex.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtDiasTaltedex.Properties.Mask.EditMask = "n2"
        Me.txtDiasTaltedex.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtDiasTaltedex.Size = New System.Drawing.Size(79, 20)
        Me.txtDiasTaltedex.TabIndex = 10
        '
        'txtNroPaños
        '
        Me.txtNroPaños.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtNroPaños.Location = New System.Drawing.Point(419, 201)
        Me.txtNroPaños.Name = "txtNroPaños"
        Me.txtNroPaños.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNroPaños.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNroPaños.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtNroPaños.Properties.Appearance.Options.UseBackColor = True
        Me.txtNroPaños.Properties.Appearance.Options.UseFont = True
        Me.txtNroPaños.Properties.Appearance.Options.UseForeColor = True
        Me.txtNroPaños.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNroPaños.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNroPaños.Properties.DisplayFormat.FormatString = "n2"
        Me.txtNroPaños.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtNroPaños.Properties.Mask.EditMask = "n2"
        Me.txtNroPaños.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtNroPaños.Size = New System.Drawing.Size(79, 20)
        Me.txtNroPaños.TabIndex = 8
        '
        'txtAnulada
        '
        Me.txtAnulada.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAnulada.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnulada.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtAnulada.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAnulada.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtAnulada.Location = New System.Drawing.Point(360, 86)
        Me.txtAnulada.Name = "txtAnulada"
        Me.txtAnulada.Size = New System.Drawing.Size(123, 24)
        Me.txtAnulada.TabIndex = 69
        Me.txtAnulada.Text = "Anulada"
        Me.txtAnulada.Visible = False
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(360, 251)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl10.TabIndex = 80
        Me.LabelControl10.Text = "Días D/M"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(360, 227)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl8.TabIndex = 80
        Me.LabelControl8.Text = "Días Taltedex"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(360, 204)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl13.TabIndex = 80
        Me.LabelControl13.Text = "Nro.Paños"
        '
        'txtTieneOR
        '
        Me.txtTieneOR.Location = New System.Drawing.Point(216, 140)
        Me.txtTieneOR.Name = "txtTieneOR"
        Me.txtTieneOR.Properties.Caption = "Tiene OR"
        Me.txtTieneOR.Size = New System.Drawing.Size(71, 19)
        Me.txtTieneOR.TabIndex = 4
        '
        'GridLookUpEditUSUARIOS
        '
        Me.GridLookUpEditUSUARIOS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditUSUARIOS.EnterMoveNextControl = True
        Me.GridLookUpEditUSUARIOS.Location = New System.Drawing.Point(434, 113)
        Me.GridLookUpEditUSUARIOS.Name = "GridLookUpEditUSUARIOS"
        Me.GridLookUpEditUSUARIOS.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditUSUARIOS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditUSUARIOS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditUSUARIOS.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditUSUARIOS.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditUSUARIOS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditUSUARIOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditUSUARIOS.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditUSUARIOS.Properties.View = Me.GridView4
        Me.GridLookUpEditUSUARIOS.Size = New System.Drawing.Size(273, 20)
        Me.GridLookUpEditUSUARIOS.TabIndex = 7
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsCustomization.AllowColumnMoving = False
        Me.GridView4.OptionsCustomization.AllowFilter = False
        Me.GridView4.OptionsCustomization.AllowGroup = False
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Location = New System.Drawing.Point(364, 116)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl4.TabIndex = 77
        Me.LabelControl4.Text = "Confeccionó"
        '
        'GridLookUpEditCAUSAS
        '
        Me.GridLookUpEditCAUSAS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCAUSAS.EnterMoveNextControl = True
        Me.GridLookUpEditCAUSAS.Location = New System.Drawing.Point(333, 140)
        Me.GridLookUpEditCAUSAS.Name = "GridLookUpEditCAUSAS"
        Me.GridLookUpEditCAUSAS.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditCAUSAS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditCAUSAS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCAUSAS.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditCAUSAS.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditCAUSAS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCAUSAS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.GridLookUpEditCAUSAS.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditCAUSAS.Properties.View = Me.GridView6
        Me.GridLookUpEditCAUSAS.Size = New System.Drawing.Size(375, 20)
        Me.GridLookUpEditCAUSAS.TabIndex = 8
        Me.GridLookUpEditCAUSAS.Visible = False
        '
        'GridView6
        '
        Me.GridView6.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsCustomization.AllowColumnMoving = False
        Me.GridView6.OptionsCustomization.AllowFilter = False
        Me.GridView6.OptionsCustomization.AllowGroup = False
        Me.GridView6.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView6.OptionsView.ShowGroupPanel = False
        '
        'GridLookUpEditSEGUROS
        '
        Me.GridLookUpEditSEGUROS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditSEGUROS.EnterMoveNextControl = True
        Me.GridLookUpEditSEGUROS.Location = New System.Drawing.Point(75, 113)
        Me.GridLookUpEditSEGUROS.Name = "GridLookUpEditSEGUROS"
        Me.GridLookUpEditSEGUROS.Properties.Appearance.BackColor = System.Drawing.Color.Cyan
        Me.GridLookUpEditSEGUROS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditSEGUROS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditSEGUROS.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditSEGUROS.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditSEGUROS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditSEGUROS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.GridLookUpEditSEGUROS.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditSEGUROS.Properties.View = Me.GridView3
        Me.GridLookUpEditSEGUROS.Size = New System.Drawing.Size(283, 20)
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
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl15.Location = New System.Drawing.Point(6, 227)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl15.TabIndex = 77
        Me.LabelControl15.Text = "Chapista"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Location = New System.Drawing.Point(6, 204)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl6.TabIndex = 77
        Me.LabelControl6.Text = "Pintor"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Location = New System.Drawing.Point(6, 116)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl3.TabIndex = 77
        Me.LabelControl3.Text = "C.Seguro"
        '
        'GroupControlVEHICULO
        '
        Me.GroupControlVEHICULO.Appearance.BackColor = System.Drawing.Color.Thistle
        Me.GroupControlVEHICULO.Appearance.Options.UseBackColor = True
        Me.GroupControlVEHICULO.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControlVEHICULO.Controls.Add(Me.lblDetalleVehiculos)
        Me.GroupControlVEHICULO.Location = New System.Drawing.Point(75, 165)
        Me.GroupControlVEHICULO.Name = "GroupControlVEHICULO"
        Me.GroupControlVEHICULO.ShowCaption = False
        Me.GroupControlVEHICULO.Size = New System.Drawing.Size(283, 30)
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
        Me.GridLookUpEditVEHICULOS.Location = New System.Drawing.Point(75, 139)
        Me.GridLookUpEditVEHICULOS.Name = "GridLookUpEditVEHICULOS"
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.BackColor = System.Drawing.Color.Cyan
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseTextOptions = True
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridLookUpEditVEHICULOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.GridLookUpEditVEHICULOS.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditVEHICULOS.Properties.View = Me.GridView2
        Me.GridLookUpEditVEHICULOS.Size = New System.Drawing.Size(132, 20)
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
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(6, 142)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl1.TabIndex = 74
        Me.LabelControl1.Text = "Vehículo"
        '
        'txtFechaVencimiento
        '
        Me.txtFechaVencimiento.EditValue = Nothing
        Me.txtFechaVencimiento.EnterMoveNextControl = True
        Me.txtFechaVencimiento.Location = New System.Drawing.Point(614, 61)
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
        Me.LabelControl5.Location = New System.Drawing.Point(537, 64)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl5.TabIndex = 72
        Me.LabelControl5.Text = "Venc.Comp."
        '
        'txtFechaEntrega
        '
        Me.txtFechaEntrega.EditValue = Nothing
        Me.txtFechaEntrega.EnterMoveNextControl = True
        Me.txtFechaEntrega.Location = New System.Drawing.Point(614, 87)
        Me.txtFechaEntrega.Name = "txtFechaEntrega"
        Me.txtFechaEntrega.Properties.Appearance.BackColor = System.Drawing.Color.Cyan
        Me.txtFechaEntrega.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaEntrega.Properties.Appearance.Options.UseBackColor = True
        Me.txtFechaEntrega.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaEntrega.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaEntrega.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaEntrega.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtFechaEntrega.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtFechaEntrega.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaEntrega.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaEntrega.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaEntrega.TabIndex = 6
        '
        'txtFechaComprobante
        '
        Me.txtFechaComprobante.EditValue = Nothing
        Me.txtFechaComprobante.EnterMoveNextControl = True
        Me.txtFechaComprobante.Location = New System.Drawing.Point(614, 9)
        Me.txtFechaComprobante.Name = "txtFechaComprobante"
        Me.txtFechaComprobante.Properties.Appearance.BackColor = System.Drawing.Color.Cyan
        Me.txtFechaComprobante.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaComprobante.Properties.Appearance.Options.UseBackColor = True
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
        'txtCONTROL
        '
        Me.txtCONTROL.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtCONTROL.Location = New System.Drawing.Point(5, 0)
        Me.txtCONTROL.Name = "txtCONTROL"
        Me.txtCONTROL.Size = New System.Drawing.Size(68, 13)
        Me.txtCONTROL.TabIndex = 70
        Me.txtCONTROL.Text = "Control_Clave"
        Me.txtCONTROL.Visible = False
        '
        'GroupControlENTIDAD
        '
        Me.GroupControlENTIDAD.Appearance.BackColor = System.Drawing.Color.Thistle
        Me.GroupControlENTIDAD.Appearance.Options.UseBackColor = True
        Me.GroupControlENTIDAD.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControlENTIDAD.Controls.Add(Me.lblDetalleEntidad)
        Me.GroupControlENTIDAD.Location = New System.Drawing.Point(75, 39)
        Me.GroupControlENTIDAD.Name = "GroupControlENTIDAD"
        Me.GroupControlENTIDAD.ShowCaption = False
        Me.GroupControlENTIDAD.Size = New System.Drawing.Size(283, 68)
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
        Me.txtNroTalonario.EditValue = ""
        Me.txtNroTalonario.Enabled = False
        Me.txtNroTalonario.EnterMoveNextControl = True
        Me.txtNroTalonario.Location = New System.Drawing.Point(596, 35)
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
        Me.txtNroComprobante.EditValue = ""
        Me.txtNroComprobante.Enabled = False
        Me.txtNroComprobante.EnterMoveNextControl = True
        Me.txtNroComprobante.Location = New System.Drawing.Point(637, 35)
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
        Me.GridLookUpEditEntidades.Location = New System.Drawing.Point(75, 13)
        Me.GridLookUpEditEntidades.Name = "GridLookUpEditEntidades"
        Me.GridLookUpEditEntidades.Properties.Appearance.BackColor = System.Drawing.Color.Cyan
        Me.GridLookUpEditEntidades.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditEntidades.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditEntidades.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditEntidades.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditEntidades.Properties.View = Me.GridView1
        Me.GridLookUpEditEntidades.Size = New System.Drawing.Size(384, 20)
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
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl22.Location = New System.Drawing.Point(488, 38)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(102, 13)
        Me.LabelControl22.TabIndex = 27
        Me.LabelControl22.Text = "ORDEN TRABAJO X"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(537, 90)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl11.TabIndex = 27
        Me.LabelControl11.Text = "Fecha Entrega"
        '
        'lblCausa
        '
        Me.lblCausa.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCausa.Location = New System.Drawing.Point(293, 143)
        Me.lblCausa.Name = "lblCausa"
        Me.lblCausa.Size = New System.Drawing.Size(34, 13)
        Me.lblCausa.TabIndex = 27
        Me.lblCausa.Text = "Causa"
        Me.lblCausa.Visible = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(537, 12)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl9.TabIndex = 27
        Me.LabelControl9.Text = "Fecha Alta"
        '
        'lblEntidad
        '
        Me.lblEntidad.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEntidad.Location = New System.Drawing.Point(6, 16)
        Me.lblEntidad.Name = "lblEntidad"
        Me.lblEntidad.Size = New System.Drawing.Size(63, 13)
        Me.lblEntidad.TabIndex = 22
        Me.lblEntidad.Text = "Interesado"
        '
        'btnIrPresupuesto
        '
        Me.btnIrPresupuesto.Image = CType(resources.GetObject("btnIrPresupuesto.Image"), System.Drawing.Image)
        Me.btnIrPresupuesto.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnIrPresupuesto.Location = New System.Drawing.Point(5, 37)
        Me.btnIrPresupuesto.Name = "btnIrPresupuesto"
        Me.btnIrPresupuesto.Size = New System.Drawing.Size(155, 22)
        Me.btnIrPresupuesto.TabIndex = 12
        Me.btnIrPresupuesto.Text = "Presup 0000 - 00000000"
        Me.btnIrPresupuesto.ToolTipTitle = "Pasar Importes"
        '
        'btnTablaServicios
        '
        Me.btnTablaServicios.Image = CType(resources.GetObject("btnTablaServicios.Image"), System.Drawing.Image)
        Me.btnTablaServicios.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnTablaServicios.Location = New System.Drawing.Point(5, 8)
        Me.btnTablaServicios.Name = "btnTablaServicios"
        Me.btnTablaServicios.Size = New System.Drawing.Size(155, 22)
        Me.btnTablaServicios.TabIndex = 91
        Me.btnTablaServicios.Text = "Tabla de Servicios (?)"
        Me.btnTablaServicios.ToolTipTitle = "Pasar Importes"
        '
        'GridControlITEMS
        '
        Me.GridControlITEMS.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridControlITEMS.Location = New System.Drawing.Point(0, 276)
        Me.GridControlITEMS.MainView = Me.GridViewITEMS
        Me.GridControlITEMS.Name = "GridControlITEMS"
        Me.GridControlITEMS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit2, Me.RepositoryItemGridLookUpEditARTICULOS, Me.RepositoryItemCalcEdit2, Me.RepositoryItemCheckEditFUERA, Me.RepositoryItemComboBoxASIGNADOA, Me.RepositoryItemGridLookUpEditACCIONES, Me.RepositoryItemCheckEditRECIBIDO})
        Me.GridControlITEMS.Size = New System.Drawing.Size(719, 246)
        Me.GridControlITEMS.TabIndex = 14
        Me.GridControlITEMS.UseDisabledStatePainter = False
        Me.GridControlITEMS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewITEMS})
        '
        'GridViewITEMS
        '
        Me.GridViewITEMS.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn10, Me.GridColumn1, Me.GridColumn11, Me.GridColumn2, Me.GridColumn13, Me.GridColumn7, Me.GridColumn3, Me.GridColumn5, Me.GridColumn4, Me.GridColumn6, Me.GridColumn8})
        Me.GridViewITEMS.CustomizationFormBounds = New System.Drawing.Rectangle(531, 413, 216, 178)
        Me.GridViewITEMS.GridControl = Me.GridControlITEMS
        Me.GridViewITEMS.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewITEMS.Name = "GridViewITEMS"
        Me.GridViewITEMS.OptionsCustomization.AllowFilter = False
        Me.GridViewITEMS.OptionsCustomization.AllowGroup = False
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
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Item"
        Me.GridColumn11.ColumnEdit = Me.RepositoryItemGridLookUpEditARTICULOS
        Me.GridColumn11.FieldName = "ID_ARTICULO"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 0
        Me.GridColumn11.Width = 130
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
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Acción"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemGridLookUpEditACCIONES
        Me.GridColumn2.FieldName = "ID_ACCION"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 105
        '
        'RepositoryItemGridLookUpEditACCIONES
        '
        Me.RepositoryItemGridLookUpEditACCIONES.AutoHeight = False
        Me.RepositoryItemGridLookUpEditACCIONES.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEditACCIONES.Name = "RepositoryItemGridLookUpEditACCIONES"
        Me.RepositoryItemGridLookUpEditACCIONES.View = Me.GridView7
        '
        'GridView7
        '
        Me.GridView7.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView7.Name = "GridView7"
        Me.GridView7.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView7.OptionsView.ShowGroupPanel = False
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Descripción"
        Me.GridColumn13.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.GridColumn13.FieldName = "DESCRIPCION"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 2
        Me.GridColumn13.Width = 190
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
        Me.GridColumn7.Width = 70
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Rec."
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemCheckEditRECIBIDO
        Me.GridColumn3.FieldName = "RECIBIDO_B"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn3.OptionsColumn.AllowSize = False
        Me.GridColumn3.OptionsColumn.FixedWidth = True
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 3
        Me.GridColumn3.Width = 40
        '
        'RepositoryItemCheckEditRECIBIDO
        '
        Me.RepositoryItemCheckEditRECIBIDO.AutoHeight = False
        Me.RepositoryItemCheckEditRECIBIDO.Name = "RepositoryItemCheckEditRECIBIDO"
        Me.RepositoryItemCheckEditRECIBIDO.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn5.Caption = "Asignado a"
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemComboBoxASIGNADOA
        Me.GridColumn5.FieldName = "ASIGNADOA"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowSize = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
        Me.GridColumn5.Width = 95
        '
        'RepositoryItemComboBoxASIGNADOA
        '
        Me.RepositoryItemComboBoxASIGNADOA.AutoHeight = False
        Me.RepositoryItemComboBoxASIGNADOA.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBoxASIGNADOA.ImmediatePopup = True
        Me.RepositoryItemComboBoxASIGNADOA.Items.AddRange(New Object() {"Chapista", "Pintor", "Pintor y Chapista"})
        Me.RepositoryItemComboBoxASIGNADOA.Name = "RepositoryItemComboBoxASIGNADOA"
        Me.RepositoryItemComboBoxASIGNADOA.Sorted = True
        Me.RepositoryItemComboBoxASIGNADOA.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "Cantidad"
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.GridColumn4.FieldName = "CANTIDAD"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowSize = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 5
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
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn8.OptionsColumn.AllowSize = False
        Me.GridColumn8.OptionsColumn.FixedWidth = True
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 6
        Me.GridColumn8.Width = 40
        '
        'RepositoryItemCheckEditFUERA
        '
        Me.RepositoryItemCheckEditFUERA.AutoHeight = False
        Me.RepositoryItemCheckEditFUERA.Name = "RepositoryItemCheckEditFUERA"
        Me.RepositoryItemCheckEditFUERA.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'PanelControlPIE
        '
        Me.PanelControlPIE.Controls.Add(Me.btnIrPresupuesto)
        Me.PanelControlPIE.Controls.Add(Me.btnTablaServicios)
        Me.PanelControlPIE.Controls.Add(Me.LabelControl7)
        Me.PanelControlPIE.Controls.Add(Me.txtObservaciones)
        Me.PanelControlPIE.Controls.Add(Me.BOTONERA)
        Me.PanelControlPIE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControlPIE.Location = New System.Drawing.Point(0, 522)
        Me.PanelControlPIE.Name = "PanelControlPIE"
        Me.PanelControlPIE.Size = New System.Drawing.Size(719, 106)
        Me.PanelControlPIE.TabIndex = 35
        Me.PanelControlPIE.UseDisabledStatePainter = False
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(216, 8)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl7.TabIndex = 39
        Me.LabelControl7.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Location = New System.Drawing.Point(293, 6)
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Properties.Appearance.BackColor = System.Drawing.Color.Khaki
        Me.txtObservaciones.Properties.Appearance.Options.UseBackColor = True
        Me.txtObservaciones.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtObservaciones.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtObservaciones.Size = New System.Drawing.Size(421, 53)
        Me.txtObservaciones.TabIndex = 15
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(2, 64)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject1.Options.UseForeColor = True
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject2.Image = CType(resources.GetObject("SerializableAppearanceObject2.Image"), System.Drawing.Image)
        SerializableAppearanceObject2.Options.UseForeColor = True
        SerializableAppearanceObject2.Options.UseImage = True
        SerializableAppearanceObject3.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject3.Options.UseForeColor = True
        SerializableAppearanceObject4.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject4.Options.UseForeColor = True
        SerializableAppearanceObject5.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject5.Options.UseForeColor = True
        SerializableAppearanceObject6.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject6.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.TopCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Confirmar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.TopCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Anular Orden", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.TopCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Cerrar Orden", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.TopCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons3"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Reabrir Orden", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.TopCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons4"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Imprimir Orden", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.TopCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons5"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(715, 40)
        Me.BOTONERA.TabIndex = 92
        '
        'OrdenTrabajo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(719, 628)
        Me.Controls.Add(Me.PanelControlPIE)
        Me.Controls.Add(Me.GridControlITEMS)
        Me.Controls.Add(Me.GroupControlDATOS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(725, 656)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(725, 656)
        Me.Name = "OrdenTrabajo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Orden de Trabajo"
        CType(Me.GroupControlDATOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlDATOS.ResumeLayout(False)
        Me.GroupControlDATOS.PerformLayout()
        CType(Me.txtKMS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRepuestosCargoSeguro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiasDM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditEO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCHAPISTAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditPINTORES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiasTaltedex.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroPaños.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTieneOR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditUSUARIOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCAUSAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditSEGUROS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlVEHICULO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlVEHICULO.ResumeLayout(False)
        Me.GroupControlVEHICULO.PerformLayout()
        CType(Me.GridLookUpEditVEHICULOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaVencimiento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaEntrega.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaEntrega.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaComprobante.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaComprobante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlENTIDAD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlENTIDAD.ResumeLayout(False)
        Me.GroupControlENTIDAD.PerformLayout()
        CType(Me.txtNroTalonario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroComprobante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditEntidades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditARTICULOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditACCIONES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEditRECIBIDO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBoxASIGNADOA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEditFUERA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlPIE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlPIE.ResumeLayout(False)
        Me.PanelControlPIE.PerformLayout()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
