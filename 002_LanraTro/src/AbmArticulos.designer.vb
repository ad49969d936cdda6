Partial Class AbmArticulos
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AbmArticulos))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.ImageListMENU16x16 = New System.Windows.Forms.ImageList(Me.components)
        Me.GRUPO_CENTRAL = New DevExpress.XtraEditors.GroupControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.GridLookUpEditCCC = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView10 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridLookUpEditCC = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView11 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.GroupControlSERVICIO = New DevExpress.XtraEditors.GroupControl
        Me.txtCantUnidades = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditUT = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView8 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.CheckEditPropio = New DevExpress.XtraEditors.CheckEdit
        Me.txtExistenciaDisponible = New DevExpress.XtraEditors.SpinEdit
        Me.btnCargarMercaderia = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControlWEB = New DevExpress.XtraEditors.GroupControl
        Me.txtGUID = New DevExpress.XtraEditors.TextEdit
        Me.txtFechaPublicacion = New DevExpress.XtraEditors.DateEdit
        Me.CheckEditPUBLICAR = New DevExpress.XtraEditors.CheckEdit
        Me.txtValorWeb = New DevExpress.XtraEditors.SpinEdit
        Me.txtInfoWeb = New DevExpress.XtraEditors.TextEdit
        Me.lblValorWeb = New DevExpress.XtraEditors.LabelControl
        Me.lblInfoWeb = New DevExpress.XtraEditors.LabelControl
        Me.lblFechaPublicacion = New DevExpress.XtraEditors.LabelControl
        Me.txtIndiceRotacion = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.txtNroSerie = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.btnVerMovimientos = New DevExpress.XtraEditors.SimpleButton
        Me.CheckBoxKARDEX = New System.Windows.Forms.CheckBox
        Me.CheckEditArticuloSuspendido = New DevExpress.XtraEditors.CheckEdit
        Me.txtPrecioCostoReposicion = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.txtUltFechaVenta = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.txtPrecioCosto = New DevExpress.XtraEditors.SpinEdit
        Me.txtMargenUtilidad = New DevExpress.XtraEditors.SpinEdit
        Me.txtPrecioVenta = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtUltFechaCosto = New DevExpress.XtraEditors.DateEdit
        Me.GridLookUpEditSR = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView9 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.txtExistenciaReal = New DevExpress.XtraEditors.SpinEdit
        Me.txtExistenciaMinima = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtPuntoPedido = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditPROVEEDORES = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditUM = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditMODELOS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditRUBROS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridLookUpEditMARCAS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditTASAS_IVA = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditMONEDAS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaAlta = New DevExpress.XtraEditors.DateEdit
        Me.txtDescripcion = New DevExpress.XtraEditors.TextEdit
        Me.txtArticulo = New DevExpress.XtraEditors.TextEdit
        Me.txtUbicacionFisica = New DevExpress.XtraEditors.TextEdit
        Me.txtCodSegunProveedor = New DevExpress.XtraEditors.TextEdit
        Me.txtCodArticulo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        CType(Me.GRUPO_CENTRAL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRUPO_CENTRAL.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.GridLookUpEditCCC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlSERVICIO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlSERVICIO.SuspendLayout()
        CType(Me.txtCantUnidades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditUT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditPropio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExistenciaDisponible.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlWEB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlWEB.SuspendLayout()
        CType(Me.txtGUID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaPublicacion.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaPublicacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditPUBLICAR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValorWeb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInfoWeb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndiceRotacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroSerie.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.CheckEditArticuloSuspendido.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrecioCostoReposicion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUltFechaVenta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUltFechaVenta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrecioCosto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMargenUtilidad.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrecioVenta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUltFechaCosto.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUltFechaCosto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditSR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtExistenciaReal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExistenciaMinima.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPuntoPedido.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditPROVEEDORES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditUM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditMODELOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditRUBROS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditMARCAS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditTASAS_IVA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditMONEDAS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaAlta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaAlta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescripcion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUbicacionFisica.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodSegunProveedor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ImageListMENU16x16.Images.SetKeyName(9, "borrar_correo16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(10, "modificar16.jpg")
        '
        'GRUPO_CENTRAL
        '
        Me.GRUPO_CENTRAL.Controls.Add(Me.PanelControl2)
        Me.GRUPO_CENTRAL.Controls.Add(Me.LabelControl22)
        Me.GRUPO_CENTRAL.Controls.Add(Me.BOTONERA)
        Me.GRUPO_CENTRAL.Controls.Add(Me.GroupControlSERVICIO)
        Me.GRUPO_CENTRAL.Controls.Add(Me.txtExistenciaDisponible)
        Me.GRUPO_CENTRAL.Controls.Add(Me.btnCargarMercaderia)
        Me.GRUPO_CENTRAL.Controls.Add(Me.GroupControlWEB)
        Me.GRUPO_CENTRAL.Controls.Add(Me.txtNroSerie)
        Me.GRUPO_CENTRAL.Controls.Add(Me.LabelControl25)
        Me.GRUPO_CENTRAL.Controls.Add(Me.PanelControl1)
        Me.GRUPO_CENTRAL.Controls.Add(Me.GridLookUpEditSR)
        Me.GRUPO_CENTRAL.Controls.Add(Me.GroupControl1)
        Me.GRUPO_CENTRAL.Controls.Add(Me.GridLookUpEditPROVEEDORES)
        Me.GRUPO_CENTRAL.Controls.Add(Me.LabelControl16)
        Me.GRUPO_CENTRAL.Controls.Add(Me.GridLookUpEditUM)
        Me.GRUPO_CENTRAL.Controls.Add(Me.LabelControl6)
        Me.GRUPO_CENTRAL.Controls.Add(Me.GridLookUpEditMODELOS)
        Me.GRUPO_CENTRAL.Controls.Add(Me.LabelControl18)
        Me.GRUPO_CENTRAL.Controls.Add(Me.GridLookUpEditRUBROS)
        Me.GRUPO_CENTRAL.Controls.Add(Me.GridLookUpEditMARCAS)
        Me.GRUPO_CENTRAL.Controls.Add(Me.LabelControl5)
        Me.GRUPO_CENTRAL.Controls.Add(Me.GridLookUpEditTASAS_IVA)
        Me.GRUPO_CENTRAL.Controls.Add(Me.LabelControl23)
        Me.GRUPO_CENTRAL.Controls.Add(Me.GridLookUpEditMONEDAS)
        Me.GRUPO_CENTRAL.Controls.Add(Me.LabelControl14)
        Me.GRUPO_CENTRAL.Controls.Add(Me.LabelControl26)
        Me.GRUPO_CENTRAL.Controls.Add(Me.LabelControl12)
        Me.GRUPO_CENTRAL.Controls.Add(Me.txtFechaAlta)
        Me.GRUPO_CENTRAL.Controls.Add(Me.txtDescripcion)
        Me.GRUPO_CENTRAL.Controls.Add(Me.txtArticulo)
        Me.GRUPO_CENTRAL.Controls.Add(Me.txtUbicacionFisica)
        Me.GRUPO_CENTRAL.Controls.Add(Me.txtCodSegunProveedor)
        Me.GRUPO_CENTRAL.Controls.Add(Me.txtCodArticulo)
        Me.GRUPO_CENTRAL.Controls.Add(Me.LabelControl4)
        Me.GRUPO_CENTRAL.Controls.Add(Me.LabelControl17)
        Me.GRUPO_CENTRAL.Controls.Add(Me.LabelControl3)
        Me.GRUPO_CENTRAL.Controls.Add(Me.LabelControl15)
        Me.GRUPO_CENTRAL.Controls.Add(Me.LabelControl2)
        Me.GRUPO_CENTRAL.Controls.Add(Me.LabelControl1)
        Me.GRUPO_CENTRAL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GRUPO_CENTRAL.Location = New System.Drawing.Point(0, 0)
        Me.GRUPO_CENTRAL.Name = "GRUPO_CENTRAL"
        Me.GRUPO_CENTRAL.ShowCaption = False
        Me.GRUPO_CENTRAL.Size = New System.Drawing.Size(705, 586)
        Me.GRUPO_CENTRAL.TabIndex = 27
        Me.GRUPO_CENTRAL.Text = "GroupControl1"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.PanelControl2.Controls.Add(Me.GridLookUpEditCCC)
        Me.PanelControl2.Controls.Add(Me.GridLookUpEditCC)
        Me.PanelControl2.Controls.Add(Me.LabelControl29)
        Me.PanelControl2.Controls.Add(Me.LabelControl31)
        Me.PanelControl2.Location = New System.Drawing.Point(12, 276)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(290, 69)
        Me.PanelControl2.TabIndex = 167
        '
        'GridLookUpEditCCC
        '
        Me.GridLookUpEditCCC.EditValue = "(Cuentas)"
        Me.GridLookUpEditCCC.EnterMoveNextControl = True
        Me.GridLookUpEditCCC.Location = New System.Drawing.Point(69, 38)
        Me.GridLookUpEditCCC.Name = "GridLookUpEditCCC"
        Me.GridLookUpEditCCC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCCC.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCCC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.GridLookUpEditCCC.Properties.NullText = "(Concepto Centro de Costos)"
        Me.GridLookUpEditCCC.Properties.PopupFormSize = New System.Drawing.Size(245, 150)
        Me.GridLookUpEditCCC.Properties.View = Me.GridView10
        Me.GridLookUpEditCCC.Size = New System.Drawing.Size(216, 20)
        Me.GridLookUpEditCCC.TabIndex = 164
        '
        'GridView10
        '
        Me.GridView10.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView10.Name = "GridView10"
        Me.GridView10.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView10.OptionsView.ShowGroupPanel = False
        '
        'GridLookUpEditCC
        '
        Me.GridLookUpEditCC.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCC.EnterMoveNextControl = True
        Me.GridLookUpEditCC.Location = New System.Drawing.Point(69, 12)
        Me.GridLookUpEditCC.Name = "GridLookUpEditCC"
        Me.GridLookUpEditCC.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditCC.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditCC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditCC.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditCC.Properties.PopupFormSize = New System.Drawing.Size(262, 250)
        Me.GridLookUpEditCC.Properties.View = Me.GridView11
        Me.GridLookUpEditCC.Size = New System.Drawing.Size(216, 20)
        Me.GridLookUpEditCC.TabIndex = 162
        '
        'GridView11
        '
        Me.GridView11.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView11.Name = "GridView11"
        Me.GridView11.OptionsCustomization.AllowColumnMoving = False
        Me.GridView11.OptionsCustomization.AllowFilter = False
        Me.GridView11.OptionsCustomization.AllowGroup = False
        Me.GridView11.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView11.OptionsView.ShowGroupPanel = False
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(8, 41)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl29.TabIndex = 163
        Me.LabelControl29.Text = "Concepto"
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(8, 15)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl31.TabIndex = 163
        Me.LabelControl31.Text = "Cent.Costo"
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(500, 295)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(99, 13)
        Me.LabelControl22.TabIndex = 30
        Me.LabelControl22.Text = "Existencia Disponible"
        Me.LabelControl22.Visible = False
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(2, 544)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.[Glyph], "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(701, 40)
        Me.BOTONERA.TabIndex = 84
        '
        'GroupControlSERVICIO
        '
        Me.GroupControlSERVICIO.Controls.Add(Me.txtCantUnidades)
        Me.GroupControlSERVICIO.Controls.Add(Me.LabelControl28)
        Me.GroupControlSERVICIO.Controls.Add(Me.LabelControl27)
        Me.GroupControlSERVICIO.Controls.Add(Me.GridLookUpEditUT)
        Me.GroupControlSERVICIO.Controls.Add(Me.CheckEditPropio)
        Me.GroupControlSERVICIO.Location = New System.Drawing.Point(401, 95)
        Me.GroupControlSERVICIO.Name = "GroupControlSERVICIO"
        Me.GroupControlSERVICIO.Size = New System.Drawing.Size(292, 124)
        Me.GroupControlSERVICIO.TabIndex = 51
        Me.GroupControlSERVICIO.Text = "Detalle del Servicio"
        Me.GroupControlSERVICIO.Visible = False
        '
        'txtCantUnidades
        '
        Me.txtCantUnidades.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtCantUnidades.Location = New System.Drawing.Point(97, 86)
        Me.txtCantUnidades.Name = "txtCantUnidades"
        Me.txtCantUnidades.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCantUnidades.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtCantUnidades.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtCantUnidades.Properties.Appearance.Options.UseBackColor = True
        Me.txtCantUnidades.Properties.Appearance.Options.UseFont = True
        Me.txtCantUnidades.Properties.Appearance.Options.UseForeColor = True
        Me.txtCantUnidades.Properties.DisplayFormat.FormatString = "n2"
        Me.txtCantUnidades.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtCantUnidades.Properties.Mask.EditMask = "n2"
        Me.txtCantUnidades.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtCantUnidades.Size = New System.Drawing.Size(79, 20)
        Me.txtCantUnidades.TabIndex = 52
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(9, 89)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl28.TabIndex = 54
        Me.LabelControl28.Text = "Cant. Unidades"
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(10, 61)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl27.TabIndex = 52
        Me.LabelControl27.Text = "Unidad de Tiempo"
        '
        'GridLookUpEditUT
        '
        Me.GridLookUpEditUT.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditUT.EnterMoveNextControl = True
        Me.GridLookUpEditUT.Location = New System.Drawing.Point(97, 58)
        Me.GridLookUpEditUT.Name = "GridLookUpEditUT"
        Me.GridLookUpEditUT.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditUT.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditUT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.GridLookUpEditUT.Properties.View = Me.GridView8
        Me.GridLookUpEditUT.Size = New System.Drawing.Size(188, 20)
        Me.GridLookUpEditUT.TabIndex = 51
        '
        'GridView8
        '
        Me.GridView8.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView8.Name = "GridView8"
        Me.GridView8.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView8.OptionsView.ShowGroupPanel = False
        '
        'CheckEditPropio
        '
        Me.CheckEditPropio.Location = New System.Drawing.Point(5, 26)
        Me.CheckEditPropio.Name = "CheckEditPropio"
        Me.CheckEditPropio.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckEditPropio.Properties.Appearance.Options.UseFont = True
        Me.CheckEditPropio.Properties.Caption = "Propio"
        Me.CheckEditPropio.Size = New System.Drawing.Size(66, 19)
        Me.CheckEditPropio.TabIndex = 50
        '
        'txtExistenciaDisponible
        '
        Me.txtExistenciaDisponible.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtExistenciaDisponible.Enabled = False
        Me.txtExistenciaDisponible.Location = New System.Drawing.Point(605, 292)
        Me.txtExistenciaDisponible.Name = "txtExistenciaDisponible"
        Me.txtExistenciaDisponible.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtExistenciaDisponible.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtExistenciaDisponible.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtExistenciaDisponible.Properties.Appearance.Options.UseBackColor = True
        Me.txtExistenciaDisponible.Properties.Appearance.Options.UseFont = True
        Me.txtExistenciaDisponible.Properties.Appearance.Options.UseForeColor = True
        Me.txtExistenciaDisponible.Properties.DisplayFormat.FormatString = "n2"
        Me.txtExistenciaDisponible.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtExistenciaDisponible.Properties.Mask.EditMask = "n2"
        Me.txtExistenciaDisponible.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtExistenciaDisponible.Size = New System.Drawing.Size(79, 20)
        Me.txtExistenciaDisponible.TabIndex = 32
        Me.txtExistenciaDisponible.Visible = False
        '
        'btnCargarMercaderia
        '
        Me.btnCargarMercaderia.Image = CType(resources.GetObject("btnCargarMercaderia.Image"), System.Drawing.Image)
        Me.btnCargarMercaderia.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnCargarMercaderia.Location = New System.Drawing.Point(385, 17)
        Me.btnCargarMercaderia.Name = "btnCargarMercaderia"
        Me.btnCargarMercaderia.Size = New System.Drawing.Size(109, 20)
        Me.btnCargarMercaderia.TabIndex = 49
        Me.btnCargarMercaderia.Text = "Cargar Artículo"
        Me.btnCargarMercaderia.ToolTipTitle = "Pasar Importes"
        Me.btnCargarMercaderia.Visible = False
        '
        'GroupControlWEB
        '
        Me.GroupControlWEB.Controls.Add(Me.txtGUID)
        Me.GroupControlWEB.Controls.Add(Me.txtFechaPublicacion)
        Me.GroupControlWEB.Controls.Add(Me.CheckEditPUBLICAR)
        Me.GroupControlWEB.Controls.Add(Me.txtValorWeb)
        Me.GroupControlWEB.Controls.Add(Me.txtInfoWeb)
        Me.GroupControlWEB.Controls.Add(Me.lblValorWeb)
        Me.GroupControlWEB.Controls.Add(Me.lblInfoWeb)
        Me.GroupControlWEB.Controls.Add(Me.lblFechaPublicacion)
        Me.GroupControlWEB.Controls.Add(Me.txtIndiceRotacion)
        Me.GroupControlWEB.Controls.Add(Me.LabelControl13)
        Me.GroupControlWEB.Location = New System.Drawing.Point(12, 457)
        Me.GroupControlWEB.Name = "GroupControlWEB"
        Me.GroupControlWEB.Size = New System.Drawing.Size(680, 84)
        Me.GroupControlWEB.TabIndex = 33
        Me.GroupControlWEB.Text = "Publicación Web LanraTro"
        '
        'txtGUID
        '
        Me.txtGUID.EditValue = "GUID"
        Me.txtGUID.Location = New System.Drawing.Point(8, 50)
        Me.txtGUID.Name = "txtGUID"
        Me.txtGUID.Size = New System.Drawing.Size(142, 20)
        Me.txtGUID.TabIndex = 26
        Me.txtGUID.Visible = False
        '
        'txtFechaPublicacion
        '
        Me.txtFechaPublicacion.EditValue = Nothing
        Me.txtFechaPublicacion.Enabled = False
        Me.txtFechaPublicacion.EnterMoveNextControl = True
        Me.txtFechaPublicacion.Location = New System.Drawing.Point(412, 51)
        Me.txtFechaPublicacion.Name = "txtFechaPublicacion"
        Me.txtFechaPublicacion.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.txtFechaPublicacion.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaPublicacion.Properties.Appearance.Options.UseBackColor = True
        Me.txtFechaPublicacion.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaPublicacion.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaPublicacion.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaPublicacion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaPublicacion.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtFechaPublicacion.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaPublicacion.TabIndex = 24
        Me.txtFechaPublicacion.Visible = False
        '
        'CheckEditPUBLICAR
        '
        Me.CheckEditPUBLICAR.Location = New System.Drawing.Point(5, 25)
        Me.CheckEditPUBLICAR.Name = "CheckEditPUBLICAR"
        Me.CheckEditPUBLICAR.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckEditPUBLICAR.Properties.Appearance.Options.UseFont = True
        Me.CheckEditPUBLICAR.Properties.Caption = "Publicar en la Web"
        Me.CheckEditPUBLICAR.Size = New System.Drawing.Size(133, 19)
        Me.CheckEditPUBLICAR.TabIndex = 18
        '
        'txtValorWeb
        '
        Me.txtValorWeb.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtValorWeb.Location = New System.Drawing.Point(593, 51)
        Me.txtValorWeb.Name = "txtValorWeb"
        Me.txtValorWeb.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.txtValorWeb.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtValorWeb.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtValorWeb.Properties.Appearance.Options.UseBackColor = True
        Me.txtValorWeb.Properties.Appearance.Options.UseFont = True
        Me.txtValorWeb.Properties.Appearance.Options.UseForeColor = True
        Me.txtValorWeb.Properties.DisplayFormat.FormatString = "n2"
        Me.txtValorWeb.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtValorWeb.Properties.Mask.EditMask = "n2"
        Me.txtValorWeb.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtValorWeb.Size = New System.Drawing.Size(79, 20)
        Me.txtValorWeb.TabIndex = 25
        Me.txtValorWeb.Visible = False
        '
        'txtInfoWeb
        '
        Me.txtInfoWeb.EditValue = ""
        Me.txtInfoWeb.EnterMoveNextControl = True
        Me.txtInfoWeb.Location = New System.Drawing.Point(253, 25)
        Me.txtInfoWeb.Name = "txtInfoWeb"
        Me.txtInfoWeb.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.txtInfoWeb.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtInfoWeb.Properties.Appearance.Options.UseBackColor = True
        Me.txtInfoWeb.Properties.Appearance.Options.UseForeColor = True
        Me.txtInfoWeb.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtInfoWeb.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtInfoWeb.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtInfoWeb.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtInfoWeb.Properties.MaxLength = 50
        Me.txtInfoWeb.Size = New System.Drawing.Size(419, 20)
        Me.txtInfoWeb.TabIndex = 23
        Me.txtInfoWeb.Visible = False
        '
        'lblValorWeb
        '
        Me.lblValorWeb.Location = New System.Drawing.Point(515, 54)
        Me.lblValorWeb.Name = "lblValorWeb"
        Me.lblValorWeb.Size = New System.Drawing.Size(72, 13)
        Me.lblValorWeb.TabIndex = 24
        Me.lblValorWeb.Text = "Valor Publicado"
        Me.lblValorWeb.Visible = False
        '
        'lblInfoWeb
        '
        Me.lblInfoWeb.Location = New System.Drawing.Point(144, 28)
        Me.lblInfoWeb.Name = "lblInfoWeb"
        Me.lblInfoWeb.Size = New System.Drawing.Size(103, 13)
        Me.lblInfoWeb.TabIndex = 24
        Me.lblInfoWeb.Text = "Descripción Repuesto"
        Me.lblInfoWeb.Visible = False
        '
        'lblFechaPublicacion
        '
        Me.lblFechaPublicacion.Location = New System.Drawing.Point(307, 54)
        Me.lblFechaPublicacion.Name = "lblFechaPublicacion"
        Me.lblFechaPublicacion.Size = New System.Drawing.Size(99, 13)
        Me.lblFechaPublicacion.TabIndex = 24
        Me.lblFechaPublicacion.Text = "Fecha de Publicación"
        Me.lblFechaPublicacion.Visible = False
        '
        'txtIndiceRotacion
        '
        Me.txtIndiceRotacion.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtIndiceRotacion.Enabled = False
        Me.txtIndiceRotacion.Location = New System.Drawing.Point(288, 64)
        Me.txtIndiceRotacion.Name = "txtIndiceRotacion"
        Me.txtIndiceRotacion.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtIndiceRotacion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtIndiceRotacion.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtIndiceRotacion.Properties.Appearance.Options.UseBackColor = True
        Me.txtIndiceRotacion.Properties.Appearance.Options.UseFont = True
        Me.txtIndiceRotacion.Properties.Appearance.Options.UseForeColor = True
        Me.txtIndiceRotacion.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIndiceRotacion.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtIndiceRotacion.Properties.Mask.EditMask = "n2"
        Me.txtIndiceRotacion.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtIndiceRotacion.Size = New System.Drawing.Size(79, 20)
        Me.txtIndiceRotacion.TabIndex = 1
        Me.txtIndiceRotacion.Visible = False
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(166, 67)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl13.TabIndex = 30
        Me.LabelControl13.Text = "Indice de Rotación"
        Me.LabelControl13.Visible = False
        '
        'txtNroSerie
        '
        Me.txtNroSerie.EnterMoveNextControl = True
        Me.txtNroSerie.Location = New System.Drawing.Point(432, 303)
        Me.txtNroSerie.Name = "txtNroSerie"
        Me.txtNroSerie.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtNroSerie.Properties.Appearance.Options.UseForeColor = True
        Me.txtNroSerie.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtNroSerie.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtNroSerie.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtNroSerie.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtNroSerie.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNroSerie.Properties.MaxLength = 50
        Me.txtNroSerie.Size = New System.Drawing.Size(260, 20)
        Me.txtNroSerie.TabIndex = 14
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(308, 306)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl25.TabIndex = 24
        Me.LabelControl25.Text = "Nro.Serie"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.btnVerMovimientos)
        Me.PanelControl1.Controls.Add(Me.CheckBoxKARDEX)
        Me.PanelControl1.Controls.Add(Me.CheckEditArticuloSuspendido)
        Me.PanelControl1.Controls.Add(Me.txtPrecioCostoReposicion)
        Me.PanelControl1.Controls.Add(Me.LabelControl20)
        Me.PanelControl1.Controls.Add(Me.txtUltFechaVenta)
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.LabelControl9)
        Me.PanelControl1.Controls.Add(Me.txtPrecioCosto)
        Me.PanelControl1.Controls.Add(Me.txtMargenUtilidad)
        Me.PanelControl1.Controls.Add(Me.txtPrecioVenta)
        Me.PanelControl1.Controls.Add(Me.LabelControl19)
        Me.PanelControl1.Controls.Add(Me.LabelControl24)
        Me.PanelControl1.Controls.Add(Me.LabelControl8)
        Me.PanelControl1.Controls.Add(Me.txtUltFechaCosto)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 351)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(680, 100)
        Me.PanelControl1.TabIndex = 32
        '
        'btnVerMovimientos
        '
        Me.btnVerMovimientos.Image = CType(resources.GetObject("btnVerMovimientos.Image"), System.Drawing.Image)
        Me.btnVerMovimientos.Location = New System.Drawing.Point(420, 65)
        Me.btnVerMovimientos.Name = "btnVerMovimientos"
        Me.btnVerMovimientos.Size = New System.Drawing.Size(110, 20)
        Me.btnVerMovimientos.TabIndex = 53
        Me.btnVerMovimientos.Text = "Ver Movimientos"
        Me.btnVerMovimientos.Visible = False
        '
        'CheckBoxKARDEX
        '
        Me.CheckBoxKARDEX.AutoSize = True
        Me.CheckBoxKARDEX.Enabled = False
        Me.CheckBoxKARDEX.Location = New System.Drawing.Point(420, 44)
        Me.CheckBoxKARDEX.Name = "CheckBoxKARDEX"
        Me.CheckBoxKARDEX.Size = New System.Drawing.Size(216, 17)
        Me.CheckBoxKARDEX.TabIndex = 52
        Me.CheckBoxKARDEX.Text = "Genera movimiento Kardex (Inventario)"
        Me.CheckBoxKARDEX.UseVisualStyleBackColor = True
        '
        'CheckEditArticuloSuspendido
        '
        Me.CheckEditArticuloSuspendido.Location = New System.Drawing.Point(543, 66)
        Me.CheckEditArticuloSuspendido.Name = "CheckEditArticuloSuspendido"
        Me.CheckEditArticuloSuspendido.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckEditArticuloSuspendido.Properties.Appearance.Options.UseFont = True
        Me.CheckEditArticuloSuspendido.Properties.Caption = "Artículo Suspendido"
        Me.CheckEditArticuloSuspendido.Size = New System.Drawing.Size(137, 19)
        Me.CheckEditArticuloSuspendido.TabIndex = 31
        '
        'txtPrecioCostoReposicion
        '
        Me.txtPrecioCostoReposicion.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPrecioCostoReposicion.Location = New System.Drawing.Point(488, 15)
        Me.txtPrecioCostoReposicion.Name = "txtPrecioCostoReposicion"
        Me.txtPrecioCostoReposicion.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtPrecioCostoReposicion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtPrecioCostoReposicion.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPrecioCostoReposicion.Properties.Appearance.Options.UseBackColor = True
        Me.txtPrecioCostoReposicion.Properties.Appearance.Options.UseFont = True
        Me.txtPrecioCostoReposicion.Properties.Appearance.Options.UseForeColor = True
        Me.txtPrecioCostoReposicion.Properties.DisplayFormat.FormatString = "n2"
        Me.txtPrecioCostoReposicion.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPrecioCostoReposicion.Properties.Mask.EditMask = "n2"
        Me.txtPrecioCostoReposicion.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtPrecioCostoReposicion.Size = New System.Drawing.Size(79, 20)
        Me.txtPrecioCostoReposicion.TabIndex = 19
        Me.txtPrecioCostoReposicion.Visible = False
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(211, 70)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl20.TabIndex = 24
        Me.LabelControl20.Text = "Ult. F. de Venta"
        '
        'txtUltFechaVenta
        '
        Me.txtUltFechaVenta.EditValue = Nothing
        Me.txtUltFechaVenta.Enabled = False
        Me.txtUltFechaVenta.EnterMoveNextControl = True
        Me.txtUltFechaVenta.Location = New System.Drawing.Point(293, 67)
        Me.txtUltFechaVenta.Name = "txtUltFechaVenta"
        Me.txtUltFechaVenta.Properties.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.txtUltFechaVenta.Properties.Appearance.Options.UseForeColor = True
        Me.txtUltFechaVenta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtUltFechaVenta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtUltFechaVenta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtUltFechaVenta.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtUltFechaVenta.Size = New System.Drawing.Size(93, 20)
        Me.txtUltFechaVenta.TabIndex = 22
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 70)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(111, 13)
        Me.LabelControl7.TabIndex = 30
        Me.LabelControl7.Text = "Precio Venta Sug. s/iva"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(5, 44)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl9.TabIndex = 30
        Me.LabelControl9.Text = "Margen de Utilidad %"
        '
        'txtPrecioCosto
        '
        Me.txtPrecioCosto.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPrecioCosto.Location = New System.Drawing.Point(127, 15)
        Me.txtPrecioCosto.Name = "txtPrecioCosto"
        Me.txtPrecioCosto.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPrecioCosto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtPrecioCosto.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPrecioCosto.Properties.Appearance.Options.UseBackColor = True
        Me.txtPrecioCosto.Properties.Appearance.Options.UseFont = True
        Me.txtPrecioCosto.Properties.Appearance.Options.UseForeColor = True
        Me.txtPrecioCosto.Properties.DisplayFormat.FormatString = "n2"
        Me.txtPrecioCosto.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPrecioCosto.Properties.Mask.EditMask = "n2"
        Me.txtPrecioCosto.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtPrecioCosto.Size = New System.Drawing.Size(79, 20)
        Me.txtPrecioCosto.TabIndex = 15
        '
        'txtMargenUtilidad
        '
        Me.txtMargenUtilidad.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtMargenUtilidad.Location = New System.Drawing.Point(127, 41)
        Me.txtMargenUtilidad.Name = "txtMargenUtilidad"
        Me.txtMargenUtilidad.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtMargenUtilidad.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtMargenUtilidad.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtMargenUtilidad.Properties.Appearance.Options.UseBackColor = True
        Me.txtMargenUtilidad.Properties.Appearance.Options.UseFont = True
        Me.txtMargenUtilidad.Properties.Appearance.Options.UseForeColor = True
        Me.txtMargenUtilidad.Properties.DisplayFormat.FormatString = "n2"
        Me.txtMargenUtilidad.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtMargenUtilidad.Properties.Mask.EditMask = "n2"
        Me.txtMargenUtilidad.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtMargenUtilidad.Size = New System.Drawing.Size(79, 20)
        Me.txtMargenUtilidad.TabIndex = 16
        '
        'txtPrecioVenta
        '
        Me.txtPrecioVenta.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPrecioVenta.Location = New System.Drawing.Point(127, 67)
        Me.txtPrecioVenta.Name = "txtPrecioVenta"
        Me.txtPrecioVenta.Properties.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtPrecioVenta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtPrecioVenta.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtPrecioVenta.Properties.Appearance.Options.UseBackColor = True
        Me.txtPrecioVenta.Properties.Appearance.Options.UseFont = True
        Me.txtPrecioVenta.Properties.Appearance.Options.UseForeColor = True
        Me.txtPrecioVenta.Properties.DisplayFormat.FormatString = "n2"
        Me.txtPrecioVenta.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPrecioVenta.Properties.Mask.EditMask = "n2"
        Me.txtPrecioVenta.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtPrecioVenta.Size = New System.Drawing.Size(79, 20)
        Me.txtPrecioVenta.TabIndex = 17
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(211, 18)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl19.TabIndex = 24
        Me.LabelControl19.Text = "Ult. F. de Costo"
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(400, 18)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl24.TabIndex = 30
        Me.LabelControl24.Text = "Costo Reposición"
        Me.LabelControl24.Visible = False
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 18)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl8.TabIndex = 30
        Me.LabelControl8.Text = "Precio de Costo"
        '
        'txtUltFechaCosto
        '
        Me.txtUltFechaCosto.EditValue = Nothing
        Me.txtUltFechaCosto.Enabled = False
        Me.txtUltFechaCosto.EnterMoveNextControl = True
        Me.txtUltFechaCosto.Location = New System.Drawing.Point(293, 15)
        Me.txtUltFechaCosto.Name = "txtUltFechaCosto"
        Me.txtUltFechaCosto.Properties.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.txtUltFechaCosto.Properties.Appearance.Options.UseForeColor = True
        Me.txtUltFechaCosto.Properties.Appearance.Options.UseTextOptions = True
        Me.txtUltFechaCosto.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtUltFechaCosto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtUltFechaCosto.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtUltFechaCosto.Size = New System.Drawing.Size(94, 20)
        Me.txtUltFechaCosto.TabIndex = 18
        '
        'GridLookUpEditSR
        '
        Me.GridLookUpEditSR.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditSR.EnterMoveNextControl = True
        Me.GridLookUpEditSR.Location = New System.Drawing.Point(134, 121)
        Me.GridLookUpEditSR.Name = "GridLookUpEditSR"
        Me.GridLookUpEditSR.Properties.Appearance.BackColor = System.Drawing.Color.Cyan
        Me.GridLookUpEditSR.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditSR.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditSR.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditSR.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditSR.Properties.PopupFormSize = New System.Drawing.Size(245, 150)
        Me.GridLookUpEditSR.Properties.View = Me.GridView9
        Me.GridLookUpEditSR.Size = New System.Drawing.Size(260, 20)
        Me.GridLookUpEditSR.TabIndex = 5
        '
        'GridView9
        '
        Me.GridView9.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView9.Name = "GridView9"
        Me.GridView9.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView9.OptionsView.ShowGroupPanel = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.LabelControl21)
        Me.GroupControl1.Controls.Add(Me.txtExistenciaReal)
        Me.GroupControl1.Controls.Add(Me.txtExistenciaMinima)
        Me.GroupControl1.Controls.Add(Me.LabelControl10)
        Me.GroupControl1.Controls.Add(Me.txtPuntoPedido)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Location = New System.Drawing.Point(488, 95)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(204, 124)
        Me.GroupControl1.TabIndex = 31
        Me.GroupControl1.Text = "Existencias"
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(8, 91)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl21.TabIndex = 30
        Me.LabelControl21.Text = "Existencia Real"
        '
        'txtExistenciaReal
        '
        Me.txtExistenciaReal.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtExistenciaReal.Enabled = False
        Me.txtExistenciaReal.Location = New System.Drawing.Point(113, 88)
        Me.txtExistenciaReal.Name = "txtExistenciaReal"
        Me.txtExistenciaReal.Properties.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtExistenciaReal.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtExistenciaReal.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtExistenciaReal.Properties.Appearance.Options.UseBackColor = True
        Me.txtExistenciaReal.Properties.Appearance.Options.UseFont = True
        Me.txtExistenciaReal.Properties.Appearance.Options.UseForeColor = True
        Me.txtExistenciaReal.Properties.DisplayFormat.FormatString = "n2"
        Me.txtExistenciaReal.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtExistenciaReal.Properties.Mask.EditMask = "n2"
        Me.txtExistenciaReal.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtExistenciaReal.Size = New System.Drawing.Size(79, 20)
        Me.txtExistenciaReal.TabIndex = 32
        '
        'txtExistenciaMinima
        '
        Me.txtExistenciaMinima.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtExistenciaMinima.Location = New System.Drawing.Point(113, 36)
        Me.txtExistenciaMinima.Name = "txtExistenciaMinima"
        Me.txtExistenciaMinima.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtExistenciaMinima.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtExistenciaMinima.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtExistenciaMinima.Properties.Appearance.Options.UseBackColor = True
        Me.txtExistenciaMinima.Properties.Appearance.Options.UseFont = True
        Me.txtExistenciaMinima.Properties.Appearance.Options.UseForeColor = True
        Me.txtExistenciaMinima.Properties.DisplayFormat.FormatString = "n2"
        Me.txtExistenciaMinima.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtExistenciaMinima.Properties.Mask.EditMask = "n2"
        Me.txtExistenciaMinima.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtExistenciaMinima.Size = New System.Drawing.Size(79, 20)
        Me.txtExistenciaMinima.TabIndex = 30
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(8, 39)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl10.TabIndex = 30
        Me.LabelControl10.Text = "Existencia Mínima"
        '
        'txtPuntoPedido
        '
        Me.txtPuntoPedido.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPuntoPedido.Location = New System.Drawing.Point(113, 62)
        Me.txtPuntoPedido.Name = "txtPuntoPedido"
        Me.txtPuntoPedido.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPuntoPedido.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtPuntoPedido.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtPuntoPedido.Properties.Appearance.Options.UseBackColor = True
        Me.txtPuntoPedido.Properties.Appearance.Options.UseFont = True
        Me.txtPuntoPedido.Properties.Appearance.Options.UseForeColor = True
        Me.txtPuntoPedido.Properties.DisplayFormat.FormatString = "n2"
        Me.txtPuntoPedido.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPuntoPedido.Properties.Mask.EditMask = "n2"
        Me.txtPuntoPedido.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtPuntoPedido.Size = New System.Drawing.Size(79, 20)
        Me.txtPuntoPedido.TabIndex = 31
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(8, 65)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl11.TabIndex = 30
        Me.LabelControl11.Text = "Punto de Pedido"
        '
        'GridLookUpEditPROVEEDORES
        '
        Me.GridLookUpEditPROVEEDORES.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditPROVEEDORES.EnterMoveNextControl = True
        Me.GridLookUpEditPROVEEDORES.Location = New System.Drawing.Point(432, 251)
        Me.GridLookUpEditPROVEEDORES.Name = "GridLookUpEditPROVEEDORES"
        Me.GridLookUpEditPROVEEDORES.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditPROVEEDORES.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditPROVEEDORES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.GridLookUpEditPROVEEDORES.Properties.PopupFormSize = New System.Drawing.Size(245, 150)
        Me.GridLookUpEditPROVEEDORES.Properties.View = Me.GridView5
        Me.GridLookUpEditPROVEEDORES.Size = New System.Drawing.Size(260, 20)
        Me.GridLookUpEditPROVEEDORES.TabIndex = 12
        '
        'GridView5
        '
        Me.GridView5.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(308, 254)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl16.TabIndex = 26
        Me.LabelControl16.Text = "Proveedor Habitual"
        '
        'GridLookUpEditUM
        '
        Me.GridLookUpEditUM.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditUM.EnterMoveNextControl = True
        Me.GridLookUpEditUM.Location = New System.Drawing.Point(134, 199)
        Me.GridLookUpEditUM.Name = "GridLookUpEditUM"
        Me.GridLookUpEditUM.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditUM.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditUM.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.GridLookUpEditUM.Properties.PopupFormSize = New System.Drawing.Size(245, 150)
        Me.GridLookUpEditUM.Properties.View = Me.GridView2
        Me.GridLookUpEditUM.Size = New System.Drawing.Size(260, 20)
        Me.GridLookUpEditUM.TabIndex = 8
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(12, 202)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl6.TabIndex = 26
        Me.LabelControl6.Text = "Unidad de Medida"
        '
        'GridLookUpEditMODELOS
        '
        Me.GridLookUpEditMODELOS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditMODELOS.EnterMoveNextControl = True
        Me.GridLookUpEditMODELOS.Location = New System.Drawing.Point(134, 173)
        Me.GridLookUpEditMODELOS.Name = "GridLookUpEditMODELOS"
        Me.GridLookUpEditMODELOS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditMODELOS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditMODELOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.GridLookUpEditMODELOS.Properties.PopupFormSize = New System.Drawing.Size(245, 150)
        Me.GridLookUpEditMODELOS.Properties.View = Me.GridView6
        Me.GridLookUpEditMODELOS.Size = New System.Drawing.Size(260, 20)
        Me.GridLookUpEditMODELOS.TabIndex = 7
        '
        'GridView6
        '
        Me.GridView6.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView6.OptionsView.ShowGroupPanel = False
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(12, 176)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl18.TabIndex = 26
        Me.LabelControl18.Text = "Modelo"
        '
        'GridLookUpEditRUBROS
        '
        Me.GridLookUpEditRUBROS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditRUBROS.EnterMoveNextControl = True
        Me.GridLookUpEditRUBROS.Location = New System.Drawing.Point(134, 95)
        Me.GridLookUpEditRUBROS.Name = "GridLookUpEditRUBROS"
        Me.GridLookUpEditRUBROS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditRUBROS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditRUBROS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.GridLookUpEditRUBROS.Properties.PopupFormSize = New System.Drawing.Size(290, 280)
        Me.GridLookUpEditRUBROS.Properties.View = Me.GridView3
        Me.GridLookUpEditRUBROS.Size = New System.Drawing.Size(260, 20)
        Me.GridLookUpEditRUBROS.TabIndex = 4
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'GridLookUpEditMARCAS
        '
        Me.GridLookUpEditMARCAS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditMARCAS.EnterMoveNextControl = True
        Me.GridLookUpEditMARCAS.Location = New System.Drawing.Point(134, 147)
        Me.GridLookUpEditMARCAS.Name = "GridLookUpEditMARCAS"
        Me.GridLookUpEditMARCAS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditMARCAS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditMARCAS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.GridLookUpEditMARCAS.Properties.PopupFormSize = New System.Drawing.Size(245, 150)
        Me.GridLookUpEditMARCAS.Properties.View = Me.GridView1
        Me.GridLookUpEditMARCAS.Size = New System.Drawing.Size(260, 20)
        Me.GridLookUpEditMARCAS.TabIndex = 6
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(12, 150)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl5.TabIndex = 26
        Me.LabelControl5.Text = "Marca"
        '
        'GridLookUpEditTASAS_IVA
        '
        Me.GridLookUpEditTASAS_IVA.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditTASAS_IVA.EnterMoveNextControl = True
        Me.GridLookUpEditTASAS_IVA.Location = New System.Drawing.Point(134, 251)
        Me.GridLookUpEditTASAS_IVA.Name = "GridLookUpEditTASAS_IVA"
        Me.GridLookUpEditTASAS_IVA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditTASAS_IVA.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditTASAS_IVA.Properties.Appearance.Options.UseTextOptions = True
        Me.GridLookUpEditTASAS_IVA.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridLookUpEditTASAS_IVA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditTASAS_IVA.Properties.PopupFormSize = New System.Drawing.Size(144, 150)
        Me.GridLookUpEditTASAS_IVA.Properties.View = Me.GridView7
        Me.GridLookUpEditTASAS_IVA.Size = New System.Drawing.Size(79, 20)
        Me.GridLookUpEditTASAS_IVA.TabIndex = 10
        '
        'GridView7
        '
        Me.GridView7.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView7.Name = "GridView7"
        Me.GridView7.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView7.OptionsView.ShowGroupPanel = False
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(12, 254)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl23.TabIndex = 26
        Me.LabelControl23.Text = "Tasa de IVA"
        '
        'GridLookUpEditMONEDAS
        '
        Me.GridLookUpEditMONEDAS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditMONEDAS.Enabled = False
        Me.GridLookUpEditMONEDAS.EnterMoveNextControl = True
        Me.GridLookUpEditMONEDAS.Location = New System.Drawing.Point(134, 225)
        Me.GridLookUpEditMONEDAS.Name = "GridLookUpEditMONEDAS"
        Me.GridLookUpEditMONEDAS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditMONEDAS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditMONEDAS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditMONEDAS.Properties.PopupFormSize = New System.Drawing.Size(144, 150)
        Me.GridLookUpEditMONEDAS.Properties.View = Me.GridView4
        Me.GridLookUpEditMONEDAS.Size = New System.Drawing.Size(125, 20)
        Me.GridLookUpEditMONEDAS.TabIndex = 9
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(12, 228)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl14.TabIndex = 26
        Me.LabelControl14.Text = "Moneda"
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(12, 124)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(107, 13)
        Me.LabelControl26.TabIndex = 26
        Me.LabelControl26.Text = "Subrubro (C,R,M,O,S)"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(12, 98)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl12.TabIndex = 26
        Me.LabelControl12.Text = "Rubro"
        '
        'txtFechaAlta
        '
        Me.txtFechaAlta.EditValue = Nothing
        Me.txtFechaAlta.Enabled = False
        Me.txtFechaAlta.EnterMoveNextControl = True
        Me.txtFechaAlta.Location = New System.Drawing.Point(598, 17)
        Me.txtFechaAlta.Name = "txtFechaAlta"
        Me.txtFechaAlta.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaAlta.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaAlta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaAlta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaAlta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaAlta.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtFechaAlta.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaAlta.TabIndex = 1
        '
        'txtDescripcion
        '
        Me.txtDescripcion.EnterMoveNextControl = True
        Me.txtDescripcion.Location = New System.Drawing.Point(134, 69)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDescripcion.Properties.Appearance.Options.UseForeColor = True
        Me.txtDescripcion.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtDescripcion.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtDescripcion.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtDescripcion.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtDescripcion.Properties.MaxLength = 50
        Me.txtDescripcion.Size = New System.Drawing.Size(558, 20)
        Me.txtDescripcion.TabIndex = 3
        '
        'txtArticulo
        '
        Me.txtArticulo.EnterMoveNextControl = True
        Me.txtArticulo.Location = New System.Drawing.Point(134, 43)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Properties.Appearance.BackColor = System.Drawing.Color.Cyan
        Me.txtArticulo.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtArticulo.Properties.Appearance.Options.UseBackColor = True
        Me.txtArticulo.Properties.Appearance.Options.UseForeColor = True
        Me.txtArticulo.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtArticulo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtArticulo.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtArticulo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtArticulo.Properties.MaxLength = 50
        Me.txtArticulo.Size = New System.Drawing.Size(558, 20)
        Me.txtArticulo.TabIndex = 2
        '
        'txtUbicacionFisica
        '
        Me.txtUbicacionFisica.EnterMoveNextControl = True
        Me.txtUbicacionFisica.Location = New System.Drawing.Point(432, 225)
        Me.txtUbicacionFisica.Name = "txtUbicacionFisica"
        Me.txtUbicacionFisica.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtUbicacionFisica.Properties.Appearance.Options.UseForeColor = True
        Me.txtUbicacionFisica.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtUbicacionFisica.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtUbicacionFisica.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtUbicacionFisica.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtUbicacionFisica.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUbicacionFisica.Properties.MaxLength = 50
        Me.txtUbicacionFisica.Size = New System.Drawing.Size(260, 20)
        Me.txtUbicacionFisica.TabIndex = 11
        '
        'txtCodSegunProveedor
        '
        Me.txtCodSegunProveedor.EnterMoveNextControl = True
        Me.txtCodSegunProveedor.Location = New System.Drawing.Point(432, 277)
        Me.txtCodSegunProveedor.Name = "txtCodSegunProveedor"
        Me.txtCodSegunProveedor.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCodSegunProveedor.Properties.Appearance.Options.UseForeColor = True
        Me.txtCodSegunProveedor.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCodSegunProveedor.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCodSegunProveedor.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCodSegunProveedor.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtCodSegunProveedor.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCodSegunProveedor.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCodSegunProveedor.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodSegunProveedor.Properties.MaxLength = 50
        Me.txtCodSegunProveedor.Size = New System.Drawing.Size(144, 20)
        Me.txtCodSegunProveedor.TabIndex = 13
        '
        'txtCodArticulo
        '
        Me.txtCodArticulo.EditValue = ""
        Me.txtCodArticulo.EnterMoveNextControl = True
        Me.txtCodArticulo.Location = New System.Drawing.Point(134, 17)
        Me.txtCodArticulo.Name = "txtCodArticulo"
        Me.txtCodArticulo.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCodArticulo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtCodArticulo.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCodArticulo.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodArticulo.Properties.Appearance.Options.UseFont = True
        Me.txtCodArticulo.Properties.Appearance.Options.UseForeColor = True
        Me.txtCodArticulo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCodArticulo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCodArticulo.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCodArticulo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtCodArticulo.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCodArticulo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCodArticulo.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodArticulo.Properties.MaxLength = 36
        Me.txtCodArticulo.Size = New System.Drawing.Size(245, 20)
        Me.txtCodArticulo.TabIndex = 0
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(12, 72)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl4.TabIndex = 24
        Me.LabelControl4.Text = "Descripción"
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(308, 228)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl17.TabIndex = 24
        Me.LabelControl17.Text = "Ubicación Física"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.LabelControl3.Location = New System.Drawing.Point(12, 46)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl3.TabIndex = 24
        Me.LabelControl3.Text = "Artículo"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(308, 280)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(118, 13)
        Me.LabelControl15.TabIndex = 24
        Me.LabelControl15.Text = "Código según Proveedor"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(526, 20)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl2.TabIndex = 24
        Me.LabelControl2.Text = "Fecha de Alta"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.LabelControl1.Location = New System.Drawing.Point(12, 20)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl1.TabIndex = 24
        Me.LabelControl1.Text = "Código Artículo"
        '
        'AbmArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(705, 586)
        Me.Controls.Add(Me.GRUPO_CENTRAL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(711, 526)
        Me.Name = "AbmArticulos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Artículos"
        CType(Me.GRUPO_CENTRAL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRUPO_CENTRAL.ResumeLayout(False)
        Me.GRUPO_CENTRAL.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.GridLookUpEditCCC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlSERVICIO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlSERVICIO.ResumeLayout(False)
        Me.GroupControlSERVICIO.PerformLayout()
        CType(Me.txtCantUnidades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditUT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditPropio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExistenciaDisponible.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlWEB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlWEB.ResumeLayout(False)
        Me.GroupControlWEB.PerformLayout()
        CType(Me.txtGUID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaPublicacion.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaPublicacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditPUBLICAR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValorWeb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInfoWeb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndiceRotacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroSerie.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.CheckEditArticuloSuspendido.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrecioCostoReposicion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUltFechaVenta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUltFechaVenta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrecioCosto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMargenUtilidad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrecioVenta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUltFechaCosto.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUltFechaCosto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditSR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtExistenciaReal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExistenciaMinima.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPuntoPedido.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditPROVEEDORES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditUM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditMODELOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditRUBROS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditMARCAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditTASAS_IVA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditMONEDAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaAlta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaAlta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescripcion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUbicacionFisica.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodSegunProveedor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
