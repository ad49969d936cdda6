<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelCentral
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelCentral))
        Me.PANEL = New System.Windows.Forms.Panel()
        Me.PANEL_CONTENIDO = New System.Windows.Forms.Panel()
        Me.PanelControlTABLERO = New DevExpress.XtraEditors.PanelControl()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.lbl16 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl17 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl15 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl14 = New DevExpress.XtraEditors.LabelControl()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbl09 = New DevExpress.XtraEditors.LabelControl()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTicket = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBackup = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lbl08 = New DevExpress.XtraEditors.LabelControl()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbl18 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl10 = New DevExpress.XtraEditors.LabelControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnPanelOt = New DevExpress.XtraEditors.LabelControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl04 = New DevExpress.XtraEditors.LabelControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelControlTableroAdm = New DevExpress.XtraEditors.PanelControl()
        Me.lbl07 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl06 = New DevExpress.XtraEditors.LabelControl()
        Me.btnObtenerInfo = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControlTableroTaller = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl13 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl12 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl11 = New DevExpress.XtraEditors.LabelControl()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl05 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl03 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl02 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl01 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl00 = New DevExpress.XtraEditors.LabelControl()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BIENVENIDA = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblversionsistema = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.FECHA = New System.Windows.Forms.Label()
        Me.TimerBALIZA = New System.Windows.Forms.Timer(Me.components)
        Me.TimerBALIZA2 = New System.Windows.Forms.Timer(Me.components)
        Me.PANEL.SuspendLayout()
        Me.PANEL_CONTENIDO.SuspendLayout()
        CType(Me.PanelControlTABLERO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlTABLERO.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControlTableroAdm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlTableroAdm.SuspendLayout()
        CType(Me.PanelControlTableroTaller, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlTableroTaller.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PANEL
        '
        Me.PANEL.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.PANEL.Controls.Add(Me.PANEL_CONTENIDO)
        Me.PANEL.Controls.Add(Me.Panel2)
        Me.PANEL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PANEL.Location = New System.Drawing.Point(0, 0)
        Me.PANEL.Name = "PANEL"
        Me.PANEL.Size = New System.Drawing.Size(904, 750)
        Me.PANEL.TabIndex = 0
        '
        'PANEL_CONTENIDO
        '
        Me.PANEL_CONTENIDO.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.PANEL_CONTENIDO.Controls.Add(Me.PanelControlTABLERO)
        Me.PANEL_CONTENIDO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PANEL_CONTENIDO.Location = New System.Drawing.Point(0, 48)
        Me.PANEL_CONTENIDO.Name = "PANEL_CONTENIDO"
        Me.PANEL_CONTENIDO.Size = New System.Drawing.Size(904, 702)
        Me.PANEL_CONTENIDO.TabIndex = 3
        '
        'PanelControlTABLERO
        '
        Me.PanelControlTABLERO.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.PanelControlTABLERO.Appearance.Options.UseBackColor = True
        Me.PanelControlTABLERO.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControlTABLERO.ContentImageAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.PanelControlTABLERO.Controls.Add(Me.PictureBox3)
        Me.PanelControlTABLERO.Controls.Add(Me.lbl16)
        Me.PanelControlTABLERO.Controls.Add(Me.lbl17)
        Me.PanelControlTABLERO.Controls.Add(Me.lbl15)
        Me.PanelControlTABLERO.Controls.Add(Me.lbl14)
        Me.PanelControlTABLERO.Controls.Add(Me.Label9)
        Me.PanelControlTABLERO.Controls.Add(Me.lbl09)
        Me.PanelControlTABLERO.Controls.Add(Me.Label10)
        Me.PanelControlTABLERO.Controls.Add(Me.Label8)
        Me.PanelControlTABLERO.Controls.Add(Me.PanelControl2)
        Me.PanelControlTABLERO.Controls.Add(Me.PanelControl1)
        Me.PanelControlTABLERO.Controls.Add(Me.btnPanelOt)
        Me.PanelControlTABLERO.Controls.Add(Me.Label4)
        Me.PanelControlTABLERO.Controls.Add(Me.lbl04)
        Me.PanelControlTABLERO.Controls.Add(Me.Label2)
        Me.PanelControlTABLERO.Controls.Add(Me.Label1)
        Me.PanelControlTABLERO.Controls.Add(Me.PanelControlTableroAdm)
        Me.PanelControlTABLERO.Controls.Add(Me.PanelControlTableroTaller)
        Me.PanelControlTABLERO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControlTABLERO.Location = New System.Drawing.Point(0, 0)
        Me.PanelControlTABLERO.MinimumSize = New System.Drawing.Size(0, 302)
        Me.PanelControlTABLERO.Name = "PanelControlTABLERO"
        Me.PanelControlTABLERO.Size = New System.Drawing.Size(904, 702)
        Me.PanelControlTABLERO.TabIndex = 9
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(797, 326)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(58, 53)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 109
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'lbl16
        '
        Me.lbl16.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl16.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl16.Location = New System.Drawing.Point(465, 298)
        Me.lbl16.Name = "lbl16"
        Me.lbl16.Size = New System.Drawing.Size(193, 14)
        Me.lbl16.TabIndex = 30
        Me.lbl16.Tag = ""
        Me.lbl16.Text = "Repuestos Red LanraTro ( 0 )"
        Me.lbl16.Visible = False
        '
        'lbl17
        '
        Me.lbl17.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl17.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl17.Location = New System.Drawing.Point(713, 278)
        Me.lbl17.Name = "lbl17"
        Me.lbl17.Size = New System.Drawing.Size(185, 14)
        Me.lbl17.TabIndex = 30
        Me.lbl17.Tag = ""
        Me.lbl17.Text = "Publicaciones prox. a Vencer ( 0 )"
        Me.lbl17.Visible = False
        '
        'lbl15
        '
        Me.lbl15.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl15.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl15.Location = New System.Drawing.Point(715, 252)
        Me.lbl15.Name = "lbl15"
        Me.lbl15.Size = New System.Drawing.Size(166, 14)
        Me.lbl15.TabIndex = 30
        Me.lbl15.Tag = ""
        Me.lbl15.Text = "Mis Repuestos Publicados ( 0 )"
        Me.lbl15.Visible = False
        '
        'lbl14
        '
        Me.lbl14.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl14.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl14.Location = New System.Drawing.Point(465, 213)
        Me.lbl14.Name = "lbl14"
        Me.lbl14.Size = New System.Drawing.Size(137, 14)
        Me.lbl14.TabIndex = 29
        Me.lbl14.Tag = ""
        Me.lbl14.Text = "Ir al Panel Reportes <<<"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.Location = New System.Drawing.Point(709, 224)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(161, 19)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Seguimiento Repuestos"
        Me.Label9.Visible = False
        '
        'lbl09
        '
        Me.lbl09.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl09.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl09.Location = New System.Drawing.Point(463, 144)
        Me.lbl09.Name = "lbl09"
        Me.lbl09.Size = New System.Drawing.Size(153, 14)
        Me.lbl09.TabIndex = 24
        Me.lbl09.Tag = ""
        Me.lbl09.Text = "Fotos Almacén Web Service"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.Location = New System.Drawing.Point(459, 116)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(117, 19)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Servicios Anexos"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.Location = New System.Drawing.Point(461, 182)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 19)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Reportes y Estadísticas"
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.Black
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.SimpleButton1)
        Me.PanelControl2.Controls.Add(Me.btnTicket)
        Me.PanelControl2.Controls.Add(Me.btnBackup)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(0, 645)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(904, 57)
        Me.PanelControl2.TabIndex = 27
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.BackColor = System.Drawing.Color.BlueViolet
        Me.SimpleButton1.Appearance.BorderColor = System.Drawing.Color.Thistle
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.SimpleButton1.Appearance.Options.UseBackColor = True
        Me.SimpleButton1.Appearance.Options.UseBorderColor = True
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Appearance.Options.UseTextOptions = True
        Me.SimpleButton1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.SimpleButton1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton1.Location = New System.Drawing.Point(309, 3)
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(188, 51)
        Me.SimpleButton1.TabIndex = 13
        Me.SimpleButton1.Text = "Probar servidor ARCA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hacé Clic Acá" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btnTicket
        '
        Me.btnTicket.Appearance.BackColor = System.Drawing.Color.DarkRed
        Me.btnTicket.Appearance.BorderColor = System.Drawing.Color.Red
        Me.btnTicket.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnTicket.Appearance.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnTicket.Appearance.Options.UseBackColor = True
        Me.btnTicket.Appearance.Options.UseBorderColor = True
        Me.btnTicket.Appearance.Options.UseFont = True
        Me.btnTicket.Appearance.Options.UseForeColor = True
        Me.btnTicket.Appearance.Options.UseTextOptions = True
        Me.btnTicket.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnTicket.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnTicket.Location = New System.Drawing.Point(3, 3)
        Me.btnTicket.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnTicket.Name = "btnTicket"
        Me.btnTicket.Size = New System.Drawing.Size(141, 51)
        Me.btnTicket.TabIndex = 12
        Me.btnTicket.Text = "Necesitas generar Ticket?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hacé Clic Acá" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btnBackup
        '
        Me.btnBackup.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnBackup.Appearance.BorderColor = System.Drawing.Color.Green
        Me.btnBackup.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnBackup.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnBackup.Appearance.Options.UseBackColor = True
        Me.btnBackup.Appearance.Options.UseBorderColor = True
        Me.btnBackup.Appearance.Options.UseFont = True
        Me.btnBackup.Appearance.Options.UseForeColor = True
        Me.btnBackup.Appearance.Options.UseTextOptions = True
        Me.btnBackup.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnBackup.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnBackup.Location = New System.Drawing.Point(150, 3)
        Me.btnBackup.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(153, 51)
        Me.btnBackup.TabIndex = 2
        Me.btnBackup.Text = "..."
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.ContentImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.PanelControl1.Controls.Add(Me.lbl08)
        Me.PanelControl1.Controls.Add(Me.Label11)
        Me.PanelControl1.Controls.Add(Me.lbl18)
        Me.PanelControl1.Controls.Add(Me.lbl10)
        Me.PanelControl1.Controls.Add(Me.Label3)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(904, 113)
        Me.PanelControl1.TabIndex = 26
        '
        'lbl08
        '
        Me.lbl08.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl08.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl08.Location = New System.Drawing.Point(665, 13)
        Me.lbl08.Name = "lbl08"
        Me.lbl08.Size = New System.Drawing.Size(143, 13)
        Me.lbl08.TabIndex = 23
        Me.lbl08.Tag = ""
        Me.lbl08.Text = ">> Ir a LanraTro Online"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label11.Location = New System.Drawing.Point(348, 29)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 13)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "(Nuevo!)"
        '
        'lbl18
        '
        Me.lbl18.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl18.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl18.Location = New System.Drawing.Point(192, 40)
        Me.lbl18.Name = "lbl18"
        Me.lbl18.Size = New System.Drawing.Size(150, 14)
        Me.lbl18.TabIndex = 25
        Me.lbl18.Tag = ""
        Me.lbl18.Text = "Inspecciones Online ( 0 )"
        '
        'lbl10
        '
        Me.lbl10.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl10.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl10.Location = New System.Drawing.Point(192, 69)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(203, 14)
        Me.lbl10.TabIndex = 25
        Me.lbl10.Tag = ""
        Me.lbl10.Text = "Consultas de Clientes Online ( 0 )"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Location = New System.Drawing.Point(8, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(203, 19)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Panel LanraTro Web Service"
        '
        'btnPanelOt
        '
        Me.btnPanelOt.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPanelOt.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.btnPanelOt.Location = New System.Drawing.Point(465, 242)
        Me.btnPanelOt.Name = "btnPanelOt"
        Me.btnPanelOt.Size = New System.Drawing.Size(169, 14)
        Me.btnPanelOt.TabIndex = 24
        Me.btnPanelOt.Tag = ""
        Me.btnPanelOt.Text = "Panel Estado de Ordenes <<<"
        Me.btnPanelOt.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.Location = New System.Drawing.Point(188, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(141, 19)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Ordenes Reparación"
        '
        'lbl04
        '
        Me.lbl04.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl04.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl04.Location = New System.Drawing.Point(465, 270)
        Me.lbl04.Name = "lbl04"
        Me.lbl04.Size = New System.Drawing.Size(151, 14)
        Me.lbl04.TabIndex = 20
        Me.lbl04.Tag = ""
        Me.lbl04.Text = "Repuestos Pendientes ( 0 )"
        Me.lbl04.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Location = New System.Drawing.Point(709, 116)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(146, 19)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Panel Administración"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(12, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 19)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Presupuestos"
        '
        'PanelControlTableroAdm
        '
        Me.PanelControlTableroAdm.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControlTableroAdm.Appearance.Options.UseBackColor = True
        Me.PanelControlTableroAdm.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControlTableroAdm.Controls.Add(Me.lbl07)
        Me.PanelControlTableroAdm.Controls.Add(Me.lbl06)
        Me.PanelControlTableroAdm.Controls.Add(Me.btnObtenerInfo)
        Me.PanelControlTableroAdm.Location = New System.Drawing.Point(711, 140)
        Me.PanelControlTableroAdm.Name = "PanelControlTableroAdm"
        Me.PanelControlTableroAdm.Size = New System.Drawing.Size(275, 72)
        Me.PanelControlTableroAdm.TabIndex = 6
        '
        'lbl07
        '
        Me.lbl07.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl07.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl07.Location = New System.Drawing.Point(7, 42)
        Me.lbl07.Name = "lbl07"
        Me.lbl07.Size = New System.Drawing.Size(118, 14)
        Me.lbl07.TabIndex = 22
        Me.lbl07.Tag = ""
        Me.lbl07.Text = "Deudas Vencidas  $ 0"
        '
        'lbl06
        '
        Me.lbl06.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl06.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl06.Location = New System.Drawing.Point(7, 14)
        Me.lbl06.Name = "lbl06"
        Me.lbl06.Size = New System.Drawing.Size(154, 14)
        Me.lbl06.TabIndex = 21
        Me.lbl06.Tag = ""
        Me.lbl06.Text = "Cobranzas a realizar hoy  $ 0"
        '
        'btnObtenerInfo
        '
        Me.btnObtenerInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.btnObtenerInfo.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.btnObtenerInfo.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.btnObtenerInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnObtenerInfo.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnObtenerInfo.Appearance.Options.UseBackColor = True
        Me.btnObtenerInfo.Appearance.Options.UseBorderColor = True
        Me.btnObtenerInfo.Appearance.Options.UseFont = True
        Me.btnObtenerInfo.Appearance.Options.UseForeColor = True
        Me.btnObtenerInfo.Appearance.Options.UseTextOptions = True
        Me.btnObtenerInfo.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnObtenerInfo.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnObtenerInfo.Image = CType(resources.GetObject("btnObtenerInfo.Image"), System.Drawing.Image)
        Me.btnObtenerInfo.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnObtenerInfo.Location = New System.Drawing.Point(160, 34)
        Me.btnObtenerInfo.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnObtenerInfo.Name = "btnObtenerInfo"
        Me.btnObtenerInfo.Size = New System.Drawing.Size(38, 36)
        Me.btnObtenerInfo.TabIndex = 4
        Me.btnObtenerInfo.Visible = False
        '
        'PanelControlTableroTaller
        '
        Me.PanelControlTableroTaller.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.PanelControlTableroTaller.Appearance.Options.UseBackColor = True
        Me.PanelControlTableroTaller.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControlTableroTaller.Controls.Add(Me.LabelControl1)
        Me.PanelControlTableroTaller.Controls.Add(Me.lbl13)
        Me.PanelControlTableroTaller.Controls.Add(Me.lbl12)
        Me.PanelControlTableroTaller.Controls.Add(Me.lbl11)
        Me.PanelControlTableroTaller.Controls.Add(Me.Label7)
        Me.PanelControlTableroTaller.Controls.Add(Me.Label6)
        Me.PanelControlTableroTaller.Controls.Add(Me.lbl05)
        Me.PanelControlTableroTaller.Controls.Add(Me.lbl03)
        Me.PanelControlTableroTaller.Controls.Add(Me.lbl02)
        Me.PanelControlTableroTaller.Controls.Add(Me.lbl01)
        Me.PanelControlTableroTaller.Controls.Add(Me.lbl00)
        Me.PanelControlTableroTaller.Location = New System.Drawing.Point(12, 144)
        Me.PanelControlTableroTaller.Name = "PanelControlTableroTaller"
        Me.PanelControlTableroTaller.Size = New System.Drawing.Size(443, 278)
        Me.PanelControlTableroTaller.TabIndex = 7
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.LabelControl1.Location = New System.Drawing.Point(9, 154)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(151, 14)
        Me.LabelControl1.TabIndex = 27
        Me.LabelControl1.Tag = ""
        Me.LabelControl1.Text = "Ocupación Semanal ( 0 % )"
        Me.LabelControl1.Visible = False
        '
        'lbl13
        '
        Me.lbl13.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl13.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl13.Location = New System.Drawing.Point(185, 126)
        Me.lbl13.Name = "lbl13"
        Me.lbl13.Size = New System.Drawing.Size(176, 14)
        Me.lbl13.TabIndex = 26
        Me.lbl13.Tag = ""
        Me.lbl13.Text = "Repuestos ATRASADOS ( 0 )"
        '
        'lbl12
        '
        Me.lbl12.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl12.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl12.Location = New System.Drawing.Point(185, 182)
        Me.lbl12.Name = "lbl12"
        Me.lbl12.Size = New System.Drawing.Size(195, 14)
        Me.lbl12.TabIndex = 26
        Me.lbl12.Tag = ""
        Me.lbl12.Text = "Repuestos que Llegan HOY ( 0 )"
        '
        'lbl11
        '
        Me.lbl11.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl11.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl11.Location = New System.Drawing.Point(185, 154)
        Me.lbl11.Name = "lbl11"
        Me.lbl11.Size = New System.Drawing.Size(224, 14)
        Me.lbl11.TabIndex = 25
        Me.lbl11.Tag = ""
        Me.lbl11.Text = "Seguimiento Repuestos en Tránsito ( 0 )"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Location = New System.Drawing.Point(181, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 19)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Repuestos"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Location = New System.Drawing.Point(5, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 19)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Agenda"
        '
        'lbl05
        '
        Me.lbl05.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl05.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl05.Location = New System.Drawing.Point(9, 126)
        Me.lbl05.Name = "lbl05"
        Me.lbl05.Size = New System.Drawing.Size(119, 14)
        Me.lbl05.TabIndex = 21
        Me.lbl05.Tag = ""
        Me.lbl05.Text = "Turnos para Hoy ( 0 )"
        '
        'lbl03
        '
        Me.lbl03.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl03.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl03.Location = New System.Drawing.Point(185, 70)
        Me.lbl03.Name = "lbl03"
        Me.lbl03.Size = New System.Drawing.Size(127, 14)
        Me.lbl03.TabIndex = 19
        Me.lbl03.Tag = ""
        Me.lbl03.Text = "Ordenes Vencidas ( 0 )"
        '
        'lbl02
        '
        Me.lbl02.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl02.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl02.Location = New System.Drawing.Point(185, 42)
        Me.lbl02.Name = "lbl02"
        Me.lbl02.Size = New System.Drawing.Size(127, 14)
        Me.lbl02.TabIndex = 18
        Me.lbl02.Tag = ""
        Me.lbl02.Text = "Ordenes para Hoy ( 0 )"
        '
        'lbl01
        '
        Me.lbl01.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl01.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl01.Location = New System.Drawing.Point(185, 14)
        Me.lbl01.Name = "lbl01"
        Me.lbl01.Size = New System.Drawing.Size(127, 14)
        Me.lbl01.TabIndex = 18
        Me.lbl01.Tag = ""
        Me.lbl01.Text = "Ordenes Abiertas  ( 0 )"
        '
        'lbl00
        '
        Me.lbl00.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl00.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.lbl00.Location = New System.Drawing.Point(9, 14)
        Me.lbl00.Name = "lbl00"
        Me.lbl00.Size = New System.Drawing.Size(151, 14)
        Me.lbl00.TabIndex = 17
        Me.lbl00.Tag = ""
        Me.lbl00.Text = "Presupuestos Abiertos ( 0 )"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.Panel2.Controls.Add(Me.BIENVENIDA)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.lblversionsistema)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.FECHA)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(904, 48)
        Me.Panel2.TabIndex = 2
        '
        'BIENVENIDA
        '
        Me.BIENVENIDA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BIENVENIDA.BackColor = System.Drawing.Color.Transparent
        Me.BIENVENIDA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BIENVENIDA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.BIENVENIDA.Location = New System.Drawing.Point(612, 24)
        Me.BIENVENIDA.Name = "BIENVENIDA"
        Me.BIENVENIDA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BIENVENIDA.Size = New System.Drawing.Size(292, 19)
        Me.BIENVENIDA.TabIndex = 2
        Me.BIENVENIDA.Text = "?"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label5.Location = New System.Drawing.Point(0, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(904, 1)
        Me.Label5.TabIndex = 18
        '
        'lblversionsistema
        '
        Me.lblversionsistema.AutoSize = True
        Me.lblversionsistema.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.lblversionsistema.Font = New System.Drawing.Font("Calibri", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblversionsistema.ForeColor = System.Drawing.Color.DimGray
        Me.lblversionsistema.Location = New System.Drawing.Point(4, 28)
        Me.lblversionsistema.Name = "lblversionsistema"
        Me.lblversionsistema.Size = New System.Drawing.Size(198, 13)
        Me.lblversionsistema.TabIndex = 16
        Me.lblversionsistema.Text = "(C) JalvaBex, Estudio de Programación"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(25, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(156, 27)
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'FECHA
        '
        Me.FECHA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FECHA.BackColor = System.Drawing.Color.Transparent
        Me.FECHA.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FECHA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.FECHA.Location = New System.Drawing.Point(538, 5)
        Me.FECHA.Name = "FECHA"
        Me.FECHA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FECHA.Size = New System.Drawing.Size(366, 19)
        Me.FECHA.TabIndex = 2
        Me.FECHA.Text = "Fecha"
        Me.FECHA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TimerBALIZA
        '
        Me.TimerBALIZA.Interval = 1000
        '
        'TimerBALIZA2
        '
        Me.TimerBALIZA2.Interval = 1000
        '
        'PanelCentral
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(904, 750)
        Me.Controls.Add(Me.PANEL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "PanelCentral"
        Me.Text = "PanelCentral"
        Me.PANEL.ResumeLayout(False)
        Me.PANEL_CONTENIDO.ResumeLayout(False)
        CType(Me.PanelControlTABLERO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlTABLERO.ResumeLayout(False)
        Me.PanelControlTABLERO.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.PanelControlTableroAdm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlTableroAdm.ResumeLayout(False)
        Me.PanelControlTableroAdm.PerformLayout()
        CType(Me.PanelControlTableroTaller, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlTableroTaller.ResumeLayout(False)
        Me.PanelControlTableroTaller.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PANEL As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents FECHA As System.Windows.Forms.Label
    Friend WithEvents PANEL_CONTENIDO As System.Windows.Forms.Panel
    Friend WithEvents BIENVENIDA As System.Windows.Forms.Label
    Friend WithEvents PanelControlTABLERO As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControlTableroAdm As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControlTableroTaller As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnBackup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnObtenerInfo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnTicket As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TimerBALIZA As System.Windows.Forms.Timer
    Friend WithEvents lbl00 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl01 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl02 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl03 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl04 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblversionsistema As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl05 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl06 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl08 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl07 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl09 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnPanelOt As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TimerBALIZA2 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
End Class
