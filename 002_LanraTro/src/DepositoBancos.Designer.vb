<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DepositoBancos
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DepositoBancos))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtComprobante = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtIntervalo = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtComentario = New DevExpress.XtraEditors.TextEdit
        Me.txtImporte = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.txtFechaDeposito = New DevExpress.XtraEditors.DateEdit
        Me.txtFecha = New DevExpress.XtraEditors.DateEdit
        Me.GridLookUpEditBP = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.GridControlVALORES = New DevExpress.XtraGrid.GridControl
        Me.GridViewValores = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemGridLookUpEditTPE = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit4View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditDESCRIPCION = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEditN2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEditN0 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditCC = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.txtComprobante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIntervalo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComentario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtImporte.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtFechaDeposito.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaDeposito.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFecha.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFecha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditBP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GridControlVALORES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewValores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEditTPE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit4View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditDESCRIPCION, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEditN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEditN0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Location = New System.Drawing.Point(9, 28)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl8.TabIndex = 79
        Me.LabelControl8.Text = "Banco"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(400, 28)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl1.TabIndex = 79
        Me.LabelControl1.Text = "Fecha"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(9, 54)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl2.TabIndex = 79
        Me.LabelControl2.Text = "Comprobante"
        '
        'txtComprobante
        '
        Me.txtComprobante.Location = New System.Drawing.Point(89, 51)
        Me.txtComprobante.Name = "txtComprobante"
        Me.txtComprobante.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtComprobante.Properties.Appearance.Options.UseFont = True
        Me.txtComprobante.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtComprobante.Properties.MaxLength = 40
        Me.txtComprobante.Size = New System.Drawing.Size(158, 20)
        Me.txtComprobante.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(400, 54)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl3.TabIndex = 79
        Me.LabelControl3.Text = "Depósito"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(400, 80)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl4.TabIndex = 79
        Me.LabelControl4.Text = "Fecha"
        Me.LabelControl4.Visible = False
        '
        'txtIntervalo
        '
        Me.txtIntervalo.Location = New System.Drawing.Point(457, 51)
        Me.txtIntervalo.Name = "txtIntervalo"
        Me.txtIntervalo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIntervalo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtIntervalo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtIntervalo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtIntervalo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtIntervalo.Properties.Items.AddRange(New Object() {"Hoy", "Manual", "24 Horas", "48 Horas", "72 Horas", "96 Horas", "120 Horas"})
        Me.txtIntervalo.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtIntervalo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtIntervalo.Size = New System.Drawing.Size(94, 20)
        Me.txtIntervalo.TabIndex = 4
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Location = New System.Drawing.Point(9, 106)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl6.TabIndex = 79
        Me.LabelControl6.Text = "Comentario"
        '
        'txtComentario
        '
        Me.txtComentario.Location = New System.Drawing.Point(89, 103)
        Me.txtComentario.Name = "txtComentario"
        Me.txtComentario.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtComentario.Properties.Appearance.Options.UseFont = True
        Me.txtComentario.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtComentario.Properties.MaxLength = 40
        Me.txtComentario.Size = New System.Drawing.Size(291, 20)
        Me.txtComentario.TabIndex = 2
        '
        'txtImporte
        '
        Me.txtImporte.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtImporte.Location = New System.Drawing.Point(457, 103)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtImporte.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtImporte.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtImporte.Properties.Appearance.Options.UseBackColor = True
        Me.txtImporte.Properties.Appearance.Options.UseFont = True
        Me.txtImporte.Properties.Appearance.Options.UseForeColor = True
        Me.txtImporte.Properties.DisplayFormat.FormatString = "n2"
        Me.txtImporte.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtImporte.Properties.Mask.EditMask = "n2"
        Me.txtImporte.Properties.MaxValue = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.txtImporte.Size = New System.Drawing.Size(94, 20)
        Me.txtImporte.TabIndex = 6
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Location = New System.Drawing.Point(400, 106)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl5.TabIndex = 79
        Me.LabelControl5.Text = "Importe"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.txtFechaDeposito)
        Me.GroupControl1.Controls.Add(Me.txtFecha)
        Me.GroupControl1.Controls.Add(Me.GridLookUpEditBP)
        Me.GroupControl1.Controls.Add(Me.txtImporte)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.txtIntervalo)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.txtComentario)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.txtComprobante)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(566, 143)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Movimiento"
        '
        'txtFechaDeposito
        '
        Me.txtFechaDeposito.EditValue = Nothing
        Me.txtFechaDeposito.EnterMoveNextControl = True
        Me.txtFechaDeposito.Location = New System.Drawing.Point(457, 77)
        Me.txtFechaDeposito.Name = "txtFechaDeposito"
        Me.txtFechaDeposito.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaDeposito.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaDeposito.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaDeposito.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaDeposito.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaDeposito.TabIndex = 5
        '
        'txtFecha
        '
        Me.txtFecha.EditValue = Nothing
        Me.txtFecha.Enabled = False
        Me.txtFecha.EnterMoveNextControl = True
        Me.txtFecha.Location = New System.Drawing.Point(457, 25)
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFecha.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFecha.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtFecha.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtFecha.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFecha.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFecha.Size = New System.Drawing.Size(94, 20)
        Me.txtFecha.TabIndex = 3
        '
        'GridLookUpEditBP
        '
        Me.GridLookUpEditBP.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditBP.EnterMoveNextControl = True
        Me.GridLookUpEditBP.Location = New System.Drawing.Point(89, 25)
        Me.GridLookUpEditBP.Name = "GridLookUpEditBP"
        Me.GridLookUpEditBP.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditBP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridLookUpEditBP.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditBP.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditBP.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditBP.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditBP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditBP.Properties.PopupFormSize = New System.Drawing.Size(480, 90)
        Me.GridLookUpEditBP.Properties.View = Me.GridView4
        Me.GridLookUpEditBP.Size = New System.Drawing.Size(291, 20)
        Me.GridLookUpEditBP.TabIndex = 0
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
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.GridControlVALORES)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl2.Location = New System.Drawing.Point(0, 143)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(566, 340)
        Me.GroupControl2.TabIndex = 85
        Me.GroupControl2.Text = "Aplicación"
        '
        'GridControlVALORES
        '
        Me.GridControlVALORES.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GridControlVALORES.Location = New System.Drawing.Point(2, 25)
        Me.GridControlVALORES.MainView = Me.GridViewValores
        Me.GridControlVALORES.Name = "GridControlVALORES"
        Me.GridControlVALORES.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditDESCRIPCION, Me.RepositoryItemGridLookUpEditTPE, Me.RepositoryItemCalcEditN2, Me.RepositoryItemCalcEditN0})
        Me.GridControlVALORES.Size = New System.Drawing.Size(562, 313)
        Me.GridControlVALORES.TabIndex = 8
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
        Me.GridViewValores.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn12, Me.GridColumn1, Me.GridColumn2})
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
        Me.GridColumn9.FieldName = "ID_TD"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 0
        Me.GridColumn9.Width = 135
        '
        'RepositoryItemGridLookUpEditTPE
        '
        Me.RepositoryItemGridLookUpEditTPE.AutoHeight = False
        Me.RepositoryItemGridLookUpEditTPE.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEditTPE.Name = "RepositoryItemGridLookUpEditTPE"
        Me.RepositoryItemGridLookUpEditTPE.PopupFormSize = New System.Drawing.Size(100, 150)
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
        Me.GridColumn10.FieldName = "DETALLE"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 1
        Me.GridColumn10.Width = 300
        '
        'RepositoryItemTextEditDESCRIPCION
        '
        Me.RepositoryItemTextEditDESCRIPCION.AutoHeight = False
        Me.RepositoryItemTextEditDESCRIPCION.MaxLength = 150
        Me.RepositoryItemTextEditDESCRIPCION.Name = "RepositoryItemTextEditDESCRIPCION"
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Importe"
        Me.GridColumn12.ColumnEdit = Me.RepositoryItemCalcEditN2
        Me.GridColumn12.FieldName = "IMPORTE"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.OptionsColumn.AllowEdit = False
        Me.GridColumn12.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IMPORTE", "", "")})
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 2
        Me.GridColumn12.Width = 80
        '
        'RepositoryItemCalcEditN2
        '
        Me.RepositoryItemCalcEditN2.AutoHeight = False
        Me.RepositoryItemCalcEditN2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEditN2.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEditN2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditN2.Name = "RepositoryItemCalcEditN2"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "IdUsuario"
        Me.GridColumn1.FieldName = "ID_USUARIO"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "IdComprobante"
        Me.GridColumn2.FieldName = "ID_COMPROBANTE"
        Me.GridColumn2.Name = "GridColumn2"
        '
        'RepositoryItemCalcEditN0
        '
        Me.RepositoryItemCalcEditN0.AutoHeight = False
        Me.RepositoryItemCalcEditN0.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEditN0.DisplayFormat.FormatString = "n0"
        Me.RepositoryItemCalcEditN0.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEditN0.Name = "RepositoryItemCalcEditN0"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Location = New System.Drawing.Point(4, 492)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl7.TabIndex = 79
        Me.LabelControl7.Text = "Centro de Costo"
        '
        'GridLookUpEditCC
        '
        Me.GridLookUpEditCC.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCC.EnterMoveNextControl = True
        Me.GridLookUpEditCC.Location = New System.Drawing.Point(89, 489)
        Me.GridLookUpEditCC.Name = "GridLookUpEditCC"
        Me.GridLookUpEditCC.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditCC.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridLookUpEditCC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditCC.Properties.PopupFormSize = New System.Drawing.Size(480, 150)
        Me.GridLookUpEditCC.Properties.View = Me.GridView2
        Me.GridLookUpEditCC.Size = New System.Drawing.Size(193, 20)
        Me.GridLookUpEditCC.TabIndex = 9
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsCustomization.AllowColumnMoving = False
        Me.GridView2.OptionsCustomization.AllowFilter = False
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsFilter.AllowFilterEditor = False
        Me.GridView2.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView2.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 513)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Ingresar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(566, 40)
        Me.BOTONERA.TabIndex = 87
        '
        'DepositoBancos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(566, 553)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.GridLookUpEditCC)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.LabelControl7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(572, 581)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(572, 581)
        Me.Name = "DepositoBancos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Depósitos a Bancos"
        CType(Me.txtComprobante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIntervalo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComentario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImporte.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtFechaDeposito.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaDeposito.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFecha.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFecha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditBP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GridControlVALORES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewValores, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditTPE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit4View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditDESCRIPCION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEditN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEditN0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtComprobante As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIntervalo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtComentario As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtImporte As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControlVALORES As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewValores As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemGridLookUpEditTPE As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit4View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditDESCRIPCION As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEditN2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEditN0 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridLookUpEditCC As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLookUpEditBP As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtFecha As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtFechaDeposito As DevExpress.XtraEditors.DateEdit
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
