Partial Class FormaPagoContado
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormaPagoContado))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtImporteEfectivo = New DevExpress.XtraEditors.SpinEdit
        Me.lblEstado = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.lblPrecioVenta = New DevExpress.XtraEditors.LabelControl
        Me.txtVuelto = New DevExpress.XtraEditors.SpinEdit
        Me.txtTotalEntrega = New DevExpress.XtraEditors.SpinEdit
        Me.txtPrecioVenta = New DevExpress.XtraEditors.SpinEdit
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.btnAsignarEfectivo = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.GridControlTARJETAS = New DevExpress.XtraGrid.GridControl
        Me.GridViewTARJETAS = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditMAYUSCULA = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemGridLookUpEditTARJETAS = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditNROTARJETA = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemSpinEditCUOTAS = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtImporteTarjeta = New DevExpress.XtraEditors.SpinEdit
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.GridControlCHEQUES = New DevExpress.XtraGrid.GridControl
        Me.GridViewCHEQUES = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemGridLookUpEditBANCOS = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditCUIT = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditFECHA = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditN2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtImporteCheques = New DevExpress.XtraEditors.SpinEdit
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.txtImporteEfectivo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVuelto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalEntrega.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrecioVenta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GridControlTARJETAS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTARJETAS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditMAYUSCULA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditTARJETAS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditNROTARJETA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEditCUOTAS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtImporteTarjeta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GridControlCHEQUES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCHEQUES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditBANCOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditCUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditFECHA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtImporteCheques.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl10
        '
        Me.LabelControl10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl10.Location = New System.Drawing.Point(471, 49)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(157, 13)
        Me.LabelControl10.TabIndex = 107
        Me.LabelControl10.Text = "Total Entrega en Efectivo   $"
        '
        'txtImporteEfectivo
        '
        Me.txtImporteEfectivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImporteEfectivo.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtImporteEfectivo.EnterMoveNextControl = True
        Me.txtImporteEfectivo.Location = New System.Drawing.Point(664, 36)
        Me.txtImporteEfectivo.Name = "txtImporteEfectivo"
        Me.txtImporteEfectivo.Properties.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtImporteEfectivo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporteEfectivo.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtImporteEfectivo.Properties.Appearance.Options.UseBackColor = True
        Me.txtImporteEfectivo.Properties.Appearance.Options.UseFont = True
        Me.txtImporteEfectivo.Properties.Appearance.Options.UseForeColor = True
        Me.txtImporteEfectivo.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtImporteEfectivo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.White
        Me.txtImporteEfectivo.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtImporteEfectivo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtImporteEfectivo.Properties.DisplayFormat.FormatString = "n2"
        Me.txtImporteEfectivo.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtImporteEfectivo.Properties.Mask.EditMask = "n2"
        Me.txtImporteEfectivo.Properties.MaxValue = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.txtImporteEfectivo.Size = New System.Drawing.Size(149, 32)
        Me.txtImporteEfectivo.TabIndex = 0
        '
        'lblEstado
        '
        Me.lblEstado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEstado.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEstado.Location = New System.Drawing.Point(567, 535)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(89, 13)
        Me.lblEstado.TabIndex = 40
        Me.lblEstado.Text = "VUELTO ------->"
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(567, 497)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl1.TabIndex = 40
        Me.LabelControl1.Text = "Total Entrega   $"
        '
        'lblPrecioVenta
        '
        Me.lblPrecioVenta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrecioVenta.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblPrecioVenta.Location = New System.Drawing.Point(567, 459)
        Me.lblPrecioVenta.Name = "lblPrecioVenta"
        Me.lblPrecioVenta.Size = New System.Drawing.Size(91, 13)
        Me.lblPrecioVenta.TabIndex = 40
        Me.lblPrecioVenta.Text = "Total a Pagar   $"
        '
        'txtVuelto
        '
        Me.txtVuelto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVuelto.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtVuelto.Enabled = False
        Me.txtVuelto.EnterMoveNextControl = True
        Me.txtVuelto.Location = New System.Drawing.Point(664, 522)
        Me.txtVuelto.Name = "txtVuelto"
        Me.txtVuelto.Properties.Appearance.BackColor = System.Drawing.Color.DarkGreen
        Me.txtVuelto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVuelto.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtVuelto.Properties.Appearance.Options.UseBackColor = True
        Me.txtVuelto.Properties.Appearance.Options.UseFont = True
        Me.txtVuelto.Properties.Appearance.Options.UseForeColor = True
        Me.txtVuelto.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVuelto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.White
        Me.txtVuelto.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtVuelto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtVuelto.Properties.DisplayFormat.FormatString = "n2"
        Me.txtVuelto.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtVuelto.Properties.Mask.EditMask = "n2"
        Me.txtVuelto.Properties.MaxValue = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.txtVuelto.Size = New System.Drawing.Size(149, 32)
        Me.txtVuelto.TabIndex = 3
        '
        'txtTotalEntrega
        '
        Me.txtTotalEntrega.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalEntrega.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTotalEntrega.Enabled = False
        Me.txtTotalEntrega.Location = New System.Drawing.Point(664, 484)
        Me.txtTotalEntrega.Name = "txtTotalEntrega"
        Me.txtTotalEntrega.Properties.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtTotalEntrega.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalEntrega.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtTotalEntrega.Properties.Appearance.Options.UseBackColor = True
        Me.txtTotalEntrega.Properties.Appearance.Options.UseFont = True
        Me.txtTotalEntrega.Properties.Appearance.Options.UseForeColor = True
        Me.txtTotalEntrega.Properties.DisplayFormat.FormatString = "n2"
        Me.txtTotalEntrega.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtTotalEntrega.Properties.Mask.EditMask = "n2"
        Me.txtTotalEntrega.Properties.MaxValue = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.txtTotalEntrega.Size = New System.Drawing.Size(149, 32)
        Me.txtTotalEntrega.TabIndex = 0
        '
        'txtPrecioVenta
        '
        Me.txtPrecioVenta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPrecioVenta.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtPrecioVenta.Enabled = False
        Me.txtPrecioVenta.EnterMoveNextControl = True
        Me.txtPrecioVenta.Location = New System.Drawing.Point(664, 446)
        Me.txtPrecioVenta.Name = "txtPrecioVenta"
        Me.txtPrecioVenta.Properties.Appearance.BackColor = System.Drawing.Color.DarkOrchid
        Me.txtPrecioVenta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrecioVenta.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtPrecioVenta.Properties.Appearance.Options.UseBackColor = True
        Me.txtPrecioVenta.Properties.Appearance.Options.UseFont = True
        Me.txtPrecioVenta.Properties.Appearance.Options.UseForeColor = True
        Me.txtPrecioVenta.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.DarkOrchid
        Me.txtPrecioVenta.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.White
        Me.txtPrecioVenta.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtPrecioVenta.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtPrecioVenta.Properties.DisplayFormat.FormatString = "n2"
        Me.txtPrecioVenta.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPrecioVenta.Properties.Mask.EditMask = "n2"
        Me.txtPrecioVenta.Properties.MaxValue = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.txtPrecioVenta.Size = New System.Drawing.Size(149, 32)
        Me.txtPrecioVenta.TabIndex = 1
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.btnAsignarEfectivo)
        Me.GroupControl1.Controls.Add(Me.LabelControl10)
        Me.GroupControl1.Controls.Add(Me.txtImporteEfectivo)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(825, 84)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Ingreso de Efectivo"
        '
        'btnAsignarEfectivo
        '
        Me.btnAsignarEfectivo.Image = CType(resources.GetObject("btnAsignarEfectivo.Image"), System.Drawing.Image)
        Me.btnAsignarEfectivo.ImageIndex = 0
        Me.btnAsignarEfectivo.Location = New System.Drawing.Point(634, 37)
        Me.btnAsignarEfectivo.Name = "btnAsignarEfectivo"
        Me.btnAsignarEfectivo.Size = New System.Drawing.Size(25, 29)
        Me.btnAsignarEfectivo.TabIndex = 108
        Me.btnAsignarEfectivo.ToolTip = "Asigna la diferencia a pagar en efectivo."
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.GridControlTARJETAS)
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl2.Controls.Add(Me.txtImporteTarjeta)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl2.Location = New System.Drawing.Point(0, 84)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(825, 160)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "Ingreso Tarjeta Crédito / Débito"
        '
        'GridControlTARJETAS
        '
        Me.GridControlTARJETAS.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridControlTARJETAS.Location = New System.Drawing.Point(2, 22)
        Me.GridControlTARJETAS.MainView = Me.GridViewTARJETAS
        Me.GridControlTARJETAS.Name = "GridControlTARJETAS"
        Me.GridControlTARJETAS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit3, Me.RepositoryItemTextEdit2, Me.RepositoryItemGridLookUpEditTARJETAS, Me.RepositoryItemTextEditMAYUSCULA, Me.RepositoryItemTextEditNROTARJETA, Me.RepositoryItemSpinEditCUOTAS})
        Me.GridControlTARJETAS.Size = New System.Drawing.Size(821, 93)
        Me.GridControlTARJETAS.TabIndex = 108
        Me.GridControlTARJETAS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewTARJETAS})
        '
        'GridViewTARJETAS
        '
        Me.GridViewTARJETAS.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewTARJETAS.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTARJETAS.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewTARJETAS.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewTARJETAS.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewTARJETAS.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewTARJETAS.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewTARJETAS.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTARJETAS.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewTARJETAS.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewTARJETAS.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewTARJETAS.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTARJETAS.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewTARJETAS.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTARJETAS.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewTARJETAS.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewTARJETAS.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewTARJETAS.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTARJETAS.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewTARJETAS.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTARJETAS.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewTARJETAS.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewTARJETAS.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewTARJETAS.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewTARJETAS.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewTARJETAS.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewTARJETAS.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewTARJETAS.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewTARJETAS.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewTARJETAS.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTARJETAS.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewTARJETAS.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewTARJETAS.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewTARJETAS.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewTARJETAS.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTARJETAS.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewTARJETAS.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewTARJETAS.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewTARJETAS.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewTARJETAS.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTARJETAS.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewTARJETAS.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewTARJETAS.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewTARJETAS.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewTARJETAS.Appearance.Row.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.Row.Options.UseForeColor = True
        Me.GridViewTARJETAS.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewTARJETAS.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewTARJETAS.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewTARJETAS.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewTARJETAS.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewTARJETAS.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewTARJETAS.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn7, Me.GridColumn8, Me.GridColumn11, Me.GridColumn16, Me.GridColumn14, Me.GridColumn15, Me.GridColumn9, Me.GridColumn13})
        Me.GridViewTARJETAS.GridControl = Me.GridControlTARJETAS
        Me.GridViewTARJETAS.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewTARJETAS.Name = "GridViewTARJETAS"
        Me.GridViewTARJETAS.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewTARJETAS.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewTARJETAS.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewTARJETAS.OptionsCustomization.AllowFilter = False
        Me.GridViewTARJETAS.OptionsCustomization.AllowGroup = False
        Me.GridViewTARJETAS.OptionsFind.AllowFindPanel = False
        Me.GridViewTARJETAS.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridViewTARJETAS.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewTARJETAS.OptionsView.ColumnAutoWidth = False
        Me.GridViewTARJETAS.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewTARJETAS.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewTARJETAS.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewTARJETAS.OptionsView.ShowGroupPanel = False
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "ID"
        Me.GridColumn7.FieldName = "ID"
        Me.GridColumn7.Name = "GridColumn7"
        '
        'GridColumn8
        '
        Me.GridColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn8.Caption = "Titular"
        Me.GridColumn8.ColumnEdit = Me.RepositoryItemTextEditMAYUSCULA
        Me.GridColumn8.FieldName = "TITULAR"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowMove = False
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 0
        Me.GridColumn8.Width = 179
        '
        'RepositoryItemTextEditMAYUSCULA
        '
        Me.RepositoryItemTextEditMAYUSCULA.AutoHeight = False
        Me.RepositoryItemTextEditMAYUSCULA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemTextEditMAYUSCULA.MaxLength = 50
        Me.RepositoryItemTextEditMAYUSCULA.Name = "RepositoryItemTextEditMAYUSCULA"
        '
        'GridColumn11
        '
        Me.GridColumn11.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn11.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn11.Caption = "Tarjeta"
        Me.GridColumn11.ColumnEdit = Me.RepositoryItemGridLookUpEditTARJETAS
        Me.GridColumn11.FieldName = "ID_TARJETA"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowMove = False
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 1
        Me.GridColumn11.Width = 130
        '
        'RepositoryItemGridLookUpEditTARJETAS
        '
        Me.RepositoryItemGridLookUpEditTARJETAS.AutoHeight = False
        Me.RepositoryItemGridLookUpEditTARJETAS.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.RepositoryItemGridLookUpEditTARJETAS.Name = "RepositoryItemGridLookUpEditTARJETAS"
        Me.RepositoryItemGridLookUpEditTARJETAS.View = Me.RepositoryItemGridLookUpEdit1View
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn16
        '
        Me.GridColumn16.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn16.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn16.Caption = "Nro.Tarjeta"
        Me.GridColumn16.ColumnEdit = Me.RepositoryItemTextEditNROTARJETA
        Me.GridColumn16.FieldName = "NRO_TARJETA"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.OptionsColumn.AllowMove = False
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 2
        Me.GridColumn16.Width = 120
        '
        'RepositoryItemTextEditNROTARJETA
        '
        Me.RepositoryItemTextEditNROTARJETA.AutoHeight = False
        Me.RepositoryItemTextEditNROTARJETA.Mask.EditMask = "[0-9][0-9][0-9][0-9]-[0-9][0-9][0-9][0-9]-[0-9][0-9][0-9][0-9]-[0-9][0-9][0-9][0-9" & _
            "]"
        Me.RepositoryItemTextEditNROTARJETA.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.RepositoryItemTextEditNROTARJETA.Name = "RepositoryItemTextEditNROTARJETA"
        '
        'GridColumn14
        '
        Me.GridColumn14.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn14.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn14.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn14.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn14.Caption = "Nro.Cupón"
        Me.GridColumn14.FieldName = "NRO_CUPON"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.OptionsColumn.AllowMove = False
        Me.GridColumn14.OptionsColumn.AllowSize = False
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 3
        Me.GridColumn14.Width = 100
        '
        'GridColumn15
        '
        Me.GridColumn15.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn15.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn15.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn15.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn15.Caption = "Cuotas"
        Me.GridColumn15.ColumnEdit = Me.RepositoryItemSpinEditCUOTAS
        Me.GridColumn15.FieldName = "CUOTAS"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.OptionsColumn.AllowMove = False
        Me.GridColumn15.OptionsColumn.AllowSize = False
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 4
        Me.GridColumn15.Width = 44
        '
        'RepositoryItemSpinEditCUOTAS
        '
        Me.RepositoryItemSpinEditCUOTAS.AutoHeight = False
        Me.RepositoryItemSpinEditCUOTAS.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemSpinEditCUOTAS.Mask.EditMask = "d"
        Me.RepositoryItemSpinEditCUOTAS.MaxLength = 2
        Me.RepositoryItemSpinEditCUOTAS.MaxValue = New Decimal(New Integer() {36, 0, 0, 0})
        Me.RepositoryItemSpinEditCUOTAS.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.RepositoryItemSpinEditCUOTAS.Name = "RepositoryItemSpinEditCUOTAS"
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Nro.Autor."
        Me.GridColumn9.FieldName = "NRO_AUTORIZACION"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 5
        Me.GridColumn9.Width = 108
        '
        'GridColumn13
        '
        Me.GridColumn13.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn13.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn13.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn13.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn13.Caption = "Importe"
        Me.GridColumn13.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.GridColumn13.FieldName = "IMPORTE"
        Me.GridColumn13.MaxWidth = 90
        Me.GridColumn13.MinWidth = 90
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.AllowMove = False
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 6
        Me.GridColumn13.Width = 90
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.DisplayFormat.FormatString = "N2"
        Me.RepositoryItemTextEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.DisplayFormat.FormatString = "d"
        Me.RepositoryItemTextEdit3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Location = New System.Drawing.Point(471, 134)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(160, 13)
        Me.LabelControl2.TabIndex = 107
        Me.LabelControl2.Text = "Total Entrega con Tarjeta   $"
        '
        'txtImporteTarjeta
        '
        Me.txtImporteTarjeta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImporteTarjeta.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtImporteTarjeta.Enabled = False
        Me.txtImporteTarjeta.EnterMoveNextControl = True
        Me.txtImporteTarjeta.Location = New System.Drawing.Point(664, 121)
        Me.txtImporteTarjeta.Name = "txtImporteTarjeta"
        Me.txtImporteTarjeta.Properties.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtImporteTarjeta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporteTarjeta.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtImporteTarjeta.Properties.Appearance.Options.UseBackColor = True
        Me.txtImporteTarjeta.Properties.Appearance.Options.UseFont = True
        Me.txtImporteTarjeta.Properties.Appearance.Options.UseForeColor = True
        Me.txtImporteTarjeta.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtImporteTarjeta.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.White
        Me.txtImporteTarjeta.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtImporteTarjeta.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtImporteTarjeta.Properties.DisplayFormat.FormatString = "n2"
        Me.txtImporteTarjeta.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtImporteTarjeta.Properties.Mask.EditMask = "n2"
        Me.txtImporteTarjeta.Properties.MaxValue = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.txtImporteTarjeta.Size = New System.Drawing.Size(149, 32)
        Me.txtImporteTarjeta.TabIndex = 7
        '
        'GroupControl3
        '
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.GridControlCHEQUES)
        Me.GroupControl3.Controls.Add(Me.LabelControl4)
        Me.GroupControl3.Controls.Add(Me.txtImporteCheques)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl3.Location = New System.Drawing.Point(0, 244)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(825, 193)
        Me.GroupControl3.TabIndex = 8
        Me.GroupControl3.Text = "Ingreso de Cheques"
        '
        'GridControlCHEQUES
        '
        Me.GridControlCHEQUES.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridControlCHEQUES.Location = New System.Drawing.Point(2, 22)
        Me.GridControlCHEQUES.MainView = Me.GridViewCHEQUES
        Me.GridControlCHEQUES.Name = "GridControlCHEQUES"
        Me.GridControlCHEQUES.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditFECHA, Me.RepositoryItemTextEditN2, Me.RepositoryItemTextEditCUIT, Me.RepositoryItemGridLookUpEditBANCOS})
        Me.GridControlCHEQUES.Size = New System.Drawing.Size(821, 125)
        Me.GridControlCHEQUES.TabIndex = 8
        Me.GridControlCHEQUES.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCHEQUES})
        '
        'GridViewCHEQUES
        '
        Me.GridViewCHEQUES.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCHEQUES.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewCHEQUES.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewCHEQUES.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewCHEQUES.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCHEQUES.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewCHEQUES.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewCHEQUES.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCHEQUES.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewCHEQUES.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewCHEQUES.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCHEQUES.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewCHEQUES.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewCHEQUES.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewCHEQUES.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewCHEQUES.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewCHEQUES.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewCHEQUES.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCHEQUES.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewCHEQUES.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewCHEQUES.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewCHEQUES.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewCHEQUES.Appearance.Row.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.Row.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewCHEQUES.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCHEQUES.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewCHEQUES.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewCHEQUES.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewCHEQUES.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewCHEQUES.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn10, Me.GridColumn2, Me.GridColumn6})
        Me.GridViewCHEQUES.GridControl = Me.GridControlCHEQUES
        Me.GridViewCHEQUES.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewCHEQUES.Name = "GridViewCHEQUES"
        Me.GridViewCHEQUES.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewCHEQUES.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewCHEQUES.OptionsBehavior.AllowIncrementalSearch = True
        Me.GridViewCHEQUES.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCHEQUES.OptionsCustomization.AllowFilter = False
        Me.GridViewCHEQUES.OptionsCustomization.AllowGroup = False
        Me.GridViewCHEQUES.OptionsFind.AllowFindPanel = False
        Me.GridViewCHEQUES.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridViewCHEQUES.OptionsMenu.ShowDateTimeGroupIntervalItems = False
        Me.GridViewCHEQUES.OptionsMenu.ShowGroupSortSummaryItems = False
        Me.GridViewCHEQUES.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewCHEQUES.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridViewCHEQUES.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewCHEQUES.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewCHEQUES.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCHEQUES.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewCHEQUES.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewCHEQUES.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.GridViewCHEQUES.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "Banco"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemGridLookUpEditBANCOS
        Me.GridColumn3.FieldName = "ID_BANCO"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowMove = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 0
        Me.GridColumn3.Width = 224
        '
        'RepositoryItemGridLookUpEditBANCOS
        '
        Me.RepositoryItemGridLookUpEditBANCOS.AutoHeight = False
        Me.RepositoryItemGridLookUpEditBANCOS.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.RepositoryItemGridLookUpEditBANCOS.Name = "RepositoryItemGridLookUpEditBANCOS"
        Me.RepositoryItemGridLookUpEditBANCOS.View = Me.GridView1
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "Número"
        Me.GridColumn4.FieldName = "NRO_CHQ"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowMove = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 1
        Me.GridColumn4.Width = 107
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.Caption = "CUIT"
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemTextEditCUIT
        Me.GridColumn5.FieldName = "CUIT"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowMove = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 2
        Me.GridColumn5.Width = 104
        '
        'RepositoryItemTextEditCUIT
        '
        Me.RepositoryItemTextEditCUIT.AutoHeight = False
        Me.RepositoryItemTextEditCUIT.Mask.EditMask = "[0-9][0-9]-[0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9]-[0-9]"
        Me.RepositoryItemTextEditCUIT.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.RepositoryItemTextEditCUIT.Name = "RepositoryItemTextEditCUIT"
        '
        'GridColumn10
        '
        Me.GridColumn10.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn10.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn10.Caption = "Emisión"
        Me.GridColumn10.ColumnEdit = Me.RepositoryItemTextEditFECHA
        Me.GridColumn10.FieldName = "FECHA_EMISION"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowMove = False
        Me.GridColumn10.OptionsColumn.AllowSize = False
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 3
        Me.GridColumn10.Width = 95
        '
        'RepositoryItemTextEditFECHA
        '
        Me.RepositoryItemTextEditFECHA.AutoHeight = False
        Me.RepositoryItemTextEditFECHA.DisplayFormat.FormatString = "d"
        Me.RepositoryItemTextEditFECHA.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RepositoryItemTextEditFECHA.Mask.EditMask = "d"
        Me.RepositoryItemTextEditFECHA.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTime
        Me.RepositoryItemTextEditFECHA.Name = "RepositoryItemTextEditFECHA"
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.Caption = "Vto."
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemTextEditFECHA
        Me.GridColumn2.FieldName = "FECHA_VTO"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowSize = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 4
        Me.GridColumn2.Width = 87
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn6.Caption = "Importe"
        Me.GridColumn6.ColumnEdit = Me.RepositoryItemTextEditN2
        Me.GridColumn6.FieldName = "IMPORTE"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowMove = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 5
        Me.GridColumn6.Width = 106
        '
        'RepositoryItemTextEditN2
        '
        Me.RepositoryItemTextEditN2.AutoHeight = False
        Me.RepositoryItemTextEditN2.DisplayFormat.FormatString = "N2"
        Me.RepositoryItemTextEditN2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEditN2.Name = "RepositoryItemTextEditN2"
        '
        'LabelControl4
        '
        Me.LabelControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Location = New System.Drawing.Point(471, 166)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(166, 13)
        Me.LabelControl4.TabIndex = 107
        Me.LabelControl4.Text = "Total Entrega con Cheques   $"
        '
        'txtImporteCheques
        '
        Me.txtImporteCheques.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImporteCheques.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtImporteCheques.Enabled = False
        Me.txtImporteCheques.EnterMoveNextControl = True
        Me.txtImporteCheques.Location = New System.Drawing.Point(664, 153)
        Me.txtImporteCheques.Name = "txtImporteCheques"
        Me.txtImporteCheques.Properties.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtImporteCheques.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporteCheques.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtImporteCheques.Properties.Appearance.Options.UseBackColor = True
        Me.txtImporteCheques.Properties.Appearance.Options.UseFont = True
        Me.txtImporteCheques.Properties.Appearance.Options.UseForeColor = True
        Me.txtImporteCheques.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtImporteCheques.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.White
        Me.txtImporteCheques.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtImporteCheques.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtImporteCheques.Properties.DisplayFormat.FormatString = "n2"
        Me.txtImporteCheques.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtImporteCheques.Properties.Mask.EditMask = "n2"
        Me.txtImporteCheques.Properties.MaxValue = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.txtImporteCheques.Size = New System.Drawing.Size(149, 32)
        Me.txtImporteCheques.TabIndex = 106
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 558)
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
        SerializableAppearanceObject2.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Facturar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(825, 40)
        Me.BOTONERA.TabIndex = 109
        '
        'FormaPagoContado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(825, 598)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.lblEstado)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.lblPrecioVenta)
        Me.Controls.Add(Me.txtPrecioVenta)
        Me.Controls.Add(Me.txtVuelto)
        Me.Controls.Add(Me.txtTotalEntrega)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(831, 626)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(831, 626)
        Me.Name = "FormaPagoContado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selección Forma de Pago Contado"
        CType(Me.txtImporteEfectivo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVuelto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalEntrega.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrecioVenta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.GridControlTARJETAS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTARJETAS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditMAYUSCULA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditTARJETAS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditNROTARJETA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEditCUOTAS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImporteTarjeta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.GridControlCHEQUES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCHEQUES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditBANCOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditCUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditFECHA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImporteCheques.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
