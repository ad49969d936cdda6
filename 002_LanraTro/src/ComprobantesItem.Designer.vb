Partial Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComprobantesItem))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.GroupControlDATOS = New DevExpress.XtraEditors.GroupControl
        Me.btnSegSuspendido = New DevExpress.XtraEditors.CheckButton
        Me.btnSeguimiento = New DevExpress.XtraEditors.SimpleButton
        Me.GridLookUpEditLP = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView10 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lblLP = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditDEPOSITOS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridLookUpEditCC = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.lblFE = New DevExpress.XtraEditors.LabelControl
        Me.lblReceptor = New DevExpress.XtraEditors.LabelControl
        Me.lblConfecciona = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaVencimiento = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaComprobante = New DevExpress.XtraEditors.DateEdit
        Me.txtTC = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtCONTROL = New DevExpress.XtraEditors.LabelControl
        Me.txtLETRA = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.lblDetalleEntidad = New DevExpress.XtraEditors.LabelControl
        Me.txtNroCAI = New DevExpress.XtraEditors.TextEdit
        Me.txtNroTalonario = New DevExpress.XtraEditors.TextEdit
        Me.txtNroComprobante = New DevExpress.XtraEditors.TextEdit
        Me.GridLookUpEditEntidades = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.lblEntidad = New DevExpress.XtraEditors.LabelControl
        Me.PANEL_GRILLA = New DevExpress.XtraEditors.PanelControl
        Me.GridControlITEMS = New DevExpress.XtraGrid.GridControl
        Me.GridViewITEMS = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemGridLookUpEditCODIGOS = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemGridLookUpEditARTICULOS = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemMemoExEditDetallado = New DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit
        Me.PanelControlPIE = New DevExpress.XtraEditors.PanelControl
        Me.btnVencimientosFCE = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancelaCP = New DevExpress.XtraEditors.SimpleButton
        Me.RadioGroupMotivoNC = New DevExpress.XtraEditors.RadioGroup
        Me.lblTipoOperacion = New DevExpress.XtraEditors.LabelControl
        Me.LblInfoCae = New DevExpress.XtraEditors.LabelControl
        Me.lblNC = New DevExpress.XtraEditors.LabelControl
        Me.txtTalonarioRef = New DevExpress.XtraEditors.TextEdit
        Me.txtNumeroRef = New DevExpress.XtraEditors.TextEdit
        Me.AxHASAR1 = New AxFiscalPrinterLib.AxHASAR
        Me.GroupControlIMPUTACION = New DevExpress.XtraEditors.GroupControl
        Me.RadioGroupFormaImputacion = New DevExpress.XtraEditors.RadioGroup
        Me.GroupControlFISCAL = New DevExpress.XtraEditors.GroupControl
        Me.txtAñoFiscal = New DevExpress.XtraEditors.TextEdit
        Me.txtMesFiscal = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtAnulada = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtObservaciones = New DevExpress.XtraEditors.MemoEdit
        Me.txtCotMoneda = New DevExpress.XtraEditors.SpinEdit
        Me.GridLookUpEditMONEDAS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lblFacAsoc = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaCot = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControlIMPORTES = New DevExpress.XtraEditors.GroupControl
        Me.CheckIva = New DevExpress.XtraEditors.CheckEdit
        Me.txtSubtotal = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.CheckEditDESCUENTO = New DevExpress.XtraEditors.CheckEdit
        Me.GridLookUpEditIVA = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtIVA = New DevExpress.XtraEditors.SpinEdit
        Me.txtGravado = New DevExpress.XtraEditors.SpinEdit
        Me.txtExento = New DevExpress.XtraEditors.SpinEdit
        Me.txtII = New DevExpress.XtraEditors.SpinEdit
        Me.txtPIBPROV = New DevExpress.XtraEditors.SpinEdit
        Me.txtPIB = New DevExpress.XtraEditors.SpinEdit
        Me.txtPIVA = New DevExpress.XtraEditors.SpinEdit
        Me.txtBonificacion = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtTotal = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.lblTotal = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.lblIBProvincia = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerINTERNET = New System.Windows.Forms.Timer(Me.components)
        CType(Me.GroupControlDATOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlDATOS.SuspendLayout()
        CType(Me.GridLookUpEditLP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditDEPOSITOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaVencimiento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaComprobante.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaComprobante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLETRA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.txtNroCAI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroTalonario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroComprobante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditEntidades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PANEL_GRILLA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PANEL_GRILLA.SuspendLayout()
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditCODIGOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditARTICULOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoExEditDetallado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlPIE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlPIE.SuspendLayout()
        CType(Me.RadioGroupMotivoNC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTalonarioRef.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumeroRef.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxHASAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlIMPUTACION, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlIMPUTACION.SuspendLayout()
        CType(Me.RadioGroupFormaImputacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlFISCAL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlFISCAL.SuspendLayout()
        CType(Me.txtAñoFiscal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMesFiscal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCotMoneda.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditMONEDAS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaCot.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaCot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlIMPORTES, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlIMPORTES.SuspendLayout()
        CType(Me.CheckIva.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubtotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.txtTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControlDATOS
        '
        Me.GroupControlDATOS.Appearance.BackColor = System.Drawing.Color.SkyBlue
        Me.GroupControlDATOS.Appearance.Options.UseBackColor = True
        Me.GroupControlDATOS.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControlDATOS.Controls.Add(Me.btnSegSuspendido)
        Me.GroupControlDATOS.Controls.Add(Me.btnSeguimiento)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditLP)
        Me.GroupControlDATOS.Controls.Add(Me.lblLP)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl13)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditDEPOSITOS)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditCC)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl3)
        Me.GroupControlDATOS.Controls.Add(Me.lblFE)
        Me.GroupControlDATOS.Controls.Add(Me.lblReceptor)
        Me.GroupControlDATOS.Controls.Add(Me.lblConfecciona)
        Me.GroupControlDATOS.Controls.Add(Me.txtFechaVencimiento)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl5)
        Me.GroupControlDATOS.Controls.Add(Me.txtFechaComprobante)
        Me.GroupControlDATOS.Controls.Add(Me.txtTC)
        Me.GroupControlDATOS.Controls.Add(Me.txtCONTROL)
        Me.GroupControlDATOS.Controls.Add(Me.txtLETRA)
        Me.GroupControlDATOS.Controls.Add(Me.GroupControl3)
        Me.GroupControlDATOS.Controls.Add(Me.txtNroCAI)
        Me.GroupControlDATOS.Controls.Add(Me.txtNroTalonario)
        Me.GroupControlDATOS.Controls.Add(Me.txtNroComprobante)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditEntidades)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl6)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl9)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl2)
        Me.GroupControlDATOS.Controls.Add(Me.lblEntidad)
        Me.GroupControlDATOS.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControlDATOS.Location = New System.Drawing.Point(0, 0)
        Me.GroupControlDATOS.Name = "GroupControlDATOS"
        Me.GroupControlDATOS.Size = New System.Drawing.Size(825, 150)
        Me.GroupControlDATOS.TabIndex = 1
        Me.GroupControlDATOS.Text = "Datos Comprobante"
        Me.GroupControlDATOS.UseDisabledStatePainter = False
        '
        'btnSegSuspendido
        '
        Me.btnSegSuspendido.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btnSegSuspendido.Image = CType(resources.GetObject("btnSegSuspendido.Image"), System.Drawing.Image)
        Me.btnSegSuspendido.Location = New System.Drawing.Point(788, 27)
        Me.btnSegSuspendido.Name = "btnSegSuspendido"
        Me.btnSegSuspendido.Size = New System.Drawing.Size(26, 20)
        Me.btnSegSuspendido.TabIndex = 91
        Me.btnSegSuspendido.Text = "Seg.Suspendido"
        Me.btnSegSuspendido.ToolTip = "Suspende o Reactiva el seguimiento del comprobante en cuestión."
        '
        'btnSeguimiento
        '
        Me.btnSeguimiento.Image = CType(resources.GetObject("btnSeguimiento.Image"), System.Drawing.Image)
        Me.btnSeguimiento.Location = New System.Drawing.Point(762, 27)
        Me.btnSeguimiento.Name = "btnSeguimiento"
        Me.btnSeguimiento.Size = New System.Drawing.Size(26, 20)
        Me.btnSeguimiento.TabIndex = 90
        Me.btnSeguimiento.Text = "Ver Seguimiento"
        Me.btnSeguimiento.ToolTip = "Establece la fecha de aviso del comprobante en cuestión."
        '
        'GridLookUpEditLP
        '
        Me.GridLookUpEditLP.EditValue = "0"
        Me.GridLookUpEditLP.EnterMoveNextControl = True
        Me.GridLookUpEditLP.Location = New System.Drawing.Point(121, 124)
        Me.GridLookUpEditLP.Name = "GridLookUpEditLP"
        Me.GridLookUpEditLP.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditLP.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditLP.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditLP.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditLP.Properties.Appearance.Options.UseTextOptions = True
        Me.GridLookUpEditLP.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridLookUpEditLP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditLP.Properties.PopupFormSize = New System.Drawing.Size(76, 10)
        Me.GridLookUpEditLP.Properties.View = Me.GridView10
        Me.GridLookUpEditLP.Size = New System.Drawing.Size(206, 20)
        Me.GridLookUpEditLP.TabIndex = 84
        '
        'GridView10
        '
        Me.GridView10.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView10.Name = "GridView10"
        Me.GridView10.OptionsCustomization.AllowColumnMoving = False
        Me.GridView10.OptionsCustomization.AllowFilter = False
        Me.GridView10.OptionsCustomization.AllowGroup = False
        Me.GridView10.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView10.OptionsView.ShowGroupPanel = False
        '
        'lblLP
        '
        Me.lblLP.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblLP.Location = New System.Drawing.Point(6, 127)
        Me.lblLP.Name = "lblLP"
        Me.lblLP.Size = New System.Drawing.Size(71, 13)
        Me.lblLP.TabIndex = 83
        Me.lblLP.Text = "Lista Precios"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(438, 127)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl13.TabIndex = 82
        Me.LabelControl13.Text = "Depósito"
        '
        'GridLookUpEditDEPOSITOS
        '
        Me.GridLookUpEditDEPOSITOS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditDEPOSITOS.EnterMoveNextControl = True
        Me.GridLookUpEditDEPOSITOS.Location = New System.Drawing.Point(498, 124)
        Me.GridLookUpEditDEPOSITOS.Name = "GridLookUpEditDEPOSITOS"
        Me.GridLookUpEditDEPOSITOS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditDEPOSITOS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditDEPOSITOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditDEPOSITOS.Properties.PopupFormSize = New System.Drawing.Size(290, 280)
        Me.GridLookUpEditDEPOSITOS.Properties.View = Me.GridView4
        Me.GridLookUpEditDEPOSITOS.Size = New System.Drawing.Size(290, 20)
        Me.GridLookUpEditDEPOSITOS.TabIndex = 81
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'GridLookUpEditCC
        '
        Me.GridLookUpEditCC.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCC.EnterMoveNextControl = True
        Me.GridLookUpEditCC.Location = New System.Drawing.Point(498, 99)
        Me.GridLookUpEditCC.Name = "GridLookUpEditCC"
        Me.GridLookUpEditCC.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditCC.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditCC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditCC.Properties.PopupFormSize = New System.Drawing.Size(262, 250)
        Me.GridLookUpEditCC.Properties.View = Me.GridView3
        Me.GridLookUpEditCC.Size = New System.Drawing.Size(290, 20)
        Me.GridLookUpEditCC.TabIndex = 9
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
        Me.LabelControl3.Location = New System.Drawing.Point(438, 102)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl3.TabIndex = 78
        Me.LabelControl3.Text = "Cent.Costo"
        '
        'lblFE
        '
        Me.lblFE.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFE.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.lblFE.Location = New System.Drawing.Point(676, 8)
        Me.lblFE.Name = "lblFE"
        Me.lblFE.Size = New System.Drawing.Size(140, 13)
        Me.lblFE.TabIndex = 76
        Me.lblFE.Text = "[FACTURA ELECTRONICA]"
        '
        'lblReceptor
        '
        Me.lblReceptor.Appearance.BackColor = System.Drawing.Color.OrangeRed
        Me.lblReceptor.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblReceptor.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblReceptor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblReceptor.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblReceptor.Location = New System.Drawing.Point(323, 3)
        Me.lblReceptor.Name = "lblReceptor"
        Me.lblReceptor.Size = New System.Drawing.Size(275, 18)
        Me.lblReceptor.TabIndex = 75
        Me.lblReceptor.Text = " Es receptor de Factura de Crédito Electrónica"
        Me.lblReceptor.Visible = False
        '
        'lblConfecciona
        '
        Me.lblConfecciona.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblConfecciona.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.lblConfecciona.Location = New System.Drawing.Point(6, 8)
        Me.lblConfecciona.Name = "lblConfecciona"
        Me.lblConfecciona.Size = New System.Drawing.Size(77, 13)
        Me.lblConfecciona.TabIndex = 75
        Me.lblConfecciona.Text = "Confecciona..."
        '
        'txtFechaVencimiento
        '
        Me.txtFechaVencimiento.EditValue = Nothing
        Me.txtFechaVencimiento.EnterMoveNextControl = True
        Me.txtFechaVencimiento.Location = New System.Drawing.Point(694, 76)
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
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(632, 79)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl5.TabIndex = 72
        Me.LabelControl5.Text = "Venc.Comp."
        '
        'txtFechaComprobante
        '
        Me.txtFechaComprobante.EditValue = Nothing
        Me.txtFechaComprobante.EnterMoveNextControl = True
        Me.txtFechaComprobante.Location = New System.Drawing.Point(666, 27)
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
        'txtTC
        '
        Me.txtTC.EditValue = "."
        Me.txtTC.Location = New System.Drawing.Point(498, 50)
        Me.txtTC.Name = "txtTC"
        Me.txtTC.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTC.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTC.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtTC.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTC.Properties.Items.AddRange(New Object() {"Factura", "Nota de Crédito", "Nota de Débito", "FCE Factura", "FCE Nota de Crédito", "FCE Nota de Débito"})
        Me.txtTC.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtTC.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtTC.Size = New System.Drawing.Size(128, 20)
        Me.txtTC.TabIndex = 3
        '
        'txtCONTROL
        '
        Me.txtCONTROL.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtCONTROL.Location = New System.Drawing.Point(295, 100)
        Me.txtCONTROL.Name = "txtCONTROL"
        Me.txtCONTROL.Size = New System.Drawing.Size(68, 13)
        Me.txtCONTROL.TabIndex = 70
        Me.txtCONTROL.Text = "Control_Clave"
        Me.txtCONTROL.Visible = False
        '
        'txtLETRA
        '
        Me.txtLETRA.Location = New System.Drawing.Point(632, 50)
        Me.txtLETRA.Name = "txtLETRA"
        Me.txtLETRA.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtLETRA.Properties.Appearance.Options.UseFont = True
        Me.txtLETRA.Properties.Appearance.Options.UseTextOptions = True
        Me.txtLETRA.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtLETRA.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtLETRA.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtLETRA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtLETRA.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtLETRA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtLETRA.Size = New System.Drawing.Size(41, 20)
        Me.txtLETRA.TabIndex = 4
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControl3.Controls.Add(Me.lblDetalleEntidad)
        Me.GroupControl3.Location = New System.Drawing.Point(6, 49)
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
        'txtNroCAI
        '
        Me.txtNroCAI.EditValue = ""
        Me.txtNroCAI.Enabled = False
        Me.txtNroCAI.Location = New System.Drawing.Point(498, 76)
        Me.txtNroCAI.Name = "txtNroCAI"
        Me.txtNroCAI.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNroCAI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtNroCAI.Properties.Appearance.Options.UseBackColor = True
        Me.txtNroCAI.Properties.Appearance.Options.UseForeColor = True
        Me.txtNroCAI.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNroCAI.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNroCAI.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtNroCAI.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtNroCAI.Properties.Mask.EditMask = "\d{0,14}"
        Me.txtNroCAI.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtNroCAI.Properties.MaxLength = 14
        Me.txtNroCAI.Size = New System.Drawing.Size(128, 20)
        Me.txtNroCAI.TabIndex = 7
        '
        'txtNroTalonario
        '
        Me.txtNroTalonario.EditValue = ""
        Me.txtNroTalonario.EnterMoveNextControl = True
        Me.txtNroTalonario.Location = New System.Drawing.Point(676, 50)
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
        Me.txtNroComprobante.Location = New System.Drawing.Point(717, 50)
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
        Me.GridLookUpEditEntidades.Location = New System.Drawing.Point(71, 27)
        Me.GridLookUpEditEntidades.Name = "GridLookUpEditEntidades"
        Me.GridLookUpEditEntidades.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditEntidades.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditEntidades.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditEntidades.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close, "...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditEntidades.Properties.ImmediatePopup = True
        Me.GridLookUpEditEntidades.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditEntidades.Properties.View = Me.GridView1
        Me.GridLookUpEditEntidades.Size = New System.Drawing.Size(527, 20)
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
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(438, 79)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl6.TabIndex = 22
        Me.LabelControl6.Text = "Nro.de CAI"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(633, 30)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl9.TabIndex = 27
        Me.LabelControl9.Text = "Fecha"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(438, 53)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl2.TabIndex = 22
        Me.LabelControl2.Text = "Comprob."
        '
        'lblEntidad
        '
        Me.lblEntidad.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEntidad.Location = New System.Drawing.Point(6, 30)
        Me.lblEntidad.Name = "lblEntidad"
        Me.lblEntidad.Size = New System.Drawing.Size(59, 13)
        Me.lblEntidad.TabIndex = 22
        Me.lblEntidad.Text = "Proveedor"
        '
        'PANEL_GRILLA
        '
        Me.PANEL_GRILLA.Controls.Add(Me.GridControlITEMS)
        Me.PANEL_GRILLA.Dock = System.Windows.Forms.DockStyle.Top
        Me.PANEL_GRILLA.Location = New System.Drawing.Point(0, 150)
        Me.PANEL_GRILLA.Name = "PANEL_GRILLA"
        Me.PANEL_GRILLA.Size = New System.Drawing.Size(825, 198)
        Me.PANEL_GRILLA.TabIndex = 3
        '
        'GridControlITEMS
        '
        Me.GridControlITEMS.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridControlITEMS.Location = New System.Drawing.Point(2, 2)
        Me.GridControlITEMS.MainView = Me.GridViewITEMS
        Me.GridControlITEMS.Name = "GridControlITEMS"
        Me.GridControlITEMS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit2, Me.RepositoryItemGridLookUpEditARTICULOS, Me.RepositoryItemCalcEdit2, Me.RepositoryItemGridLookUpEditCODIGOS, Me.RepositoryItemMemoExEditDetallado})
        Me.GridControlITEMS.Size = New System.Drawing.Size(821, 196)
        Me.GridControlITEMS.TabIndex = 10
        Me.GridControlITEMS.UseDisabledStatePainter = False
        Me.GridControlITEMS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewITEMS})
        '
        'GridViewITEMS
        '
        Me.GridViewITEMS.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn10, Me.GridColumn1, Me.GridColumn7, Me.GridColumn11, Me.GridColumn13, Me.GridColumn8, Me.GridColumn5, Me.GridColumn4, Me.GridColumn3, Me.GridColumn2, Me.GridColumn18, Me.GridColumn6})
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
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Código"
        Me.GridColumn7.ColumnEdit = Me.RepositoryItemGridLookUpEditCODIGOS
        Me.GridColumn7.FieldName = "ID_ARTICULO"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 0
        Me.GridColumn7.Width = 100
        '
        'RepositoryItemGridLookUpEditCODIGOS
        '
        Me.RepositoryItemGridLookUpEditCODIGOS.AutoHeight = False
        Me.RepositoryItemGridLookUpEditCODIGOS.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEditCODIGOS.Name = "RepositoryItemGridLookUpEditCODIGOS"
        Me.RepositoryItemGridLookUpEditCODIGOS.View = Me.GridView2
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Item"
        Me.GridColumn11.ColumnEdit = Me.RepositoryItemGridLookUpEditARTICULOS
        Me.GridColumn11.FieldName = "ID_ARTICULO"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowMove = False
        Me.GridColumn11.OptionsColumn.AllowSize = False
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 1
        Me.GridColumn11.Width = 160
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
        Me.RepositoryItemGridLookUpEdit1View.OptionsFind.AlwaysVisible = True
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        Me.RepositoryItemGridLookUpEdit1View.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowForFocusedRow
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Descripción"
        Me.GridColumn13.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.GridColumn13.FieldName = "DESCRIPCION"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.AllowMove = False
        Me.GridColumn13.OptionsColumn.FixedWidth = True
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 2
        Me.GridColumn13.Width = 120
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Costo"
        Me.GridColumn8.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.GridColumn8.DisplayFormat.FormatString = "N2"
        Me.GridColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn8.FieldName = "PRECIO_COSTO"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        Me.GridColumn8.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn8.OptionsColumn.AllowMove = False
        Me.GridColumn8.OptionsColumn.AllowSize = False
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 3
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.Caption = "P.Unit."
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.GridColumn5.DisplayFormat.FormatString = "N2"
        Me.GridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.FieldName = "PUNIT"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowMove = False
        Me.GridColumn5.OptionsColumn.AllowSize = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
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
        Me.GridColumn4.OptionsColumn.AllowMove = False
        Me.GridColumn4.OptionsColumn.AllowSize = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 5
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "% Iva"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.GridColumn3.FieldName = "PORC_IVA"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowFocus = False
        Me.GridColumn3.OptionsColumn.AllowMove = False
        Me.GridColumn3.OptionsColumn.AllowSize = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 6
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Iva"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.GridColumn2.FieldName = "IVA"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowFocus = False
        Me.GridColumn2.OptionsColumn.AllowMove = False
        Me.GridColumn2.OptionsColumn.AllowSize = False
        Me.GridColumn2.Width = 40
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
        Me.GridColumn18.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.GridColumn18.DisplayFormat.FormatString = "N2"
        Me.GridColumn18.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn18.FieldName = "TOTAL"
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
        '
        'RepositoryItemMemoExEditDetallado
        '
        Me.RepositoryItemMemoExEditDetallado.AutoHeight = False
        Me.RepositoryItemMemoExEditDetallado.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemMemoExEditDetallado.MaxLength = 790
        Me.RepositoryItemMemoExEditDetallado.Name = "RepositoryItemMemoExEditDetallado"
        Me.RepositoryItemMemoExEditDetallado.ShowIcon = False
        '
        'PanelControlPIE
        '
        Me.PanelControlPIE.Controls.Add(Me.btnVencimientosFCE)
        Me.PanelControlPIE.Controls.Add(Me.btnCancelaCP)
        Me.PanelControlPIE.Controls.Add(Me.RadioGroupMotivoNC)
        Me.PanelControlPIE.Controls.Add(Me.lblTipoOperacion)
        Me.PanelControlPIE.Controls.Add(Me.LblInfoCae)
        Me.PanelControlPIE.Controls.Add(Me.lblNC)
        Me.PanelControlPIE.Controls.Add(Me.txtTalonarioRef)
        Me.PanelControlPIE.Controls.Add(Me.txtNumeroRef)
        Me.PanelControlPIE.Controls.Add(Me.AxHASAR1)
        Me.PanelControlPIE.Controls.Add(Me.GroupControlIMPUTACION)
        Me.PanelControlPIE.Controls.Add(Me.GroupControlFISCAL)
        Me.PanelControlPIE.Controls.Add(Me.txtAnulada)
        Me.PanelControlPIE.Controls.Add(Me.LabelControl7)
        Me.PanelControlPIE.Controls.Add(Me.txtObservaciones)
        Me.PanelControlPIE.Controls.Add(Me.txtCotMoneda)
        Me.PanelControlPIE.Controls.Add(Me.GridLookUpEditMONEDAS)
        Me.PanelControlPIE.Controls.Add(Me.lblFacAsoc)
        Me.PanelControlPIE.Controls.Add(Me.LabelControl23)
        Me.PanelControlPIE.Controls.Add(Me.LabelControl21)
        Me.PanelControlPIE.Controls.Add(Me.txtFechaCot)
        Me.PanelControlPIE.Controls.Add(Me.LabelControl14)
        Me.PanelControlPIE.Controls.Add(Me.GroupControlIMPORTES)
        Me.PanelControlPIE.Location = New System.Drawing.Point(0, 348)
        Me.PanelControlPIE.Name = "PanelControlPIE"
        Me.PanelControlPIE.Size = New System.Drawing.Size(825, 261)
        Me.PanelControlPIE.TabIndex = 4
        Me.PanelControlPIE.UseDisabledStatePainter = False
        '
        'btnVencimientosFCE
        '
        Me.btnVencimientosFCE.Image = CType(resources.GetObject("btnVencimientosFCE.Image"), System.Drawing.Image)
        Me.btnVencimientosFCE.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnVencimientosFCE.Location = New System.Drawing.Point(332, 39)
        Me.btnVencimientosFCE.Name = "btnVencimientosFCE"
        Me.btnVencimientosFCE.Size = New System.Drawing.Size(138, 26)
        Me.btnVencimientosFCE.TabIndex = 91
        Me.btnVencimientosFCE.Text = "Vencimientos FCE"
        Me.btnVencimientosFCE.ToolTipTitle = "Pasar Importes"
        Me.btnVencimientosFCE.Visible = False
        '
        'btnCancelaCP
        '
        Me.btnCancelaCP.Image = CType(resources.GetObject("btnCancelaCP.Image"), System.Drawing.Image)
        Me.btnCancelaCP.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnCancelaCP.Location = New System.Drawing.Point(332, 7)
        Me.btnCancelaCP.Name = "btnCancelaCP"
        Me.btnCancelaCP.Size = New System.Drawing.Size(138, 26)
        Me.btnCancelaCP.TabIndex = 92
        Me.btnCancelaCP.Text = "Cancela CP"
        Me.btnCancelaCP.ToolTipTitle = "Pasar Importes"
        Me.btnCancelaCP.Visible = False
        '
        'RadioGroupMotivoNC
        '
        Me.RadioGroupMotivoNC.Location = New System.Drawing.Point(332, 71)
        Me.RadioGroupMotivoNC.Name = "RadioGroupMotivoNC"
        Me.RadioGroupMotivoNC.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.RadioGroupMotivoNC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RadioGroupMotivoNC.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroupMotivoNC.Properties.Appearance.Options.UseForeColor = True
        Me.RadioGroupMotivoNC.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.RadioGroupMotivoNC.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.RadioGroupMotivoNC.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.RadioGroupMotivoNC.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.RadioGroupMotivoNC.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "X Factura Rechazada"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "X Ajuste")})
        Me.RadioGroupMotivoNC.Size = New System.Drawing.Size(138, 50)
        Me.RadioGroupMotivoNC.TabIndex = 84
        Me.RadioGroupMotivoNC.Visible = False
        '
        'lblTipoOperacion
        '
        Me.lblTipoOperacion.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblTipoOperacion.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoOperacion.Appearance.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblTipoOperacion.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTipoOperacion.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTipoOperacion.Location = New System.Drawing.Point(195, 136)
        Me.lblTipoOperacion.Name = "lblTipoOperacion"
        Me.lblTipoOperacion.Size = New System.Drawing.Size(268, 23)
        Me.lblTipoOperacion.TabIndex = 83
        Me.lblTipoOperacion.Text = "[CONTADO]"
        '
        'LblInfoCae
        '
        Me.LblInfoCae.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LblInfoCae.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LblInfoCae.Location = New System.Drawing.Point(6, 236)
        Me.LblInfoCae.Name = "LblInfoCae"
        Me.LblInfoCae.Size = New System.Drawing.Size(12, 13)
        Me.LblInfoCae.TabIndex = 75
        Me.LblInfoCae.Text = "..."
        '
        'lblNC
        '
        Me.lblNC.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNC.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblNC.Location = New System.Drawing.Point(476, 13)
        Me.lblNC.Name = "lblNC"
        Me.lblNC.Size = New System.Drawing.Size(98, 13)
        Me.lblNC.TabIndex = 74
        Me.lblNC.Text = "Comp. Asociado..."
        Me.lblNC.Visible = False
        '
        'txtTalonarioRef
        '
        Me.txtTalonarioRef.EditValue = "0"
        Me.txtTalonarioRef.EnterMoveNextControl = True
        Me.txtTalonarioRef.Location = New System.Drawing.Point(498, 129)
        Me.txtTalonarioRef.Name = "txtTalonarioRef"
        Me.txtTalonarioRef.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTalonarioRef.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTalonarioRef.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTalonarioRef.Properties.Appearance.Options.UseBackColor = True
        Me.txtTalonarioRef.Properties.Appearance.Options.UseFont = True
        Me.txtTalonarioRef.Properties.Appearance.Options.UseForeColor = True
        Me.txtTalonarioRef.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTalonarioRef.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTalonarioRef.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTalonarioRef.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTalonarioRef.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTalonarioRef.Properties.Mask.EditMask = "\d+"
        Me.txtTalonarioRef.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtTalonarioRef.Properties.MaxLength = 4
        Me.txtTalonarioRef.Size = New System.Drawing.Size(38, 20)
        Me.txtTalonarioRef.TabIndex = 72
        Me.txtTalonarioRef.Visible = False
        '
        'txtNumeroRef
        '
        Me.txtNumeroRef.EditValue = "0"
        Me.txtNumeroRef.EnterMoveNextControl = True
        Me.txtNumeroRef.Location = New System.Drawing.Point(539, 129)
        Me.txtNumeroRef.Name = "txtNumeroRef"
        Me.txtNumeroRef.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNumeroRef.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroRef.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtNumeroRef.Properties.Appearance.Options.UseBackColor = True
        Me.txtNumeroRef.Properties.Appearance.Options.UseFont = True
        Me.txtNumeroRef.Properties.Appearance.Options.UseForeColor = True
        Me.txtNumeroRef.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNumeroRef.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNumeroRef.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumeroRef.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtNumeroRef.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtNumeroRef.Properties.Mask.EditMask = "\d+"
        Me.txtNumeroRef.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtNumeroRef.Properties.MaxLength = 8
        Me.txtNumeroRef.Size = New System.Drawing.Size(71, 20)
        Me.txtNumeroRef.TabIndex = 73
        Me.txtNumeroRef.Visible = False
        '
        'AxHASAR1
        '
        Me.AxHASAR1.Enabled = True
        Me.AxHASAR1.Location = New System.Drawing.Point(272, 9)
        Me.AxHASAR1.Name = "AxHASAR1"
        Me.AxHASAR1.OcxState = CType(resources.GetObject("AxHASAR1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxHASAR1.Size = New System.Drawing.Size(32, 32)
        Me.AxHASAR1.TabIndex = 72
        '
        'GroupControlIMPUTACION
        '
        Me.GroupControlIMPUTACION.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControlIMPUTACION.Controls.Add(Me.RadioGroupFormaImputacion)
        Me.GroupControlIMPUTACION.Enabled = False
        Me.GroupControlIMPUTACION.Location = New System.Drawing.Point(6, 56)
        Me.GroupControlIMPUTACION.Name = "GroupControlIMPUTACION"
        Me.GroupControlIMPUTACION.Size = New System.Drawing.Size(147, 79)
        Me.GroupControlIMPUTACION.TabIndex = 70
        Me.GroupControlIMPUTACION.TabStop = True
        Me.GroupControlIMPUTACION.Text = "Forma Imputación"
        Me.GroupControlIMPUTACION.UseDisabledStatePainter = False
        '
        'RadioGroupFormaImputacion
        '
        Me.RadioGroupFormaImputacion.Location = New System.Drawing.Point(5, 25)
        Me.RadioGroupFormaImputacion.Name = "RadioGroupFormaImputacion"
        Me.RadioGroupFormaImputacion.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.RadioGroupFormaImputacion.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RadioGroupFormaImputacion.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroupFormaImputacion.Properties.Appearance.Options.UseForeColor = True
        Me.RadioGroupFormaImputacion.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.RadioGroupFormaImputacion.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.RadioGroupFormaImputacion.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.RadioGroupFormaImputacion.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.RadioGroupFormaImputacion.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0.0!, "Contado"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Decimal), "Cuenta Corriente")})
        Me.RadioGroupFormaImputacion.Size = New System.Drawing.Size(138, 50)
        Me.RadioGroupFormaImputacion.TabIndex = 5
        '
        'GroupControlFISCAL
        '
        Me.GroupControlFISCAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControlFISCAL.Controls.Add(Me.txtAñoFiscal)
        Me.GroupControlFISCAL.Controls.Add(Me.txtMesFiscal)
        Me.GroupControlFISCAL.Controls.Add(Me.LabelControl4)
        Me.GroupControlFISCAL.Controls.Add(Me.LabelControl1)
        Me.GroupControlFISCAL.Location = New System.Drawing.Point(155, 56)
        Me.GroupControlFISCAL.Name = "GroupControlFISCAL"
        Me.GroupControlFISCAL.Size = New System.Drawing.Size(147, 79)
        Me.GroupControlFISCAL.TabIndex = 40
        Me.GroupControlFISCAL.Text = "Período Fiscal"
        Me.GroupControlFISCAL.UseDisabledStatePainter = False
        '
        'txtAñoFiscal
        '
        Me.txtAñoFiscal.EditValue = "2012"
        Me.txtAñoFiscal.Location = New System.Drawing.Point(76, 51)
        Me.txtAñoFiscal.Name = "txtAñoFiscal"
        Me.txtAñoFiscal.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.txtAñoFiscal.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtAñoFiscal.Properties.Appearance.Options.UseBackColor = True
        Me.txtAñoFiscal.Properties.Appearance.Options.UseForeColor = True
        Me.txtAñoFiscal.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAñoFiscal.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAñoFiscal.Properties.Mask.EditMask = "n0"
        Me.txtAñoFiscal.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtAñoFiscal.Size = New System.Drawing.Size(48, 20)
        Me.txtAñoFiscal.TabIndex = 11
        '
        'txtMesFiscal
        '
        Me.txtMesFiscal.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtMesFiscal.Location = New System.Drawing.Point(76, 26)
        Me.txtMesFiscal.Name = "txtMesFiscal"
        Me.txtMesFiscal.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.txtMesFiscal.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtMesFiscal.Properties.Appearance.Options.UseBackColor = True
        Me.txtMesFiscal.Properties.Appearance.Options.UseForeColor = True
        Me.txtMesFiscal.Properties.Appearance.Options.UseTextOptions = True
        Me.txtMesFiscal.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtMesFiscal.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtMesFiscal.Properties.IsFloatValue = False
        Me.txtMesFiscal.Properties.Mask.EditMask = "N00"
        Me.txtMesFiscal.Properties.MaxValue = New Decimal(New Integer() {12, 0, 0, 0})
        Me.txtMesFiscal.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtMesFiscal.Size = New System.Drawing.Size(48, 20)
        Me.txtMesFiscal.TabIndex = 10
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 56)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl4.TabIndex = 27
        Me.LabelControl4.Text = "Año Fiscal"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl1.TabIndex = 27
        Me.LabelControl1.Text = "Período Fiscal"
        '
        'txtAnulada
        '
        Me.txtAnulada.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAnulada.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnulada.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtAnulada.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAnulada.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.txtAnulada.Location = New System.Drawing.Point(469, 167)
        Me.txtAnulada.Name = "txtAnulada"
        Me.txtAnulada.Size = New System.Drawing.Size(145, 24)
        Me.txtAnulada.TabIndex = 69
        Me.txtAnulada.Text = "Anulado"
        Me.txtAnulada.Visible = False
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(6, 146)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl7.TabIndex = 39
        Me.LabelControl7.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Location = New System.Drawing.Point(6, 165)
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(457, 62)
        Me.txtObservaciones.TabIndex = 38
        '
        'txtCotMoneda
        '
        Me.txtCotMoneda.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtCotMoneda.Location = New System.Drawing.Point(187, 6)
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
        Me.GridLookUpEditMONEDAS.Location = New System.Drawing.Point(50, 6)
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
        'lblFacAsoc
        '
        Me.lblFacAsoc.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFacAsoc.Location = New System.Drawing.Point(498, 110)
        Me.lblFacAsoc.Name = "lblFacAsoc"
        Me.lblFacAsoc.Size = New System.Drawing.Size(86, 13)
        Me.lblFacAsoc.TabIndex = 37
        Me.lblFacAsoc.Text = "Comp.Asociado"
        Me.lblFacAsoc.Visible = False
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(6, 9)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl23.TabIndex = 37
        Me.LabelControl23.Text = "Moneda"
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(132, 34)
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
        Me.txtFechaCot.Location = New System.Drawing.Point(187, 32)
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
        Me.LabelControl14.Location = New System.Drawing.Point(132, 9)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl14.TabIndex = 36
        Me.LabelControl14.Text = "Cotización"
        '
        'GroupControlIMPORTES
        '
        Me.GroupControlIMPORTES.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControlIMPORTES.Controls.Add(Me.CheckIva)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtSubtotal)
        Me.GroupControlIMPORTES.Controls.Add(Me.LabelControl12)
        Me.GroupControlIMPORTES.Controls.Add(Me.CheckEditDESCUENTO)
        Me.GroupControlIMPORTES.Controls.Add(Me.GridLookUpEditIVA)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtIVA)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtGravado)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtExento)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtII)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtPIBPROV)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtPIB)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtPIVA)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtBonificacion)
        Me.GroupControlIMPORTES.Controls.Add(Me.LabelControl26)
        Me.GroupControlIMPORTES.Controls.Add(Me.LabelControl18)
        Me.GroupControlIMPORTES.Controls.Add(Me.LabelControl11)
        Me.GroupControlIMPORTES.Controls.Add(Me.txtTotal)
        Me.GroupControlIMPORTES.Controls.Add(Me.LabelControl10)
        Me.GroupControlIMPORTES.Controls.Add(Me.lblTotal)
        Me.GroupControlIMPORTES.Controls.Add(Me.LabelControl28)
        Me.GroupControlIMPORTES.Controls.Add(Me.lblIBProvincia)
        Me.GroupControlIMPORTES.Controls.Add(Me.LabelControl8)
        Me.GroupControlIMPORTES.Controls.Add(Me.LabelControl17)
        Me.GroupControlIMPORTES.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupControlIMPORTES.Location = New System.Drawing.Point(620, 2)
        Me.GroupControlIMPORTES.Name = "GroupControlIMPORTES"
        Me.GroupControlIMPORTES.Size = New System.Drawing.Size(203, 257)
        Me.GroupControlIMPORTES.TabIndex = 5
        Me.GroupControlIMPORTES.Text = "Importes Comprobante"
        Me.GroupControlIMPORTES.UseDisabledStatePainter = False
        '
        'CheckIva
        '
        Me.CheckIva.Location = New System.Drawing.Point(95, 117)
        Me.CheckIva.Name = "CheckIva"
        Me.CheckIva.Properties.Caption = ""
        Me.CheckIva.Size = New System.Drawing.Size(19, 19)
        Me.CheckIva.TabIndex = 71
        '
        'txtSubtotal
        '
        Me.txtSubtotal.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtSubtotal.Enabled = False
        Me.txtSubtotal.Location = New System.Drawing.Point(115, 29)
        Me.txtSubtotal.Name = "txtSubtotal"
        Me.txtSubtotal.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSubtotal.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtSubtotal.Properties.Appearance.Options.UseBackColor = True
        Me.txtSubtotal.Properties.Appearance.Options.UseForeColor = True
        Me.txtSubtotal.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtSubtotal.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSubtotal.Properties.DisplayFormat.FormatString = "n2"
        Me.txtSubtotal.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtSubtotal.Properties.Mask.EditMask = "n2"
        Me.txtSubtotal.Properties.MaxValue = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.txtSubtotal.Size = New System.Drawing.Size(79, 20)
        Me.txtSubtotal.TabIndex = 36
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(13, 32)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl12.TabIndex = 35
        Me.LabelControl12.Text = "Subtotal"
        '
        'CheckEditDESCUENTO
        '
        Me.CheckEditDESCUENTO.Location = New System.Drawing.Point(95, 51)
        Me.CheckEditDESCUENTO.Name = "CheckEditDESCUENTO"
        Me.CheckEditDESCUENTO.Properties.Caption = ""
        Me.CheckEditDESCUENTO.Size = New System.Drawing.Size(20, 19)
        Me.CheckEditDESCUENTO.TabIndex = 33
        '
        'GridLookUpEditIVA
        '
        Me.GridLookUpEditIVA.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditIVA.EnterMoveNextControl = True
        Me.GridLookUpEditIVA.Location = New System.Drawing.Point(46, 117)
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
        Me.GridLookUpEditIVA.Size = New System.Drawing.Size(47, 20)
        Me.GridLookUpEditIVA.TabIndex = 21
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
        Me.txtIVA.Location = New System.Drawing.Point(114, 117)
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
        Me.txtIVA.Properties.MaxValue = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.txtIVA.Size = New System.Drawing.Size(79, 20)
        Me.txtIVA.TabIndex = 16
        '
        'txtGravado
        '
        Me.txtGravado.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtGravado.Enabled = False
        Me.txtGravado.Location = New System.Drawing.Point(114, 95)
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
        Me.txtGravado.Properties.MaxValue = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.txtGravado.Size = New System.Drawing.Size(79, 20)
        Me.txtGravado.TabIndex = 15
        '
        'txtExento
        '
        Me.txtExento.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtExento.Location = New System.Drawing.Point(114, 73)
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
        Me.txtExento.Properties.MaxValue = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.txtExento.Size = New System.Drawing.Size(79, 20)
        Me.txtExento.TabIndex = 14
        '
        'txtII
        '
        Me.txtII.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtII.Location = New System.Drawing.Point(114, 205)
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
        Me.txtII.Properties.MaxValue = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.txtII.Size = New System.Drawing.Size(79, 20)
        Me.txtII.TabIndex = 20
        '
        'txtPIBPROV
        '
        Me.txtPIBPROV.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPIBPROV.Location = New System.Drawing.Point(114, 183)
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
        Me.txtPIBPROV.Properties.MaxValue = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.txtPIBPROV.Size = New System.Drawing.Size(79, 20)
        Me.txtPIBPROV.TabIndex = 19
        '
        'txtPIB
        '
        Me.txtPIB.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPIB.Location = New System.Drawing.Point(114, 161)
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
        Me.txtPIB.Properties.MaxValue = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.txtPIB.Size = New System.Drawing.Size(79, 20)
        Me.txtPIB.TabIndex = 18
        '
        'txtPIVA
        '
        Me.txtPIVA.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPIVA.Location = New System.Drawing.Point(114, 139)
        Me.txtPIVA.Name = "txtPIVA"
        Me.txtPIVA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPIVA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPIVA.Properties.Appearance.Options.UseBackColor = True
        Me.txtPIVA.Properties.Appearance.Options.UseForeColor = True
        Me.txtPIVA.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtPIVA.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtPIVA.Properties.DisplayFormat.FormatString = "n2"
        Me.txtPIVA.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPIVA.Properties.Mask.EditMask = "n2"
        Me.txtPIVA.Properties.MaxValue = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.txtPIVA.Size = New System.Drawing.Size(79, 20)
        Me.txtPIVA.TabIndex = 17
        '
        'txtBonificacion
        '
        Me.txtBonificacion.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtBonificacion.Location = New System.Drawing.Point(115, 51)
        Me.txtBonificacion.Name = "txtBonificacion"
        Me.txtBonificacion.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtBonificacion.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtBonificacion.Properties.Appearance.Options.UseBackColor = True
        Me.txtBonificacion.Properties.Appearance.Options.UseForeColor = True
        Me.txtBonificacion.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtBonificacion.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtBonificacion.Properties.DisplayFormat.FormatString = "n2"
        Me.txtBonificacion.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtBonificacion.Properties.Mask.EditMask = "n2"
        Me.txtBonificacion.Properties.MaxValue = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.txtBonificacion.Properties.MinValue = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.txtBonificacion.Size = New System.Drawing.Size(79, 20)
        Me.txtBonificacion.TabIndex = 13
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(12, 120)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl26.TabIndex = 32
        Me.LabelControl26.Text = "I.V.A."
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(12, 98)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl18.TabIndex = 32
        Me.LabelControl18.Text = "Gravado"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(12, 76)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl11.TabIndex = 32
        Me.LabelControl11.Text = "Exento"
        '
        'txtTotal
        '
        Me.txtTotal.EditValue = ""
        Me.txtTotal.Enabled = False
        Me.txtTotal.Location = New System.Drawing.Point(114, 227)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTotal.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotal.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTotal.Properties.Appearance.Options.UseBackColor = True
        Me.txtTotal.Properties.Appearance.Options.UseFont = True
        Me.txtTotal.Properties.Appearance.Options.UseForeColor = True
        Me.txtTotal.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTotal.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtTotal.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtTotal.Properties.DisplayFormat.FormatString = "n2"
        Me.txtTotal.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtTotal.Properties.Mask.EditMask = "n2"
        Me.txtTotal.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTotal.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTotal.Size = New System.Drawing.Size(79, 20)
        Me.txtTotal.TabIndex = 21
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(12, 142)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl10.TabIndex = 30
        Me.LabelControl10.Text = "Percepción I.V.A."
        '
        'lblTotal
        '
        Me.lblTotal.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotal.Location = New System.Drawing.Point(36, 230)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(46, 13)
        Me.lblTotal.TabIndex = 28
        Me.lblTotal.Text = "TOTAL $"
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(12, 208)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl28.TabIndex = 28
        Me.LabelControl28.Text = "Impuestos Internos"
        '
        'lblIBProvincia
        '
        Me.lblIBProvincia.Location = New System.Drawing.Point(12, 185)
        Me.lblIBProvincia.Name = "lblIBProvincia"
        Me.lblIBProvincia.Size = New System.Drawing.Size(99, 13)
        Me.lblIBProvincia.TabIndex = 28
        Me.lblIBProvincia.Text = "Percepción I.B. Pcia."
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(12, 164)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl8.TabIndex = 28
        Me.LabelControl8.Text = "Percepción I.B."
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(13, 54)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl17.TabIndex = 26
        Me.LabelControl17.Text = "Descuento %"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 612)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        '
        'SerializableAppearanceObject2
        '
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject2.Image = CType(resources.GetObject("SerializableAppearanceObject2.Image"), System.Drawing.Image)
        SerializableAppearanceObject2.Options.UseForeColor = True
        SerializableAppearanceObject2.Options.UseImage = True
        '
        'SerializableAppearanceObject3
        '
        SerializableAppearanceObject3.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject3.Options.UseForeColor = True
        '
        'SerializableAppearanceObject4
        '
        SerializableAppearanceObject4.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject4.Options.UseForeColor = True
        '
        'SerializableAppearanceObject6
        '
        SerializableAppearanceObject6.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject6.Options.UseForeColor = True
        '
        'SerializableAppearanceObject7
        '
        SerializableAppearanceObject7.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject7.Image = CType(resources.GetObject("SerializableAppearanceObject7.Image"), System.Drawing.Image)
        SerializableAppearanceObject7.Options.UseForeColor = True
        SerializableAppearanceObject7.Options.UseImage = True
        '
        'SerializableAppearanceObject8
        '
        SerializableAppearanceObject8.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject8.Options.UseForeColor = True
        '
        'BOTONERA.Properties.Buttons
        '
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Facturar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Facturar y Agregar Nuevo", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close, "Remito", -1, True, False, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Datos Adicionales", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons3"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Reimprimir", -1, True, False, True, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons4"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Generar PDF", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons5"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject8, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(825, 40)
        Me.BOTONERA.TabIndex = 89
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'TimerINTERNET
        '
        Me.TimerINTERNET.Enabled = True
        Me.TimerINTERNET.Interval = 3000
        '
        'ComprobantesItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(825, 652)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.PANEL_GRILLA)
        Me.Controls.Add(Me.GroupControlDATOS)
        Me.Controls.Add(Me.PanelControlPIE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(831, 681)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(831, 680)
        Me.Name = "ComprobantesItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Carga Comprobantes Items"
        CType(Me.GroupControlDATOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlDATOS.ResumeLayout(False)
        Me.GroupControlDATOS.PerformLayout()
        CType(Me.GridLookUpEditLP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditDEPOSITOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaVencimiento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaComprobante.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaComprobante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLETRA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.txtNroCAI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroTalonario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroComprobante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditEntidades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PANEL_GRILLA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PANEL_GRILLA.ResumeLayout(False)
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditCODIGOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditARTICULOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoExEditDetallado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlPIE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlPIE.ResumeLayout(False)
        Me.PanelControlPIE.PerformLayout()
        CType(Me.RadioGroupMotivoNC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTalonarioRef.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumeroRef.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxHASAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlIMPUTACION, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlIMPUTACION.ResumeLayout(False)
        CType(Me.RadioGroupFormaImputacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlFISCAL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlFISCAL.ResumeLayout(False)
        Me.GroupControlFISCAL.PerformLayout()
        CType(Me.txtAñoFiscal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMesFiscal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCotMoneda.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditMONEDAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaCot.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaCot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlIMPORTES, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlIMPORTES.ResumeLayout(False)
        Me.GroupControlIMPORTES.PerformLayout()
        CType(Me.CheckIva.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubtotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditDESCUENTO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditIVA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIVA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGravado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtII.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPIBPROV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPIB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPIVA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBonificacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
