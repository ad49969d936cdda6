Partial Class ComprobantesStock
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComprobantesStock))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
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
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBoxTM = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemGridLookUpEditDEPOSITOS = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemGridLookUpEditUM = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.lblEstado = New DevExpress.XtraEditors.LabelControl
        Me.txtLETRA = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.txtCONTROL = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaComprobante = New DevExpress.XtraEditors.DateEdit
        Me.lblEtiqueta = New DevExpress.XtraEditors.LabelControl
        Me.txtNroTalonario = New DevExpress.XtraEditors.LabelControl
        Me.txtNroComprobante = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtObservaciones = New DevExpress.XtraEditors.MemoEdit
        Me.GridLookUpEditDEP_DEST = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridLookUpEditDEP_ORIG = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lblConfecciona = New DevExpress.XtraEditors.LabelControl
        Me.ldlDepDest = New DevExpress.XtraEditors.LabelControl
        Me.ldlDepOrigen = New DevExpress.XtraEditors.LabelControl
        Me.GroupControlDATOS = New DevExpress.XtraEditors.GroupControl
        Me.lblEntidad = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditEntidades = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.lblTotal = New DevExpress.XtraEditors.LabelControl
        Me.txtAnulada = New DevExpress.XtraEditors.LabelControl
        Me.txtTotalComprobante = New DevExpress.XtraEditors.TextEdit
        Me.txtTotal = New DevExpress.XtraEditors.TextEdit
        Me.CheckBoxVALORIZADO = New System.Windows.Forms.CheckBox
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditCODIGOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditARTICULOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBoxTM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditDEPOSITOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditUM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaComprobante.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaComprobante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditDEP_DEST.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditDEP_ORIG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlDATOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlDATOS.SuspendLayout()
        CType(Me.GridLookUpEditEntidades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalComprobante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControlITEMS
        '
        Me.GridControlITEMS.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridControlITEMS.Location = New System.Drawing.Point(0, 202)
        Me.GridControlITEMS.MainView = Me.GridViewITEMS
        Me.GridControlITEMS.Name = "GridControlITEMS"
        Me.GridControlITEMS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit2, Me.RepositoryItemGridLookUpEditARTICULOS, Me.RepositoryItemCalcEdit2, Me.RepositoryItemGridLookUpEditCODIGOS, Me.RepositoryItemGridLookUpEditDEPOSITOS, Me.RepositoryItemGridLookUpEditUM, Me.RepositoryItemComboBoxTM})
        Me.GridControlITEMS.Size = New System.Drawing.Size(718, 301)
        Me.GridControlITEMS.TabIndex = 4
        Me.GridControlITEMS.UseDisabledStatePainter = False
        Me.GridControlITEMS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewITEMS})
        '
        'GridViewITEMS
        '
        Me.GridViewITEMS.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn10, Me.GridColumn1, Me.GridColumn7, Me.GridColumn11, Me.GridColumn5, Me.GridColumn9, Me.GridColumn4, Me.GridColumn2, Me.GridColumn3, Me.GridColumn6})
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
        Me.GridColumn10.FieldName = "ID"
        Me.GridColumn10.Name = "GridColumn10"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "IdRP"
        Me.GridColumn1.FieldName = "ID_RP"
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
        Me.GridColumn7.Width = 120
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
        Me.GridColumn11.Width = 200
        '
        'RepositoryItemGridLookUpEditARTICULOS
        '
        Me.RepositoryItemGridLookUpEditARTICULOS.AutoHeight = False
        Me.RepositoryItemGridLookUpEditARTICULOS.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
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
        Me.RepositoryItemGridLookUpEdit1View.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "M."
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemComboBoxTM
        Me.GridColumn5.FieldName = "TM_ITEM"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowSize = False
        Me.GridColumn5.OptionsColumn.FixedWidth = True
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 2
        Me.GridColumn5.Width = 40
        '
        'RepositoryItemComboBoxTM
        '
        Me.RepositoryItemComboBoxTM.AutoHeight = False
        Me.RepositoryItemComboBoxTM.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBoxTM.Items.AddRange(New Object() {"E", "S"})
        Me.RepositoryItemComboBoxTM.Name = "RepositoryItemComboBoxTM"
        Me.RepositoryItemComboBoxTM.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'GridColumn9
        '
        Me.GridColumn9.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn9.Caption = "Dep"
        Me.GridColumn9.ColumnEdit = Me.RepositoryItemGridLookUpEditDEPOSITOS
        Me.GridColumn9.FieldName = "ID_DEPOSITO"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowMove = False
        Me.GridColumn9.OptionsColumn.AllowSize = False
        Me.GridColumn9.OptionsColumn.FixedWidth = True
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 3
        Me.GridColumn9.Width = 50
        '
        'RepositoryItemGridLookUpEditDEPOSITOS
        '
        Me.RepositoryItemGridLookUpEditDEPOSITOS.AutoHeight = False
        Me.RepositoryItemGridLookUpEditDEPOSITOS.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEditDEPOSITOS.Name = "RepositoryItemGridLookUpEditDEPOSITOS"
        Me.RepositoryItemGridLookUpEditDEPOSITOS.View = Me.GridView3
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn4.Caption = "Cantidad"
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.GridColumn4.FieldName = "CANTIDAD"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowMove = False
        Me.GridColumn4.OptionsColumn.AllowSize = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 4
        Me.GridColumn4.Width = 70
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "UM"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemGridLookUpEditUM
        Me.GridColumn2.FieldName = "ID_UM"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowFocus = False
        Me.GridColumn2.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn2.OptionsColumn.AllowMove = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 5
        Me.GridColumn2.Width = 40
        '
        'RepositoryItemGridLookUpEditUM
        '
        Me.RepositoryItemGridLookUpEditUM.AutoHeight = False
        Me.RepositoryItemGridLookUpEditUM.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEditUM.Name = "RepositoryItemGridLookUpEditUM"
        Me.RepositoryItemGridLookUpEditUM.View = Me.GridView4
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn3.Caption = "P.Unit."
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.GridColumn3.FieldName = "PUNIT"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 6
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn6.AppearanceCell.Options.UseFont = True
        Me.GridColumn6.Caption = "Total"
        Me.GridColumn6.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.GridColumn6.FieldName = "TOTAL"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowFocus = False
        Me.GridColumn6.OptionsColumn.AllowMove = False
        Me.GridColumn6.OptionsColumn.AllowSize = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 7
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'lblEstado
        '
        Me.lblEstado.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEstado.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblEstado.Location = New System.Drawing.Point(6, 179)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(72, 13)
        Me.lblEstado.TabIndex = 77
        Me.lblEstado.Text = "Estado: XXXX"
        '
        'txtLETRA
        '
        Me.txtLETRA.Appearance.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLETRA.Location = New System.Drawing.Point(344, 3)
        Me.txtLETRA.Name = "txtLETRA"
        Me.txtLETRA.Size = New System.Drawing.Size(18, 33)
        Me.txtLETRA.TabIndex = 72
        Me.txtLETRA.Text = "X"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(577, 38)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl9.TabIndex = 27
        Me.LabelControl9.Text = "Fecha"
        '
        'txtCONTROL
        '
        Me.txtCONTROL.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtCONTROL.Location = New System.Drawing.Point(414, 41)
        Me.txtCONTROL.Name = "txtCONTROL"
        Me.txtCONTROL.Size = New System.Drawing.Size(68, 13)
        Me.txtCONTROL.TabIndex = 70
        Me.txtCONTROL.Text = "Control_Clave"
        Me.txtCONTROL.Visible = False
        '
        'txtFechaComprobante
        '
        Me.txtFechaComprobante.EditValue = Nothing
        Me.txtFechaComprobante.EnterMoveNextControl = True
        Me.txtFechaComprobante.Location = New System.Drawing.Point(612, 35)
        Me.txtFechaComprobante.Name = "txtFechaComprobante"
        Me.txtFechaComprobante.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaComprobante.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaComprobante.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaComprobante.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaComprobante.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaComprobante.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaComprobante.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaComprobante.TabIndex = 0
        '
        'lblEtiqueta
        '
        Me.lblEtiqueta.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblEtiqueta.Location = New System.Drawing.Point(545, 12)
        Me.lblEtiqueta.Name = "lblEtiqueta"
        Me.lblEtiqueta.Size = New System.Drawing.Size(27, 18)
        Me.lblEtiqueta.TabIndex = 71
        Me.lblEtiqueta.Text = "???"
        '
        'txtNroTalonario
        '
        Me.txtNroTalonario.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtNroTalonario.Location = New System.Drawing.Point(580, 12)
        Me.txtNroTalonario.Name = "txtNroTalonario"
        Me.txtNroTalonario.Size = New System.Drawing.Size(40, 18)
        Me.txtNroTalonario.TabIndex = 74
        Me.txtNroTalonario.Text = "0001"
        '
        'txtNroComprobante
        '
        Me.txtNroComprobante.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtNroComprobante.Location = New System.Drawing.Point(626, 12)
        Me.txtNroComprobante.Name = "txtNroComprobante"
        Me.txtNroComprobante.Size = New System.Drawing.Size(80, 18)
        Me.txtNroComprobante.TabIndex = 73
        Me.txtNroComprobante.Text = "99999999"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(6, 113)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl7.TabIndex = 75
        Me.LabelControl7.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.EditValue = ""
        Me.txtObservaciones.Location = New System.Drawing.Point(80, 114)
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Properties.MaxLength = 790
        Me.txtObservaciones.Size = New System.Drawing.Size(402, 64)
        Me.txtObservaciones.TabIndex = 6
        '
        'GridLookUpEditDEP_DEST
        '
        Me.GridLookUpEditDEP_DEST.EditValue = "3"
        Me.GridLookUpEditDEP_DEST.EnterMoveNextControl = True
        Me.GridLookUpEditDEP_DEST.Location = New System.Drawing.Point(491, 87)
        Me.GridLookUpEditDEP_DEST.Name = "GridLookUpEditDEP_DEST"
        Me.GridLookUpEditDEP_DEST.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditDEP_DEST.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditDEP_DEST.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditDEP_DEST.Properties.PopupFormSize = New System.Drawing.Size(290, 280)
        Me.GridLookUpEditDEP_DEST.Properties.View = Me.GridView5
        Me.GridLookUpEditDEP_DEST.Size = New System.Drawing.Size(215, 20)
        Me.GridLookUpEditDEP_DEST.TabIndex = 3
        Me.GridLookUpEditDEP_DEST.Visible = False
        '
        'GridView5
        '
        Me.GridView5.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'GridLookUpEditDEP_ORIG
        '
        Me.GridLookUpEditDEP_ORIG.EditValue = "2"
        Me.GridLookUpEditDEP_ORIG.EnterMoveNextControl = True
        Me.GridLookUpEditDEP_ORIG.Location = New System.Drawing.Point(80, 87)
        Me.GridLookUpEditDEP_ORIG.Name = "GridLookUpEditDEP_ORIG"
        Me.GridLookUpEditDEP_ORIG.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditDEP_ORIG.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditDEP_ORIG.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditDEP_ORIG.Properties.PopupFormSize = New System.Drawing.Size(290, 280)
        Me.GridLookUpEditDEP_ORIG.Properties.View = Me.GridView1
        Me.GridLookUpEditDEP_ORIG.Size = New System.Drawing.Size(215, 20)
        Me.GridLookUpEditDEP_ORIG.TabIndex = 2
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'lblConfecciona
        '
        Me.lblConfecciona.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblConfecciona.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.lblConfecciona.Location = New System.Drawing.Point(6, 12)
        Me.lblConfecciona.Name = "lblConfecciona"
        Me.lblConfecciona.Size = New System.Drawing.Size(77, 13)
        Me.lblConfecciona.TabIndex = 78
        Me.lblConfecciona.Text = "Confecciona..."
        '
        'ldlDepDest
        '
        Me.ldlDepDest.Location = New System.Drawing.Point(404, 90)
        Me.ldlDepDest.Name = "ldlDepDest"
        Me.ldlDepDest.Size = New System.Drawing.Size(81, 13)
        Me.ldlDepDest.TabIndex = 77
        Me.ldlDepDest.Text = "Depósito Destino"
        Me.ldlDepDest.Visible = False
        '
        'ldlDepOrigen
        '
        Me.ldlDepOrigen.Location = New System.Drawing.Point(6, 90)
        Me.ldlDepOrigen.Name = "ldlDepOrigen"
        Me.ldlDepOrigen.Size = New System.Drawing.Size(42, 13)
        Me.ldlDepOrigen.TabIndex = 77
        Me.ldlDepOrigen.Text = "Depósito"
        '
        'GroupControlDATOS
        '
        Me.GroupControlDATOS.Appearance.BackColor = System.Drawing.Color.Khaki
        Me.GroupControlDATOS.Appearance.Options.UseBackColor = True
        Me.GroupControlDATOS.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControlDATOS.Controls.Add(Me.lblEntidad)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditEntidades)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl1)
        Me.GroupControlDATOS.Controls.Add(Me.lblTotal)
        Me.GroupControlDATOS.Controls.Add(Me.txtAnulada)
        Me.GroupControlDATOS.Controls.Add(Me.txtTotalComprobante)
        Me.GroupControlDATOS.Controls.Add(Me.txtTotal)
        Me.GroupControlDATOS.Controls.Add(Me.CheckBoxVALORIZADO)
        Me.GroupControlDATOS.Controls.Add(Me.ldlDepOrigen)
        Me.GroupControlDATOS.Controls.Add(Me.ldlDepDest)
        Me.GroupControlDATOS.Controls.Add(Me.lblConfecciona)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditDEP_ORIG)
        Me.GroupControlDATOS.Controls.Add(Me.GridLookUpEditDEP_DEST)
        Me.GroupControlDATOS.Controls.Add(Me.txtObservaciones)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl7)
        Me.GroupControlDATOS.Controls.Add(Me.txtNroComprobante)
        Me.GroupControlDATOS.Controls.Add(Me.txtNroTalonario)
        Me.GroupControlDATOS.Controls.Add(Me.lblEtiqueta)
        Me.GroupControlDATOS.Controls.Add(Me.txtFechaComprobante)
        Me.GroupControlDATOS.Controls.Add(Me.txtCONTROL)
        Me.GroupControlDATOS.Controls.Add(Me.LabelControl9)
        Me.GroupControlDATOS.Controls.Add(Me.txtLETRA)
        Me.GroupControlDATOS.Controls.Add(Me.lblEstado)
        Me.GroupControlDATOS.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControlDATOS.Location = New System.Drawing.Point(0, 0)
        Me.GroupControlDATOS.Name = "GroupControlDATOS"
        Me.GroupControlDATOS.Size = New System.Drawing.Size(718, 202)
        Me.GroupControlDATOS.TabIndex = 31
        Me.GroupControlDATOS.Text = "Datos Comprobante"
        Me.GroupControlDATOS.UseDisabledStatePainter = False
        '
        'lblEntidad
        '
        Me.lblEntidad.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEntidad.Location = New System.Drawing.Point(6, 64)
        Me.lblEntidad.Name = "lblEntidad"
        Me.lblEntidad.Size = New System.Drawing.Size(63, 13)
        Me.lblEntidad.TabIndex = 81
        Me.lblEntidad.Text = "Interesado"
        Me.lblEntidad.Visible = False
        '
        'GridLookUpEditEntidades
        '
        Me.GridLookUpEditEntidades.EditValue = "1"
        Me.GridLookUpEditEntidades.EnterMoveNextControl = True
        Me.GridLookUpEditEntidades.Location = New System.Drawing.Point(80, 61)
        Me.GridLookUpEditEntidades.Name = "GridLookUpEditEntidades"
        Me.GridLookUpEditEntidades.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridLookUpEditEntidades.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditEntidades.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditEntidades.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditEntidades.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus), New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.GridLookUpEditEntidades.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditEntidades.Properties.View = Me.GridView6
        Me.GridLookUpEditEntidades.Size = New System.Drawing.Size(626, 20)
        Me.GridLookUpEditEntidades.TabIndex = 1
        Me.GridLookUpEditEntidades.Visible = False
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
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(499, 149)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(122, 13)
        Me.LabelControl1.TabIndex = 79
        Me.LabelControl1.Text = "TOTAL COMPROBANTE"
        '
        'lblTotal
        '
        Me.lblTotal.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotal.Location = New System.Drawing.Point(499, 175)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(103, 13)
        Me.lblTotal.TabIndex = 79
        Me.lblTotal.Text = "TOTAL ARTICULOS"
        '
        'txtAnulada
        '
        Me.txtAnulada.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAnulada.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnulada.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtAnulada.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAnulada.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtAnulada.Location = New System.Drawing.Point(414, 9)
        Me.txtAnulada.Name = "txtAnulada"
        Me.txtAnulada.Size = New System.Drawing.Size(99, 24)
        Me.txtAnulada.TabIndex = 70
        Me.txtAnulada.Text = "Anulado"
        Me.txtAnulada.Visible = False
        '
        'txtTotalComprobante
        '
        Me.txtTotalComprobante.EditValue = "5"
        Me.txtTotalComprobante.Enabled = False
        Me.txtTotalComprobante.Location = New System.Drawing.Point(627, 146)
        Me.txtTotalComprobante.Name = "txtTotalComprobante"
        Me.txtTotalComprobante.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTotalComprobante.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalComprobante.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTotalComprobante.Properties.Appearance.Options.UseBackColor = True
        Me.txtTotalComprobante.Properties.Appearance.Options.UseFont = True
        Me.txtTotalComprobante.Properties.Appearance.Options.UseForeColor = True
        Me.txtTotalComprobante.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTotalComprobante.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtTotalComprobante.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalComprobante.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtTotalComprobante.Properties.DisplayFormat.FormatString = "n2"
        Me.txtTotalComprobante.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtTotalComprobante.Properties.Mask.EditMask = "n2"
        Me.txtTotalComprobante.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTotalComprobante.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTotalComprobante.Size = New System.Drawing.Size(79, 20)
        Me.txtTotalComprobante.TabIndex = 34
        '
        'txtTotal
        '
        Me.txtTotal.EditValue = "6"
        Me.txtTotal.Enabled = False
        Me.txtTotal.Location = New System.Drawing.Point(627, 172)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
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
        Me.txtTotal.TabIndex = 34
        '
        'CheckBoxVALORIZADO
        '
        Me.CheckBoxVALORIZADO.AutoSize = True
        Me.CheckBoxVALORIZADO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBoxVALORIZADO.Location = New System.Drawing.Point(6, 34)
        Me.CheckBoxVALORIZADO.Name = "CheckBoxVALORIZADO"
        Me.CheckBoxVALORIZADO.Size = New System.Drawing.Size(205, 17)
        Me.CheckBoxVALORIZADO.TabIndex = 0
        Me.CheckBoxVALORIZADO.Text = "Generar movimiento valorizado"
        Me.CheckBoxVALORIZADO.UseVisualStyleBackColor = True
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 509)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Imprimir Comprobante", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(718, 40)
        Me.BOTONERA.TabIndex = 5
        '
        'ComprobantesStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(718, 549)
        Me.Controls.Add(Me.GridControlITEMS)
        Me.Controls.Add(Me.GroupControlDATOS)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(724, 577)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(724, 577)
        Me.Name = "ComprobantesStock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movimientos Stock"
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditCODIGOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditARTICULOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBoxTM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditDEPOSITOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditUM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaComprobante.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaComprobante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditDEP_DEST.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditDEP_ORIG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlDATOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlDATOS.ResumeLayout(False)
        Me.GroupControlDATOS.PerformLayout()
        CType(Me.GridLookUpEditEntidades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalComprobante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
