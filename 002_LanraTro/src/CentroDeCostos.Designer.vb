<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CentroDeCostos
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CentroDeCostos))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.ImageListMENU16x16 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListMENU32x32 = New System.Windows.Forms.ImageList(Me.components)
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.xxx = New DevExpress.XtraTab.XtraTabPage
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.GridControlCENTROS = New DevExpress.XtraGrid.GridControl
        Me.GridViewCC = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditDESCRIPCION = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditCENTROS = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditGRUPO = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemGridLookUpEditUSUARIOS = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemCheckEditAPLICAR_IVA = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.xxx.SuspendLayout()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlCENTROS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditDESCRIPCION, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditCENTROS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditGRUPO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditUSUARIOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEditAPLICAR_IVA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageListMENU16x16
        '
        Me.ImageListMENU16x16.ImageStream = CType(resources.GetObject("ImageListMENU16x16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMENU16x16.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMENU16x16.Images.SetKeyName(0, "deletecell.png")
        Me.ImageListMENU16x16.Images.SetKeyName(1, "filefind.png")
        Me.ImageListMENU16x16.Images.SetKeyName(2, "add_16.ico")
        Me.ImageListMENU16x16.Images.SetKeyName(3, "remov_16.ico")
        Me.ImageListMENU16x16.Images.SetKeyName(4, "dedoup.png")
        Me.ImageListMENU16x16.Images.SetKeyName(5, "dedodown.png")
        Me.ImageListMENU16x16.Images.SetKeyName(6, "url_16.gif")
        Me.ImageListMENU16x16.Images.SetKeyName(7, "noleido162.png")
        Me.ImageListMENU16x16.Images.SetKeyName(8, "FlagRoja.png")
        '
        'ImageListMENU32x32
        '
        Me.ImageListMENU32x32.ImageStream = CType(resources.GetObject("ImageListMENU32x32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMENU32x32.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMENU32x32.Images.SetKeyName(0, "guardarcerrar.png")
        Me.ImageListMENU32x32.Images.SetKeyName(1, "volver.png")
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.xxx
        Me.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabControl1.Size = New System.Drawing.Size(681, 296)
        Me.XtraTabControl1.TabIndex = 6
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xxx})
        '
        'xxx
        '
        Me.xxx.Controls.Add(Me.GridControlCENTROS)
        Me.xxx.Controls.Add(Me.BOTONERA)
        Me.xxx.Name = "xxx"
        Me.xxx.Size = New System.Drawing.Size(675, 290)
        Me.xxx.Text = "Ficha"
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 250)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(675, 40)
        Me.BOTONERA.TabIndex = 88
        '
        'GridControlCENTROS
        '
        Me.GridControlCENTROS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlCENTROS.Location = New System.Drawing.Point(0, 0)
        Me.GridControlCENTROS.MainView = Me.GridViewCC
        Me.GridControlCENTROS.Name = "GridControlCENTROS"
        Me.GridControlCENTROS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditCENTROS, Me.RepositoryItemGridLookUpEditUSUARIOS, Me.RepositoryItemTextEditDESCRIPCION, Me.RepositoryItemCheckEditAPLICAR_IVA, Me.RepositoryItemTextEditGRUPO})
        Me.GridControlCENTROS.Size = New System.Drawing.Size(675, 250)
        Me.GridControlCENTROS.TabIndex = 45
        Me.GridControlCENTROS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCC})
        '
        'GridViewCC
        '
        Me.GridViewCC.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCC.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCC.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCC.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCC.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCC.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewCC.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewCC.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewCC.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewCC.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewCC.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewCC.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewCC.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCC.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewCC.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewCC.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewCC.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridViewCC.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewCC.Appearance.EvenRow.BackColor = System.Drawing.Color.LightBlue
        Me.GridViewCC.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCC.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewCC.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewCC.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCC.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCC.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCC.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCC.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewCC.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewCC.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewCC.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewCC.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewCC.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewCC.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.GridViewCC.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewCC.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.GridViewCC.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCC.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewCC.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewCC.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCC.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCC.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCC.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCC.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewCC.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewCC.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCC.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCC.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCC.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewCC.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewCC.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewCC.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCC.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCC.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewCC.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewCC.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewCC.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewCC.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewCC.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCC.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewCC.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewCC.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCC.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GridViewCC.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewCC.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCC.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewCC.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewCC.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewCC.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewCC.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCC.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridViewCC.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridViewCC.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCC.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCC.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewCC.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewCC.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewCC.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GridViewCC.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.GridViewCC.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewCC.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewCC.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewCC.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewCC.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewCC.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCC.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewCC.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewCC.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GridViewCC.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.GridViewCC.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewCC.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewCC.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewCC.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewCC.Appearance.Row.Options.UseBackColor = True
        Me.GridViewCC.Appearance.Row.Options.UseForeColor = True
        Me.GridViewCC.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewCC.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewCC.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GridViewCC.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCC.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewCC.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewCC.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.GridViewCC.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewCC.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn3, Me.GridColumn2, Me.GridColumn8, Me.GridColumn4})
        Me.GridViewCC.GridControl = Me.GridControlCENTROS
        Me.GridViewCC.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewCC.Name = "GridViewCC"
        Me.GridViewCC.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCC.OptionsCustomization.AllowFilter = False
        Me.GridViewCC.OptionsCustomization.AllowGroup = False
        Me.GridViewCC.OptionsCustomization.AllowSort = False
        Me.GridViewCC.OptionsFind.AllowFindPanel = False
        Me.GridViewCC.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewCC.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewCC.OptionsView.ColumnAutoWidth = False
        Me.GridViewCC.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCC.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewCC.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewCC.OptionsView.ShowFooter = True
        Me.GridViewCC.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID_CC"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn3.AppearanceCell.Options.UseFont = True
        Me.GridColumn3.Caption = "Centro de Costo"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemTextEditDESCRIPCION
        Me.GridColumn3.FieldName = "CC"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 0
        Me.GridColumn3.Width = 230
        '
        'RepositoryItemTextEditDESCRIPCION
        '
        Me.RepositoryItemTextEditDESCRIPCION.AutoHeight = False
        Me.RepositoryItemTextEditDESCRIPCION.MaxLength = 50
        Me.RepositoryItemTextEditDESCRIPCION.Name = "RepositoryItemTextEditDESCRIPCION"
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn2.Caption = "Gestión"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemTextEditCENTROS
        Me.GridColumn2.FieldName = "GESTION"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 100
        '
        'RepositoryItemTextEditCENTROS
        '
        Me.RepositoryItemTextEditCENTROS.AutoHeight = False
        Me.RepositoryItemTextEditCENTROS.MaxLength = 20
        Me.RepositoryItemTextEditCENTROS.Name = "RepositoryItemTextEditCENTROS"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Grupo"
        Me.GridColumn8.ColumnEdit = Me.RepositoryItemTextEditGRUPO
        Me.GridColumn8.FieldName = "GRUPO"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 2
        Me.GridColumn8.Width = 100
        '
        'RepositoryItemTextEditGRUPO
        '
        Me.RepositoryItemTextEditGRUPO.AutoHeight = False
        Me.RepositoryItemTextEditGRUPO.MaxLength = 30
        Me.RepositoryItemTextEditGRUPO.Name = "RepositoryItemTextEditGRUPO"
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Responsable"
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemGridLookUpEditUSUARIOS
        Me.GridColumn4.FieldName = "ID_USUARIO"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 200
        '
        'RepositoryItemGridLookUpEditUSUARIOS
        '
        Me.RepositoryItemGridLookUpEditUSUARIOS.AutoHeight = False
        Me.RepositoryItemGridLookUpEditUSUARIOS.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEditUSUARIOS.Name = "RepositoryItemGridLookUpEditUSUARIOS"
        Me.RepositoryItemGridLookUpEditUSUARIOS.View = Me.GridView2
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'RepositoryItemCheckEditAPLICAR_IVA
        '
        Me.RepositoryItemCheckEditAPLICAR_IVA.AutoHeight = False
        Me.RepositoryItemCheckEditAPLICAR_IVA.Name = "RepositoryItemCheckEditAPLICAR_IVA"
        Me.RepositoryItemCheckEditAPLICAR_IVA.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'CentroDeCostos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(681, 296)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(687, 324)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(687, 324)
        Me.Name = "CentroDeCostos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Centros de Costo"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.xxx.ResumeLayout(False)
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlCENTROS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditDESCRIPCION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditCENTROS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditGRUPO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditUSUARIOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEditAPLICAR_IVA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageListMENU16x16 As System.Windows.Forms.ImageList
    Friend WithEvents ImageListMENU32x32 As System.Windows.Forms.ImageList
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xxx As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridControlCENTROS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewCC As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditCENTROS As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditDESCRIPCION As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemGridLookUpEditUSUARIOS As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemCheckEditAPLICAR_IVA As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditGRUPO As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
