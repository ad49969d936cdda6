Partial Class OrdenDePago
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OrdenDePago))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.txtEMPRESA = New DevExpress.XtraEditors.LabelControl
        Me.txtNroOP = New DevExpress.XtraEditors.LabelControl
        Me.txtNroTalonario = New DevExpress.XtraEditors.LabelControl
        Me.lblEtiqueta = New DevExpress.XtraEditors.LabelControl
        Me.lblConIva = New DevExpress.XtraEditors.LabelControl
        Me.txtFecha = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaEnLetras = New DevExpress.XtraEditors.LabelControl
        Me.txtCUIT_EMPRESA = New DevExpress.XtraEditors.LabelControl
        Me.txtLETRA = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.btnComponerObservaciones = New DevExpress.XtraEditors.SimpleButton
        Me.txtObservaciones = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.GridLookUpEditCC = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtTotalOP = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControlVALORES = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.GridControlVALORES = New DevExpress.XtraGrid.GridControl
        Me.GridViewValores = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemGridLookUpEditTPE = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit4View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditDESCRIPCION = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEditN2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.lblRetIIBB = New DevExpress.XtraEditors.LabelControl
        Me.lblRetIVA = New DevExpress.XtraEditors.LabelControl
        Me.lblRG = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtRetIVA = New DevExpress.XtraEditors.SpinEdit
        Me.SpinEdit4 = New DevExpress.XtraEditors.SpinEdit
        Me.txtRetIIBB = New DevExpress.XtraEditors.SpinEdit
        Me.txtRetGan = New DevExpress.XtraEditors.SpinEdit
        Me.txtTotalSaldos = New DevExpress.XtraEditors.SpinEdit
        Me.PanelControlSALDOS = New DevExpress.XtraEditors.PanelControl
        Me.GridControlSALDOS = New DevExpress.XtraGrid.GridControl
        Me.GridViewSaldos = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemGridLookUpEditCTACTE = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEditFECHAS = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEditFLOAT = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.btnAplicarSaldos = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.GridLookUpEditENTIDADES = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.GridLookUpEditCC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalOP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlVALORES, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlVALORES.SuspendLayout()
        CType(Me.GridControlVALORES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewValores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditTPE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit4View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditDESCRIPCION, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEditN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.txtRetIVA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRetIIBB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRetGan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalSaldos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlSALDOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlSALDOS.SuspendLayout()
        CType(Me.GridControlSALDOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSaldos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditCTACTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEditFECHAS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEditFECHAS.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEditFLOAT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.GridLookUpEditENTIDADES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.Gold
        Me.PanelControl1.Appearance.BorderColor = System.Drawing.Color.Black
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Appearance.Options.UseBorderColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.txtEMPRESA)
        Me.PanelControl1.Controls.Add(Me.txtNroOP)
        Me.PanelControl1.Controls.Add(Me.txtNroTalonario)
        Me.PanelControl1.Controls.Add(Me.lblEtiqueta)
        Me.PanelControl1.Controls.Add(Me.lblConIva)
        Me.PanelControl1.Controls.Add(Me.txtFecha)
        Me.PanelControl1.Controls.Add(Me.txtFechaEnLetras)
        Me.PanelControl1.Controls.Add(Me.txtCUIT_EMPRESA)
        Me.PanelControl1.Controls.Add(Me.txtLETRA)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(655, 61)
        Me.PanelControl1.TabIndex = 5
        '
        'txtEMPRESA
        '
        Me.txtEMPRESA.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEMPRESA.Location = New System.Drawing.Point(12, 12)
        Me.txtEMPRESA.Name = "txtEMPRESA"
        Me.txtEMPRESA.Size = New System.Drawing.Size(93, 18)
        Me.txtEMPRESA.TabIndex = 4
        Me.txtEMPRESA.Text = "txtEMPRESA"
        '
        'txtNroOP
        '
        Me.txtNroOP.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtNroOP.Location = New System.Drawing.Point(570, 12)
        Me.txtNroOP.Name = "txtNroOP"
        Me.txtNroOP.Size = New System.Drawing.Size(80, 18)
        Me.txtNroOP.TabIndex = 3
        Me.txtNroOP.Text = "99999999"
        '
        'txtNroTalonario
        '
        Me.txtNroTalonario.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtNroTalonario.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtNroTalonario.Location = New System.Drawing.Point(516, 12)
        Me.txtNroTalonario.Name = "txtNroTalonario"
        Me.txtNroTalonario.Size = New System.Drawing.Size(60, 18)
        Me.txtNroTalonario.TabIndex = 3
        Me.txtNroTalonario.Text = "0001"
        '
        'lblEtiqueta
        '
        Me.lblEtiqueta.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblEtiqueta.Location = New System.Drawing.Point(375, 12)
        Me.lblEtiqueta.Name = "lblEtiqueta"
        Me.lblEtiqueta.Size = New System.Drawing.Size(126, 18)
        Me.lblEtiqueta.TabIndex = 3
        Me.lblEtiqueta.Text = "ORDEN DE PAGO"
        '
        'lblConIva
        '
        Me.lblConIva.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConIva.Location = New System.Drawing.Point(141, 37)
        Me.lblConIva.Name = "lblConIva"
        Me.lblConIva.Size = New System.Drawing.Size(126, 13)
        Me.lblConIva.TabIndex = 2
        Me.lblConIva.Text = "Responsable Inscripto"
        '
        'txtFecha
        '
        Me.txtFecha.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFecha.Location = New System.Drawing.Point(359, 37)
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(33, 13)
        Me.txtFecha.TabIndex = 1
        Me.txtFecha.Text = "Fecha"
        Me.txtFecha.Visible = False
        '
        'txtFechaEnLetras
        '
        Me.txtFechaEnLetras.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFechaEnLetras.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtFechaEnLetras.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtFechaEnLetras.Location = New System.Drawing.Point(434, 37)
        Me.txtFechaEnLetras.Name = "txtFechaEnLetras"
        Me.txtFechaEnLetras.Size = New System.Drawing.Size(216, 18)
        Me.txtFechaEnLetras.TabIndex = 1
        Me.txtFechaEnLetras.Text = "Fecha en letras..."
        '
        'txtCUIT_EMPRESA
        '
        Me.txtCUIT_EMPRESA.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCUIT_EMPRESA.Location = New System.Drawing.Point(12, 37)
        Me.txtCUIT_EMPRESA.Name = "txtCUIT_EMPRESA"
        Me.txtCUIT_EMPRESA.Size = New System.Drawing.Size(83, 13)
        Me.txtCUIT_EMPRESA.TabIndex = 1
        Me.txtCUIT_EMPRESA.Text = "Cuit Empresa..."
        '
        'txtLETRA
        '
        Me.txtLETRA.Appearance.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLETRA.Location = New System.Drawing.Point(317, 5)
        Me.txtLETRA.Name = "txtLETRA"
        Me.txtLETRA.Size = New System.Drawing.Size(18, 33)
        Me.txtLETRA.TabIndex = 3
        Me.txtLETRA.Text = "X"
        '
        'PanelControl7
        '
        Me.PanelControl7.Controls.Add(Me.btnComponerObservaciones)
        Me.PanelControl7.Controls.Add(Me.txtObservaciones)
        Me.PanelControl7.Controls.Add(Me.LabelControl11)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl7.Location = New System.Drawing.Point(0, 558)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(655, 79)
        Me.PanelControl7.TabIndex = 76
        Me.PanelControl7.UseDisabledStatePainter = False
        '
        'btnComponerObservaciones
        '
        Me.btnComponerObservaciones.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnComponerObservaciones.Image = CType(resources.GetObject("btnComponerObservaciones.Image"), System.Drawing.Image)
        Me.btnComponerObservaciones.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnComponerObservaciones.Location = New System.Drawing.Point(615, 4)
        Me.btnComponerObservaciones.Name = "btnComponerObservaciones"
        Me.btnComponerObservaciones.Size = New System.Drawing.Size(28, 25)
        Me.btnComponerObservaciones.TabIndex = 65
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtObservaciones.Location = New System.Drawing.Point(2, 31)
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Properties.Appearance.BackColor = System.Drawing.Color.Cornsilk
        Me.txtObservaciones.Properties.Appearance.Options.UseBackColor = True
        Me.txtObservaciones.Properties.LinesCount = 3
        Me.txtObservaciones.Properties.MaxLength = 4000
        Me.txtObservaciones.Size = New System.Drawing.Size(651, 46)
        Me.txtObservaciones.TabIndex = 26
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Location = New System.Drawing.Point(12, 6)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(270, 13)
        Me.LabelControl11.TabIndex = 2
        Me.LabelControl11.Text = "Que una vez efectivo, aplicaremos en pago de ..."
        '
        'PanelControl6
        '
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.PanelControl6.Controls.Add(Me.GridLookUpEditCC)
        Me.PanelControl6.Controls.Add(Me.LabelControl3)
        Me.PanelControl6.Controls.Add(Me.txtTotalOP)
        Me.PanelControl6.Controls.Add(Me.LabelControl10)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl6.Location = New System.Drawing.Point(0, 526)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(655, 32)
        Me.PanelControl6.TabIndex = 75
        '
        'GridLookUpEditCC
        '
        Me.GridLookUpEditCC.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCC.EnterMoveNextControl = True
        Me.GridLookUpEditCC.Location = New System.Drawing.Point(93, 6)
        Me.GridLookUpEditCC.Name = "GridLookUpEditCC"
        Me.GridLookUpEditCC.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditCC.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditCC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditCC.Properties.PopupFormSize = New System.Drawing.Size(262, 250)
        Me.GridLookUpEditCC.Properties.View = Me.GridView2
        Me.GridLookUpEditCC.Size = New System.Drawing.Size(262, 20)
        Me.GridLookUpEditCC.TabIndex = 75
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
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(13, 9)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl3.TabIndex = 76
        Me.LabelControl3.Text = "Centro de Costo"
        '
        'txtTotalOP
        '
        Me.txtTotalOP.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtTotalOP.Enabled = False
        Me.txtTotalOP.Location = New System.Drawing.Point(549, 6)
        Me.txtTotalOP.Name = "txtTotalOP"
        Me.txtTotalOP.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTotalOP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalOP.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTotalOP.Properties.Appearance.Options.UseBackColor = True
        Me.txtTotalOP.Properties.Appearance.Options.UseFont = True
        Me.txtTotalOP.Properties.Appearance.Options.UseForeColor = True
        Me.txtTotalOP.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtTotalOP.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTotalOP.Properties.DisplayFormat.FormatString = "n2"
        Me.txtTotalOP.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtTotalOP.Properties.Mask.EditMask = "n2"
        Me.txtTotalOP.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.txtTotalOP.Size = New System.Drawing.Size(104, 20)
        Me.txtTotalOP.TabIndex = 5
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Location = New System.Drawing.Point(460, 9)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(86, 13)
        Me.LabelControl10.TabIndex = 2
        Me.LabelControl10.Text = "TOTAL ORDEN $"
        '
        'PanelControlVALORES
        '
        Me.PanelControlVALORES.Controls.Add(Me.LabelControl9)
        Me.PanelControlVALORES.Controls.Add(Me.GridControlVALORES)
        Me.PanelControlVALORES.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControlVALORES.Enabled = False
        Me.PanelControlVALORES.Location = New System.Drawing.Point(0, 340)
        Me.PanelControlVALORES.Name = "PanelControlVALORES"
        Me.PanelControlVALORES.Size = New System.Drawing.Size(655, 186)
        Me.PanelControlVALORES.TabIndex = 74
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Location = New System.Drawing.Point(12, 6)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(93, 13)
        Me.LabelControl9.TabIndex = 2
        Me.LabelControl9.Text = "Valores Emitidos"
        '
        'GridControlVALORES
        '
        Me.GridControlVALORES.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GridControlVALORES.Location = New System.Drawing.Point(2, 25)
        Me.GridControlVALORES.MainView = Me.GridViewValores
        Me.GridControlVALORES.Name = "GridControlVALORES"
        Me.GridControlVALORES.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditDESCRIPCION, Me.RepositoryItemGridLookUpEditTPE, Me.RepositoryItemCalcEditN2})
        Me.GridControlVALORES.Size = New System.Drawing.Size(651, 159)
        Me.GridControlVALORES.TabIndex = 63
        Me.GridControlVALORES.UseDisabledStatePainter = False
        Me.GridControlVALORES.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewValores})
        '
        'GridViewValores
        '
        Me.GridViewValores.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewValores.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewValores.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewValores.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewValores.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewValores.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewValores.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewValores.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewValores.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewValores.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewValores.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewValores.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewValores.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewValores.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewValores.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewValores.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewValores.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewValores.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewValores.Appearance.EvenRow.BackColor = System.Drawing.Color.LightCyan
        Me.GridViewValores.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewValores.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewValores.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewValores.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewValores.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewValores.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewValores.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewValores.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewValores.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewValores.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewValores.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewValores.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewValores.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewValores.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewValores.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewValores.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.GridViewValores.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewValores.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewValores.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewValores.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewValores.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewValores.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewValores.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewValores.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewValores.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewValores.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewValores.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewValores.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewValores.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewValores.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewValores.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewValores.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewValores.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewValores.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewValores.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewValores.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewValores.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewValores.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewValores.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewValores.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewValores.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewValores.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewValores.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewValores.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewValores.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewValores.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewValores.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewValores.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewValores.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewValores.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewValores.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewValores.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewValores.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewValores.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewValores.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewValores.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewValores.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewValores.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewValores.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewValores.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewValores.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewValores.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewValores.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewValores.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewValores.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewValores.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewValores.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewValores.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewValores.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewValores.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewValores.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewValores.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewValores.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewValores.Appearance.Row.Options.UseBackColor = True
        Me.GridViewValores.Appearance.Row.Options.UseForeColor = True
        Me.GridViewValores.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewValores.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewValores.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GridViewValores.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewValores.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewValores.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewValores.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewValores.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewValores.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn7, Me.GridColumn13, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.GridColumn20, Me.GridColumn21, Me.GridColumn22, Me.GridColumn23})
        Me.GridViewValores.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewValores.GridControl = Me.GridControlVALORES
        Me.GridViewValores.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewValores.Name = "GridViewValores"
        Me.GridViewValores.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewValores.OptionsCustomization.AllowFilter = False
        Me.GridViewValores.OptionsCustomization.AllowGroup = False
        Me.GridViewValores.OptionsCustomization.AllowSort = False
        Me.GridViewValores.OptionsFind.AllowFindPanel = False
        Me.GridViewValores.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewValores.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewValores.OptionsView.ColumnAutoWidth = False
        Me.GridViewValores.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewValores.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewValores.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewValores.OptionsView.ShowFooter = True
        Me.GridViewValores.OptionsView.ShowGroupPanel = False
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "ID"
        Me.GridColumn8.FieldName = "ID_RV"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        '
        'GridColumn9
        '
        Me.GridColumn9.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn9.AppearanceCell.Options.UseFont = True
        Me.GridColumn9.Caption = "Tipo"
        Me.GridColumn9.ColumnEdit = Me.RepositoryItemGridLookUpEditTPE
        Me.GridColumn9.FieldName = "ID_TPE"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 0
        Me.GridColumn9.Width = 120
        '
        'RepositoryItemGridLookUpEditTPE
        '
        Me.RepositoryItemGridLookUpEditTPE.AutoHeight = False
        Me.RepositoryItemGridLookUpEditTPE.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEditTPE.Name = "RepositoryItemGridLookUpEditTPE"
        Me.RepositoryItemGridLookUpEditTPE.PopupFormSize = New System.Drawing.Size(100, 250)
        Me.RepositoryItemGridLookUpEditTPE.View = Me.RepositoryItemGridLookUpEdit4View
        '
        'RepositoryItemGridLookUpEdit4View
        '
        Me.RepositoryItemGridLookUpEdit4View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit4View.Name = "RepositoryItemGridLookUpEdit4View"
        Me.RepositoryItemGridLookUpEdit4View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit4View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Descripción"
        Me.GridColumn10.ColumnEdit = Me.RepositoryItemTextEditDESCRIPCION
        Me.GridColumn10.FieldName = "DESCRIPCION"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 1
        Me.GridColumn10.Width = 285
        '
        'RepositoryItemTextEditDESCRIPCION
        '
        Me.RepositoryItemTextEditDESCRIPCION.AutoHeight = False
        Me.RepositoryItemTextEditDESCRIPCION.MaxLength = 150
        Me.RepositoryItemTextEditDESCRIPCION.Name = "RepositoryItemTextEditDESCRIPCION"
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Cantidad"
        Me.GridColumn11.ColumnEdit = Me.RepositoryItemCalcEditN2
        Me.GridColumn11.FieldName = "CANTIDAD"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowEdit = False
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 2
        Me.GridColumn11.Width = 92
        '
        'RepositoryItemCalcEditN2
        '
        Me.RepositoryItemCalcEditN2.AutoHeight = False
        Me.RepositoryItemCalcEditN2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEditN2.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEditN2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditN2.Name = "RepositoryItemCalcEditN2"
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Importe"
        Me.GridColumn12.ColumnEdit = Me.RepositoryItemCalcEditN2
        Me.GridColumn12.FieldName = "IMPORTE"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.OptionsColumn.AllowEdit = False
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 3
        Me.GridColumn12.Width = 98
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Cotizacion"
        Me.GridColumn7.FieldName = "COTIZACION"
        Me.GridColumn7.Name = "GridColumn7"
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "IdMoneda"
        Me.GridColumn13.FieldName = "ID_MONEDA"
        Me.GridColumn13.Name = "GridColumn13"
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "Fecha"
        Me.GridColumn16.FieldName = "FECHA"
        Me.GridColumn16.Name = "GridColumn16"
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "IDBC"
        Me.GridColumn17.FieldName = "ID_BC"
        Me.GridColumn17.Name = "GridColumn17"
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "TITULAR"
        Me.GridColumn18.FieldName = "TITULAR"
        Me.GridColumn18.Name = "GridColumn18"
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "NRO_TRAN"
        Me.GridColumn19.FieldName = "NRO_TRAN"
        Me.GridColumn19.Name = "GridColumn19"
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "chkid"
        Me.GridColumn20.FieldName = "CHQ_ID"
        Me.GridColumn20.Name = "GridColumn20"
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "dIFERIDO_B"
        Me.GridColumn21.FieldName = "CHQ_DIFERIDO_B"
        Me.GridColumn21.Name = "GridColumn21"
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "IDBP"
        Me.GridColumn22.FieldName = "ID_BP"
        Me.GridColumn22.Name = "GridColumn22"
        '
        'GridColumn23
        '
        Me.GridColumn23.Caption = "CHQNRO"
        Me.GridColumn23.FieldName = "CHQ_NRO"
        Me.GridColumn23.Name = "GridColumn23"
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.PanelControl3.Controls.Add(Me.lblRetIIBB)
        Me.PanelControl3.Controls.Add(Me.lblRetIVA)
        Me.PanelControl3.Controls.Add(Me.lblRG)
        Me.PanelControl3.Controls.Add(Me.LabelControl8)
        Me.PanelControl3.Controls.Add(Me.txtRetIVA)
        Me.PanelControl3.Controls.Add(Me.SpinEdit4)
        Me.PanelControl3.Controls.Add(Me.txtRetIIBB)
        Me.PanelControl3.Controls.Add(Me.txtRetGan)
        Me.PanelControl3.Controls.Add(Me.txtTotalSaldos)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 282)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(655, 58)
        Me.PanelControl3.TabIndex = 73
        '
        'lblRetIIBB
        '
        Me.lblRetIIBB.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRetIIBB.Location = New System.Drawing.Point(8, 9)
        Me.lblRetIIBB.Name = "lblRetIIBB"
        Me.lblRetIIBB.Size = New System.Drawing.Size(86, 13)
        Me.lblRetIIBB.TabIndex = 2
        Me.lblRetIIBB.Text = "Ret.II.BB. (0%)"
        '
        'lblRetIVA
        '
        Me.lblRetIVA.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRetIVA.Location = New System.Drawing.Point(259, 9)
        Me.lblRetIVA.Name = "lblRetIVA"
        Me.lblRetIVA.Size = New System.Drawing.Size(52, 13)
        Me.lblRetIVA.TabIndex = 2
        Me.lblRetIVA.Text = "Ret.I.V.A."
        '
        'lblRG
        '
        Me.lblRG.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRG.Location = New System.Drawing.Point(8, 35)
        Me.lblRG.Name = "lblRG"
        Me.lblRG.Size = New System.Drawing.Size(81, 13)
        Me.lblRG.TabIndex = 2
        Me.lblRG.Text = "Ret.Ganancias"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Location = New System.Drawing.Point(496, 9)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl8.TabIndex = 2
        Me.LabelControl8.Text = "TOTAL $"
        '
        'txtRetIVA
        '
        Me.txtRetIVA.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtRetIVA.Enabled = False
        Me.txtRetIVA.Location = New System.Drawing.Point(317, 6)
        Me.txtRetIVA.Name = "txtRetIVA"
        Me.txtRetIVA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRetIVA.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtRetIVA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtRetIVA.Properties.Appearance.Options.UseBackColor = True
        Me.txtRetIVA.Properties.Appearance.Options.UseFont = True
        Me.txtRetIVA.Properties.Appearance.Options.UseForeColor = True
        Me.txtRetIVA.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtRetIVA.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtRetIVA.Properties.DisplayFormat.FormatString = "n2"
        Me.txtRetIVA.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtRetIVA.Properties.Mask.EditMask = "n2"
        Me.txtRetIVA.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtRetIVA.Size = New System.Drawing.Size(94, 20)
        Me.txtRetIVA.TabIndex = 5
        '
        'SpinEdit4
        '
        Me.SpinEdit4.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.SpinEdit4.Enabled = False
        Me.SpinEdit4.Location = New System.Drawing.Point(549, 32)
        Me.SpinEdit4.Name = "SpinEdit4"
        Me.SpinEdit4.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SpinEdit4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SpinEdit4.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SpinEdit4.Properties.Appearance.Options.UseBackColor = True
        Me.SpinEdit4.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit4.Properties.Appearance.Options.UseForeColor = True
        Me.SpinEdit4.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.SpinEdit4.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.SpinEdit4.Properties.DisplayFormat.FormatString = "n2"
        Me.SpinEdit4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit4.Properties.Mask.EditMask = "n2"
        Me.SpinEdit4.Properties.MaxValue = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.SpinEdit4.Size = New System.Drawing.Size(94, 20)
        Me.SpinEdit4.TabIndex = 5
        Me.SpinEdit4.Visible = False
        '
        'txtRetIIBB
        '
        Me.txtRetIIBB.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtRetIIBB.Enabled = False
        Me.txtRetIIBB.Location = New System.Drawing.Point(141, 6)
        Me.txtRetIIBB.Name = "txtRetIIBB"
        Me.txtRetIIBB.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRetIIBB.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtRetIIBB.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtRetIIBB.Properties.Appearance.Options.UseBackColor = True
        Me.txtRetIIBB.Properties.Appearance.Options.UseFont = True
        Me.txtRetIIBB.Properties.Appearance.Options.UseForeColor = True
        Me.txtRetIIBB.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtRetIIBB.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtRetIIBB.Properties.DisplayFormat.FormatString = "n2"
        Me.txtRetIIBB.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtRetIIBB.Properties.Mask.EditMask = "n2"
        Me.txtRetIIBB.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtRetIIBB.Size = New System.Drawing.Size(94, 20)
        Me.txtRetIIBB.TabIndex = 5
        '
        'txtRetGan
        '
        Me.txtRetGan.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtRetGan.Enabled = False
        Me.txtRetGan.Location = New System.Drawing.Point(141, 32)
        Me.txtRetGan.Name = "txtRetGan"
        Me.txtRetGan.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRetGan.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtRetGan.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtRetGan.Properties.Appearance.Options.UseBackColor = True
        Me.txtRetGan.Properties.Appearance.Options.UseFont = True
        Me.txtRetGan.Properties.Appearance.Options.UseForeColor = True
        Me.txtRetGan.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtRetGan.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtRetGan.Properties.DisplayFormat.FormatString = "n2"
        Me.txtRetGan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtRetGan.Properties.Mask.EditMask = "n2"
        Me.txtRetGan.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtRetGan.Size = New System.Drawing.Size(94, 20)
        Me.txtRetGan.TabIndex = 5
        '
        'txtTotalSaldos
        '
        Me.txtTotalSaldos.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtTotalSaldos.Enabled = False
        Me.txtTotalSaldos.Location = New System.Drawing.Point(549, 6)
        Me.txtTotalSaldos.Name = "txtTotalSaldos"
        Me.txtTotalSaldos.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTotalSaldos.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalSaldos.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTotalSaldos.Properties.Appearance.Options.UseBackColor = True
        Me.txtTotalSaldos.Properties.Appearance.Options.UseFont = True
        Me.txtTotalSaldos.Properties.Appearance.Options.UseForeColor = True
        Me.txtTotalSaldos.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtTotalSaldos.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTotalSaldos.Properties.DisplayFormat.FormatString = "n2"
        Me.txtTotalSaldos.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtTotalSaldos.Properties.Mask.EditMask = "n2"
        Me.txtTotalSaldos.Properties.MaxValue = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.txtTotalSaldos.Size = New System.Drawing.Size(94, 20)
        Me.txtTotalSaldos.TabIndex = 5
        '
        'PanelControlSALDOS
        '
        Me.PanelControlSALDOS.Controls.Add(Me.GridControlSALDOS)
        Me.PanelControlSALDOS.Controls.Add(Me.LabelControl7)
        Me.PanelControlSALDOS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControlSALDOS.Enabled = False
        Me.PanelControlSALDOS.Location = New System.Drawing.Point(0, 96)
        Me.PanelControlSALDOS.Name = "PanelControlSALDOS"
        Me.PanelControlSALDOS.Size = New System.Drawing.Size(655, 186)
        Me.PanelControlSALDOS.TabIndex = 72
        '
        'GridControlSALDOS
        '
        Me.GridControlSALDOS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GridControlSALDOS.Location = New System.Drawing.Point(2, 24)
        Me.GridControlSALDOS.MainView = Me.GridViewSaldos
        Me.GridControlSALDOS.Name = "GridControlSALDOS"
        Me.GridControlSALDOS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit3, Me.RepositoryItemDateEditFECHAS, Me.RepositoryItemCalcEditFLOAT, Me.RepositoryItemGridLookUpEditCTACTE})
        Me.GridControlSALDOS.Size = New System.Drawing.Size(641, 156)
        Me.GridControlSALDOS.TabIndex = 64
        Me.GridControlSALDOS.UseDisabledStatePainter = False
        Me.GridControlSALDOS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSaldos})
        '
        'GridViewSaldos
        '
        Me.GridViewSaldos.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewSaldos.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSaldos.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewSaldos.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewSaldos.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewSaldos.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewSaldos.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSaldos.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewSaldos.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewSaldos.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.EvenRow.BackColor = System.Drawing.Color.LightCyan
        Me.GridViewSaldos.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewSaldos.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSaldos.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewSaldos.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewSaldos.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewSaldos.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewSaldos.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.GridViewSaldos.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewSaldos.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSaldos.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewSaldos.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewSaldos.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewSaldos.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewSaldos.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewSaldos.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewSaldos.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewSaldos.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewSaldos.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewSaldos.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewSaldos.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewSaldos.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewSaldos.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewSaldos.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewSaldos.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewSaldos.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSaldos.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewSaldos.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewSaldos.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewSaldos.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewSaldos.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewSaldos.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewSaldos.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewSaldos.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewSaldos.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.Row.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.Row.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewSaldos.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GridViewSaldos.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSaldos.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewSaldos.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewSaldos.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewSaldos.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewSaldos.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn14, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn15})
        Me.GridViewSaldos.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewSaldos.GridControl = Me.GridControlSALDOS
        Me.GridViewSaldos.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewSaldos.Name = "GridViewSaldos"
        Me.GridViewSaldos.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewSaldos.OptionsCustomization.AllowFilter = False
        Me.GridViewSaldos.OptionsCustomization.AllowGroup = False
        Me.GridViewSaldos.OptionsCustomization.AllowSort = False
        Me.GridViewSaldos.OptionsFind.AllowFindPanel = False
        Me.GridViewSaldos.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewSaldos.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewSaldos.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.GridViewSaldos.OptionsView.ColumnAutoWidth = False
        Me.GridViewSaldos.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewSaldos.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewSaldos.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewSaldos.OptionsView.ShowFooter = True
        Me.GridViewSaldos.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID_RS"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.Width = 40
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Referencia"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemGridLookUpEditCTACTE
        Me.GridColumn2.FieldName = "ID_CTACTE"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowMove = False
        Me.GridColumn2.OptionsColumn.AllowSize = False
        Me.GridColumn2.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 130
        '
        'RepositoryItemGridLookUpEditCTACTE
        '
        Me.RepositoryItemGridLookUpEditCTACTE.AutoHeight = False
        Me.RepositoryItemGridLookUpEditCTACTE.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEditCTACTE.Name = "RepositoryItemGridLookUpEditCTACTE"
        Me.RepositoryItemGridLookUpEditCTACTE.View = Me.RepositoryItemGridLookUpEdit1View
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Concepto"
        Me.GridColumn14.FieldName = "CONCEPTO"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.OptionsColumn.AllowMove = False
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 0
        Me.GridColumn14.Width = 130
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "Vencimiento"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemDateEditFECHAS
        Me.GridColumn3.FieldName = "FECHA_VENCIMIENTO"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowMove = False
        Me.GridColumn3.Width = 70
        '
        'RepositoryItemDateEditFECHAS
        '
        Me.RepositoryItemDateEditFECHAS.AutoHeight = False
        Me.RepositoryItemDateEditFECHAS.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEditFECHAS.Name = "RepositoryItemDateEditFECHAS"
        Me.RepositoryItemDateEditFECHAS.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "Fecha Comp."
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemDateEditFECHAS
        Me.GridColumn4.FieldName = "FECHA_COMPROBANTE"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowMove = False
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Detalle"
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemTextEdit3
        Me.GridColumn5.FieldName = "DETALLE"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowMove = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 2
        Me.GridColumn5.Width = 250
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn6.Caption = "Importe"
        Me.GridColumn6.ColumnEdit = Me.RepositoryItemCalcEditFLOAT
        Me.GridColumn6.FieldName = "SALDO"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowMove = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 3
        Me.GridColumn6.Width = 80
        '
        'RepositoryItemCalcEditFLOAT
        '
        Me.RepositoryItemCalcEditFLOAT.AutoHeight = False
        Me.RepositoryItemCalcEditFLOAT.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEditFLOAT.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEditFLOAT.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditFLOAT.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEditFLOAT.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditFLOAT.Name = "RepositoryItemCalcEditFLOAT"
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Control"
        Me.GridColumn15.FieldName = "CONTROL"
        Me.GridColumn15.Name = "GridColumn15"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Location = New System.Drawing.Point(12, 5)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(97, 13)
        Me.LabelControl7.TabIndex = 2
        Me.LabelControl7.Text = "Saldos Afectados"
        '
        'btnAplicarSaldos
        '
        Me.btnAplicarSaldos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAplicarSaldos.Image = CType(resources.GetObject("btnAplicarSaldos.Image"), System.Drawing.Image)
        Me.btnAplicarSaldos.Location = New System.Drawing.Point(532, 3)
        Me.btnAplicarSaldos.Name = "btnAplicarSaldos"
        Me.btnAplicarSaldos.Size = New System.Drawing.Size(111, 27)
        Me.btnAplicarSaldos.TabIndex = 62
        Me.btnAplicarSaldos.Text = "Aplicar Saldos"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.GridLookUpEditENTIDADES)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Controls.Add(Me.btnAplicarSaldos)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 61)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(655, 35)
        Me.PanelControl2.TabIndex = 71
        Me.PanelControl2.UseDisabledStatePainter = False
        '
        'GridLookUpEditENTIDADES
        '
        Me.GridLookUpEditENTIDADES.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditENTIDADES.EnterMoveNextControl = True
        Me.GridLookUpEditENTIDADES.Location = New System.Drawing.Point(93, 7)
        Me.GridLookUpEditENTIDADES.Name = "GridLookUpEditENTIDADES"
        Me.GridLookUpEditENTIDADES.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridLookUpEditENTIDADES.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditENTIDADES.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditENTIDADES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditENTIDADES.Properties.ImmediatePopup = True
        Me.GridLookUpEditENTIDADES.Properties.PopupFormSize = New System.Drawing.Size(339, 400)
        Me.GridLookUpEditENTIDADES.Properties.View = Me.GridView4
        Me.GridLookUpEditENTIDADES.Size = New System.Drawing.Size(408, 20)
        Me.GridLookUpEditENTIDADES.TabIndex = 3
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
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Location = New System.Drawing.Point(12, 10)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl6.TabIndex = 2
        Me.LabelControl6.Text = "Pagaremos a"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 633)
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
        SerializableAppearanceObject3.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject3.Options.UseForeColor = True
        SerializableAppearanceObject4.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject4.Options.UseForeColor = True
        SerializableAppearanceObject5.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject5.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Confirmar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Reimprimir Orden", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleRight, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Cancelar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, CType(resources.GetObject("BOTONERA.Properties.Buttons3"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Reimprimir Retención", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleRight, CType(resources.GetObject("BOTONERA.Properties.Buttons4"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(655, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'OrdenDePago
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(655, 673)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.PanelControl7)
        Me.Controls.Add(Me.PanelControl6)
        Me.Controls.Add(Me.PanelControlVALORES)
        Me.Controls.Add(Me.PanelControl3)
        Me.Controls.Add(Me.PanelControlSALDOS)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(661, 701)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(661, 701)
        Me.Name = "OrdenDePago"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Orden De Pago"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        Me.PanelControl7.PerformLayout()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        Me.PanelControl6.PerformLayout()
        CType(Me.GridLookUpEditCC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalOP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlVALORES, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlVALORES.ResumeLayout(False)
        Me.PanelControlVALORES.PerformLayout()
        CType(Me.GridControlVALORES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewValores, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditTPE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit4View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditDESCRIPCION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEditN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.txtRetIVA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRetIIBB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRetGan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalSaldos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlSALDOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlSALDOS.ResumeLayout(False)
        Me.PanelControlSALDOS.PerformLayout()
        CType(Me.GridControlSALDOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSaldos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditCTACTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEditFECHAS.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEditFECHAS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEditFLOAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.GridLookUpEditENTIDADES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
