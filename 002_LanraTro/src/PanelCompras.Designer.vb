<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelCompras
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

    'NOTA: el Diseñador de Windows necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelCompras))
        Me.PanelControlTABLERO = New DevExpress.XtraEditors.PanelControl
        Me.Label4 = New System.Windows.Forms.Label
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.btnTurnosHoy = New DevExpress.XtraEditors.SimpleButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.SimpleButton17 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton16 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControlTableroAdm = New DevExpress.XtraEditors.PanelControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControlTableroTaller = New DevExpress.XtraEditors.PanelControl
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton15 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton12 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton14 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton11 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton13 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton
        Me.btnPresupuestos = New DevExpress.XtraEditors.SimpleButton
        CType(Me.PanelControlTABLERO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlTABLERO.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControlTableroAdm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlTableroAdm.SuspendLayout()
        CType(Me.PanelControlTableroTaller, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlTableroTaller.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelControlTABLERO
        '
        Me.PanelControlTABLERO.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.PanelControlTABLERO.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.PanelControlTABLERO.Appearance.Options.UseBackColor = True
        Me.PanelControlTABLERO.Appearance.Options.UseBorderColor = True
        Me.PanelControlTABLERO.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControlTABLERO.ContentImageAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.PanelControlTABLERO.Controls.Add(Me.Label4)
        Me.PanelControlTABLERO.Controls.Add(Me.PanelControl2)
        Me.PanelControlTABLERO.Controls.Add(Me.Label3)
        Me.PanelControlTABLERO.Controls.Add(Me.Label2)
        Me.PanelControlTABLERO.Controls.Add(Me.Label1)
        Me.PanelControlTABLERO.Controls.Add(Me.PanelControl1)
        Me.PanelControlTABLERO.Controls.Add(Me.PanelControlTableroAdm)
        Me.PanelControlTABLERO.Controls.Add(Me.PanelControlTableroTaller)
        Me.PanelControlTABLERO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControlTABLERO.Location = New System.Drawing.Point(0, 0)
        Me.PanelControlTABLERO.MinimumSize = New System.Drawing.Size(0, 302)
        Me.PanelControlTABLERO.Name = "PanelControlTABLERO"
        Me.PanelControlTABLERO.Size = New System.Drawing.Size(948, 562)
        Me.PanelControlTABLERO.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.Location = New System.Drawing.Point(640, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 19)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "AFIP / ARBA"
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.btnTurnosHoy)
        Me.PanelControl2.Location = New System.Drawing.Point(641, 35)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(92, 356)
        Me.PanelControl2.TabIndex = 11
        '
        'btnTurnosHoy
        '
        Me.btnTurnosHoy.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnTurnosHoy.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnTurnosHoy.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnTurnosHoy.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnTurnosHoy.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnTurnosHoy.Appearance.Options.UseBackColor = True
        Me.btnTurnosHoy.Appearance.Options.UseBorderColor = True
        Me.btnTurnosHoy.Appearance.Options.UseFont = True
        Me.btnTurnosHoy.Appearance.Options.UseForeColor = True
        Me.btnTurnosHoy.Appearance.Options.UseTextOptions = True
        Me.btnTurnosHoy.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnTurnosHoy.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnTurnosHoy.Location = New System.Drawing.Point(5, 5)
        Me.btnTurnosHoy.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnTurnosHoy.Name = "btnTurnosHoy"
        Me.btnTurnosHoy.Size = New System.Drawing.Size(81, 81)
        Me.btnTurnosHoy.TabIndex = 4
        Me.btnTurnosHoy.Text = "Generación de" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Libro IVA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Compras"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Location = New System.Drawing.Point(458, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 19)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Informes"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Location = New System.Drawing.Point(361, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 19)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Archivos"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(3, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 19)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Operaciones"
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.SimpleButton17)
        Me.PanelControl1.Controls.Add(Me.SimpleButton9)
        Me.PanelControl1.Controls.Add(Me.SimpleButton16)
        Me.PanelControl1.Controls.Add(Me.SimpleButton4)
        Me.PanelControl1.Location = New System.Drawing.Point(457, 35)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(178, 356)
        Me.PanelControl1.TabIndex = 6
        '
        'SimpleButton17
        '
        Me.SimpleButton17.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.SimpleButton17.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.SimpleButton17.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.SimpleButton17.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton17.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton17.Appearance.Options.UseBackColor = True
        Me.SimpleButton17.Appearance.Options.UseBorderColor = True
        Me.SimpleButton17.Appearance.Options.UseFont = True
        Me.SimpleButton17.Appearance.Options.UseForeColor = True
        Me.SimpleButton17.Appearance.Options.UseTextOptions = True
        Me.SimpleButton17.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton17.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton17.Image = CType(resources.GetObject("SimpleButton17.Image"), System.Drawing.Image)
        Me.SimpleButton17.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton17.Location = New System.Drawing.Point(5, 179)
        Me.SimpleButton17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton17.Name = "SimpleButton17"
        Me.SimpleButton17.Size = New System.Drawing.Size(81, 81)
        Me.SimpleButton17.TabIndex = 10
        Me.SimpleButton17.Text = "CtaCte" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "por" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Período"
        '
        'SimpleButton9
        '
        Me.SimpleButton9.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.SimpleButton9.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.SimpleButton9.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.SimpleButton9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton9.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton9.Appearance.Options.UseBackColor = True
        Me.SimpleButton9.Appearance.Options.UseBorderColor = True
        Me.SimpleButton9.Appearance.Options.UseFont = True
        Me.SimpleButton9.Appearance.Options.UseForeColor = True
        Me.SimpleButton9.Appearance.Options.UseTextOptions = True
        Me.SimpleButton9.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton9.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton9.Image = CType(resources.GetObject("SimpleButton9.Image"), System.Drawing.Image)
        Me.SimpleButton9.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton9.Location = New System.Drawing.Point(92, 92)
        Me.SimpleButton9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Size = New System.Drawing.Size(81, 81)
        Me.SimpleButton9.TabIndex = 0
        Me.SimpleButton9.Text = "Percepciones" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "por Compras"
        '
        'SimpleButton16
        '
        Me.SimpleButton16.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.SimpleButton16.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.SimpleButton16.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.SimpleButton16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton16.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton16.Appearance.Options.UseBackColor = True
        Me.SimpleButton16.Appearance.Options.UseBorderColor = True
        Me.SimpleButton16.Appearance.Options.UseFont = True
        Me.SimpleButton16.Appearance.Options.UseForeColor = True
        Me.SimpleButton16.Appearance.Options.UseTextOptions = True
        Me.SimpleButton16.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton16.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton16.Image = CType(resources.GetObject("SimpleButton16.Image"), System.Drawing.Image)
        Me.SimpleButton16.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton16.Location = New System.Drawing.Point(5, 5)
        Me.SimpleButton16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton16.Name = "SimpleButton16"
        Me.SimpleButton16.Size = New System.Drawing.Size(168, 81)
        Me.SimpleButton16.TabIndex = 0
        Me.SimpleButton16.Text = "Composición" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de Saldos"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.SimpleButton4.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.SimpleButton4.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.SimpleButton4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton4.Appearance.Options.UseBackColor = True
        Me.SimpleButton4.Appearance.Options.UseBorderColor = True
        Me.SimpleButton4.Appearance.Options.UseFont = True
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.Appearance.Options.UseTextOptions = True
        Me.SimpleButton4.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton4.Image = CType(resources.GetObject("SimpleButton4.Image"), System.Drawing.Image)
        Me.SimpleButton4.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton4.Location = New System.Drawing.Point(5, 92)
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(81, 81)
        Me.SimpleButton4.TabIndex = 0
        Me.SimpleButton4.Text = "Retenciones IB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Emitidas"
        '
        'PanelControlTableroAdm
        '
        Me.PanelControlTableroAdm.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.PanelControlTableroAdm.Appearance.Options.UseBackColor = True
        Me.PanelControlTableroAdm.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControlTableroAdm.Controls.Add(Me.SimpleButton2)
        Me.PanelControlTableroAdm.Controls.Add(Me.SimpleButton1)
        Me.PanelControlTableroAdm.Location = New System.Drawing.Point(362, 35)
        Me.PanelControlTableroAdm.Name = "PanelControlTableroAdm"
        Me.PanelControlTableroAdm.Size = New System.Drawing.Size(89, 356)
        Me.PanelControlTableroAdm.TabIndex = 6
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(143, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.SimpleButton2.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(143, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.SimpleButton2.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(143, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton2.Appearance.Options.UseBackColor = True
        Me.SimpleButton2.Appearance.Options.UseBorderColor = True
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Appearance.Options.UseTextOptions = True
        Me.SimpleButton2.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton2.Image = CType(resources.GetObject("SimpleButton2.Image"), System.Drawing.Image)
        Me.SimpleButton2.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton2.Location = New System.Drawing.Point(3, 92)
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(81, 81)
        Me.SimpleButton2.TabIndex = 0
        Me.SimpleButton2.Text = "Proveedor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Artículos"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(143, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.SimpleButton1.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(143, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.SimpleButton1.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(143, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton1.Appearance.Options.UseBackColor = True
        Me.SimpleButton1.Appearance.Options.UseBorderColor = True
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Appearance.Options.UseTextOptions = True
        Me.SimpleButton1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton1.Location = New System.Drawing.Point(3, 5)
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(81, 81)
        Me.SimpleButton1.TabIndex = 0
        Me.SimpleButton1.Text = "Proveedor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Servicios"
        '
        'PanelControlTableroTaller
        '
        Me.PanelControlTableroTaller.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.PanelControlTableroTaller.Appearance.Options.UseBackColor = True
        Me.PanelControlTableroTaller.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControlTableroTaller.Controls.Add(Me.SimpleButton5)
        Me.PanelControlTableroTaller.Controls.Add(Me.SimpleButton15)
        Me.PanelControlTableroTaller.Controls.Add(Me.SimpleButton12)
        Me.PanelControlTableroTaller.Controls.Add(Me.SimpleButton14)
        Me.PanelControlTableroTaller.Controls.Add(Me.SimpleButton11)
        Me.PanelControlTableroTaller.Controls.Add(Me.SimpleButton13)
        Me.PanelControlTableroTaller.Controls.Add(Me.SimpleButton7)
        Me.PanelControlTableroTaller.Controls.Add(Me.SimpleButton10)
        Me.PanelControlTableroTaller.Controls.Add(Me.SimpleButton6)
        Me.PanelControlTableroTaller.Controls.Add(Me.SimpleButton3)
        Me.PanelControlTableroTaller.Controls.Add(Me.SimpleButton8)
        Me.PanelControlTableroTaller.Controls.Add(Me.btnPresupuestos)
        Me.PanelControlTableroTaller.Location = New System.Drawing.Point(3, 35)
        Me.PanelControlTableroTaller.Name = "PanelControlTableroTaller"
        Me.PanelControlTableroTaller.Size = New System.Drawing.Size(353, 356)
        Me.PanelControlTableroTaller.TabIndex = 7
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton5.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton5.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton5.Appearance.Options.UseBackColor = True
        Me.SimpleButton5.Appearance.Options.UseBorderColor = True
        Me.SimpleButton5.Appearance.Options.UseFont = True
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        Me.SimpleButton5.Appearance.Options.UseTextOptions = True
        Me.SimpleButton5.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton5.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton5.Image = CType(resources.GetObject("SimpleButton5.Image"), System.Drawing.Image)
        Me.SimpleButton5.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton5.Location = New System.Drawing.Point(92, 266)
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(81, 81)
        Me.SimpleButton5.TabIndex = 5
        Me.SimpleButton5.Text = "Aviso de" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Crédito"
        '
        'SimpleButton15
        '
        Me.SimpleButton15.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton15.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton15.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton15.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton15.Appearance.Options.UseBackColor = True
        Me.SimpleButton15.Appearance.Options.UseBorderColor = True
        Me.SimpleButton15.Appearance.Options.UseFont = True
        Me.SimpleButton15.Appearance.Options.UseForeColor = True
        Me.SimpleButton15.Appearance.Options.UseTextOptions = True
        Me.SimpleButton15.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton15.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton15.Image = CType(resources.GetObject("SimpleButton15.Image"), System.Drawing.Image)
        Me.SimpleButton15.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton15.Location = New System.Drawing.Point(266, 266)
        Me.SimpleButton15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton15.Name = "SimpleButton15"
        Me.SimpleButton15.Size = New System.Drawing.Size(81, 81)
        Me.SimpleButton15.TabIndex = 0
        Me.SimpleButton15.Text = "Nota Débito" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Articulos"
        '
        'SimpleButton12
        '
        Me.SimpleButton12.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton12.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton12.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton12.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton12.Appearance.Options.UseBackColor = True
        Me.SimpleButton12.Appearance.Options.UseBorderColor = True
        Me.SimpleButton12.Appearance.Options.UseFont = True
        Me.SimpleButton12.Appearance.Options.UseForeColor = True
        Me.SimpleButton12.Appearance.Options.UseTextOptions = True
        Me.SimpleButton12.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton12.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton12.Image = CType(resources.GetObject("SimpleButton12.Image"), System.Drawing.Image)
        Me.SimpleButton12.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton12.Location = New System.Drawing.Point(179, 266)
        Me.SimpleButton12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton12.Name = "SimpleButton12"
        Me.SimpleButton12.Size = New System.Drawing.Size(81, 81)
        Me.SimpleButton12.TabIndex = 0
        Me.SimpleButton12.Text = "Nota Débito" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Servicios"
        '
        'SimpleButton14
        '
        Me.SimpleButton14.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton14.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton14.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton14.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton14.Appearance.Options.UseBackColor = True
        Me.SimpleButton14.Appearance.Options.UseBorderColor = True
        Me.SimpleButton14.Appearance.Options.UseFont = True
        Me.SimpleButton14.Appearance.Options.UseForeColor = True
        Me.SimpleButton14.Appearance.Options.UseTextOptions = True
        Me.SimpleButton14.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton14.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton14.Image = CType(resources.GetObject("SimpleButton14.Image"), System.Drawing.Image)
        Me.SimpleButton14.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton14.Location = New System.Drawing.Point(266, 179)
        Me.SimpleButton14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton14.Name = "SimpleButton14"
        Me.SimpleButton14.Size = New System.Drawing.Size(81, 81)
        Me.SimpleButton14.TabIndex = 0
        Me.SimpleButton14.Text = "Nota Crédito" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Articulos"
        '
        'SimpleButton11
        '
        Me.SimpleButton11.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton11.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton11.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton11.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton11.Appearance.Options.UseBackColor = True
        Me.SimpleButton11.Appearance.Options.UseBorderColor = True
        Me.SimpleButton11.Appearance.Options.UseFont = True
        Me.SimpleButton11.Appearance.Options.UseForeColor = True
        Me.SimpleButton11.Appearance.Options.UseTextOptions = True
        Me.SimpleButton11.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton11.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton11.Image = CType(resources.GetObject("SimpleButton11.Image"), System.Drawing.Image)
        Me.SimpleButton11.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton11.Location = New System.Drawing.Point(179, 179)
        Me.SimpleButton11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton11.Name = "SimpleButton11"
        Me.SimpleButton11.Size = New System.Drawing.Size(81, 81)
        Me.SimpleButton11.TabIndex = 0
        Me.SimpleButton11.Text = "Nota Crédito" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Servicios"
        '
        'SimpleButton13
        '
        Me.SimpleButton13.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton13.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton13.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton13.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton13.Appearance.Options.UseBackColor = True
        Me.SimpleButton13.Appearance.Options.UseBorderColor = True
        Me.SimpleButton13.Appearance.Options.UseFont = True
        Me.SimpleButton13.Appearance.Options.UseForeColor = True
        Me.SimpleButton13.Appearance.Options.UseTextOptions = True
        Me.SimpleButton13.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton13.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton13.Image = CType(resources.GetObject("SimpleButton13.Image"), System.Drawing.Image)
        Me.SimpleButton13.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton13.Location = New System.Drawing.Point(266, 92)
        Me.SimpleButton13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton13.Name = "SimpleButton13"
        Me.SimpleButton13.Size = New System.Drawing.Size(81, 81)
        Me.SimpleButton13.TabIndex = 0
        Me.SimpleButton13.Text = "Factura" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Articulos"
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton7.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton7.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton7.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton7.Appearance.Options.UseBackColor = True
        Me.SimpleButton7.Appearance.Options.UseBorderColor = True
        Me.SimpleButton7.Appearance.Options.UseFont = True
        Me.SimpleButton7.Appearance.Options.UseForeColor = True
        Me.SimpleButton7.Appearance.Options.UseTextOptions = True
        Me.SimpleButton7.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton7.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton7.Image = CType(resources.GetObject("SimpleButton7.Image"), System.Drawing.Image)
        Me.SimpleButton7.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton7.Location = New System.Drawing.Point(179, 5)
        Me.SimpleButton7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(168, 81)
        Me.SimpleButton7.TabIndex = 0
        Me.SimpleButton7.Text = "Orden de" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pago"
        '
        'SimpleButton10
        '
        Me.SimpleButton10.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton10.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton10.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton10.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton10.Appearance.Options.UseBackColor = True
        Me.SimpleButton10.Appearance.Options.UseBorderColor = True
        Me.SimpleButton10.Appearance.Options.UseFont = True
        Me.SimpleButton10.Appearance.Options.UseForeColor = True
        Me.SimpleButton10.Appearance.Options.UseTextOptions = True
        Me.SimpleButton10.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton10.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton10.Image = CType(resources.GetObject("SimpleButton10.Image"), System.Drawing.Image)
        Me.SimpleButton10.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton10.Location = New System.Drawing.Point(179, 92)
        Me.SimpleButton10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Size = New System.Drawing.Size(81, 81)
        Me.SimpleButton10.TabIndex = 0
        Me.SimpleButton10.Text = "Factura" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Servicios"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton6.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton6.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton6.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton6.Appearance.Options.UseBackColor = True
        Me.SimpleButton6.Appearance.Options.UseBorderColor = True
        Me.SimpleButton6.Appearance.Options.UseFont = True
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        Me.SimpleButton6.Appearance.Options.UseTextOptions = True
        Me.SimpleButton6.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton6.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton6.Image = CType(resources.GetObject("SimpleButton6.Image"), System.Drawing.Image)
        Me.SimpleButton6.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton6.Location = New System.Drawing.Point(92, 92)
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(81, 81)
        Me.SimpleButton6.TabIndex = 5
        Me.SimpleButton6.Text = "Compensación" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Comprobantes"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton3.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton3.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton3.Appearance.Options.UseBackColor = True
        Me.SimpleButton3.Appearance.Options.UseBorderColor = True
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Appearance.Options.UseTextOptions = True
        Me.SimpleButton3.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.SimpleButton3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton3.Image = CType(resources.GetObject("SimpleButton3.Image"), System.Drawing.Image)
        Me.SimpleButton3.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton3.Location = New System.Drawing.Point(92, 179)
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(81, 81)
        Me.SimpleButton3.TabIndex = 5
        Me.SimpleButton3.Text = "Aviso de" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Débito"
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.SimpleButton8.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.SimpleButton8.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.SimpleButton8.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton8.Appearance.Options.UseBackColor = True
        Me.SimpleButton8.Appearance.Options.UseBorderColor = True
        Me.SimpleButton8.Appearance.Options.UseFont = True
        Me.SimpleButton8.Appearance.Options.UseForeColor = True
        Me.SimpleButton8.Appearance.Options.UseTextOptions = True
        Me.SimpleButton8.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.SimpleButton8.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton8.Image = CType(resources.GetObject("SimpleButton8.Image"), System.Drawing.Image)
        Me.SimpleButton8.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton8.Location = New System.Drawing.Point(4, 5)
        Me.SimpleButton8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(169, 81)
        Me.SimpleButton8.TabIndex = 0
        Me.SimpleButton8.Text = "Consulta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Proveedores"
        '
        'btnPresupuestos
        '
        Me.btnPresupuestos.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnPresupuestos.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnPresupuestos.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnPresupuestos.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPresupuestos.Appearance.Options.UseBackColor = True
        Me.btnPresupuestos.Appearance.Options.UseBorderColor = True
        Me.btnPresupuestos.Appearance.Options.UseFont = True
        Me.btnPresupuestos.Appearance.Options.UseForeColor = True
        Me.btnPresupuestos.Appearance.Options.UseTextOptions = True
        Me.btnPresupuestos.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.btnPresupuestos.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnPresupuestos.Image = CType(resources.GetObject("btnPresupuestos.Image"), System.Drawing.Image)
        Me.btnPresupuestos.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnPresupuestos.Location = New System.Drawing.Point(4, 92)
        Me.btnPresupuestos.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnPresupuestos.Name = "btnPresupuestos"
        Me.btnPresupuestos.Size = New System.Drawing.Size(81, 81)
        Me.btnPresupuestos.TabIndex = 0
        Me.btnPresupuestos.Text = "Consulta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Comprobantes"
        '
        'PanelCompras
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(948, 562)
        Me.Controls.Add(Me.PanelControlTABLERO)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "PanelCompras"
        Me.Text = "PanelCompras"
        CType(Me.PanelControlTABLERO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlTABLERO.ResumeLayout(False)
        Me.PanelControlTABLERO.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControlTableroAdm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlTableroAdm.ResumeLayout(False)
        CType(Me.PanelControlTableroTaller, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlTableroTaller.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControlTABLERO As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelControlTableroAdm As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControlTableroTaller As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnPresupuestos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTurnosHoy As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton15 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton16 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton17 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
