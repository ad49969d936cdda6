Partial Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Presupuestos))
        Me.txtCONTROL = New DevExpress.XtraEditors.LabelControl
        Me.GroupControlDATOS = New DevExpress.XtraEditors.GroupControl
        Me.btnHistorial = New DevExpress.XtraEditors.SimpleButton
        Me.GridLookUpEditEP = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView9 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.btnEnviarWP = New DevExpress.XtraEditors.SimpleButton
        Me.btnEnviarTurno = New DevExpress.XtraEditors.SimpleButton
        Me.btnCargaAvanzada = New DevExpress.XtraEditors.SimpleButton
        Me.btnAdjuntarArchivos = New DevExpress.XtraEditors.SimpleButton
        Me.btnAbrirArchivos = New DevExpress.XtraEditors.SimpleButton
        Me.btnFotos = New DevExpress.XtraEditors.SimpleButton
        Me.btnPaquetes = New DevExpress.XtraEditors.SimpleButton
        Me.btnZoom = New DevExpress.XtraEditors.SimpleButton
        Me.txtKMS = New DevExpress.XtraEditors.SpinEdit
        Me.btnCargaRapida = New DevExpress.XtraEditors.SimpleButton
        Me.btnAsigRepuestos = New DevExpress.XtraEditors.SimpleButton
        Me.txtNroSiniestro = New DevExpress.XtraEditors.TextEdit
        Me.btnEliminTurnos = New DevExpress.XtraEditors.SimpleButton
        Me.btnGestionTurnos = New DevExpress.XtraEditors.SimpleButton
        Me.txtCerrado = New DevExpress.XtraEditors.LabelControl
        Me.txtAnulada = New DevExpress.XtraEditors.LabelControl
        Me.txtTieneOR = New DevExpress.XtraEditors.CheckEdit
        Me.GridLookUpEditUSUARIOS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditCAUSAS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridLookUpEditSEGUROS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControlVEHICULO = New DevExpress.XtraEditors.GroupControl
        Me.lblDetalleVehiculos = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditVEHICULOS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaVencimiento = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaComprobante = New DevExpress.XtraEditors.DateEdit
        Me.GroupControlENTIDAD = New DevExpress.XtraEditors.GroupControl
        Me.lblDetalleEntidad = New DevExpress.XtraEditors.LabelControl
        Me.txtNroTalonario = New DevExpress.XtraEditors.TextEdit
        Me.txtNroComprobante = New DevExpress.XtraEditors.TextEdit
        Me.GridLookUpEditEntidades = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.lblNroSiniestro = New DevExpress.XtraEditors.LabelControl
        Me.lblCausa = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.lblEntidad = New DevExpress.XtraEditors.LabelControl
        Me.btnSucesos = New DevExpress.XtraEditors.SimpleButton
        Me.txtDiasTaltedex = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.txtNroPaños = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.GridControlITEMS = New DevExpress.XtraGrid.GridControl
        Me.GridViewITEMS = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumnID_ARTICULO = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemGridLookUpEditARTICULOS = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemGridLookUpEditACCIONES = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.GridView8 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEditPUNIT = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCheckEditFUERA = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PanelControlPIE = New DevExpress.XtraEditors.PanelControl
        Me.GroupControlRESPUESTA = New DevExpress.XtraEditors.GroupControl
        Me.txtObservaciones = New DevExpress.XtraEditors.MemoEdit
        Me.CONTADOR_RESPUESTA = New DevExpress.XtraEditors.LabelControl
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.GroupControlPAÑOS = New DevExpress.XtraEditors.GroupControl
        Me.GroupControlACCIONES = New DevExpress.XtraEditors.GroupControl
        Me.btnAvisoDebitoVer = New DevExpress.XtraEditors.SimpleButton
        Me.btnAvisoDebito = New DevExpress.XtraEditors.SimpleButton
        Me.btnAjustarRepuestos = New DevExpress.XtraEditors.SimpleButton
        Me.btnProforma = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControlAJUSTES = New DevExpress.XtraEditors.GroupControl
        Me.btnPreTomar = New DevExpress.XtraEditors.SimpleButton
        Me.txtCotMoneda = New DevExpress.XtraEditors.SpinEdit
        Me.btnImprimirPreAjustado = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelAjustes = New DevExpress.XtraEditors.SimpleButton
        Me.txtSubS_Aust = New DevExpress.XtraEditors.SpinEdit
        Me.txtSubO_Aust = New DevExpress.XtraEditors.SpinEdit
        Me.txtPorcS = New DevExpress.XtraEditors.SpinEdit
        Me.txtPorcO = New DevExpress.XtraEditors.SpinEdit
        Me.txtSubM_Aust = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtPorcM = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.txtSubC_Aust = New DevExpress.XtraEditors.SpinEdit
        Me.txtPorcC = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.txtSubR_Aust = New DevExpress.XtraEditors.SpinEdit
        Me.txtPorcR = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.txtTotalAjustado = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtPlazoEntrega = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl
        Me.btnSegTelefonico = New DevExpress.XtraEditors.SimpleButton
        Me.txtRepuestosCargoSeguro = New DevExpress.XtraEditors.CheckEdit
        Me.btnPasAjustes = New DevExpress.XtraEditors.SimpleButton
        Me.btnGenerarRemito = New DevExpress.XtraEditors.SimpleButton
        Me.btnVerFacturas = New DevExpress.XtraEditors.SimpleButton
        Me.btnGenerarFactura = New DevExpress.XtraEditors.SimpleButton
        Me.btnGenerarOT = New DevExpress.XtraEditors.SimpleButton
        Me.btnDuplPre = New DevExpress.XtraEditors.SimpleButton
        Me.GridLookUpEditMONEDAS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaCot = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControlIMPORTES = New DevExpress.XtraEditors.GroupControl
        Me.txtSubS = New DevExpress.XtraEditors.SpinEdit
        Me.btnDelServicios = New DevExpress.XtraEditors.SimpleButton
        Me.btnPasajeServiciosOt = New DevExpress.XtraEditors.SimpleButton
        Me.lblTotal = New DevExpress.XtraEditors.LabelControl
        Me.txtTotal = New DevExpress.XtraEditors.TextEdit
        Me.txtSubtotal = New DevExpress.XtraEditors.SpinEdit
        Me.txtSubO = New DevExpress.XtraEditors.SpinEdit
        Me.txtSubM = New DevExpress.XtraEditors.SpinEdit
        Me.txtSubC = New DevExpress.XtraEditors.SpinEdit
        Me.txtSubR = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.CheckEditDESCUENTO = New DevExpress.XtraEditors.CheckEdit
        Me.GridLookUpEditIVA = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtIVA = New DevExpress.XtraEditors.SpinEdit
        Me.txtGravado = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.txtExento = New DevExpress.XtraEditors.SpinEdit
        Me.txtII = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.txtPIBPROV = New DevExpress.XtraEditors.SpinEdit
        Me.txtPIB = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.txtPIVA = New DevExpress.XtraEditors.SpinEdit
        Me.txtBonificacion = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.GroupControlDATOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlDATOS.SuspendLayout()
        CType(Me.GridLookUpEditEP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKMS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroSiniestro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.txtFechaComprobante.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaComprobante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlENTIDAD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlENTIDAD.SuspendLayout()
        CType(Me.txtNroTalonario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroComprobante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditEntidades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiasTaltedex.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroPaños.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditARTICULOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditACCIONES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEditPUNIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEditFUERA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlPIE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlPIE.SuspendLayout()
        CType(Me.GroupControlRESPUESTA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlRESPUESTA.SuspendLayout()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlPAÑOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlPAÑOS.SuspendLayout()
        CType(Me.GroupControlACCIONES, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlACCIONES.SuspendLayout()
        CType(Me.GroupControlAJUSTES, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlAJUSTES.SuspendLayout()
        CType(Me.txtCotMoneda.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubS_Aust.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubO_Aust.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPorcS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPorcO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubM_Aust.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPorcM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubC_Aust.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPorcC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubR_Aust.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPorcR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalAjustado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlazoEntrega.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRepuestosCargoSeguro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditMONEDAS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaCot.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaCot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlIMPORTES, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlIMPORTES.SuspendLayout()
        CType(Me.txtSubS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubtotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditDESCUENTO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditIVA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIVA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGravado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtII.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPIBPROV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPIB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPIVA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBonificacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCONTROL
        '
        Me.txtCONTROL.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtCONTROL.Location = New System.Drawing.Point(416, 95)
        Me.txtCONTROL.Name = "txtCONTROL"
        Me.txtCONTROL.Size = New System.Drawing.Size(68, 13)
        Me.txtCONTROL.TabIndex = 70
        Me.txtCONTROL.Text = "Control_Clave"
        Me.txtCONTROL.Visible = False
        '
        'GroupControlDATOS
        '
        Me.GroupControlDATOS.Appearance.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupControlDATOS.Appearance.Options.UseBackColor = True
        Me.GroupControlDATOS.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControlDATOS.Controls.Add(Me.btnHistorial)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditEP)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl11)
        Me.GroupControlDATOS.Controls.Add(Me.btnEnviarWP)
        Me.GroupControlDATOS.Controls.Add(Me.btnEnviarTurno)
        Me.GroupControlDATOS.Controls.Add(Me.btnCargaAvanzada)
        Me.GroupControlDATOS.Controls.Add(Me.btnAdjuntarArchivos)
        Me.GroupControlDATOS.Controls.Add(Me.btnAbrirArchivos)
        Me.GroupControlDATOS.Controls.Add(Me.btnFotos)
        Me.GroupControlDATOS.Controls.Add(Me.btnPaquetes)
        Me.GroupControlDATOS.Controls.Add(Me.btnZoom)
        Me.GroupControlDATOS.Controls.Add(Me.txtKMS)
        Me.GroupControlDATOS.Controls.Add(Me.btnCargaRapida)
        Me.GroupControlDATOS.Controls.Add(Me.btnAsigRepuestos)
        Me.GroupControlDATOS.Controls.Add(Me.txtNroSiniestro)
        Me.GroupControlDATOS.Controls.Add(Me.btnEliminTurnos)
        Me.GroupControlDATOS.Controls.Add(Me.btnGestionTurnos)
        Me.GroupControlDATOS.Controls.Add(Me.txtCerrado)
        Me.GroupControlDATOS.Controls.Add(Me.txtAnulada)
        Me.GroupControlDATOS.Controls.Add(Me.txtTieneOR)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditUSUARIOS)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl4)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditCAUSAS)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditSEGUROS)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl3)
        Me.GroupControlDATOS.Controls.Add(Me.GroupControlVEHICULO)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditVEHICULOS)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl32)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl1)
        Me.GroupControlDATOS.Controls.Add(Me.txtFechaVencimiento)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl5)
        Me.GroupControlDATOS.Controls.Add(Me.txtFechaComprobante)
        Me.GroupControlDATOS.Controls.Add(Me.txtCONTROL)
        Me.GroupControlDATOS.Controls.Add(Me.GroupControlENTIDAD)
        Me.GroupControlDATOS.Controls.Add(Me.txtNroTalonario)
        Me.GroupControlDATOS.Controls.Add(Me.txtNroComprobante)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditEntidades)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl22)
        Me.GroupControlDATOS.Controls.Add(Me.lblNroSiniestro)
        Me.GroupControlDATOS.Controls.Add(Me.lblCausa)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl9)
        Me.GroupControlDATOS.Controls.Add(Me.lblEntidad)
        Me.GroupControlDATOS.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControlDATOS.Location = New System.Drawing.Point(0, 0)
        Me.GroupControlDATOS.Name = "GroupControlDATOS"
        Me.GroupControlDATOS.ShowCaption = False
        Me.GroupControlDATOS.Size = New System.Drawing.Size(1022, 210)
        Me.GroupControlDATOS.TabIndex = 3
        Me.GroupControlDATOS.Text = "5"
        Me.GroupControlDATOS.UseDisabledStatePainter = False
        '
        'btnHistorial
        '
        Me.btnHistorial.Image = CType(resources.GetObject("btnHistorial.Image"), System.Drawing.Image)
        Me.btnHistorial.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnHistorial.Location = New System.Drawing.Point(38, 164)
        Me.btnHistorial.Name = "btnHistorial"
        Me.btnHistorial.Size = New System.Drawing.Size(36, 22)
        Me.btnHistorial.TabIndex = 96
        Me.btnHistorial.ToolTip = "Ver historial del vehículo seleccionado."
        Me.btnHistorial.ToolTipTitle = "Obtener Información Vehículo"
        '
        'GridLookUpEditEP
        '
        Me.GridLookUpEditEP.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditEP.EnterMoveNextControl = True
        Me.GridLookUpEditEP.Location = New System.Drawing.Point(491, 39)
        Me.GridLookUpEditEP.Name = "GridLookUpEditEP"
        Me.GridLookUpEditEP.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridLookUpEditEP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditEP.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditEP.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditEP.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditEP.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditEP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditEP.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditEP.Properties.View = Me.GridView9
        Me.GridLookUpEditEP.Size = New System.Drawing.Size(302, 20)
        Me.GridLookUpEditEP.TabIndex = 88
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
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl11.Location = New System.Drawing.Point(447, 42)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl11.TabIndex = 89
        Me.LabelControl11.Text = "Estado"
        '
        'btnEnviarWP
        '
        Me.btnEnviarWP.Appearance.Font = New System.Drawing.Font("Tahoma", 6.0!)
        Me.btnEnviarWP.Appearance.Options.UseFont = True
        Me.btnEnviarWP.Image = CType(resources.GetObject("btnEnviarWP.Image"), System.Drawing.Image)
        Me.btnEnviarWP.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnEnviarWP.Location = New System.Drawing.Point(3, 97)
        Me.btnEnviarWP.Name = "btnEnviarWP"
        Me.btnEnviarWP.Size = New System.Drawing.Size(71, 22)
        Me.btnEnviarWP.TabIndex = 82
        Me.btnEnviarWP.Text = "WhatsApp"
        Me.btnEnviarWP.ToolTipTitle = "Enviar Turno al Cliente"
        Me.btnEnviarWP.Visible = False
        '
        'btnEnviarTurno
        '
        Me.btnEnviarTurno.Image = CType(resources.GetObject("btnEnviarTurno.Image"), System.Drawing.Image)
        Me.btnEnviarTurno.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnEnviarTurno.Location = New System.Drawing.Point(3, 73)
        Me.btnEnviarTurno.Name = "btnEnviarTurno"
        Me.btnEnviarTurno.Size = New System.Drawing.Size(70, 22)
        Me.btnEnviarTurno.TabIndex = 82
        Me.btnEnviarTurno.Text = "Enviar"
        Me.btnEnviarTurno.ToolTipTitle = "Enviar Turno al Cliente"
        Me.btnEnviarTurno.Visible = False
        '
        'btnCargaAvanzada
        '
        Me.btnCargaAvanzada.Image = CType(resources.GetObject("btnCargaAvanzada.Image"), System.Drawing.Image)
        Me.btnCargaAvanzada.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnCargaAvanzada.Location = New System.Drawing.Point(447, 176)
        Me.btnCargaAvanzada.Name = "btnCargaAvanzada"
        Me.btnCargaAvanzada.Size = New System.Drawing.Size(107, 22)
        Me.btnCargaAvanzada.TabIndex = 87
        Me.btnCargaAvanzada.Text = "Carga Avanzada"
        Me.btnCargaAvanzada.ToolTipTitle = "Pasar Importes"
        '
        'btnAdjuntarArchivos
        '
        Me.btnAdjuntarArchivos.Image = CType(resources.GetObject("btnAdjuntarArchivos.Image"), System.Drawing.Image)
        Me.btnAdjuntarArchivos.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnAdjuntarArchivos.Location = New System.Drawing.Point(38, 185)
        Me.btnAdjuntarArchivos.Name = "btnAdjuntarArchivos"
        Me.btnAdjuntarArchivos.Size = New System.Drawing.Size(35, 22)
        Me.btnAdjuntarArchivos.TabIndex = 86
        Me.btnAdjuntarArchivos.ToolTip = "Adjuntar archivos al presupuesto actual."
        Me.btnAdjuntarArchivos.ToolTipTitle = "Adjuntar Archivos"
        '
        'btnAbrirArchivos
        '
        Me.btnAbrirArchivos.Image = CType(resources.GetObject("btnAbrirArchivos.Image"), System.Drawing.Image)
        Me.btnAbrirArchivos.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnAbrirArchivos.Location = New System.Drawing.Point(0, 185)
        Me.btnAbrirArchivos.Name = "btnAbrirArchivos"
        Me.btnAbrirArchivos.Size = New System.Drawing.Size(38, 22)
        Me.btnAbrirArchivos.TabIndex = 85
        Me.btnAbrirArchivos.ToolTip = "Abrir la carpeta de adjuntos asociados al presupuesto actual."
        Me.btnAbrirArchivos.ToolTipTitle = "Abrir Adjuntos"
        '
        'btnFotos
        '
        Me.btnFotos.Image = CType(resources.GetObject("btnFotos.Image"), System.Drawing.Image)
        Me.btnFotos.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnFotos.Location = New System.Drawing.Point(0, 164)
        Me.btnFotos.Name = "btnFotos"
        Me.btnFotos.Size = New System.Drawing.Size(38, 22)
        Me.btnFotos.TabIndex = 84
        Me.btnFotos.ToolTip = "Gestionar fotos del presupuesto."
        Me.btnFotos.ToolTipTitle = "Adjuntar Fotos"
        '
        'btnPaquetes
        '
        Me.btnPaquetes.Image = CType(resources.GetObject("btnPaquetes.Image"), System.Drawing.Image)
        Me.btnPaquetes.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnPaquetes.Location = New System.Drawing.Point(584, 176)
        Me.btnPaquetes.Name = "btnPaquetes"
        Me.btnPaquetes.Size = New System.Drawing.Size(96, 22)
        Me.btnPaquetes.TabIndex = 83
        Me.btnPaquetes.Text = "Paquetes"
        Me.btnPaquetes.ToolTipTitle = "Gestor Paquete de Reparaciones"
        '
        'btnZoom
        '
        Me.btnZoom.Image = My.Resources.Resources.Lupa16
        Me.btnZoom.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnZoom.Location = New System.Drawing.Point(964, 166)
        Me.btnZoom.Name = "btnZoom"
        Me.btnZoom.Size = New System.Drawing.Size(42, 38)
        Me.btnZoom.TabIndex = 33
        Me.btnZoom.ToolTip = "Amplia o Reduce Grilla de Carga"
        '
        'txtKMS
        '
        Me.txtKMS.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtKMS.EnterMoveNextControl = True
        Me.txtKMS.Location = New System.Drawing.Point(270, 145)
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
        Me.txtKMS.TabIndex = 3
        '
        'btnCargaRapida
        '
        Me.btnCargaRapida.Image = CType(resources.GetObject("btnCargaRapida.Image"), System.Drawing.Image)
        Me.btnCargaRapida.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnCargaRapida.Location = New System.Drawing.Point(447, 148)
        Me.btnCargaRapida.Name = "btnCargaRapida"
        Me.btnCargaRapida.Size = New System.Drawing.Size(107, 22)
        Me.btnCargaRapida.TabIndex = 82
        Me.btnCargaRapida.Text = "Carga Rápida"
        Me.btnCargaRapida.ToolTipTitle = "Pasar Importes"
        '
        'btnAsigRepuestos
        '
        Me.btnAsigRepuestos.Image = CType(resources.GetObject("btnAsigRepuestos.Image"), System.Drawing.Image)
        Me.btnAsigRepuestos.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnAsigRepuestos.Location = New System.Drawing.Point(693, 176)
        Me.btnAsigRepuestos.Name = "btnAsigRepuestos"
        Me.btnAsigRepuestos.Size = New System.Drawing.Size(107, 22)
        Me.btnAsigRepuestos.TabIndex = 48
        Me.btnAsigRepuestos.Text = "Rep.Asociados"
        Me.btnAsigRepuestos.ToolTipTitle = "Pasar Importes"
        Me.btnAsigRepuestos.Visible = False
        '
        'txtNroSiniestro
        '
        Me.txtNroSiniestro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNroSiniestro.EditValue = ""
        Me.txtNroSiniestro.EnterMoveNextControl = True
        Me.txtNroSiniestro.Location = New System.Drawing.Point(656, 143)
        Me.txtNroSiniestro.Name = "txtNroSiniestro"
        Me.txtNroSiniestro.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNroSiniestro.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNroSiniestro.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtNroSiniestro.Properties.Appearance.Options.UseBackColor = True
        Me.txtNroSiniestro.Properties.Appearance.Options.UseFont = True
        Me.txtNroSiniestro.Properties.Appearance.Options.UseForeColor = True
        Me.txtNroSiniestro.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNroSiniestro.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtNroSiniestro.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtNroSiniestro.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtNroSiniestro.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtNroSiniestro.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtNroSiniestro.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNroSiniestro.Properties.MaxLength = 40
        Me.txtNroSiniestro.Size = New System.Drawing.Size(350, 20)
        Me.txtNroSiniestro.TabIndex = 7
        Me.txtNroSiniestro.Visible = False
        '
        'btnEliminTurnos
        '
        Me.btnEliminTurnos.Image = CType(resources.GetObject("btnEliminTurnos.Image"), System.Drawing.Image)
        Me.btnEliminTurnos.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnEliminTurnos.Location = New System.Drawing.Point(3, 49)
        Me.btnEliminTurnos.Name = "btnEliminTurnos"
        Me.btnEliminTurnos.Size = New System.Drawing.Size(70, 22)
        Me.btnEliminTurnos.TabIndex = 81
        Me.btnEliminTurnos.Text = "Elim.T"
        Me.btnEliminTurnos.ToolTipTitle = "Pasar Importes"
        Me.btnEliminTurnos.Visible = False
        '
        'btnGestionTurnos
        '
        Me.btnGestionTurnos.Image = CType(resources.GetObject("btnGestionTurnos.Image"), System.Drawing.Image)
        Me.btnGestionTurnos.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnGestionTurnos.Location = New System.Drawing.Point(3, 25)
        Me.btnGestionTurnos.Name = "btnGestionTurnos"
        Me.btnGestionTurnos.Size = New System.Drawing.Size(70, 22)
        Me.btnGestionTurnos.TabIndex = 81
        Me.btnGestionTurnos.Text = "Turnos"
        Me.btnGestionTurnos.ToolTipTitle = "Pasar Importes"
        Me.btnGestionTurnos.Visible = False
        '
        'txtCerrado
        '
        Me.txtCerrado.Appearance.BackColor = System.Drawing.Color.DodgerBlue
        Me.txtCerrado.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCerrado.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtCerrado.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCerrado.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtCerrado.Location = New System.Drawing.Point(742, 6)
        Me.txtCerrado.Name = "txtCerrado"
        Me.txtCerrado.Size = New System.Drawing.Size(123, 24)
        Me.txtCerrado.TabIndex = 69
        Me.txtCerrado.Text = "Cerrado"
        Me.txtCerrado.Visible = False
        '
        'txtAnulada
        '
        Me.txtAnulada.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAnulada.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnulada.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtAnulada.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAnulada.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtAnulada.Location = New System.Drawing.Point(612, 6)
        Me.txtAnulada.Name = "txtAnulada"
        Me.txtAnulada.Size = New System.Drawing.Size(123, 24)
        Me.txtAnulada.TabIndex = 69
        Me.txtAnulada.Text = "Anulado"
        Me.txtAnulada.Visible = False
        '
        'txtTieneOR
        '
        Me.txtTieneOR.EnterMoveNextControl = True
        Me.txtTieneOR.Location = New System.Drawing.Point(472, 114)
        Me.txtTieneOR.Name = "txtTieneOR"
        Me.txtTieneOR.Properties.Caption = "Tiene OR"
        Me.txtTieneOR.Size = New System.Drawing.Size(71, 19)
        Me.txtTieneOR.TabIndex = 4
        '
        'GridLookUpEditUSUARIOS
        '
        Me.GridLookUpEditUSUARIOS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridLookUpEditUSUARIOS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditUSUARIOS.EnterMoveNextControl = True
        Me.GridLookUpEditUSUARIOS.Location = New System.Drawing.Point(656, 91)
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
        Me.GridLookUpEditUSUARIOS.Size = New System.Drawing.Size(350, 20)
        Me.GridLookUpEditUSUARIOS.TabIndex = 5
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
        Me.LabelControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Location = New System.Drawing.Point(578, 94)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl4.TabIndex = 77
        Me.LabelControl4.Text = "Confeccionó"
        '
        'GridLookUpEditCAUSAS
        '
        Me.GridLookUpEditCAUSAS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridLookUpEditCAUSAS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCAUSAS.EnterMoveNextControl = True
        Me.GridLookUpEditCAUSAS.Location = New System.Drawing.Point(656, 117)
        Me.GridLookUpEditCAUSAS.Name = "GridLookUpEditCAUSAS"
        Me.GridLookUpEditCAUSAS.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditCAUSAS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditCAUSAS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCAUSAS.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditCAUSAS.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditCAUSAS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCAUSAS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Redo)})
        Me.GridLookUpEditCAUSAS.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditCAUSAS.Properties.View = Me.GridView6
        Me.GridLookUpEditCAUSAS.Size = New System.Drawing.Size(350, 20)
        Me.GridLookUpEditCAUSAS.TabIndex = 6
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
        Me.GridLookUpEditSEGUROS.Location = New System.Drawing.Point(75, 119)
        Me.GridLookUpEditSEGUROS.Name = "GridLookUpEditSEGUROS"
        Me.GridLookUpEditSEGUROS.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridLookUpEditSEGUROS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditSEGUROS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditSEGUROS.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditSEGUROS.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditSEGUROS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditSEGUROS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Redo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis)})
        Me.GridLookUpEditSEGUROS.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        InitializeComponentEncabezadoGrilla()
        InitializeComponentAccionesAjustes()
        InitializeComponentImportes()
        InitializeComponentCierreInicializacion()
    End Sub

End Class
