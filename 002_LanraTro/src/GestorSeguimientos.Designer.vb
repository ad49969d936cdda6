<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GestorSeguimientos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GestorSeguimientos))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.GridControlITEMS = New DevExpress.XtraGrid.GridControl
        Me.GridViewITEMS = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditTEXTO = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemTextEditN0 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemComboBoxSN = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemComboBoxLISTA = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemGridLookUpEditCUENTAS = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtFechaAviso = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.GIF_ATRASADA = New DevExpress.XtraEditors.PictureEdit
        Me.ATRASADA = New DevExpress.XtraEditors.LabelControl
        Me.GroupControlPROPUESTA = New DevExpress.XtraEditors.GroupControl
        Me.PROPUESTA = New DevExpress.XtraEditors.MemoEdit
        Me.CONTADOR_PROPUESTA = New DevExpress.XtraEditors.LabelControl
        Me.GroupControlRESPUESTA = New DevExpress.XtraEditors.GroupControl
        Me.RESPUESTA = New DevExpress.XtraEditors.MemoEdit
        Me.CONTADOR_RESPUESTA = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.CONCRETADA = New DevExpress.XtraEditors.SimpleButton
        Me.PENDIENTE = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditUSUARIOS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.MSJ = New DevExpress.XtraEditors.LabelControl
        Me.GIF_BLOQUEADO = New DevExpress.XtraEditors.PictureEdit
        Me.FRAME_ENTREVISTA = New DevExpress.XtraEditors.PanelControl
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditN0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBoxSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBoxLISTA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditCUENTAS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaAviso.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaAviso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GIF_ATRASADA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlPROPUESTA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlPROPUESTA.SuspendLayout()
        CType(Me.PROPUESTA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlRESPUESTA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlRESPUESTA.SuspendLayout()
        CType(Me.RESPUESTA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.GridLookUpEditUSUARIOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GIF_BLOQUEADO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRAME_ENTREVISTA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FRAME_ENTREVISTA.SuspendLayout()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControlITEMS
        '
        Me.GridControlITEMS.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridControlITEMS.Location = New System.Drawing.Point(0, 0)
        Me.GridControlITEMS.MainView = Me.GridViewITEMS
        Me.GridControlITEMS.Name = "GridControlITEMS"
        Me.GridControlITEMS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditTEXTO, Me.RepositoryItemTextEditN0, Me.RepositoryItemComboBoxSN, Me.RepositoryItemComboBoxLISTA, Me.RepositoryItemGridLookUpEditCUENTAS})
        Me.GridControlITEMS.Size = New System.Drawing.Size(707, 176)
        Me.GridControlITEMS.TabIndex = 0
        Me.GridControlITEMS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewITEMS})
        '
        'GridViewITEMS
        '
        Me.GridViewITEMS.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewITEMS.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewITEMS.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.GridViewITEMS.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewITEMS.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewITEMS.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewITEMS.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewITEMS.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.FocusedRow.BackColor = System.Drawing.Color.NavajoWhite
        Me.GridViewITEMS.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewITEMS.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewITEMS.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewITEMS.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewITEMS.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewITEMS.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewITEMS.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewITEMS.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewITEMS.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewITEMS.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewITEMS.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewITEMS.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewITEMS.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewITEMS.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewITEMS.Appearance.Row.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.Row.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridViewITEMS.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewITEMS.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewITEMS.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewITEMS.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewITEMS.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewITEMS.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn4, Me.GridColumn2, Me.GridColumn3, Me.GridColumn5})
        Me.GridViewITEMS.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewITEMS.GridControl = Me.GridControlITEMS
        Me.GridViewITEMS.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewITEMS.Name = "GridViewITEMS"
        Me.GridViewITEMS.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewITEMS.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewITEMS.OptionsBehavior.Editable = False
        Me.GridViewITEMS.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewITEMS.OptionsCustomization.AllowFilter = False
        Me.GridViewITEMS.OptionsCustomization.AllowGroup = False
        Me.GridViewITEMS.OptionsFind.AllowFindPanel = False
        Me.GridViewITEMS.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewITEMS.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewITEMS.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewITEMS.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID_SEG"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "Fecha"
        Me.GridColumn4.FieldName = "FECHA_SEG"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowMove = False
        Me.GridColumn4.OptionsColumn.AllowSize = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 0
        Me.GridColumn4.Width = 130
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Propuesta"
        Me.GridColumn2.FieldName = "DET_LLAMADA"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 261
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn3.AppearanceCell.Options.UseFont = True
        Me.GridColumn3.Caption = "Respuesta"
        Me.GridColumn3.FieldName = "RES_LLAMADA"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 518
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "GridColumn5"
        Me.GridColumn5.FieldName = "CONCRETADO_B"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Width = 123
        '
        'RepositoryItemTextEditTEXTO
        '
        Me.RepositoryItemTextEditTEXTO.AutoHeight = False
        Me.RepositoryItemTextEditTEXTO.Name = "RepositoryItemTextEditTEXTO"
        '
        'RepositoryItemTextEditN0
        '
        Me.RepositoryItemTextEditN0.AutoHeight = False
        Me.RepositoryItemTextEditN0.DisplayFormat.FormatString = "N0"
        Me.RepositoryItemTextEditN0.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEditN0.EditFormat.FormatString = "N0"
        Me.RepositoryItemTextEditN0.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEditN0.Mask.EditMask = "N0"
        Me.RepositoryItemTextEditN0.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEditN0.Name = "RepositoryItemTextEditN0"
        '
        'RepositoryItemComboBoxSN
        '
        Me.RepositoryItemComboBoxSN.AutoHeight = False
        Me.RepositoryItemComboBoxSN.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBoxSN.Items.AddRange(New Object() {"N", "S"})
        Me.RepositoryItemComboBoxSN.MaxLength = 1
        Me.RepositoryItemComboBoxSN.Name = "RepositoryItemComboBoxSN"
        Me.RepositoryItemComboBoxSN.Sorted = True
        Me.RepositoryItemComboBoxSN.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RepositoryItemComboBoxLISTA
        '
        Me.RepositoryItemComboBoxLISTA.AutoHeight = False
        Me.RepositoryItemComboBoxLISTA.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBoxLISTA.Name = "RepositoryItemComboBoxLISTA"
        Me.RepositoryItemComboBoxLISTA.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RepositoryItemGridLookUpEditCUENTAS
        '
        Me.RepositoryItemGridLookUpEditCUENTAS.AutoHeight = False
        Me.RepositoryItemGridLookUpEditCUENTAS.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEditCUENTAS.Name = "RepositoryItemGridLookUpEditCUENTAS"
        Me.RepositoryItemGridLookUpEditCUENTAS.View = Me.RepositoryItemGridLookUpEdit1View
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'txtFechaAviso
        '
        Me.txtFechaAviso.EditValue = Nothing
        Me.txtFechaAviso.EnterMoveNextControl = True
        Me.txtFechaAviso.Location = New System.Drawing.Point(73, 10)
        Me.txtFechaAviso.Name = "txtFechaAviso"
        Me.txtFechaAviso.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFechaAviso.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaAviso.Properties.Appearance.Options.UseFont = True
        Me.txtFechaAviso.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaAviso.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaAviso.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaAviso.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaAviso.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtFechaAviso.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaAviso.TabIndex = 1
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(9, 13)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl9.TabIndex = 51
        Me.LabelControl9.Text = "Fecha Aviso"
        '
        'GIF_ATRASADA
        '
        Me.GIF_ATRASADA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.GIF_ATRASADA.EditValue = CType(resources.GetObject("GIF_ATRASADA.EditValue"), Object)
        Me.GIF_ATRASADA.Location = New System.Drawing.Point(359, 5)
        Me.GIF_ATRASADA.Name = "GIF_ATRASADA"
        Me.GIF_ATRASADA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.GIF_ATRASADA.Properties.Appearance.Options.UseBackColor = True
        Me.GIF_ATRASADA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GIF_ATRASADA.Size = New System.Drawing.Size(22, 34)
        Me.GIF_ATRASADA.TabIndex = 52
        Me.GIF_ATRASADA.Visible = False
        '
        'ATRASADA
        '
        Me.ATRASADA.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.ATRASADA.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ATRASADA.Appearance.ForeColor = System.Drawing.Color.White
        Me.ATRASADA.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ATRASADA.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.ATRASADA.Location = New System.Drawing.Point(387, 5)
        Me.ATRASADA.Name = "ATRASADA"
        Me.ATRASADA.Size = New System.Drawing.Size(179, 30)
        Me.ATRASADA.TabIndex = 74
        Me.ATRASADA.Text = "Seguimiento Atrasado"
        Me.ATRASADA.Visible = False
        '
        'GroupControlPROPUESTA
        '
        Me.GroupControlPROPUESTA.Controls.Add(Me.PROPUESTA)
        Me.GroupControlPROPUESTA.Controls.Add(Me.CONTADOR_PROPUESTA)
        Me.GroupControlPROPUESTA.Location = New System.Drawing.Point(9, 45)
        Me.GroupControlPROPUESTA.Name = "GroupControlPROPUESTA"
        Me.GroupControlPROPUESTA.Size = New System.Drawing.Size(561, 128)
        Me.GroupControlPROPUESTA.TabIndex = 1
        Me.GroupControlPROPUESTA.Text = "Detalle de la Llamada ( PROPUESTA )"
        '
        'PROPUESTA
        '
        Me.PROPUESTA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PROPUESTA.Location = New System.Drawing.Point(2, 22)
        Me.PROPUESTA.Name = "PROPUESTA"
        Me.PROPUESTA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.PROPUESTA.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.PROPUESTA.Properties.Appearance.Options.UseBackColor = True
        Me.PROPUESTA.Properties.Appearance.Options.UseFont = True
        Me.PROPUESTA.Size = New System.Drawing.Size(557, 104)
        Me.PROPUESTA.TabIndex = 1
        '
        'CONTADOR_PROPUESTA
        '
        Me.CONTADOR_PROPUESTA.Location = New System.Drawing.Point(480, 3)
        Me.CONTADOR_PROPUESTA.Name = "CONTADOR_PROPUESTA"
        Me.CONTADOR_PROPUESTA.Size = New System.Drawing.Size(76, 13)
        Me.CONTADOR_PROPUESTA.TabIndex = 51
        Me.CONTADOR_PROPUESTA.Text = "XXX de 250 car."
        '
        'GroupControlRESPUESTA
        '
        Me.GroupControlRESPUESTA.Controls.Add(Me.RESPUESTA)
        Me.GroupControlRESPUESTA.Controls.Add(Me.CONTADOR_RESPUESTA)
        Me.GroupControlRESPUESTA.Location = New System.Drawing.Point(11, 179)
        Me.GroupControlRESPUESTA.Name = "GroupControlRESPUESTA"
        Me.GroupControlRESPUESTA.Size = New System.Drawing.Size(557, 128)
        Me.GroupControlRESPUESTA.TabIndex = 2
        Me.GroupControlRESPUESTA.Text = "Detalle de la Entrevista ( RESPUESTA )"
        '
        'RESPUESTA
        '
        Me.RESPUESTA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RESPUESTA.Location = New System.Drawing.Point(2, 22)
        Me.RESPUESTA.Name = "RESPUESTA"
        Me.RESPUESTA.Properties.Appearance.BackColor = System.Drawing.Color.PaleTurquoise
        Me.RESPUESTA.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RESPUESTA.Properties.Appearance.Options.UseBackColor = True
        Me.RESPUESTA.Properties.Appearance.Options.UseFont = True
        Me.RESPUESTA.Size = New System.Drawing.Size(553, 104)
        Me.RESPUESTA.TabIndex = 2
        '
        'CONTADOR_RESPUESTA
        '
        Me.CONTADOR_RESPUESTA.Location = New System.Drawing.Point(476, 3)
        Me.CONTADOR_RESPUESTA.Name = "CONTADOR_RESPUESTA"
        Me.CONTADOR_RESPUESTA.Size = New System.Drawing.Size(76, 13)
        Me.CONTADOR_RESPUESTA.TabIndex = 51
        Me.CONTADOR_RESPUESTA.Text = "XXX de 250 car."
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.CONCRETADA)
        Me.PanelControl1.Controls.Add(Me.PENDIENTE)
        Me.PanelControl1.Location = New System.Drawing.Point(576, 45)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(119, 262)
        Me.PanelControl1.TabIndex = 3
        '
        'CONCRETADA
        '
        Me.CONCRETADA.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CONCRETADA.Appearance.Options.UseFont = True
        Me.CONCRETADA.Image = CType(resources.GetObject("CONCRETADA.Image"), System.Drawing.Image)
        Me.CONCRETADA.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.CONCRETADA.Location = New System.Drawing.Point(3, 196)
        Me.CONCRETADA.Name = "CONCRETADA"
        Me.CONCRETADA.Size = New System.Drawing.Size(111, 61)
        Me.CONCRETADA.TabIndex = 5
        Me.CONCRETADA.Text = "Concretada"
        '
        'PENDIENTE
        '
        Me.PENDIENTE.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.PENDIENTE.Appearance.Options.UseFont = True
        Me.PENDIENTE.Image = CType(resources.GetObject("PENDIENTE.Image"), System.Drawing.Image)
        Me.PENDIENTE.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.PENDIENTE.Location = New System.Drawing.Point(3, 5)
        Me.PENDIENTE.Name = "PENDIENTE"
        Me.PENDIENTE.Size = New System.Drawing.Size(111, 61)
        Me.PENDIENTE.TabIndex = 4
        Me.PENDIENTE.Text = "Pendiente"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Location = New System.Drawing.Point(14, 316)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl5.TabIndex = 79
        Me.LabelControl5.Text = "Atiende"
        '
        'GridLookUpEditUSUARIOS
        '
        Me.GridLookUpEditUSUARIOS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditUSUARIOS.EnterMoveNextControl = True
        Me.GridLookUpEditUSUARIOS.Location = New System.Drawing.Point(64, 313)
        Me.GridLookUpEditUSUARIOS.Name = "GridLookUpEditUSUARIOS"
        Me.GridLookUpEditUSUARIOS.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditUSUARIOS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditUSUARIOS.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditUSUARIOS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditUSUARIOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditUSUARIOS.Properties.ImmediatePopup = True
        Me.GridLookUpEditUSUARIOS.Properties.PopupFormSize = New System.Drawing.Size(294, 150)
        Me.GridLookUpEditUSUARIOS.Properties.View = Me.GridView4
        Me.GridLookUpEditUSUARIOS.Size = New System.Drawing.Size(207, 20)
        Me.GridLookUpEditUSUARIOS.TabIndex = 3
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
        'MSJ
        '
        Me.MSJ.Appearance.BackColor = System.Drawing.Color.Red
        Me.MSJ.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MSJ.Appearance.ForeColor = System.Drawing.Color.White
        Me.MSJ.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.MSJ.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.MSJ.Location = New System.Drawing.Point(387, 311)
        Me.MSJ.Name = "MSJ"
        Me.MSJ.Size = New System.Drawing.Size(179, 30)
        Me.MSJ.TabIndex = 74
        Me.MSJ.Text = "Mensaje Aleatorio..."
        Me.MSJ.Visible = False
        '
        'GIF_BLOQUEADO
        '
        Me.GIF_BLOQUEADO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.GIF_BLOQUEADO.EditValue = CType(resources.GetObject("GIF_BLOQUEADO.EditValue"), Object)
        Me.GIF_BLOQUEADO.Location = New System.Drawing.Point(359, 311)
        Me.GIF_BLOQUEADO.Name = "GIF_BLOQUEADO"
        Me.GIF_BLOQUEADO.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.GIF_BLOQUEADO.Properties.Appearance.Options.UseBackColor = True
        Me.GIF_BLOQUEADO.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GIF_BLOQUEADO.Size = New System.Drawing.Size(22, 34)
        Me.GIF_BLOQUEADO.TabIndex = 52
        Me.GIF_BLOQUEADO.Visible = False
        '
        'FRAME_ENTREVISTA
        '
        Me.FRAME_ENTREVISTA.Controls.Add(Me.PanelControl1)
        Me.FRAME_ENTREVISTA.Controls.Add(Me.GIF_BLOQUEADO)
        Me.FRAME_ENTREVISTA.Controls.Add(Me.LabelControl5)
        Me.FRAME_ENTREVISTA.Controls.Add(Me.GridLookUpEditUSUARIOS)
        Me.FRAME_ENTREVISTA.Controls.Add(Me.MSJ)
        Me.FRAME_ENTREVISTA.Controls.Add(Me.LabelControl9)
        Me.FRAME_ENTREVISTA.Controls.Add(Me.GroupControlRESPUESTA)
        Me.FRAME_ENTREVISTA.Controls.Add(Me.txtFechaAviso)
        Me.FRAME_ENTREVISTA.Controls.Add(Me.GroupControlPROPUESTA)
        Me.FRAME_ENTREVISTA.Controls.Add(Me.GIF_ATRASADA)
        Me.FRAME_ENTREVISTA.Controls.Add(Me.ATRASADA)
        Me.FRAME_ENTREVISTA.Enabled = False
        Me.FRAME_ENTREVISTA.Location = New System.Drawing.Point(0, 182)
        Me.FRAME_ENTREVISTA.Name = "FRAME_ENTREVISTA"
        Me.FRAME_ENTREVISTA.Size = New System.Drawing.Size(707, 365)
        Me.FRAME_ENTREVISTA.TabIndex = 80
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 536)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Cancelar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F9) Suspender Seguimiento", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons3"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(707, 40)
        Me.BOTONERA.TabIndex = 81
        '
        'GestorSeguimientos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 576)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.FRAME_ENTREVISTA)
        Me.Controls.Add(Me.GridControlITEMS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(713, 604)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(713, 604)
        Me.Name = "GestorSeguimientos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestor de Seguimientos"
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditN0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBoxSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBoxLISTA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditCUENTAS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaAviso.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaAviso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GIF_ATRASADA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlPROPUESTA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlPROPUESTA.ResumeLayout(False)
        Me.GroupControlPROPUESTA.PerformLayout()
        CType(Me.PROPUESTA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlRESPUESTA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlRESPUESTA.ResumeLayout(False)
        Me.GroupControlRESPUESTA.PerformLayout()
        CType(Me.RESPUESTA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.GridLookUpEditUSUARIOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GIF_BLOQUEADO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRAME_ENTREVISTA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FRAME_ENTREVISTA.ResumeLayout(False)
        Me.FRAME_ENTREVISTA.PerformLayout()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridControlITEMS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewITEMS As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditTEXTO As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEditN0 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemComboBoxSN As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBoxLISTA As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemGridLookUpEditCUENTAS As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtFechaAviso As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GIF_ATRASADA As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents ATRASADA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControlPROPUESTA As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PROPUESTA As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents GroupControlRESPUESTA As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CONTADOR_PROPUESTA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CONTADOR_RESPUESTA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PENDIENTE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CONCRETADA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditUSUARIOS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents MSJ As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GIF_BLOQUEADO As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents RESPUESTA As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents FRAME_ENTREVISTA As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
