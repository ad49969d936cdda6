<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbmPaquetes
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AbmPaquetes))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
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
        Me.txtPaquete = New DevExpress.XtraEditors.TextEdit
        Me.lblNroSiniestro = New DevExpress.XtraEditors.LabelControl
        Me.btnCargaRapida = New DevExpress.XtraEditors.SimpleButton
        Me.txtCONTROL = New DevExpress.XtraEditors.LabelControl
        Me.CheckEditVIGENTE = New DevExpress.XtraEditors.CheckEdit
        Me.btnCargaAvanzada = New DevExpress.XtraEditors.SimpleButton
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditARTICULOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditACCIONES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEditPUNIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEditFUERA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaquete.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditVIGENTE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 487)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(954, 40)
        Me.BOTONERA.TabIndex = 3
        '
        'GridControlITEMS
        '
        Me.GridControlITEMS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GridControlITEMS.Location = New System.Drawing.Point(0, 45)
        Me.GridControlITEMS.MainView = Me.GridViewITEMS
        Me.GridControlITEMS.Name = "GridControlITEMS"
        Me.GridControlITEMS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit2, Me.RepositoryItemGridLookUpEditARTICULOS, Me.RepositoryItemCalcEditPUNIT, Me.RepositoryItemCheckEditFUERA, Me.RepositoryItemGridLookUpEditACCIONES})
        Me.GridControlITEMS.Size = New System.Drawing.Size(954, 442)
        Me.GridControlITEMS.TabIndex = 2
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
        Me.RepositoryItemGridLookUpEditACCIONES.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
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
        Me.GridColumn13.Width = 288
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
        Me.GridColumn5.VisibleIndex = 3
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
        Me.GridColumn4.VisibleIndex = 4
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
        Me.GridColumn3.VisibleIndex = 5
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
        Me.GridColumn18.VisibleIndex = 6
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
        Me.GridColumn8.VisibleIndex = 7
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
        Me.GridColumn11.Width = 40
        '
        'txtPaquete
        '
        Me.txtPaquete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPaquete.EditValue = ""
        Me.txtPaquete.EnterMoveNextControl = True
        Me.txtPaquete.Location = New System.Drawing.Point(3, 12)
        Me.txtPaquete.Name = "txtPaquete"
        Me.txtPaquete.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPaquete.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtPaquete.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPaquete.Properties.Appearance.Options.UseBackColor = True
        Me.txtPaquete.Properties.Appearance.Options.UseFont = True
        Me.txtPaquete.Properties.Appearance.Options.UseForeColor = True
        Me.txtPaquete.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPaquete.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtPaquete.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtPaquete.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtPaquete.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtPaquete.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtPaquete.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPaquete.Properties.MaxLength = 50
        Me.txtPaquete.Size = New System.Drawing.Size(346, 20)
        Me.txtPaquete.TabIndex = 0
        '
        'lblNroSiniestro
        '
        Me.lblNroSiniestro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNroSiniestro.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNroSiniestro.Location = New System.Drawing.Point(-50, 15)
        Me.lblNroSiniestro.Name = "lblNroSiniestro"
        Me.lblNroSiniestro.Size = New System.Drawing.Size(47, 13)
        Me.lblNroSiniestro.TabIndex = 88
        Me.lblNroSiniestro.Text = "Paquete"
        '
        'btnCargaRapida
        '
        Me.btnCargaRapida.Image = CType(resources.GetObject("btnCargaRapida.Image"), System.Drawing.Image)
        Me.btnCargaRapida.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnCargaRapida.Location = New System.Drawing.Point(367, 10)
        Me.btnCargaRapida.Name = "btnCargaRapida"
        Me.btnCargaRapida.Size = New System.Drawing.Size(96, 22)
        Me.btnCargaRapida.TabIndex = 1
        Me.btnCargaRapida.Text = "Carga Rápida"
        Me.btnCargaRapida.ToolTipTitle = "Pasar Importes"
        '
        'txtCONTROL
        '
        Me.txtCONTROL.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtCONTROL.Location = New System.Drawing.Point(749, 15)
        Me.txtCONTROL.Name = "txtCONTROL"
        Me.txtCONTROL.Size = New System.Drawing.Size(68, 13)
        Me.txtCONTROL.TabIndex = 89
        Me.txtCONTROL.Text = "Control_Clave"
        Me.txtCONTROL.Visible = False
        '
        'CheckEditVIGENTE
        '
        Me.CheckEditVIGENTE.Location = New System.Drawing.Point(873, 12)
        Me.CheckEditVIGENTE.Name = "CheckEditVIGENTE"
        Me.CheckEditVIGENTE.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckEditVIGENTE.Properties.Appearance.Options.UseFont = True
        Me.CheckEditVIGENTE.Properties.Caption = "Vigente"
        Me.CheckEditVIGENTE.Size = New System.Drawing.Size(69, 19)
        Me.CheckEditVIGENTE.TabIndex = 90
        '
        'btnCargaAvanzada
        '
        Me.btnCargaAvanzada.Image = CType(resources.GetObject("btnCargaAvanzada.Image"), System.Drawing.Image)
        Me.btnCargaAvanzada.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnCargaAvanzada.Location = New System.Drawing.Point(483, 10)
        Me.btnCargaAvanzada.Name = "btnCargaAvanzada"
        Me.btnCargaAvanzada.Size = New System.Drawing.Size(107, 22)
        Me.btnCargaAvanzada.TabIndex = 91
        Me.btnCargaAvanzada.Text = "Carga Avanzada"
        Me.btnCargaAvanzada.ToolTipTitle = "Pasar Importes"
        '
        'AbmPaquetes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(954, 527)
        Me.Controls.Add(Me.btnCargaAvanzada)
        Me.Controls.Add(Me.CheckEditVIGENTE)
        Me.Controls.Add(Me.txtCONTROL)
        Me.Controls.Add(Me.btnCargaRapida)
        Me.Controls.Add(Me.txtPaquete)
        Me.Controls.Add(Me.lblNroSiniestro)
        Me.Controls.Add(Me.GridControlITEMS)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(960, 555)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(960, 555)
        Me.Name = "AbmPaquetes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Paquete de Reparaciones y Servicios"
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditARTICULOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditACCIONES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEditPUNIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEditFUERA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaquete.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditVIGENTE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents GridControlITEMS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewITEMS As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumnID_ARTICULO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemGridLookUpEditARTICULOS As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemGridLookUpEditACCIONES As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents GridView8 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEditPUNIT As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEditFUERA As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtPaquete As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNroSiniestro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnCargaRapida As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtCONTROL As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEditVIGENTE As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnCargaAvanzada As DevExpress.XtraEditors.SimpleButton
End Class
