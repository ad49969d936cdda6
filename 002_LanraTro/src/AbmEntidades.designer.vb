Partial Class AbmEntidades
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AbmEntidades))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.ImageListMENU16x16 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListMENU32x32 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.SOLAPAS = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.RadioGroupFCE = New DevExpress.XtraEditors.RadioGroup
        Me.btnEmails = New DevExpress.XtraEditors.SimpleButton
        Me.CheckBoxFCE = New System.Windows.Forms.CheckBox
        Me.lblID = New DevExpress.XtraEditors.LabelControl
        Me.txtCE = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GridLookUpEditLP = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView10 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl53 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditCUENTAS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtTP = New DevExpress.XtraEditors.ComboBoxEdit
        Me.btnBANCOS = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.RadioGroupACTIVO = New DevExpress.XtraEditors.RadioGroup
        Me.btnCAI = New DevExpress.XtraEditors.SimpleButton
        Me.txtTE = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.GridLookUpEditRG = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView13 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditIB = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lblRG = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.txtDNI = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.txtIB = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtCUIT = New DevExpress.XtraEditors.TextEdit
        Me.GridLookUpEditIVA = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.RadioGroupCTACTE = New DevExpress.XtraEditors.RadioGroup
        Me.btnSaldosPendientes = New DevExpress.XtraEditors.SimpleButton
        Me.btnCOMPSALDOS = New DevExpress.XtraEditors.SimpleButton
        Me.lblDetalleCtaCte = New DevExpress.XtraEditors.LabelControl
        Me.btnCTACTE = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.RadioGroupFormaImputacion = New DevExpress.XtraEditors.RadioGroup
        Me.txtModalidadPago = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.txtLimiteCredito = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaAlta = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.txtReferencia = New DevExpress.XtraEditors.TextEdit
        Me.txtObservaciones = New DevExpress.XtraEditors.MemoEdit
        Me.lblNombre = New DevExpress.XtraEditors.LabelControl
        Me.txtEntidad = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEditVIAJANTES = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridLookUpEditLocalidades = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtDireccion = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtFax = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtTelCel = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtTelLab = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtWeb = New DevExpress.XtraEditors.TextEdit
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtContacto = New DevExpress.XtraEditors.TextEdit
        Me.txtCONTROL = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEdit1 = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit
        Me.SpinEdit2 = New DevExpress.XtraEditors.SpinEdit
        Me.GridLookUpEdit2 = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEdit3 = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView8 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl
        Me.RadioGroup2 = New DevExpress.XtraEditors.RadioGroup
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEdit4 = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView9 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl
        Me.GridLookUpEdit5 = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView11 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridLookUpEdit6 = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView12 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl46 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl47 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl48 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl49 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl50 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl51 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl52 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.SOLAPAS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SOLAPAS.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.RadioGroupFCE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditLP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditCUENTAS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.RadioGroupACTIVO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.GridLookUpEditRG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditIB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDNI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCUIT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditIVA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.RadioGroupCTACTE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.RadioGroupFormaImputacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtModalidadPago.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLimiteCredito.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaAlta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaAlta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReferencia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEntidad.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditVIAJANTES.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditLocalidades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDireccion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelCel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelLab.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWeb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContacto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageListMENU16x16
        '
        Me.ImageListMENU16x16.ImageStream = CType(resources.GetObject("ImageListMENU16x16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMENU16x16.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMENU16x16.Images.SetKeyName(0, "Lupa16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(1, "modificar16.jpg")
        Me.ImageListMENU16x16.Images.SetKeyName(2, "borrar_correo16.png")
        Me.ImageListMENU16x16.Images.SetKeyName(3, "Create.png")
        Me.ImageListMENU16x16.Images.SetKeyName(4, "remov_16.ico")
        Me.ImageListMENU16x16.Images.SetKeyName(5, "add_16.ico")
        '
        'ImageListMENU32x32
        '
        Me.ImageListMENU32x32.ImageStream = CType(resources.GetObject("ImageListMENU32x32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMENU32x32.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMENU32x32.Images.SetKeyName(0, "guardarcerrar.png")
        Me.ImageListMENU32x32.Images.SetKeyName(1, "volver.png")
        '
        'GroupControl1
        '
        Me.GroupControl1.AllowDrop = True
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.Khaki
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControl1.Controls.Add(Me.SOLAPAS)
        Me.GroupControl1.Controls.Add(Me.txtCONTROL)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(880, 518)
        Me.GroupControl1.TabIndex = 31
        '
        'SOLAPAS
        '
        Me.SOLAPAS.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.SOLAPAS.Appearance.Options.UseBackColor = True
        Me.SOLAPAS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SOLAPAS.Location = New System.Drawing.Point(0, 0)
        Me.SOLAPAS.Name = "SOLAPAS"
        Me.SOLAPAS.SelectedTabPage = Me.XtraTabPage1
        Me.SOLAPAS.Size = New System.Drawing.Size(880, 518)
        Me.SOLAPAS.TabIndex = 25
        Me.SOLAPAS.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Appearance.PageClient.BackColor = System.Drawing.Color.DarkRed
        Me.XtraTabPage1.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage1.Controls.Add(Me.RadioGroupFCE)
        Me.XtraTabPage1.Controls.Add(Me.btnEmails)
        Me.XtraTabPage1.Controls.Add(Me.CheckBoxFCE)
        Me.XtraTabPage1.Controls.Add(Me.lblID)
        Me.XtraTabPage1.Controls.Add(Me.txtCE)
        Me.XtraTabPage1.Controls.Add(Me.GridLookUpEditLP)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl53)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl35)
        Me.XtraTabPage1.Controls.Add(Me.GridLookUpEditCUENTAS)
        Me.XtraTabPage1.Controls.Add(Me.txtTP)
        Me.XtraTabPage1.Controls.Add(Me.btnBANCOS)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage1.Controls.Add(Me.btnCAI)
        Me.XtraTabPage1.Controls.Add(Me.txtTE)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl12)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl23)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl13)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl6)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage1.Controls.Add(Me.txtFechaAlta)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl16)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl21)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl14)
        Me.XtraTabPage1.Controls.Add(Me.txtReferencia)
        Me.XtraTabPage1.Controls.Add(Me.txtObservaciones)
        Me.XtraTabPage1.Controls.Add(Me.lblNombre)
        Me.XtraTabPage1.Controls.Add(Me.txtEntidad)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl11)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl17)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl8)
        Me.XtraTabPage1.Controls.Add(Me.GridLookUpEditVIAJANTES)
        Me.XtraTabPage1.Controls.Add(Me.GridLookUpEditLocalidades)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl7)
        Me.XtraTabPage1.Controls.Add(Me.txtDireccion)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl6)
        Me.XtraTabPage1.Controls.Add(Me.txtFax)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl5)
        Me.XtraTabPage1.Controls.Add(Me.txtTelCel)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl22)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl4)
        Me.XtraTabPage1.Controls.Add(Me.txtTelLab)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl3)
        Me.XtraTabPage1.Controls.Add(Me.txtWeb)
        Me.XtraTabPage1.Controls.Add(Me.txtEmail)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl2)
        Me.XtraTabPage1.Controls.Add(Me.txtContacto)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(874, 492)
        Me.XtraTabPage1.Text = "Información General"
        '
        'RadioGroupFCE
        '
        Me.RadioGroupFCE.Location = New System.Drawing.Point(11, 322)
        Me.RadioGroupFCE.Name = "RadioGroupFCE"
        Me.RadioGroupFCE.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.RadioGroupFCE.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroupFCE.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0.0!, "Agente de Depósito Colectivo (ADC)"), New DevExpress.XtraEditors.Controls.RadioGroupItem(New Decimal(New Integer() {1, 0, 0, 0}), "Sistema de Circulación Abierta de la Cámara de Compensación Electrónica (SCA)")})
        Me.RadioGroupFCE.Size = New System.Drawing.Size(415, 45)
        Me.RadioGroupFCE.TabIndex = 88
        Me.RadioGroupFCE.Visible = False
        '
        'btnEmails
        '
        Me.btnEmails.Image = CType(resources.GetObject("btnEmails.Image"), System.Drawing.Image)
        Me.btnEmails.ImageIndex = 0
        Me.btnEmails.Location = New System.Drawing.Point(353, 190)
        Me.btnEmails.Name = "btnEmails"
        Me.btnEmails.Size = New System.Drawing.Size(72, 26)
        Me.btnEmails.TabIndex = 87
        Me.btnEmails.Text = "Emails"
        Me.btnEmails.Visible = False
        '
        'CheckBoxFCE
        '
        Me.CheckBoxFCE.AutoSize = True
        Me.CheckBoxFCE.Checked = True
        Me.CheckBoxFCE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxFCE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBoxFCE.Location = New System.Drawing.Point(13, 303)
        Me.CheckBoxFCE.Name = "CheckBoxFCE"
        Me.CheckBoxFCE.Size = New System.Drawing.Size(380, 17)
        Me.CheckBoxFCE.TabIndex = 86
        Me.CheckBoxFCE.Text = "Es receptor de FACTURA DE CREDITO ELECTRONICA (Ley.27440)"
        Me.CheckBoxFCE.UseVisualStyleBackColor = True
        '
        'lblID
        '
        Me.lblID.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Appearance.ForeColor = System.Drawing.Color.Silver
        Me.lblID.Location = New System.Drawing.Point(11, 447)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(11, 11)
        Me.lblID.TabIndex = 47
        Me.lblID.Text = "ID"
        '
        'txtCE
        '
        Me.txtCE.Location = New System.Drawing.Point(769, 63)
        Me.txtCE.Name = "txtCE"
        Me.txtCE.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCE.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtCE.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtCE.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCE.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.txtCE.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtCE.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtCE.Properties.Items.AddRange(New Object() {"No Asignado", "Otros", "Seguro"})
        Me.txtCE.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtCE.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtCE.Size = New System.Drawing.Size(94, 20)
        Me.txtCE.TabIndex = 6
        '
        'GridLookUpEditLP
        '
        Me.GridLookUpEditLP.EditValue = "0"
        Me.GridLookUpEditLP.EnterMoveNextControl = True
        Me.GridLookUpEditLP.Location = New System.Drawing.Point(131, 246)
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
        Me.GridLookUpEditLP.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditLP.TabIndex = 13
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
        'LabelControl53
        '
        Me.LabelControl53.Location = New System.Drawing.Point(51, 439)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl53.TabIndex = 43
        Me.LabelControl53.Text = "Observaciones"
        '
        'LabelControl35
        '
        Me.LabelControl35.Location = New System.Drawing.Point(13, 249)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl35.TabIndex = 43
        Me.LabelControl35.Text = "Lista de Precios"
        '
        'GridLookUpEditCUENTAS
        '
        Me.GridLookUpEditCUENTAS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditCUENTAS.EnterMoveNextControl = True
        Me.GridLookUpEditCUENTAS.Location = New System.Drawing.Point(30, 468)
        Me.GridLookUpEditCUENTAS.Name = "GridLookUpEditCUENTAS"
        Me.GridLookUpEditCUENTAS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditCUENTAS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditCUENTAS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditCUENTAS.Properties.PopupFormSize = New System.Drawing.Size(294, 100)
        Me.GridLookUpEditCUENTAS.Properties.View = Me.GridView3
        Me.GridLookUpEditCUENTAS.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditCUENTAS.TabIndex = 18
        Me.GridLookUpEditCUENTAS.Visible = False
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsCustomization.AllowColumnMoving = False
        Me.GridView3.OptionsCustomization.AllowFilter = False
        Me.GridView3.OptionsCustomization.AllowGroup = False
        Me.GridView3.OptionsFilter.AllowFilterEditor = False
        Me.GridView3.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView3.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'txtTP
        '
        Me.txtTP.Location = New System.Drawing.Point(581, 37)
        Me.txtTP.Name = "txtTP"
        Me.txtTP.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTP.Properties.Appearance.Options.UseBackColor = True
        Me.txtTP.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTP.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtTP.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtTP.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTP.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.txtTP.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtTP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTP.Properties.Items.AddRange(New Object() {"Servicios", "Articulos"})
        Me.txtTP.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtTP.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtTP.Size = New System.Drawing.Size(94, 20)
        Me.txtTP.TabIndex = 2
        Me.txtTP.Visible = False
        '
        'btnBANCOS
        '
        Me.btnBANCOS.ImageIndex = 1
        Me.btnBANCOS.ImageList = Me.ImageListMENU16x16
        Me.btnBANCOS.Location = New System.Drawing.Point(766, 137)
        Me.btnBANCOS.Name = "btnBANCOS"
        Me.btnBANCOS.Size = New System.Drawing.Size(97, 26)
        Me.btnBANCOS.TabIndex = 33
        Me.btnBANCOS.Text = "Bancos"
        '
        'GroupControl3
        '
        Me.GroupControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl3.Controls.Add(Me.RadioGroupACTIVO)
        Me.GroupControl3.Location = New System.Drawing.Point(681, 435)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(183, 54)
        Me.GroupControl3.TabIndex = 30
        Me.GroupControl3.Text = "Vigencia"
        '
        'RadioGroupACTIVO
        '
        Me.RadioGroupACTIVO.Location = New System.Drawing.Point(12, 25)
        Me.RadioGroupACTIVO.Name = "RadioGroupACTIVO"
        Me.RadioGroupACTIVO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "Activo"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "Inactivo")})
        Me.RadioGroupACTIVO.Size = New System.Drawing.Size(156, 23)
        Me.RadioGroupACTIVO.TabIndex = 14
        '
        'btnCAI
        '
        Me.btnCAI.ImageIndex = 1
        Me.btnCAI.ImageList = Me.ImageListMENU16x16
        Me.btnCAI.Location = New System.Drawing.Point(766, 105)
        Me.btnCAI.Name = "btnCAI"
        Me.btnCAI.Size = New System.Drawing.Size(97, 26)
        Me.btnCAI.TabIndex = 34
        Me.btnCAI.Text = "C.A.I."
        '
        'txtTE
        '
        Me.txtTE.Enabled = False
        Me.txtTE.Location = New System.Drawing.Point(581, 63)
        Me.txtTE.Name = "txtTE"
        Me.txtTE.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTE.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtTE.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtTE.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTE.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.txtTE.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtTE.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTE.Properties.Items.AddRange(New Object() {"Cliente", "Proveedor"})
        Me.txtTE.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtTE.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtTE.Size = New System.Drawing.Size(94, 20)
        Me.txtTE.TabIndex = 5
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(110, 415)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(136, 13)
        Me.LabelControl12.TabIndex = 39
        Me.LabelControl12.Text = "Cuenta que utiliza la Entidad"
        Me.LabelControl12.Visible = False
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(687, 66)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl23.TabIndex = 39
        Me.LabelControl23.Text = "Clase Entidad"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(499, 66)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl13.TabIndex = 39
        Me.LabelControl13.Text = "Entidad Tipo"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.GridLookUpEditRG)
        Me.GroupControl6.Controls.Add(Me.LabelControl1)
        Me.GroupControl6.Controls.Add(Me.GridLookUpEditIB)
        Me.GroupControl6.Controls.Add(Me.lblRG)
        Me.GroupControl6.Controls.Add(Me.LabelControl24)
        Me.GroupControl6.Controls.Add(Me.txtDNI)
        Me.GroupControl6.Controls.Add(Me.LabelControl15)
        Me.GroupControl6.Controls.Add(Me.txtIB)
        Me.GroupControl6.Controls.Add(Me.LabelControl10)
        Me.GroupControl6.Controls.Add(Me.txtCUIT)
        Me.GroupControl6.Controls.Add(Me.GridLookUpEditIVA)
        Me.GroupControl6.Controls.Add(Me.LabelControl9)
        Me.GroupControl6.Location = New System.Drawing.Point(436, 89)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(323, 180)
        Me.GroupControl6.TabIndex = 12
        Me.GroupControl6.Text = "Información Impositiva"
        '
        'GridLookUpEditRG
        '
        Me.GridLookUpEditRG.EditValue = "0"
        Me.GridLookUpEditRG.EnterMoveNextControl = True
        Me.GridLookUpEditRG.Location = New System.Drawing.Point(125, 157)
        Me.GridLookUpEditRG.Name = "GridLookUpEditRG"
        Me.GridLookUpEditRG.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditRG.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditRG.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditRG.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditRG.Properties.Appearance.Options.UseTextOptions = True
        Me.GridLookUpEditRG.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridLookUpEditRG.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditRG.Properties.PopupFormSize = New System.Drawing.Size(76, 10)
        Me.GridLookUpEditRG.Properties.View = Me.GridView13
        Me.GridLookUpEditRG.Size = New System.Drawing.Size(188, 20)
        Me.GridLookUpEditRG.TabIndex = 46
        '
        'GridView13
        '
        Me.GridView13.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView13.Name = "GridView13"
        Me.GridView13.OptionsCustomization.AllowColumnMoving = False
        Me.GridView13.OptionsCustomization.AllowFilter = False
        Me.GridView13.OptionsCustomization.AllowGroup = False
        Me.GridView13.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView13.OptionsView.ShowGroupPanel = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 81)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl1.TabIndex = 28
        Me.LabelControl1.Text = "DNI"
        '
        'GridLookUpEditIB
        '
        Me.GridLookUpEditIB.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditIB.EnterMoveNextControl = True
        Me.GridLookUpEditIB.Location = New System.Drawing.Point(125, 130)
        Me.GridLookUpEditIB.Name = "GridLookUpEditIB"
        Me.GridLookUpEditIB.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditIB.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditIB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditIB.Properties.PopupFormSize = New System.Drawing.Size(294, 100)
        Me.GridLookUpEditIB.Properties.View = Me.GridView5
        Me.GridLookUpEditIB.Size = New System.Drawing.Size(188, 20)
        Me.GridLookUpEditIB.TabIndex = 19
        '
        'GridView5
        '
        Me.GridView5.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsCustomization.AllowColumnMoving = False
        Me.GridView5.OptionsCustomization.AllowFilter = False
        Me.GridView5.OptionsCustomization.AllowGroup = False
        Me.GridView5.OptionsFilter.AllowFilterEditor = False
        Me.GridView5.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView5.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView5.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'lblRG
        '
        Me.lblRG.Location = New System.Drawing.Point(5, 160)
        Me.lblRG.Name = "lblRG"
        Me.lblRG.Size = New System.Drawing.Size(115, 13)
        Me.lblRG.TabIndex = 45
        Me.lblRG.Text = "Retención de Ganancias"
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(5, 133)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl24.TabIndex = 45
        Me.LabelControl24.Text = "Condición Ingr.Brutos"
        '
        'txtDNI
        '
        Me.txtDNI.EnterMoveNextControl = True
        Me.txtDNI.Location = New System.Drawing.Point(125, 78)
        Me.txtDNI.Name = "txtDNI"
        Me.txtDNI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDNI.Properties.Appearance.Options.UseForeColor = True
        Me.txtDNI.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDNI.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDNI.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtDNI.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtDNI.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtDNI.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtDNI.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDNI.Properties.Mask.EditMask = "d"
        Me.txtDNI.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtDNI.Properties.MaxLength = 8
        Me.txtDNI.Size = New System.Drawing.Size(161, 20)
        Me.txtDNI.TabIndex = 17
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(5, 54)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(100, 13)
        Me.LabelControl15.TabIndex = 26
        Me.LabelControl15.Text = "Nro. Ingresos Brutos"
        '
        'txtIB
        '
        Me.txtIB.EnterMoveNextControl = True
        Me.txtIB.Location = New System.Drawing.Point(125, 52)
        Me.txtIB.Name = "txtIB"
        Me.txtIB.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtIB.Properties.Appearance.Options.UseForeColor = True
        Me.txtIB.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtIB.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtIB.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtIB.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtIB.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtIB.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIB.Size = New System.Drawing.Size(161, 20)
        Me.txtIB.TabIndex = 16
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.LabelControl10.Location = New System.Drawing.Point(5, 28)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl10.TabIndex = 24
        Me.LabelControl10.Text = "CUIT"
        '
        'txtCUIT
        '
        Me.txtCUIT.EnterMoveNextControl = True
        Me.txtCUIT.Location = New System.Drawing.Point(125, 26)
        Me.txtCUIT.Name = "txtCUIT"
        Me.txtCUIT.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCUIT.Properties.Appearance.Options.UseForeColor = True
        Me.txtCUIT.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCUIT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCUIT.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCUIT.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtCUIT.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCUIT.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCUIT.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCUIT.Properties.Mask.EditMask = "[0-9][0-9]-[0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9]-[0-9]"
        Me.txtCUIT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtCUIT.Size = New System.Drawing.Size(161, 20)
        Me.txtCUIT.TabIndex = 15
        '
        'GridLookUpEditIVA
        '
        Me.GridLookUpEditIVA.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditIVA.EnterMoveNextControl = True
        Me.GridLookUpEditIVA.Location = New System.Drawing.Point(125, 104)
        Me.GridLookUpEditIVA.Name = "GridLookUpEditIVA"
        Me.GridLookUpEditIVA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditIVA.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditIVA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditIVA.Properties.PopupFormSize = New System.Drawing.Size(294, 100)
        Me.GridLookUpEditIVA.Properties.View = Me.GridView2
        Me.GridLookUpEditIVA.Size = New System.Drawing.Size(188, 20)
        Me.GridLookUpEditIVA.TabIndex = 18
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
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(5, 107)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(114, 13)
        Me.LabelControl9.TabIndex = 24
        Me.LabelControl9.Text = "Condición ante el I.V.A."
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.RadioGroupCTACTE)
        Me.GroupControl2.Controls.Add(Me.btnSaldosPendientes)
        Me.GroupControl2.Controls.Add(Me.btnCOMPSALDOS)
        Me.GroupControl2.Controls.Add(Me.lblDetalleCtaCte)
        Me.GroupControl2.Controls.Add(Me.btnCTACTE)
        Me.GroupControl2.Location = New System.Drawing.Point(13, 371)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(851, 60)
        Me.GroupControl2.TabIndex = 23
        Me.GroupControl2.Text = "Detalle Cuenta Corriente"
        '
        'RadioGroupCTACTE
        '
        Me.RadioGroupCTACTE.Location = New System.Drawing.Point(318, 25)
        Me.RadioGroupCTACTE.Name = "RadioGroupCTACTE"
        Me.RadioGroupCTACTE.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Det"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Res")})
        Me.RadioGroupCTACTE.Size = New System.Drawing.Size(100, 30)
        Me.RadioGroupCTACTE.TabIndex = 24
        '
        'btnSaldosPendientes
        '
        Me.btnSaldosPendientes.Image = CType(resources.GetObject("btnSaldosPendientes.Image"), System.Drawing.Image)
        Me.btnSaldosPendientes.ImageIndex = 0
        Me.btnSaldosPendientes.Location = New System.Drawing.Point(602, 25)
        Me.btnSaldosPendientes.Name = "btnSaldosPendientes"
        Me.btnSaldosPendientes.Size = New System.Drawing.Size(130, 26)
        Me.btnSaldosPendientes.TabIndex = 26
        Me.btnSaldosPendientes.Text = "Saldos Pendientes"
        '
        'btnCOMPSALDOS
        '
        Me.btnCOMPSALDOS.ImageIndex = 0
        Me.btnCOMPSALDOS.ImageList = Me.ImageListMENU16x16
        Me.btnCOMPSALDOS.Location = New System.Drawing.Point(421, 25)
        Me.btnCOMPSALDOS.Name = "btnCOMPSALDOS"
        Me.btnCOMPSALDOS.Size = New System.Drawing.Size(175, 26)
        Me.btnCOMPSALDOS.TabIndex = 25
        Me.btnCOMPSALDOS.Text = "Ver Composición de Saldos"
        '
        'lblDetalleCtaCte
        '
        Me.lblDetalleCtaCte.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblDetalleCtaCte.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetalleCtaCte.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblDetalleCtaCte.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDetalleCtaCte.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDetalleCtaCte.Location = New System.Drawing.Point(5, 25)
        Me.lblDetalleCtaCte.Name = "lblDetalleCtaCte"
        Me.lblDetalleCtaCte.Size = New System.Drawing.Size(203, 26)
        Me.lblDetalleCtaCte.TabIndex = 26
        Me.lblDetalleCtaCte.Text = "Detalle CtaCte"
        '
        'btnCTACTE
        '
        Me.btnCTACTE.ImageIndex = 0
        Me.btnCTACTE.ImageList = Me.ImageListMENU16x16
        Me.btnCTACTE.Location = New System.Drawing.Point(214, 25)
        Me.btnCTACTE.Name = "btnCTACTE"
        Me.btnCTACTE.Size = New System.Drawing.Size(97, 26)
        Me.btnCTACTE.TabIndex = 23
        Me.btnCTACTE.Text = "Ver CtaCte"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.RadioGroupFormaImputacion)
        Me.GroupControl5.Controls.Add(Me.txtModalidadPago)
        Me.GroupControl5.Controls.Add(Me.LabelControl19)
        Me.GroupControl5.Controls.Add(Me.LabelControl20)
        Me.GroupControl5.Controls.Add(Me.txtLimiteCredito)
        Me.GroupControl5.Controls.Add(Me.LabelControl18)
        Me.GroupControl5.Location = New System.Drawing.Point(436, 275)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(428, 91)
        Me.GroupControl5.TabIndex = 31
        Me.GroupControl5.Text = "Forma Imputación"
        '
        'RadioGroupFormaImputacion
        '
        Me.RadioGroupFormaImputacion.Location = New System.Drawing.Point(5, 30)
        Me.RadioGroupFormaImputacion.Name = "RadioGroupFormaImputacion"
        Me.RadioGroupFormaImputacion.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.RadioGroupFormaImputacion.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroupFormaImputacion.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0.0!, "Contado"), New DevExpress.XtraEditors.Controls.RadioGroupItem(New Decimal(New Integer() {1, 0, 0, 0}), "Cuenta Corriente")})
        Me.RadioGroupFormaImputacion.Size = New System.Drawing.Size(211, 30)
        Me.RadioGroupFormaImputacion.TabIndex = 20
        '
        'txtModalidadPago
        '
        Me.txtModalidadPago.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtModalidadPago.Location = New System.Drawing.Point(348, 35)
        Me.txtModalidadPago.Name = "txtModalidadPago"
        Me.txtModalidadPago.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtModalidadPago.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtModalidadPago.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtModalidadPago.Properties.Appearance.Options.UseBackColor = True
        Me.txtModalidadPago.Properties.Appearance.Options.UseFont = True
        Me.txtModalidadPago.Properties.Appearance.Options.UseForeColor = True
        Me.txtModalidadPago.Properties.Appearance.Options.UseTextOptions = True
        Me.txtModalidadPago.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtModalidadPago.Properties.DisplayFormat.FormatString = "n0"
        Me.txtModalidadPago.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtModalidadPago.Properties.Mask.EditMask = "n0"
        Me.txtModalidadPago.Properties.MaxLength = 3
        Me.txtModalidadPago.Properties.MaxValue = New Decimal(New Integer() {120, 0, 0, 0})
        Me.txtModalidadPago.Size = New System.Drawing.Size(50, 20)
        Me.txtModalidadPago.TabIndex = 21
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(223, 38)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl19.TabIndex = 24
        Me.LabelControl19.Text = "Modalidad de Pago"
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(404, 38)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl20.TabIndex = 24
        Me.LabelControl20.Text = "días."
        '
        'txtLimiteCredito
        '
        Me.txtLimiteCredito.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtLimiteCredito.Location = New System.Drawing.Point(292, 61)
        Me.txtLimiteCredito.Name = "txtLimiteCredito"
        Me.txtLimiteCredito.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtLimiteCredito.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtLimiteCredito.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtLimiteCredito.Properties.Appearance.Options.UseBackColor = True
        Me.txtLimiteCredito.Properties.Appearance.Options.UseFont = True
        Me.txtLimiteCredito.Properties.Appearance.Options.UseForeColor = True
        Me.txtLimiteCredito.Properties.DisplayFormat.FormatString = "n2"
        Me.txtLimiteCredito.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtLimiteCredito.Properties.Mask.EditMask = "n2"
        Me.txtLimiteCredito.Properties.MaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtLimiteCredito.Size = New System.Drawing.Size(106, 20)
        Me.txtLimiteCredito.TabIndex = 22
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(206, 64)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl18.TabIndex = 24
        Me.LabelControl18.Text = "Límite de Crédito"
        '
        'txtFechaAlta
        '
        Me.txtFechaAlta.EditValue = Nothing
        Me.txtFechaAlta.Enabled = False
        Me.txtFechaAlta.EnterMoveNextControl = True
        Me.txtFechaAlta.Location = New System.Drawing.Point(770, 11)
        Me.txtFechaAlta.Name = "txtFechaAlta"
        Me.txtFechaAlta.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaAlta.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaAlta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaAlta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaAlta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaAlta.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtFechaAlta.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaAlta.TabIndex = 16
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.LabelControl16.Location = New System.Drawing.Point(487, 40)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl16.TabIndex = 31
        Me.LabelControl16.Text = "Tipo de Proveedor"
        Me.LabelControl16.Visible = False
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(688, 40)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl21.TabIndex = 29
        Me.LabelControl21.Text = "Referencia"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(688, 14)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl14.TabIndex = 29
        Me.LabelControl14.Text = "Fecha Alta"
        '
        'txtReferencia
        '
        Me.txtReferencia.EditValue = ""
        Me.txtReferencia.Enabled = False
        Me.txtReferencia.EnterMoveNextControl = True
        Me.txtReferencia.Location = New System.Drawing.Point(770, 37)
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtReferencia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtReferencia.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtReferencia.Properties.Appearance.Options.UseBackColor = True
        Me.txtReferencia.Properties.Appearance.Options.UseFont = True
        Me.txtReferencia.Properties.Appearance.Options.UseForeColor = True
        Me.txtReferencia.Properties.Appearance.Options.UseTextOptions = True
        Me.txtReferencia.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtReferencia.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtReferencia.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtReferencia.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtReferencia.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtReferencia.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReferencia.Size = New System.Drawing.Size(94, 20)
        Me.txtReferencia.TabIndex = 13
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObservaciones.Location = New System.Drawing.Point(131, 437)
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(176, Byte), Integer))
        Me.txtObservaciones.Properties.Appearance.Options.UseBackColor = True
        Me.txtObservaciones.Size = New System.Drawing.Size(544, 51)
        Me.txtObservaciones.TabIndex = 27
        '
        'lblNombre
        '
        Me.lblNombre.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblNombre.Location = New System.Drawing.Point(13, 14)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(44, 13)
        Me.lblNombre.TabIndex = 24
        Me.lblNombre.Text = "(nombre)"
        '
        'txtEntidad
        '
        Me.txtEntidad.EnterMoveNextControl = True
        Me.txtEntidad.Location = New System.Drawing.Point(131, 11)
        Me.txtEntidad.Name = "txtEntidad"
        Me.txtEntidad.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEntidad.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtEntidad.Properties.Appearance.Options.UseBackColor = True
        Me.txtEntidad.Properties.Appearance.Options.UseForeColor = True
        Me.txtEntidad.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtEntidad.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtEntidad.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtEntidad.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtEntidad.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEntidad.Properties.MaxLength = 70
        Me.txtEntidad.Size = New System.Drawing.Size(544, 20)
        Me.txtEntidad.TabIndex = 1
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(13, 414)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl11.TabIndex = 24
        Me.LabelControl11.Text = "Observaciones"
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(13, 222)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl17.TabIndex = 24
        Me.LabelControl17.Text = "Web"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(13, 196)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl8.TabIndex = 24
        Me.LabelControl8.Text = "Email"
        '
        'GridLookUpEditVIAJANTES
        '
        Me.GridLookUpEditVIAJANTES.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditVIAJANTES.EnterMoveNextControl = True
        Me.GridLookUpEditVIAJANTES.Location = New System.Drawing.Point(131, 272)
        Me.GridLookUpEditVIAJANTES.Name = "GridLookUpEditVIAJANTES"
        Me.GridLookUpEditVIAJANTES.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditVIAJANTES.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditVIAJANTES.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.GridLookUpEditVIAJANTES.Properties.PopupFormSize = New System.Drawing.Size(400, 150)
        Me.GridLookUpEditVIAJANTES.Properties.View = Me.GridView4
        Me.GridLookUpEditVIAJANTES.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditVIAJANTES.TabIndex = 14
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
        'GridLookUpEditLocalidades
        '
        Me.GridLookUpEditLocalidades.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditLocalidades.EnterMoveNextControl = True
        Me.GridLookUpEditLocalidades.Location = New System.Drawing.Point(131, 89)
        Me.GridLookUpEditLocalidades.Name = "GridLookUpEditLocalidades"
        Me.GridLookUpEditLocalidades.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditLocalidades.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditLocalidades.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.GridLookUpEditLocalidades.Properties.PopupFormSize = New System.Drawing.Size(400, 150)
        Me.GridLookUpEditLocalidades.Properties.View = Me.GridView1
        Me.GridLookUpEditLocalidades.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEditLocalidades.TabIndex = 7
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsFilter.AllowFilterEditor = False
        Me.GridView1.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView1.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(13, 170)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl7.TabIndex = 24
        Me.LabelControl7.Text = "Fax"
        '
        'txtDireccion
        '
        Me.txtDireccion.EnterMoveNextControl = True
        Me.txtDireccion.Location = New System.Drawing.Point(131, 63)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDireccion.Properties.Appearance.Options.UseForeColor = True
        Me.txtDireccion.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtDireccion.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtDireccion.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtDireccion.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtDireccion.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDireccion.Size = New System.Drawing.Size(294, 20)
        Me.txtDireccion.TabIndex = 4
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(13, 144)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl6.TabIndex = 24
        Me.LabelControl6.Text = "Tel.Celular"
        '
        'txtFax
        '
        Me.txtFax.EnterMoveNextControl = True
        Me.txtFax.Location = New System.Drawing.Point(131, 167)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtFax.Properties.Appearance.Options.UseForeColor = True
        Me.txtFax.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtFax.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtFax.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtFax.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtFax.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFax.Size = New System.Drawing.Size(294, 20)
        Me.txtFax.TabIndex = 10
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(13, 118)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl5.TabIndex = 24
        Me.LabelControl5.Text = "Tel.Laboral"
        '
        'txtTelCel
        '
        Me.txtTelCel.EnterMoveNextControl = True
        Me.txtTelCel.Location = New System.Drawing.Point(131, 141)
        Me.txtTelCel.Name = "txtTelCel"
        Me.txtTelCel.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTelCel.Properties.Appearance.Options.UseForeColor = True
        Me.txtTelCel.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtTelCel.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtTelCel.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtTelCel.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTelCel.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelCel.Size = New System.Drawing.Size(294, 20)
        Me.txtTelCel.TabIndex = 9
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(13, 275)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl22.TabIndex = 24
        Me.LabelControl22.Text = "Viajante asignado"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(13, 92)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl4.TabIndex = 24
        Me.LabelControl4.Text = "Localidad"
        '
        'txtTelLab
        '
        Me.txtTelLab.EnterMoveNextControl = True
        Me.txtTelLab.Location = New System.Drawing.Point(131, 115)
        Me.txtTelLab.Name = "txtTelLab"
        Me.txtTelLab.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTelLab.Properties.Appearance.Options.UseForeColor = True
        Me.txtTelLab.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtTelLab.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtTelLab.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtTelLab.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTelLab.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelLab.Size = New System.Drawing.Size(294, 20)
        Me.txtTelLab.TabIndex = 8
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(13, 66)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl3.TabIndex = 24
        Me.LabelControl3.Text = "Dirección"
        '
        'txtWeb
        '
        Me.txtWeb.EnterMoveNextControl = True
        Me.txtWeb.Location = New System.Drawing.Point(131, 219)
        Me.txtWeb.Name = "txtWeb"
        Me.txtWeb.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtWeb.Properties.Appearance.Options.UseForeColor = True
        Me.txtWeb.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtWeb.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtWeb.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtWeb.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtWeb.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtWeb.Size = New System.Drawing.Size(294, 20)
        Me.txtWeb.TabIndex = 12
        '
        'txtEmail
        '
        Me.txtEmail.EnterMoveNextControl = True
        Me.txtEmail.Location = New System.Drawing.Point(131, 193)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtEmail.Properties.Appearance.Options.UseForeColor = True
        Me.txtEmail.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtEmail.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtEmail.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtEmail.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtEmail.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmail.Properties.Mask.EditMask = "[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}"
        Me.txtEmail.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtEmail.Size = New System.Drawing.Size(216, 20)
        Me.txtEmail.TabIndex = 11
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(13, 40)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl2.TabIndex = 24
        Me.LabelControl2.Text = "Contacto"
        '
        'txtContacto
        '
        Me.txtContacto.EnterMoveNextControl = True
        Me.txtContacto.Location = New System.Drawing.Point(131, 37)
        Me.txtContacto.Name = "txtContacto"
        Me.txtContacto.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtContacto.Properties.Appearance.Options.UseForeColor = True
        Me.txtContacto.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtContacto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtContacto.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtContacto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtContacto.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContacto.Size = New System.Drawing.Size(294, 20)
        Me.txtContacto.TabIndex = 3
        '
        'txtCONTROL
        '
        Me.txtCONTROL.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtCONTROL.Location = New System.Drawing.Point(12, 6)
        Me.txtCONTROL.Name = "txtCONTROL"
        Me.txtCONTROL.Size = New System.Drawing.Size(68, 13)
        Me.txtCONTROL.TabIndex = 31
        Me.txtCONTROL.Text = "Control_Clave"
        Me.txtCONTROL.Visible = False
        '
        'GridLookUpEdit1
        '
        Me.GridLookUpEdit1.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEdit1.EnterMoveNextControl = True
        Me.GridLookUpEdit1.Location = New System.Drawing.Point(131, 268)
        Me.GridLookUpEdit1.Name = "GridLookUpEdit1"
        Me.GridLookUpEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEdit1.Properties.PopupFormSize = New System.Drawing.Size(294, 100)
        Me.GridLookUpEdit1.Properties.View = Me.GridView6
        Me.GridLookUpEdit1.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEdit1.TabIndex = 11
        '
        'GridView6
        '
        Me.GridView6.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsCustomization.AllowColumnMoving = False
        Me.GridView6.OptionsCustomization.AllowFilter = False
        Me.GridView6.OptionsCustomization.AllowGroup = False
        Me.GridView6.OptionsFilter.AllowFilterEditor = False
        Me.GridView6.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView6.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView6.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView6.OptionsView.ShowGroupPanel = False
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(13, 271)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl25.TabIndex = 45
        Me.LabelControl25.Text = "Condición Ingr.Brutos"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(770, 63)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.ComboBoxEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ComboBoxEdit1.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxEdit1.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.ComboBoxEdit1.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.ComboBoxEdit1.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"No Asignado", "Otros", "Seguro"})
        Me.ComboBoxEdit1.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(94, 20)
        Me.ComboBoxEdit1.TabIndex = 17
        '
        'SpinEdit1
        '
        Me.SpinEdit1.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit1.Location = New System.Drawing.Point(131, 294)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SpinEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SpinEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.SpinEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.SpinEdit1.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.SpinEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.SpinEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.SpinEdit1.Properties.DisplayFormat.FormatString = "n0"
        Me.SpinEdit1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit1.Properties.Mask.EditMask = "n0"
        Me.SpinEdit1.Properties.MaxLength = 2
        Me.SpinEdit1.Properties.MaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.SpinEdit1.Size = New System.Drawing.Size(50, 20)
        Me.SpinEdit1.TabIndex = 12
        '
        'SpinEdit2
        '
        Me.SpinEdit2.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.SpinEdit2.Location = New System.Drawing.Point(346, 294)
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SpinEdit2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SpinEdit2.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.SpinEdit2.Properties.Appearance.Options.UseBackColor = True
        Me.SpinEdit2.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit2.Properties.Appearance.Options.UseForeColor = True
        Me.SpinEdit2.Properties.DisplayFormat.FormatString = "n2"
        Me.SpinEdit2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit2.Properties.Mask.EditMask = "n2"
        Me.SpinEdit2.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinEdit2.Size = New System.Drawing.Size(79, 20)
        Me.SpinEdit2.TabIndex = 13
        '
        'GridLookUpEdit2
        '
        Me.GridLookUpEdit2.EditValue = "0"
        Me.GridLookUpEdit2.EnterMoveNextControl = True
        Me.GridLookUpEdit2.Location = New System.Drawing.Point(436, 320)
        Me.GridLookUpEdit2.Name = "GridLookUpEdit2"
        Me.GridLookUpEdit2.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEdit2.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEdit2.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEdit2.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEdit2.Properties.Appearance.Options.UseTextOptions = True
        Me.GridLookUpEdit2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridLookUpEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEdit2.Properties.PopupFormSize = New System.Drawing.Size(76, 10)
        Me.GridLookUpEdit2.Properties.View = Me.GridView7
        Me.GridLookUpEdit2.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEdit2.TabIndex = 19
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
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(436, 301)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(179, 13)
        Me.LabelControl26.TabIndex = 43
        Me.LabelControl26.Text = "Lista de Precios asignada a la entidad"
        '
        'GridLookUpEdit3
        '
        Me.GridLookUpEdit3.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEdit3.EnterMoveNextControl = True
        Me.GridLookUpEdit3.Location = New System.Drawing.Point(436, 275)
        Me.GridLookUpEdit3.Name = "GridLookUpEdit3"
        Me.GridLookUpEdit3.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEdit3.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEdit3.Properties.PopupFormSize = New System.Drawing.Size(294, 100)
        Me.GridLookUpEdit3.Properties.View = Me.GridView8
        Me.GridLookUpEdit3.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEdit3.TabIndex = 18
        Me.GridLookUpEdit3.Visible = False
        '
        'GridView8
        '
        Me.GridView8.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView8.Name = "GridView8"
        Me.GridView8.OptionsCustomization.AllowColumnMoving = False
        Me.GridView8.OptionsCustomization.AllowFilter = False
        Me.GridView8.OptionsCustomization.AllowGroup = False
        Me.GridView8.OptionsFilter.AllowFilterEditor = False
        Me.GridView8.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView8.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView8.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView8.OptionsView.ShowGroupPanel = False
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(530, 63)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Appearance.Options.UseTextOptions = True
        Me.ComboBoxEdit2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ComboBoxEdit2.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxEdit2.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.ComboBoxEdit2.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.ComboBoxEdit2.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"Servicios", "Articulos"})
        Me.ComboBoxEdit2.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(94, 20)
        Me.ComboBoxEdit2.TabIndex = 16
        Me.ComboBoxEdit2.Visible = False
        '
        'SimpleButton1
        '
        Me.SimpleButton1.ImageIndex = 1
        Me.SimpleButton1.ImageList = Me.ImageListMENU16x16
        Me.SimpleButton1.Location = New System.Drawing.Point(633, 243)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(97, 26)
        Me.SimpleButton1.TabIndex = 33
        Me.SimpleButton1.Text = "Bancos"
        '
        'GroupControl4
        '
        Me.GroupControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl4.Controls.Add(Me.RadioGroup1)
        Me.GroupControl4.Location = New System.Drawing.Point(681, 410)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(183, 54)
        Me.GroupControl4.TabIndex = 30
        Me.GroupControl4.Text = "Vigencia"
        '
        'RadioGroup1
        '
        Me.RadioGroup1.Location = New System.Drawing.Point(12, 25)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "Activo"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "Inactivo")})
        Me.RadioGroup1.Size = New System.Drawing.Size(156, 23)
        Me.RadioGroup1.TabIndex = 14
        '
        'SimpleButton2
        '
        Me.SimpleButton2.ImageIndex = 1
        Me.SimpleButton2.ImageList = Me.ImageListMENU16x16
        Me.SimpleButton2.Location = New System.Drawing.Point(633, 211)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(97, 26)
        Me.SimpleButton2.TabIndex = 34
        Me.SimpleButton2.Text = "C.A.I."
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.Enabled = False
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(530, 37)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Appearance.Options.UseTextOptions = True
        Me.ComboBoxEdit3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ComboBoxEdit3.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxEdit3.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.ComboBoxEdit3.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.ComboBoxEdit3.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"Cliente", "Proveedor"})
        Me.ComboBoxEdit3.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.ComboBoxEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(94, 20)
        Me.ComboBoxEdit3.TabIndex = 15
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(436, 252)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(136, 13)
        Me.LabelControl27.TabIndex = 39
        Me.LabelControl27.Text = "Cuenta que utiliza la Entidad"
        Me.LabelControl27.Visible = False
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(688, 66)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl28.TabIndex = 39
        Me.LabelControl28.Text = "Clase Entidad"
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(436, 40)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl29.TabIndex = 39
        Me.LabelControl29.Text = "Entidad Tipo"
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.LabelControl30)
        Me.GroupControl7.Controls.Add(Me.TextEdit1)
        Me.GroupControl7.Controls.Add(Me.LabelControl31)
        Me.GroupControl7.Controls.Add(Me.TextEdit2)
        Me.GroupControl7.Controls.Add(Me.LabelControl32)
        Me.GroupControl7.Controls.Add(Me.TextEdit3)
        Me.GroupControl7.Location = New System.Drawing.Point(584, 95)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(280, 105)
        Me.GroupControl7.TabIndex = 1
        Me.GroupControl7.Text = "Información Impositiva"
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(5, 81)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl30.TabIndex = 28
        Me.LabelControl30.Text = "DNI"
        '
        'TextEdit1
        '
        Me.TextEdit1.EnterMoveNextControl = True
        Me.TextEdit1.Location = New System.Drawing.Point(111, 78)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TextEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit1.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextEdit1.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.TextEdit1.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit1.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit1.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextEdit1.Properties.Mask.EditMask = "d"
        Me.TextEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit1.Properties.MaxLength = 8
        Me.TextEdit1.Size = New System.Drawing.Size(161, 20)
        Me.TextEdit1.TabIndex = 20
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(5, 54)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(100, 13)
        Me.LabelControl31.TabIndex = 26
        Me.LabelControl31.Text = "Nro. Ingresos Brutos"
        '
        'TextEdit2
        '
        Me.TextEdit2.EnterMoveNextControl = True
        Me.TextEdit2.Location = New System.Drawing.Point(111, 51)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TextEdit2.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit2.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit2.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextEdit2.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.TextEdit2.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit2.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit2.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextEdit2.Size = New System.Drawing.Size(161, 20)
        Me.TextEdit2.TabIndex = 19
        '
        'LabelControl32
        '
        Me.LabelControl32.Location = New System.Drawing.Point(5, 28)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl32.TabIndex = 24
        Me.LabelControl32.Text = "CUIT"
        '
        'TextEdit3
        '
        Me.TextEdit3.EnterMoveNextControl = True
        Me.TextEdit3.Location = New System.Drawing.Point(111, 25)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TextEdit3.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit3.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit3.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextEdit3.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.TextEdit3.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit3.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit3.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextEdit3.Properties.Mask.EditMask = "[0-9][0-9]-[0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9]-[0-9]"
        Me.TextEdit3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TextEdit3.Size = New System.Drawing.Size(161, 20)
        Me.TextEdit3.TabIndex = 18
        '
        'GroupControl8
        '
        Me.GroupControl8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupControl8.Controls.Add(Me.SimpleButton3)
        Me.GroupControl8.Controls.Add(Me.LabelControl33)
        Me.GroupControl8.Controls.Add(Me.SimpleButton4)
        Me.GroupControl8.Location = New System.Drawing.Point(131, 346)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(733, 60)
        Me.GroupControl8.TabIndex = 11
        Me.GroupControl8.Text = "Detalle Cuenta Corriente"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.ImageIndex = 0
        Me.SimpleButton3.ImageList = Me.ImageListMENU16x16
        Me.SimpleButton3.Location = New System.Drawing.Point(328, 25)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(175, 26)
        Me.SimpleButton3.TabIndex = 27
        Me.SimpleButton3.Text = "Ver Composición de Saldos"
        '
        'LabelControl33
        '
        Me.LabelControl33.Appearance.BackColor = System.Drawing.Color.RoyalBlue
        Me.LabelControl33.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl33.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl33.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl33.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl33.Location = New System.Drawing.Point(5, 25)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(203, 26)
        Me.LabelControl33.TabIndex = 26
        Me.LabelControl33.Text = "Detalle CtaCte"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.ImageIndex = 0
        Me.SimpleButton4.ImageList = Me.ImageListMENU16x16
        Me.SimpleButton4.Location = New System.Drawing.Point(214, 25)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(97, 26)
        Me.SimpleButton4.TabIndex = 12
        Me.SimpleButton4.Text = "Ver CtaCte"
        '
        'GroupControl9
        '
        Me.GroupControl9.Controls.Add(Me.RadioGroup2)
        Me.GroupControl9.Location = New System.Drawing.Point(431, 95)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(147, 105)
        Me.GroupControl9.TabIndex = 31
        Me.GroupControl9.Text = "Forma Imputación"
        '
        'RadioGroup2
        '
        Me.RadioGroup2.Location = New System.Drawing.Point(5, 25)
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.RadioGroup2.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.RadioGroup2.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroup2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0.0!, "Contado"), New DevExpress.XtraEditors.Controls.RadioGroupItem(New Decimal(New Integer() {1, 0, 0, 0}), "Cuenta Corriente")})
        Me.RadioGroup2.Size = New System.Drawing.Size(138, 73)
        Me.RadioGroup2.TabIndex = 14
        '
        'DateEdit1
        '
        Me.DateEdit1.EditValue = Nothing
        Me.DateEdit1.Enabled = False
        Me.DateEdit1.EnterMoveNextControl = True
        Me.DateEdit1.Location = New System.Drawing.Point(770, 11)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DateEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.DateEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.DateEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DateEdit1.Size = New System.Drawing.Size(94, 20)
        Me.DateEdit1.TabIndex = 16
        '
        'LabelControl34
        '
        Me.LabelControl34.Location = New System.Drawing.Point(436, 66)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl34.TabIndex = 31
        Me.LabelControl34.Text = "Tipo de Proveedor"
        Me.LabelControl34.Visible = False
        '
        'LabelControl36
        '
        Me.LabelControl36.Location = New System.Drawing.Point(688, 40)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl36.TabIndex = 29
        Me.LabelControl36.Text = "Referencia"
        '
        'LabelControl37
        '
        Me.LabelControl37.Location = New System.Drawing.Point(688, 14)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl37.TabIndex = 29
        Me.LabelControl37.Text = "Fecha Alta"
        '
        'TextEdit4
        '
        Me.TextEdit4.EditValue = ""
        Me.TextEdit4.Enabled = False
        Me.TextEdit4.EnterMoveNextControl = True
        Me.TextEdit4.Location = New System.Drawing.Point(746, 37)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextEdit4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit4.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TextEdit4.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit4.Properties.Appearance.Options.UseFont = True
        Me.TextEdit4.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit4.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit4.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextEdit4.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit4.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit4.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit4.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextEdit4.Size = New System.Drawing.Size(118, 20)
        Me.TextEdit4.TabIndex = 13
        '
        'MemoEdit1
        '
        Me.MemoEdit1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MemoEdit1.Location = New System.Drawing.Point(131, 412)
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(176, Byte), Integer))
        Me.MemoEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.MemoEdit1.Size = New System.Drawing.Size(544, 46)
        Me.MemoEdit1.TabIndex = 11
        '
        'LabelControl38
        '
        Me.LabelControl38.Location = New System.Drawing.Point(13, 14)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl38.TabIndex = 24
        Me.LabelControl38.Text = "(nombre)"
        '
        'TextEdit5
        '
        Me.TextEdit5.EnterMoveNextControl = True
        Me.TextEdit5.Location = New System.Drawing.Point(131, 11)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextEdit5.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TextEdit5.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit5.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit5.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextEdit5.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.TextEdit5.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit5.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit5.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextEdit5.Properties.MaxLength = 70
        Me.TextEdit5.Size = New System.Drawing.Size(493, 20)
        Me.TextEdit5.TabIndex = 1
        '
        'LabelControl39
        '
        Me.LabelControl39.Location = New System.Drawing.Point(13, 414)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl39.TabIndex = 24
        Me.LabelControl39.Text = "Observaciones"
        '
        'LabelControl40
        '
        Me.LabelControl40.Location = New System.Drawing.Point(187, 297)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl40.TabIndex = 24
        Me.LabelControl40.Text = "días."
        '
        'LabelControl41
        '
        Me.LabelControl41.Location = New System.Drawing.Point(13, 297)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl41.TabIndex = 24
        Me.LabelControl41.Text = "Modalidad de Pago"
        '
        'LabelControl42
        '
        Me.LabelControl42.Location = New System.Drawing.Point(260, 297)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl42.TabIndex = 24
        Me.LabelControl42.Text = "Límite de Crédito"
        '
        'LabelControl43
        '
        Me.LabelControl43.Location = New System.Drawing.Point(13, 248)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(114, 13)
        Me.LabelControl43.TabIndex = 24
        Me.LabelControl43.Text = "Condición ante el I.V.A."
        '
        'GridLookUpEdit4
        '
        Me.GridLookUpEdit4.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEdit4.EnterMoveNextControl = True
        Me.GridLookUpEdit4.Location = New System.Drawing.Point(131, 245)
        Me.GridLookUpEdit4.Name = "GridLookUpEdit4"
        Me.GridLookUpEdit4.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEdit4.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEdit4.Properties.PopupFormSize = New System.Drawing.Size(294, 100)
        Me.GridLookUpEdit4.Properties.View = Me.GridView9
        Me.GridLookUpEdit4.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEdit4.TabIndex = 10
        '
        'GridView9
        '
        Me.GridView9.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView9.Name = "GridView9"
        Me.GridView9.OptionsCustomization.AllowColumnMoving = False
        Me.GridView9.OptionsCustomization.AllowFilter = False
        Me.GridView9.OptionsCustomization.AllowGroup = False
        Me.GridView9.OptionsFilter.AllowFilterEditor = False
        Me.GridView9.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView9.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView9.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView9.OptionsView.ShowGroupPanel = False
        '
        'LabelControl44
        '
        Me.LabelControl44.Location = New System.Drawing.Point(13, 222)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl44.TabIndex = 24
        Me.LabelControl44.Text = "Web"
        '
        'LabelControl45
        '
        Me.LabelControl45.Location = New System.Drawing.Point(13, 196)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl45.TabIndex = 24
        Me.LabelControl45.Text = "Email"
        '
        'GridLookUpEdit5
        '
        Me.GridLookUpEdit5.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEdit5.EnterMoveNextControl = True
        Me.GridLookUpEdit5.Location = New System.Drawing.Point(131, 320)
        Me.GridLookUpEdit5.Name = "GridLookUpEdit5"
        Me.GridLookUpEdit5.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEdit5.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.GridLookUpEdit5.Properties.PopupFormSize = New System.Drawing.Size(400, 150)
        Me.GridLookUpEdit5.Properties.View = Me.GridView11
        Me.GridLookUpEdit5.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEdit5.TabIndex = 14
        '
        'GridView11
        '
        Me.GridView11.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView11.Name = "GridView11"
        Me.GridView11.OptionsCustomization.AllowColumnMoving = False
        Me.GridView11.OptionsCustomization.AllowFilter = False
        Me.GridView11.OptionsCustomization.AllowGroup = False
        Me.GridView11.OptionsFilter.AllowFilterEditor = False
        Me.GridView11.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView11.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView11.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView11.OptionsView.ShowGroupPanel = False
        '
        'GridLookUpEdit6
        '
        Me.GridLookUpEdit6.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEdit6.EnterMoveNextControl = True
        Me.GridLookUpEdit6.Location = New System.Drawing.Point(131, 89)
        Me.GridLookUpEdit6.Name = "GridLookUpEdit6"
        Me.GridLookUpEdit6.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEdit6.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.GridLookUpEdit6.Properties.PopupFormSize = New System.Drawing.Size(400, 150)
        Me.GridLookUpEdit6.Properties.View = Me.GridView12
        Me.GridLookUpEdit6.Size = New System.Drawing.Size(294, 20)
        Me.GridLookUpEdit6.TabIndex = 4
        '
        'GridView12
        '
        Me.GridView12.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView12.Name = "GridView12"
        Me.GridView12.OptionsCustomization.AllowColumnMoving = False
        Me.GridView12.OptionsCustomization.AllowFilter = False
        Me.GridView12.OptionsCustomization.AllowGroup = False
        Me.GridView12.OptionsFilter.AllowFilterEditor = False
        Me.GridView12.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView12.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView12.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView12.OptionsView.ShowGroupPanel = False
        '
        'LabelControl46
        '
        Me.LabelControl46.Location = New System.Drawing.Point(13, 170)
        Me.LabelControl46.Name = "LabelControl46"
        Me.LabelControl46.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl46.TabIndex = 24
        Me.LabelControl46.Text = "Fax"
        '
        'TextEdit6
        '
        Me.TextEdit6.EnterMoveNextControl = True
        Me.TextEdit6.Location = New System.Drawing.Point(131, 63)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TextEdit6.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit6.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextEdit6.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.TextEdit6.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit6.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit6.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextEdit6.Size = New System.Drawing.Size(294, 20)
        Me.TextEdit6.TabIndex = 3
        '
        'LabelControl47
        '
        Me.LabelControl47.Location = New System.Drawing.Point(13, 144)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl47.TabIndex = 24
        Me.LabelControl47.Text = "Tel.Celular"
        '
        'TextEdit7
        '
        Me.TextEdit7.EnterMoveNextControl = True
        Me.TextEdit7.Location = New System.Drawing.Point(131, 167)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TextEdit7.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit7.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextEdit7.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.TextEdit7.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit7.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit7.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextEdit7.Size = New System.Drawing.Size(294, 20)
        Me.TextEdit7.TabIndex = 7
        '
        'LabelControl48
        '
        Me.LabelControl48.Location = New System.Drawing.Point(13, 118)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl48.TabIndex = 24
        Me.LabelControl48.Text = "Tel.Laboral"
        '
        'TextEdit8
        '
        Me.TextEdit8.EnterMoveNextControl = True
        Me.TextEdit8.Location = New System.Drawing.Point(131, 141)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TextEdit8.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit8.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextEdit8.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.TextEdit8.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit8.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit8.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextEdit8.Size = New System.Drawing.Size(294, 20)
        Me.TextEdit8.TabIndex = 6
        '
        'LabelControl49
        '
        Me.LabelControl49.Location = New System.Drawing.Point(13, 323)
        Me.LabelControl49.Name = "LabelControl49"
        Me.LabelControl49.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl49.TabIndex = 24
        Me.LabelControl49.Text = "Viajante asignado"
        '
        'LabelControl50
        '
        Me.LabelControl50.Location = New System.Drawing.Point(13, 92)
        Me.LabelControl50.Name = "LabelControl50"
        Me.LabelControl50.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl50.TabIndex = 24
        Me.LabelControl50.Text = "Localidad"
        '
        'TextEdit9
        '
        Me.TextEdit9.EnterMoveNextControl = True
        Me.TextEdit9.Location = New System.Drawing.Point(131, 115)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TextEdit9.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit9.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextEdit9.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.TextEdit9.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit9.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit9.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextEdit9.Size = New System.Drawing.Size(294, 20)
        Me.TextEdit9.TabIndex = 5
        '
        'LabelControl51
        '
        Me.LabelControl51.Location = New System.Drawing.Point(13, 66)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl51.TabIndex = 24
        Me.LabelControl51.Text = "Dirección"
        '
        'TextEdit10
        '
        Me.TextEdit10.EnterMoveNextControl = True
        Me.TextEdit10.Location = New System.Drawing.Point(131, 219)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TextEdit10.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit10.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextEdit10.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.TextEdit10.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit10.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit10.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.TextEdit10.Size = New System.Drawing.Size(294, 20)
        Me.TextEdit10.TabIndex = 9
        '
        'TextEdit11
        '
        Me.TextEdit11.EnterMoveNextControl = True
        Me.TextEdit11.Location = New System.Drawing.Point(131, 193)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TextEdit11.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit11.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextEdit11.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.TextEdit11.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit11.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit11.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.TextEdit11.Properties.Mask.EditMask = "[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}"
        Me.TextEdit11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TextEdit11.Size = New System.Drawing.Size(294, 20)
        Me.TextEdit11.TabIndex = 8
        '
        'LabelControl52
        '
        Me.LabelControl52.Location = New System.Drawing.Point(13, 40)
        Me.LabelControl52.Name = "LabelControl52"
        Me.LabelControl52.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl52.TabIndex = 24
        Me.LabelControl52.Text = "Contacto"
        '
        'TextEdit12
        '
        Me.TextEdit12.EnterMoveNextControl = True
        Me.TextEdit12.Location = New System.Drawing.Point(131, 37)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TextEdit12.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit12.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextEdit12.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.TextEdit12.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit12.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit12.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextEdit12.Size = New System.Drawing.Size(294, 20)
        Me.TextEdit12.TabIndex = 2
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 518)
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
        SerializableAppearanceObject1.Options.UseImage = True
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject2.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(880, 40)
        Me.BOTONERA.TabIndex = 28
        '
        'AbmEntidades
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(880, 558)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(886, 587)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(886, 586)
        Me.Name = "AbmEntidades"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abm Entidades"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.SOLAPAS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SOLAPAS.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.RadioGroupFCE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditLP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCUENTAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.RadioGroupACTIVO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.GridLookUpEditRG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditIB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDNI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCUIT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditIVA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.RadioGroupCTACTE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.RadioGroupFormaImputacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtModalidadPago.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLimiteCredito.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaAlta.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaAlta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReferencia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEntidad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditVIAJANTES.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditLocalidades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDireccion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelCel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelLab.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWeb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContacto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl7.PerformLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
