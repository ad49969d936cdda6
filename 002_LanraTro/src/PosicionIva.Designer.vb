<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PosicionIva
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
        Me.components = New System.ComponentModel.Container()
        Dim State1 As DevExpress.XtraGauges.Core.Model.IndicatorState = New DevExpress.XtraGauges.Core.Model.IndicatorState()
        Dim State2 As DevExpress.XtraGauges.Core.Model.IndicatorState = New DevExpress.XtraGauges.Core.Model.IndicatorState()
        Dim State3 As DevExpress.XtraGauges.Core.Model.IndicatorState = New DevExpress.XtraGauges.Core.Model.IndicatorState()
        Dim State4 As DevExpress.XtraGauges.Core.Model.IndicatorState = New DevExpress.XtraGauges.Core.Model.IndicatorState()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PosicionIva))
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.ImageListMENU16x16 = New System.Windows.Forms.ImageList(Me.components)
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.RegistroLicencia = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem12 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem13 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem16 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem17 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem18 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem19 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem20 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem21 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem22 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem23 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem24 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem25 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem26 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem27 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem28 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonImportancia = New DevExpress.XtraBars.BarButtonItem()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.ImageListMENU32x32 = New System.Windows.Forms.ImageList(Me.components)
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.GaugeControl1 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.StateIndicatorGauge1 = New DevExpress.XtraGauges.Win.Gauges.State.StateIndicatorGauge()
        Me.StateIndicatorComponent1 = New DevExpress.XtraGauges.Win.Gauges.State.StateIndicatorComponent()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StateIndicatorGauge1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StateIndicatorComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ApplicationButtonText = "Archivo"
        Me.RibbonControl1.ApplicationCaption = "Archivo"
        Me.RibbonControl1.AutoSizeItems = True
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.ExpandCollapseItem.Name = ""
        Me.RibbonControl1.Images = Me.ImageListMENU16x16
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarSubItem1, Me.RegistroLicencia, Me.BarButtonItem3, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem8, Me.BarButtonItem9, Me.BarButtonItem10, Me.BarButtonItem11, Me.BarButtonItem12, Me.BarButtonItem13, Me.BarButtonItem14, Me.BarButtonItem15, Me.BarButtonItem16, Me.BarButtonItem17, Me.BarButtonItem18, Me.BarButtonItem7, Me.BarButtonItem19, Me.BarButtonItem20, Me.BarButtonItem21, Me.BarButtonItem22, Me.BarButtonItem23, Me.BarButtonItem24, Me.BarButtonItem25, Me.BarButtonItem26, Me.BarButtonItem27, Me.BarButtonItem28, Me.BarButtonImportancia, Me.BarEditItem1, Me.BarEditItem2, Me.BarButtonItem4})
        Me.RibbonControl1.LargeImages = Me.ImageListMENU32x32
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 47
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.RepositoryItemDateEdit2})
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl1.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowToolbarCustomizeItem = False
        Me.RibbonControl1.Size = New System.Drawing.Size(511, 118)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.BarSubItem1)
        Me.RibbonControl1.Toolbar.ShowCustomizeItem = False
        Me.RibbonControl1.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        Me.RibbonControl1.TransparentEditors = True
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
        Me.ImageListMENU16x16.Images.SetKeyName(9, "borrar_correo16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(10, "modificar16.jpg")
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.BarButtonItem1.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.BarButtonItem1.Appearance.Options.UseBackColor = True
        Me.BarButtonItem1.Appearance.Options.UseBorderColor = True
        Me.BarButtonItem1.Caption = "Gestión Campos"
        Me.BarButtonItem1.Id = 1
        Me.BarButtonItem1.LargeImageIndex = 7
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Salir"
        Me.BarButtonItem2.Id = 2
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "BarSubItem1"
        Me.BarSubItem1.Id = 3
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'RegistroLicencia
        '
        Me.RegistroLicencia.Caption = "Activar/Renovar Licencia"
        Me.RegistroLicencia.Id = 6
        Me.RegistroLicencia.LargeImageIndex = 5
        Me.RegistroLicencia.Name = "RegistroLicencia"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Salir"
        Me.BarButtonItem3.Id = 7
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Gestión Propietarios"
        Me.BarButtonItem5.Id = 9
        Me.BarButtonItem5.LargeImageIndex = 1
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Gestión Interesados"
        Me.BarButtonItem6.Id = 10
        Me.BarButtonItem6.LargeImageIndex = 3
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "Búsqueda Interesados - Campos"
        Me.BarButtonItem8.Id = 13
        Me.BarButtonItem8.LargeImageIndex = 8
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "Buscar Actualizaciones"
        Me.BarButtonItem9.Id = 14
        Me.BarButtonItem9.LargeImageIndex = 4
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "Contactos"
        Me.BarButtonItem10.Id = 15
        Me.BarButtonItem10.LargeImageIndex = 6
        Me.BarButtonItem10.Name = "BarButtonItem10"
        '
        'BarButtonItem11
        '
        Me.BarButtonItem11.Caption = "Nuevo"
        Me.BarButtonItem11.Id = 16
        Me.BarButtonItem11.ImageIndex = 2
        Me.BarButtonItem11.Name = "BarButtonItem11"
        '
        'BarButtonItem12
        '
        Me.BarButtonItem12.Caption = "Eliminar"
        Me.BarButtonItem12.Enabled = False
        Me.BarButtonItem12.Id = 17
        Me.BarButtonItem12.ImageIndex = 3
        Me.BarButtonItem12.Name = "BarButtonItem12"
        '
        'BarButtonItem13
        '
        Me.BarButtonItem13.Caption = "Nuevo"
        Me.BarButtonItem13.Id = 18
        Me.BarButtonItem13.ImageIndex = 2
        Me.BarButtonItem13.Name = "BarButtonItem13"
        '
        'BarButtonItem14
        '
        Me.BarButtonItem14.Caption = "Eliminar"
        Me.BarButtonItem14.Enabled = False
        Me.BarButtonItem14.Id = 19
        Me.BarButtonItem14.ImageIndex = 3
        Me.BarButtonItem14.Name = "BarButtonItem14"
        '
        'BarButtonItem15
        '
        Me.BarButtonItem15.Caption = "Nuevo"
        Me.BarButtonItem15.Id = 20
        Me.BarButtonItem15.ImageIndex = 2
        Me.BarButtonItem15.Name = "BarButtonItem15"
        '
        'BarButtonItem16
        '
        Me.BarButtonItem16.Caption = "Eliminar"
        Me.BarButtonItem16.Enabled = False
        Me.BarButtonItem16.Id = 21
        Me.BarButtonItem16.ImageIndex = 3
        Me.BarButtonItem16.Name = "BarButtonItem16"
        '
        'BarButtonItem17
        '
        Me.BarButtonItem17.Caption = "Nuevo"
        Me.BarButtonItem17.Id = 22
        Me.BarButtonItem17.ImageIndex = 2
        Me.BarButtonItem17.Name = "BarButtonItem17"
        '
        'BarButtonItem18
        '
        Me.BarButtonItem18.Caption = "Eliminar"
        Me.BarButtonItem18.Enabled = False
        Me.BarButtonItem18.Id = 23
        Me.BarButtonItem18.ImageIndex = 3
        Me.BarButtonItem18.Name = "BarButtonItem18"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Excluir"
        Me.BarButtonItem7.Enabled = False
        Me.BarButtonItem7.Id = 24
        Me.BarButtonItem7.ImageIndex = 5
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem19
        '
        Me.BarButtonItem19.Caption = "Soporte Remoto"
        Me.BarButtonItem19.Id = 25
        Me.BarButtonItem19.LargeImageIndex = 9
        Me.BarButtonItem19.Name = "BarButtonItem19"
        '
        'BarButtonItem20
        '
        Me.BarButtonItem20.Caption = "Backup"
        Me.BarButtonItem20.Id = 28
        Me.BarButtonItem20.LargeImageIndex = 10
        Me.BarButtonItem20.Name = "BarButtonItem20"
        '
        'BarButtonItem21
        '
        Me.BarButtonItem21.Caption = "Web Contoso Software"
        Me.BarButtonItem21.Id = 29
        Me.BarButtonItem21.ImageIndex = 6
        Me.BarButtonItem21.Name = "BarButtonItem21"
        '
        'BarButtonItem22
        '
        Me.BarButtonItem22.Caption = "Autorizaciones Vencidas"
        Me.BarButtonItem22.Id = 30
        Me.BarButtonItem22.LargeImageIndex = 12
        Me.BarButtonItem22.Name = "BarButtonItem22"
        '
        'BarButtonItem23
        '
        Me.BarButtonItem23.Caption = "Nuevo Mensaje de correo"
        Me.BarButtonItem23.Id = 31
        Me.BarButtonItem23.LargeImageIndex = 13
        Me.BarButtonItem23.Name = "BarButtonItem23"
        '
        'BarButtonItem24
        '
        Me.BarButtonItem24.Caption = "Responder"
        Me.BarButtonItem24.Id = 32
        Me.BarButtonItem24.LargeImageIndex = 14
        Me.BarButtonItem24.Name = "BarButtonItem24"
        '
        'BarButtonItem25
        '
        Me.BarButtonItem25.Caption = "Eliminar"
        Me.BarButtonItem25.Id = 33
        Me.BarButtonItem25.LargeImageIndex = 15
        Me.BarButtonItem25.Name = "BarButtonItem25"
        '
        'BarButtonItem26
        '
        Me.BarButtonItem26.Caption = "Recibir Correo"
        Me.BarButtonItem26.Id = 34
        Me.BarButtonItem26.LargeImageIndex = 16
        Me.BarButtonItem26.Name = "BarButtonItem26"
        '
        'BarButtonItem27
        '
        Me.BarButtonItem27.Caption = "No leído/Leído"
        Me.BarButtonItem27.Id = 36
        Me.BarButtonItem27.ImageIndex = 7
        Me.BarButtonItem27.Name = "BarButtonItem27"
        '
        'BarButtonItem28
        '
        Me.BarButtonItem28.Caption = "Actualizaciones Reportes"
        Me.BarButtonItem28.Id = 37
        Me.BarButtonItem28.LargeImageIndex = 4
        Me.BarButtonItem28.Name = "BarButtonItem28"
        '
        'BarButtonImportancia
        '
        Me.BarButtonImportancia.Caption = "Importancia"
        Me.BarButtonImportancia.Id = 38
        Me.BarButtonImportancia.ImageIndex = 8
        Me.BarButtonImportancia.Name = "BarButtonImportancia"
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarEditItem1.Caption = "Desde"
        Me.BarEditItem1.Edit = Me.RepositoryItemDateEdit1
        Me.BarEditItem1.Id = 44
        Me.BarEditItem1.Name = "BarEditItem1"
        Me.BarEditItem1.Width = 80
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.UseParentBackground = True
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarEditItem2.Caption = "Hasta"
        Me.BarEditItem2.Edit = Me.RepositoryItemDateEdit2
        Me.BarEditItem2.Id = 45
        Me.BarEditItem2.Name = "BarEditItem2"
        Me.BarEditItem2.Width = 80
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.UseParentBackground = True
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Calcular Posición"
        Me.BarButtonItem4.Id = 46
        Me.BarButtonItem4.LargeImageIndex = 1
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'ImageListMENU32x32
        '
        Me.ImageListMENU32x32.ImageStream = CType(resources.GetObject("ImageListMENU32x32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMENU32x32.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMENU32x32.Images.SetKeyName(0, "guardarcerrar.png")
        Me.ImageListMENU32x32.Images.SetKeyName(1, "volver.png")
        Me.ImageListMENU32x32.Images.SetKeyName(2, "tarjeta32.png")
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2, Me.RibbonPageGroup1, Me.RibbonPageGroup3})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Posición"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarEditItem1)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarEditItem2)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.ShowCaptionButton = False
        Me.RibbonPageGroup2.Text = "Rango Fechas"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem4)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.ShowCaptionButton = False
        Me.RibbonPageGroup1.Text = "Acciones"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.ShowCaptionButton = False
        Me.RibbonPageGroup3.Text = "Estado Actual"
        '
        'GaugeControl1
        '
        Me.GaugeControl1.AutoLayout = False
        Me.GaugeControl1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GaugeControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GaugeControl1.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.StateIndicatorGauge1})
        Me.GaugeControl1.Location = New System.Drawing.Point(219, 24)
        Me.GaugeControl1.Name = "GaugeControl1"
        Me.GaugeControl1.Size = New System.Drawing.Size(82, 70)
        Me.GaugeControl1.TabIndex = 1
        '
        'StateIndicatorGauge1
        '
        Me.StateIndicatorGauge1.Bounds = New System.Drawing.Rectangle(12, 8, 53, 53)
        Me.StateIndicatorGauge1.Indicators.AddRange(New DevExpress.XtraGauges.Win.Gauges.State.StateIndicatorComponent() {Me.StateIndicatorComponent1})
        Me.StateIndicatorGauge1.Name = "StateIndicatorGauge1"
        '
        'StateIndicatorComponent1
        '
        Me.StateIndicatorComponent1.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(124.0!, 124.0!)
        Me.StateIndicatorComponent1.Name = "stateIndicatorComponent4"
        Me.StateIndicatorComponent1.Size = New System.Drawing.SizeF(100.0!, 200.0!)
        Me.StateIndicatorComponent1.StateIndex = 3
        State1.Name = "State1"
        State1.ShapeType = DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType.TrafficLight1
        State2.Name = "State2"
        State2.ShapeType = DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType.TrafficLight2
        State3.Name = "State3"
        State3.ShapeType = DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType.TrafficLight3
        State4.Name = "State4"
        State4.ShapeType = DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType.TrafficLight4
        Me.StateIndicatorComponent1.States.AddRange(New DevExpress.XtraGauges.Core.Model.IIndicatorState() {State1, State2, State3, State4})
        '
        'PosicionIva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 237)
        Me.Controls.Add(Me.GaugeControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PosicionIva"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Libros de I.V.A. Posición de I.V.A."
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StateIndicatorGauge1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StateIndicatorComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents ImageListMENU16x16 As System.Windows.Forms.ImageList
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents RegistroLicencia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem10 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem11 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem12 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem13 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem14 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem15 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem16 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem17 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem18 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem19 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem20 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem21 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem22 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem23 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem24 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem25 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem26 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem27 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem28 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonImportancia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImageListMENU32x32 As System.Windows.Forms.ImageList
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GaugeControl1 As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents StateIndicatorGauge1 As DevExpress.XtraGauges.Win.Gauges.State.StateIndicatorGauge
    Private WithEvents StateIndicatorComponent1 As DevExpress.XtraGauges.Win.Gauges.State.StateIndicatorComponent
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
End Class
