Partial Class PanelOT
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelOT))
        Me.Label1 = New System.Windows.Forms.Label
        Me.tit01 = New System.Windows.Forms.Label
        Me.btn01 = New DevExpress.XtraEditors.SimpleButton
        Me.btn02 = New DevExpress.XtraEditors.SimpleButton
        Me.tit02 = New System.Windows.Forms.Label
        Me.btn03 = New DevExpress.XtraEditors.SimpleButton
        Me.tit03 = New System.Windows.Forms.Label
        Me.btn04 = New DevExpress.XtraEditors.SimpleButton
        Me.tit04 = New System.Windows.Forms.Label
        Me.btn05 = New DevExpress.XtraEditors.SimpleButton
        Me.tit05 = New System.Windows.Forms.Label
        Me.btn06 = New DevExpress.XtraEditors.SimpleButton
        Me.tit06 = New System.Windows.Forms.Label
        Me.btn07 = New DevExpress.XtraEditors.SimpleButton
        Me.tit07 = New System.Windows.Forms.Label
        Me.btn08 = New DevExpress.XtraEditors.SimpleButton
        Me.tit08 = New System.Windows.Forms.Label
        Me.btn09 = New DevExpress.XtraEditors.SimpleButton
        Me.tit09 = New System.Windows.Forms.Label
        Me.btn10 = New DevExpress.XtraEditors.SimpleButton
        Me.tit10 = New System.Windows.Forms.Label
        Me.btn11 = New DevExpress.XtraEditors.SimpleButton
        Me.tit11 = New System.Windows.Forms.Label
        Me.btn12 = New DevExpress.XtraEditors.SimpleButton
        Me.tit12 = New System.Windows.Forms.Label
        Me.btn13 = New DevExpress.XtraEditors.SimpleButton
        Me.tit13 = New System.Windows.Forms.Label
        Me.btn14 = New DevExpress.XtraEditors.SimpleButton
        Me.tit14 = New System.Windows.Forms.Label
        Me.btn28 = New DevExpress.XtraEditors.SimpleButton
        Me.tit28 = New System.Windows.Forms.Label
        Me.btn27 = New DevExpress.XtraEditors.SimpleButton
        Me.tit27 = New System.Windows.Forms.Label
        Me.btn26 = New DevExpress.XtraEditors.SimpleButton
        Me.tit26 = New System.Windows.Forms.Label
        Me.btn25 = New DevExpress.XtraEditors.SimpleButton
        Me.tit25 = New System.Windows.Forms.Label
        Me.btn24 = New DevExpress.XtraEditors.SimpleButton
        Me.tit24 = New System.Windows.Forms.Label
        Me.btn23 = New DevExpress.XtraEditors.SimpleButton
        Me.tit23 = New System.Windows.Forms.Label
        Me.btn22 = New DevExpress.XtraEditors.SimpleButton
        Me.tit22 = New System.Windows.Forms.Label
        Me.btn21 = New DevExpress.XtraEditors.SimpleButton
        Me.tit21 = New System.Windows.Forms.Label
        Me.btn20 = New DevExpress.XtraEditors.SimpleButton
        Me.tit20 = New System.Windows.Forms.Label
        Me.btn19 = New DevExpress.XtraEditors.SimpleButton
        Me.tit19 = New System.Windows.Forms.Label
        Me.btn18 = New DevExpress.XtraEditors.SimpleButton
        Me.tit18 = New System.Windows.Forms.Label
        Me.btn17 = New DevExpress.XtraEditors.SimpleButton
        Me.tit17 = New System.Windows.Forms.Label
        Me.btn16 = New DevExpress.XtraEditors.SimpleButton
        Me.tit16 = New System.Windows.Forms.Label
        Me.btn15 = New DevExpress.XtraEditors.SimpleButton
        Me.tit15 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(12, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(234, 19)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Estados de las Ordenes de Trabajo"
        '
        'tit01
        '
        Me.tit01.BackColor = System.Drawing.Color.Black
        Me.tit01.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit01.ForeColor = System.Drawing.Color.White
        Me.tit01.Location = New System.Drawing.Point(16, 130)
        Me.tit01.Name = "tit01"
        Me.tit01.Size = New System.Drawing.Size(135, 26)
        Me.tit01.TabIndex = 18
        Me.tit01.Text = "PEDIR REPUESTOS"
        Me.tit01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn01
        '
        Me.btn01.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn01.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn01.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn01.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn01.Appearance.Options.UseBackColor = True
        Me.btn01.Appearance.Options.UseBorderColor = True
        Me.btn01.Appearance.Options.UseFont = True
        Me.btn01.Appearance.Options.UseForeColor = True
        Me.btn01.Appearance.Options.UseImage = True
        Me.btn01.Appearance.Options.UseTextOptions = True
        Me.btn01.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn01.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn01.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn01.Image = CType(resources.GetObject("btn01.Image"), System.Drawing.Image)
        Me.btn01.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn01.Location = New System.Drawing.Point(16, 31)
        Me.btn01.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn01.Name = "btn01"
        Me.btn01.Size = New System.Drawing.Size(135, 99)
        Me.btn01.TabIndex = 19
        Me.btn01.Tag = "1"
        Me.btn01.Text = "000"
        '
        'btn02
        '
        Me.btn02.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn02.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn02.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn02.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn02.Appearance.Options.UseBackColor = True
        Me.btn02.Appearance.Options.UseBorderColor = True
        Me.btn02.Appearance.Options.UseFont = True
        Me.btn02.Appearance.Options.UseForeColor = True
        Me.btn02.Appearance.Options.UseImage = True
        Me.btn02.Appearance.Options.UseTextOptions = True
        Me.btn02.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn02.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn02.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn02.Image = CType(resources.GetObject("btn02.Image"), System.Drawing.Image)
        Me.btn02.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn02.Location = New System.Drawing.Point(157, 31)
        Me.btn02.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn02.Name = "btn02"
        Me.btn02.Size = New System.Drawing.Size(135, 99)
        Me.btn02.TabIndex = 21
        Me.btn02.Tag = "2"
        Me.btn02.Text = "000"
        '
        'tit02
        '
        Me.tit02.BackColor = System.Drawing.Color.Black
        Me.tit02.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit02.ForeColor = System.Drawing.Color.White
        Me.tit02.Location = New System.Drawing.Point(157, 130)
        Me.tit02.Name = "tit02"
        Me.tit02.Size = New System.Drawing.Size(135, 26)
        Me.tit02.TabIndex = 20
        Me.tit02.Text = "PEDIR REPUESTOS"
        Me.tit02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn03
        '
        Me.btn03.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn03.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn03.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn03.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn03.Appearance.Options.UseBackColor = True
        Me.btn03.Appearance.Options.UseBorderColor = True
        Me.btn03.Appearance.Options.UseFont = True
        Me.btn03.Appearance.Options.UseForeColor = True
        Me.btn03.Appearance.Options.UseImage = True
        Me.btn03.Appearance.Options.UseTextOptions = True
        Me.btn03.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn03.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn03.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn03.Image = CType(resources.GetObject("btn03.Image"), System.Drawing.Image)
        Me.btn03.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn03.Location = New System.Drawing.Point(298, 31)
        Me.btn03.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn03.Name = "btn03"
        Me.btn03.Size = New System.Drawing.Size(135, 99)
        Me.btn03.TabIndex = 23
        Me.btn03.Tag = "3"
        Me.btn03.Text = "000"
        '
        'tit03
        '
        Me.tit03.BackColor = System.Drawing.Color.Black
        Me.tit03.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit03.ForeColor = System.Drawing.Color.White
        Me.tit03.Location = New System.Drawing.Point(298, 130)
        Me.tit03.Name = "tit03"
        Me.tit03.Size = New System.Drawing.Size(135, 26)
        Me.tit03.TabIndex = 22
        Me.tit03.Text = "PEDIR REPUESTOS"
        Me.tit03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn04
        '
        Me.btn04.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn04.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn04.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn04.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn04.Appearance.Options.UseBackColor = True
        Me.btn04.Appearance.Options.UseBorderColor = True
        Me.btn04.Appearance.Options.UseFont = True
        Me.btn04.Appearance.Options.UseForeColor = True
        Me.btn04.Appearance.Options.UseImage = True
        Me.btn04.Appearance.Options.UseTextOptions = True
        Me.btn04.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn04.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn04.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn04.Image = CType(resources.GetObject("btn04.Image"), System.Drawing.Image)
        Me.btn04.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn04.Location = New System.Drawing.Point(439, 31)
        Me.btn04.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn04.Name = "btn04"
        Me.btn04.Size = New System.Drawing.Size(135, 99)
        Me.btn04.TabIndex = 25
        Me.btn04.Tag = "4"
        Me.btn04.Text = "000"
        '
        'tit04
        '
        Me.tit04.BackColor = System.Drawing.Color.Black
        Me.tit04.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit04.ForeColor = System.Drawing.Color.White
        Me.tit04.Location = New System.Drawing.Point(439, 130)
        Me.tit04.Name = "tit04"
        Me.tit04.Size = New System.Drawing.Size(135, 26)
        Me.tit04.TabIndex = 24
        Me.tit04.Text = "PEDIR REPUESTOS"
        Me.tit04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn05
        '
        Me.btn05.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn05.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn05.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn05.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn05.Appearance.Options.UseBackColor = True
        Me.btn05.Appearance.Options.UseBorderColor = True
        Me.btn05.Appearance.Options.UseFont = True
        Me.btn05.Appearance.Options.UseForeColor = True
        Me.btn05.Appearance.Options.UseImage = True
        Me.btn05.Appearance.Options.UseTextOptions = True
        Me.btn05.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn05.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn05.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn05.Image = CType(resources.GetObject("btn05.Image"), System.Drawing.Image)
        Me.btn05.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn05.Location = New System.Drawing.Point(580, 31)
        Me.btn05.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn05.Name = "btn05"
        Me.btn05.Size = New System.Drawing.Size(135, 99)
        Me.btn05.TabIndex = 27
        Me.btn05.Tag = "5"
        Me.btn05.Text = "000"
        '
        'tit05
        '
        Me.tit05.BackColor = System.Drawing.Color.Black
        Me.tit05.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit05.ForeColor = System.Drawing.Color.White
        Me.tit05.Location = New System.Drawing.Point(580, 130)
        Me.tit05.Name = "tit05"
        Me.tit05.Size = New System.Drawing.Size(135, 26)
        Me.tit05.TabIndex = 26
        Me.tit05.Text = "PEDIR REPUESTOS"
        Me.tit05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn06
        '
        Me.btn06.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn06.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn06.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn06.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn06.Appearance.Options.UseBackColor = True
        Me.btn06.Appearance.Options.UseBorderColor = True
        Me.btn06.Appearance.Options.UseFont = True
        Me.btn06.Appearance.Options.UseForeColor = True
        Me.btn06.Appearance.Options.UseImage = True
        Me.btn06.Appearance.Options.UseTextOptions = True
        Me.btn06.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn06.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn06.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn06.Image = CType(resources.GetObject("btn06.Image"), System.Drawing.Image)
        Me.btn06.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn06.Location = New System.Drawing.Point(721, 31)
        Me.btn06.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn06.Name = "btn06"
        Me.btn06.Size = New System.Drawing.Size(135, 99)
        Me.btn06.TabIndex = 29
        Me.btn06.Tag = "6"
        Me.btn06.Text = "000"
        '
        'tit06
        '
        Me.tit06.BackColor = System.Drawing.Color.Black
        Me.tit06.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit06.ForeColor = System.Drawing.Color.White
        Me.tit06.Location = New System.Drawing.Point(721, 130)
        Me.tit06.Name = "tit06"
        Me.tit06.Size = New System.Drawing.Size(135, 26)
        Me.tit06.TabIndex = 28
        Me.tit06.Text = "PEDIR REPUESTOS"
        Me.tit06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn07
        '
        Me.btn07.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn07.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn07.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn07.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn07.Appearance.Options.UseBackColor = True
        Me.btn07.Appearance.Options.UseBorderColor = True
        Me.btn07.Appearance.Options.UseFont = True
        Me.btn07.Appearance.Options.UseForeColor = True
        Me.btn07.Appearance.Options.UseImage = True
        Me.btn07.Appearance.Options.UseTextOptions = True
        Me.btn07.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn07.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn07.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn07.Image = CType(resources.GetObject("btn07.Image"), System.Drawing.Image)
        Me.btn07.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn07.Location = New System.Drawing.Point(862, 31)
        Me.btn07.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn07.Name = "btn07"
        Me.btn07.Size = New System.Drawing.Size(135, 99)
        Me.btn07.TabIndex = 31
        Me.btn07.Tag = "7"
        Me.btn07.Text = "000"
        '
        'tit07
        '
        Me.tit07.BackColor = System.Drawing.Color.Black
        Me.tit07.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit07.ForeColor = System.Drawing.Color.White
        Me.tit07.Location = New System.Drawing.Point(862, 130)
        Me.tit07.Name = "tit07"
        Me.tit07.Size = New System.Drawing.Size(135, 26)
        Me.tit07.TabIndex = 30
        Me.tit07.Text = "PEDIR REPUESTOS"
        Me.tit07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn08
        '
        Me.btn08.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn08.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn08.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn08.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn08.Appearance.Options.UseBackColor = True
        Me.btn08.Appearance.Options.UseBorderColor = True
        Me.btn08.Appearance.Options.UseFont = True
        Me.btn08.Appearance.Options.UseForeColor = True
        Me.btn08.Appearance.Options.UseImage = True
        Me.btn08.Appearance.Options.UseTextOptions = True
        Me.btn08.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn08.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn08.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn08.Image = CType(resources.GetObject("btn08.Image"), System.Drawing.Image)
        Me.btn08.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn08.Location = New System.Drawing.Point(16, 159)
        Me.btn08.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn08.Name = "btn08"
        Me.btn08.Size = New System.Drawing.Size(135, 99)
        Me.btn08.TabIndex = 33
        Me.btn08.Tag = "8"
        Me.btn08.Text = "000"
        '
        'tit08
        '
        Me.tit08.BackColor = System.Drawing.Color.Black
        Me.tit08.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit08.ForeColor = System.Drawing.Color.White
        Me.tit08.Location = New System.Drawing.Point(16, 258)
        Me.tit08.Name = "tit08"
        Me.tit08.Size = New System.Drawing.Size(135, 26)
        Me.tit08.TabIndex = 32
        Me.tit08.Text = "PEDIR REPUESTOS"
        Me.tit08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn09
        '
        Me.btn09.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn09.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn09.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn09.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn09.Appearance.Options.UseBackColor = True
        Me.btn09.Appearance.Options.UseBorderColor = True
        Me.btn09.Appearance.Options.UseFont = True
        Me.btn09.Appearance.Options.UseForeColor = True
        Me.btn09.Appearance.Options.UseImage = True
        Me.btn09.Appearance.Options.UseTextOptions = True
        Me.btn09.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn09.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn09.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn09.Image = CType(resources.GetObject("btn09.Image"), System.Drawing.Image)
        Me.btn09.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn09.Location = New System.Drawing.Point(157, 159)
        Me.btn09.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn09.Name = "btn09"
        Me.btn09.Size = New System.Drawing.Size(135, 99)
        Me.btn09.TabIndex = 35
        Me.btn09.Tag = "9"
        Me.btn09.Text = "000"
        '
        'tit09
        '
        Me.tit09.BackColor = System.Drawing.Color.Black
        Me.tit09.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit09.ForeColor = System.Drawing.Color.White
        Me.tit09.Location = New System.Drawing.Point(157, 258)
        Me.tit09.Name = "tit09"
        Me.tit09.Size = New System.Drawing.Size(135, 26)
        Me.tit09.TabIndex = 34
        Me.tit09.Text = "PEDIR REPUESTOS"
        Me.tit09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn10
        '
        Me.btn10.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn10.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn10.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn10.Appearance.Options.UseBackColor = True
        Me.btn10.Appearance.Options.UseBorderColor = True
        Me.btn10.Appearance.Options.UseFont = True
        Me.btn10.Appearance.Options.UseForeColor = True
        Me.btn10.Appearance.Options.UseImage = True
        Me.btn10.Appearance.Options.UseTextOptions = True
        Me.btn10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn10.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn10.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn10.Image = CType(resources.GetObject("btn10.Image"), System.Drawing.Image)
        Me.btn10.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn10.Location = New System.Drawing.Point(298, 159)
        Me.btn10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn10.Name = "btn10"
        Me.btn10.Size = New System.Drawing.Size(135, 99)
        Me.btn10.TabIndex = 37
        Me.btn10.Tag = "10"
        Me.btn10.Text = "000"
        '
        'tit10
        '
        Me.tit10.BackColor = System.Drawing.Color.Black
        Me.tit10.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit10.ForeColor = System.Drawing.Color.White
        Me.tit10.Location = New System.Drawing.Point(298, 258)
        Me.tit10.Name = "tit10"
        Me.tit10.Size = New System.Drawing.Size(135, 26)
        Me.tit10.TabIndex = 36
        Me.tit10.Text = "PEDIR REPUESTOS"
        Me.tit10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn11
        '
        Me.btn11.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn11.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn11.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn11.Appearance.Options.UseBackColor = True
        Me.btn11.Appearance.Options.UseBorderColor = True
        Me.btn11.Appearance.Options.UseFont = True
        Me.btn11.Appearance.Options.UseForeColor = True
        Me.btn11.Appearance.Options.UseImage = True
        Me.btn11.Appearance.Options.UseTextOptions = True
        Me.btn11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn11.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn11.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn11.Image = CType(resources.GetObject("btn11.Image"), System.Drawing.Image)
        Me.btn11.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn11.Location = New System.Drawing.Point(439, 159)
        Me.btn11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn11.Name = "btn11"
        Me.btn11.Size = New System.Drawing.Size(135, 99)
        Me.btn11.TabIndex = 39
        Me.btn11.Tag = "11"
        Me.btn11.Text = "000"
        '
        'tit11
        '
        Me.tit11.BackColor = System.Drawing.Color.Black
        Me.tit11.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit11.ForeColor = System.Drawing.Color.White
        Me.tit11.Location = New System.Drawing.Point(439, 258)
        Me.tit11.Name = "tit11"
        Me.tit11.Size = New System.Drawing.Size(135, 26)
        Me.tit11.TabIndex = 38
        Me.tit11.Text = "PEDIR REPUESTOS"
        Me.tit11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn12
        '
        Me.btn12.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn12.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn12.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn12.Appearance.Options.UseBackColor = True
        Me.btn12.Appearance.Options.UseBorderColor = True
        Me.btn12.Appearance.Options.UseFont = True
        Me.btn12.Appearance.Options.UseForeColor = True
        Me.btn12.Appearance.Options.UseImage = True
        Me.btn12.Appearance.Options.UseTextOptions = True
        Me.btn12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn12.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn12.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn12.Image = CType(resources.GetObject("btn12.Image"), System.Drawing.Image)
        Me.btn12.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn12.Location = New System.Drawing.Point(580, 159)
        Me.btn12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn12.Name = "btn12"
        Me.btn12.Size = New System.Drawing.Size(135, 99)
        Me.btn12.TabIndex = 41
        Me.btn12.Tag = "12"
        Me.btn12.Text = "000"
        '
        'tit12
        '
        Me.tit12.BackColor = System.Drawing.Color.Black
        Me.tit12.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit12.ForeColor = System.Drawing.Color.White
        Me.tit12.Location = New System.Drawing.Point(580, 258)
        Me.tit12.Name = "tit12"
        Me.tit12.Size = New System.Drawing.Size(135, 26)
        Me.tit12.TabIndex = 40
        Me.tit12.Text = "PEDIR REPUESTOS"
        Me.tit12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn13
        '
        Me.btn13.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn13.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn13.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn13.Appearance.Options.UseBackColor = True
        Me.btn13.Appearance.Options.UseBorderColor = True
        Me.btn13.Appearance.Options.UseFont = True
        Me.btn13.Appearance.Options.UseForeColor = True
        Me.btn13.Appearance.Options.UseImage = True
        Me.btn13.Appearance.Options.UseTextOptions = True
        Me.btn13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn13.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn13.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn13.Image = CType(resources.GetObject("btn13.Image"), System.Drawing.Image)
        Me.btn13.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn13.Location = New System.Drawing.Point(721, 159)
        Me.btn13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn13.Name = "btn13"
        Me.btn13.Size = New System.Drawing.Size(135, 99)
        Me.btn13.TabIndex = 43
        Me.btn13.Tag = "13"
        Me.btn13.Text = "000"
        '
        'tit13
        '
        Me.tit13.BackColor = System.Drawing.Color.Black
        Me.tit13.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit13.ForeColor = System.Drawing.Color.White
        Me.tit13.Location = New System.Drawing.Point(721, 258)
        Me.tit13.Name = "tit13"
        Me.tit13.Size = New System.Drawing.Size(135, 26)
        Me.tit13.TabIndex = 42
        Me.tit13.Text = "PEDIR REPUESTOS"
        Me.tit13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn14
        '
        Me.btn14.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn14.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn14.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn14.Appearance.Options.UseBackColor = True
        Me.btn14.Appearance.Options.UseBorderColor = True
        Me.btn14.Appearance.Options.UseFont = True
        Me.btn14.Appearance.Options.UseForeColor = True
        Me.btn14.Appearance.Options.UseImage = True
        Me.btn14.Appearance.Options.UseTextOptions = True
        Me.btn14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn14.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn14.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn14.Image = CType(resources.GetObject("btn14.Image"), System.Drawing.Image)
        Me.btn14.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn14.Location = New System.Drawing.Point(862, 159)
        Me.btn14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn14.Name = "btn14"
        Me.btn14.Size = New System.Drawing.Size(135, 99)
        Me.btn14.TabIndex = 45
        Me.btn14.Tag = "14"
        Me.btn14.Text = "000"
        '
        'tit14
        '
        Me.tit14.BackColor = System.Drawing.Color.Black
        Me.tit14.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit14.ForeColor = System.Drawing.Color.White
        Me.tit14.Location = New System.Drawing.Point(862, 258)
        Me.tit14.Name = "tit14"
        Me.tit14.Size = New System.Drawing.Size(135, 26)
        Me.tit14.TabIndex = 44
        Me.tit14.Text = "PEDIR REPUESTOS"
        Me.tit14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn28
        '
        Me.btn28.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn28.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn28.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn28.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn28.Appearance.Options.UseBackColor = True
        Me.btn28.Appearance.Options.UseBorderColor = True
        Me.btn28.Appearance.Options.UseFont = True
        Me.btn28.Appearance.Options.UseForeColor = True
        Me.btn28.Appearance.Options.UseImage = True
        Me.btn28.Appearance.Options.UseTextOptions = True
        Me.btn28.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn28.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn28.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn28.Image = CType(resources.GetObject("btn28.Image"), System.Drawing.Image)
        Me.btn28.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn28.Location = New System.Drawing.Point(864, 415)
        Me.btn28.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn28.Name = "btn28"
        Me.btn28.Size = New System.Drawing.Size(135, 99)
        Me.btn28.TabIndex = 73
        Me.btn28.Tag = "28"
        Me.btn28.Text = "000"
        '
        'tit28
        '
        Me.tit28.BackColor = System.Drawing.Color.Black
        Me.tit28.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit28.ForeColor = System.Drawing.Color.White
        Me.tit28.Location = New System.Drawing.Point(864, 514)
        Me.tit28.Name = "tit28"
        Me.tit28.Size = New System.Drawing.Size(135, 26)
        Me.tit28.TabIndex = 72
        Me.tit28.Text = "PEDIR REPUESTOS"
        Me.tit28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn27
        '
        Me.btn27.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn27.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn27.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn27.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn27.Appearance.Options.UseBackColor = True
        Me.btn27.Appearance.Options.UseBorderColor = True
        Me.btn27.Appearance.Options.UseFont = True
        Me.btn27.Appearance.Options.UseForeColor = True
        Me.btn27.Appearance.Options.UseImage = True
        Me.btn27.Appearance.Options.UseTextOptions = True
        Me.btn27.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn27.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn27.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn27.Image = CType(resources.GetObject("btn27.Image"), System.Drawing.Image)
        Me.btn27.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn27.Location = New System.Drawing.Point(723, 415)
        Me.btn27.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn27.Name = "btn27"
        Me.btn27.Size = New System.Drawing.Size(135, 99)
        Me.btn27.TabIndex = 71
        Me.btn27.Tag = "27"
        Me.btn27.Text = "000"
        '
        'tit27
        '
        Me.tit27.BackColor = System.Drawing.Color.Black
        Me.tit27.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit27.ForeColor = System.Drawing.Color.White
        Me.tit27.Location = New System.Drawing.Point(723, 514)
        Me.tit27.Name = "tit27"
        Me.tit27.Size = New System.Drawing.Size(135, 26)
        Me.tit27.TabIndex = 70
        Me.tit27.Text = "PEDIR REPUESTOS"
        Me.tit27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn26
        '
        Me.btn26.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn26.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn26.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn26.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn26.Appearance.Options.UseBackColor = True
        Me.btn26.Appearance.Options.UseBorderColor = True
        Me.btn26.Appearance.Options.UseFont = True
        Me.btn26.Appearance.Options.UseForeColor = True
        Me.btn26.Appearance.Options.UseImage = True
        Me.btn26.Appearance.Options.UseTextOptions = True
        Me.btn26.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn26.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn26.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn26.Image = CType(resources.GetObject("btn26.Image"), System.Drawing.Image)
        Me.btn26.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn26.Location = New System.Drawing.Point(582, 415)
        Me.btn26.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn26.Name = "btn26"
        Me.btn26.Size = New System.Drawing.Size(135, 99)
        Me.btn26.TabIndex = 69
        Me.btn26.Tag = "26"
        Me.btn26.Text = "000"
        '
        'tit26
        '
        Me.tit26.BackColor = System.Drawing.Color.Black
        Me.tit26.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit26.ForeColor = System.Drawing.Color.White
        Me.tit26.Location = New System.Drawing.Point(582, 514)
        Me.tit26.Name = "tit26"
        Me.tit26.Size = New System.Drawing.Size(135, 26)
        Me.tit26.TabIndex = 68
        Me.tit26.Text = "PEDIR REPUESTOS"
        Me.tit26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn25
        '
        Me.btn25.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn25.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn25.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn25.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn25.Appearance.Options.UseBackColor = True
        Me.btn25.Appearance.Options.UseBorderColor = True
        Me.btn25.Appearance.Options.UseFont = True
        Me.btn25.Appearance.Options.UseForeColor = True
        Me.btn25.Appearance.Options.UseImage = True
        Me.btn25.Appearance.Options.UseTextOptions = True
        Me.btn25.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn25.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn25.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn25.Image = CType(resources.GetObject("btn25.Image"), System.Drawing.Image)
        Me.btn25.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn25.Location = New System.Drawing.Point(441, 415)
        Me.btn25.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn25.Name = "btn25"
        Me.btn25.Size = New System.Drawing.Size(135, 99)
        Me.btn25.TabIndex = 67
        Me.btn25.Tag = "25"
        Me.btn25.Text = "000"
        '
        'tit25
        '
        Me.tit25.BackColor = System.Drawing.Color.Black
        Me.tit25.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit25.ForeColor = System.Drawing.Color.White
        Me.tit25.Location = New System.Drawing.Point(441, 514)
        Me.tit25.Name = "tit25"
        Me.tit25.Size = New System.Drawing.Size(135, 26)
        Me.tit25.TabIndex = 66
        Me.tit25.Text = "PEDIR REPUESTOS"
        Me.tit25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn24
        '
        Me.btn24.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn24.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn24.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn24.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn24.Appearance.Options.UseBackColor = True
        Me.btn24.Appearance.Options.UseBorderColor = True
        Me.btn24.Appearance.Options.UseFont = True
        Me.btn24.Appearance.Options.UseForeColor = True
        Me.btn24.Appearance.Options.UseImage = True
        Me.btn24.Appearance.Options.UseTextOptions = True
        Me.btn24.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn24.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn24.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn24.Image = CType(resources.GetObject("btn24.Image"), System.Drawing.Image)
        Me.btn24.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn24.Location = New System.Drawing.Point(300, 415)
        Me.btn24.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn24.Name = "btn24"
        Me.btn24.Size = New System.Drawing.Size(135, 99)
        Me.btn24.TabIndex = 65
        Me.btn24.Tag = "24"
        Me.btn24.Text = "000"
        '
        'tit24
        '
        Me.tit24.BackColor = System.Drawing.Color.Black
        Me.tit24.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit24.ForeColor = System.Drawing.Color.White
        Me.tit24.Location = New System.Drawing.Point(300, 514)
        Me.tit24.Name = "tit24"
        Me.tit24.Size = New System.Drawing.Size(135, 26)
        Me.tit24.TabIndex = 64
        Me.tit24.Text = "PEDIR REPUESTOS"
        Me.tit24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn23
        '
        Me.btn23.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn23.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn23.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn23.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn23.Appearance.Options.UseBackColor = True
        Me.btn23.Appearance.Options.UseBorderColor = True
        Me.btn23.Appearance.Options.UseFont = True
        Me.btn23.Appearance.Options.UseForeColor = True
        Me.btn23.Appearance.Options.UseImage = True
        Me.btn23.Appearance.Options.UseTextOptions = True
        Me.btn23.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn23.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn23.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn23.Image = CType(resources.GetObject("btn23.Image"), System.Drawing.Image)
        Me.btn23.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn23.Location = New System.Drawing.Point(159, 415)
        Me.btn23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn23.Name = "btn23"
        Me.btn23.Size = New System.Drawing.Size(135, 99)
        Me.btn23.TabIndex = 63
        Me.btn23.Tag = "23"
        Me.btn23.Text = "000"
        '
        'tit23
        '
        Me.tit23.BackColor = System.Drawing.Color.Black
        Me.tit23.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit23.ForeColor = System.Drawing.Color.White
        Me.tit23.Location = New System.Drawing.Point(159, 514)
        Me.tit23.Name = "tit23"
        Me.tit23.Size = New System.Drawing.Size(135, 26)
        Me.tit23.TabIndex = 62
        Me.tit23.Text = "PEDIR REPUESTOS"
        Me.tit23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn22
        '
        Me.btn22.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn22.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn22.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn22.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn22.Appearance.Options.UseBackColor = True
        Me.btn22.Appearance.Options.UseBorderColor = True
        Me.btn22.Appearance.Options.UseFont = True
        Me.btn22.Appearance.Options.UseForeColor = True
        Me.btn22.Appearance.Options.UseImage = True
        Me.btn22.Appearance.Options.UseTextOptions = True
        Me.btn22.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn22.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn22.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn22.Image = CType(resources.GetObject("btn22.Image"), System.Drawing.Image)
        Me.btn22.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn22.Location = New System.Drawing.Point(18, 415)
        Me.btn22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn22.Name = "btn22"
        Me.btn22.Size = New System.Drawing.Size(135, 99)
        Me.btn22.TabIndex = 61
        Me.btn22.Tag = "22"
        Me.btn22.Text = "000"
        '
        'tit22
        '
        Me.tit22.BackColor = System.Drawing.Color.Black
        Me.tit22.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit22.ForeColor = System.Drawing.Color.White
        Me.tit22.Location = New System.Drawing.Point(18, 514)
        Me.tit22.Name = "tit22"
        Me.tit22.Size = New System.Drawing.Size(135, 26)
        Me.tit22.TabIndex = 60
        Me.tit22.Text = "PEDIR REPUESTOS"
        Me.tit22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn21
        '
        Me.btn21.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn21.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn21.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn21.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn21.Appearance.Options.UseBackColor = True
        Me.btn21.Appearance.Options.UseBorderColor = True
        Me.btn21.Appearance.Options.UseFont = True
        Me.btn21.Appearance.Options.UseForeColor = True
        Me.btn21.Appearance.Options.UseImage = True
        Me.btn21.Appearance.Options.UseTextOptions = True
        Me.btn21.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn21.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn21.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn21.Image = CType(resources.GetObject("btn21.Image"), System.Drawing.Image)
        Me.btn21.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn21.Location = New System.Drawing.Point(864, 287)
        Me.btn21.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn21.Name = "btn21"
        Me.btn21.Size = New System.Drawing.Size(135, 99)
        Me.btn21.TabIndex = 59
        Me.btn21.Tag = "21"
        Me.btn21.Text = "000"
        '
        'tit21
        '
        Me.tit21.BackColor = System.Drawing.Color.Black
        Me.tit21.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit21.ForeColor = System.Drawing.Color.White
        Me.tit21.Location = New System.Drawing.Point(864, 386)
        Me.tit21.Name = "tit21"
        Me.tit21.Size = New System.Drawing.Size(135, 26)
        Me.tit21.TabIndex = 58
        Me.tit21.Text = "PEDIR REPUESTOS"
        Me.tit21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn20
        '
        Me.btn20.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn20.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn20.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn20.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn20.Appearance.Options.UseBackColor = True
        Me.btn20.Appearance.Options.UseBorderColor = True
        Me.btn20.Appearance.Options.UseFont = True
        Me.btn20.Appearance.Options.UseForeColor = True
        Me.btn20.Appearance.Options.UseImage = True
        Me.btn20.Appearance.Options.UseTextOptions = True
        Me.btn20.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn20.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn20.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn20.Image = CType(resources.GetObject("btn20.Image"), System.Drawing.Image)
        Me.btn20.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn20.Location = New System.Drawing.Point(723, 287)
        Me.btn20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn20.Name = "btn20"
        Me.btn20.Size = New System.Drawing.Size(135, 99)
        Me.btn20.TabIndex = 57
        Me.btn20.Tag = "20"
        Me.btn20.Text = "000"
        '
        'tit20
        '
        Me.tit20.BackColor = System.Drawing.Color.Black
        Me.tit20.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit20.ForeColor = System.Drawing.Color.White
        Me.tit20.Location = New System.Drawing.Point(723, 386)
        Me.tit20.Name = "tit20"
        Me.tit20.Size = New System.Drawing.Size(135, 26)
        Me.tit20.TabIndex = 56
        Me.tit20.Text = "PEDIR REPUESTOS"
        Me.tit20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn19
        '
        Me.btn19.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn19.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn19.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn19.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn19.Appearance.Options.UseBackColor = True
        Me.btn19.Appearance.Options.UseBorderColor = True
        Me.btn19.Appearance.Options.UseFont = True
        Me.btn19.Appearance.Options.UseForeColor = True
        Me.btn19.Appearance.Options.UseImage = True
        Me.btn19.Appearance.Options.UseTextOptions = True
        Me.btn19.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn19.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn19.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn19.Image = CType(resources.GetObject("btn19.Image"), System.Drawing.Image)
        Me.btn19.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn19.Location = New System.Drawing.Point(582, 287)
        Me.btn19.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn19.Name = "btn19"
        Me.btn19.Size = New System.Drawing.Size(135, 99)
        Me.btn19.TabIndex = 55
        Me.btn19.Tag = "19"
        Me.btn19.Text = "000"
        '
        'tit19
        '
        Me.tit19.BackColor = System.Drawing.Color.Black
        Me.tit19.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit19.ForeColor = System.Drawing.Color.White
        Me.tit19.Location = New System.Drawing.Point(582, 386)
        Me.tit19.Name = "tit19"
        Me.tit19.Size = New System.Drawing.Size(135, 26)
        Me.tit19.TabIndex = 54
        Me.tit19.Text = "PEDIR REPUESTOS"
        Me.tit19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn18
        '
        Me.btn18.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn18.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn18.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn18.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn18.Appearance.Options.UseBackColor = True
        Me.btn18.Appearance.Options.UseBorderColor = True
        Me.btn18.Appearance.Options.UseFont = True
        Me.btn18.Appearance.Options.UseForeColor = True
        Me.btn18.Appearance.Options.UseImage = True
        Me.btn18.Appearance.Options.UseTextOptions = True
        Me.btn18.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn18.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn18.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn18.Image = CType(resources.GetObject("btn18.Image"), System.Drawing.Image)
        Me.btn18.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn18.Location = New System.Drawing.Point(441, 287)
        Me.btn18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn18.Name = "btn18"
        Me.btn18.Size = New System.Drawing.Size(135, 99)
        Me.btn18.TabIndex = 53
        Me.btn18.Tag = "18"
        Me.btn18.Text = "000"
        '
        'tit18
        '
        Me.tit18.BackColor = System.Drawing.Color.Black
        Me.tit18.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit18.ForeColor = System.Drawing.Color.White
        Me.tit18.Location = New System.Drawing.Point(441, 386)
        Me.tit18.Name = "tit18"
        Me.tit18.Size = New System.Drawing.Size(135, 26)
        Me.tit18.TabIndex = 52
        Me.tit18.Text = "PEDIR REPUESTOS"
        Me.tit18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn17
        '
        Me.btn17.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn17.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn17.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn17.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn17.Appearance.Options.UseBackColor = True
        Me.btn17.Appearance.Options.UseBorderColor = True
        Me.btn17.Appearance.Options.UseFont = True
        Me.btn17.Appearance.Options.UseForeColor = True
        Me.btn17.Appearance.Options.UseImage = True
        Me.btn17.Appearance.Options.UseTextOptions = True
        Me.btn17.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn17.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn17.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn17.Image = CType(resources.GetObject("btn17.Image"), System.Drawing.Image)
        Me.btn17.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn17.Location = New System.Drawing.Point(300, 287)
        Me.btn17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn17.Name = "btn17"
        Me.btn17.Size = New System.Drawing.Size(135, 99)
        Me.btn17.TabIndex = 51
        Me.btn17.Tag = "17"
        Me.btn17.Text = "000"
        '
        'tit17
        '
        Me.tit17.BackColor = System.Drawing.Color.Black
        Me.tit17.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit17.ForeColor = System.Drawing.Color.White
        Me.tit17.Location = New System.Drawing.Point(300, 386)
        Me.tit17.Name = "tit17"
        Me.tit17.Size = New System.Drawing.Size(135, 26)
        Me.tit17.TabIndex = 50
        Me.tit17.Text = "PEDIR REPUESTOS"
        Me.tit17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn16
        '
        Me.btn16.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn16.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn16.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn16.Appearance.Options.UseBackColor = True
        Me.btn16.Appearance.Options.UseBorderColor = True
        Me.btn16.Appearance.Options.UseFont = True
        Me.btn16.Appearance.Options.UseForeColor = True
        Me.btn16.Appearance.Options.UseImage = True
        Me.btn16.Appearance.Options.UseTextOptions = True
        Me.btn16.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn16.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn16.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn16.Image = CType(resources.GetObject("btn16.Image"), System.Drawing.Image)
        Me.btn16.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn16.Location = New System.Drawing.Point(159, 287)
        Me.btn16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn16.Name = "btn16"
        Me.btn16.Size = New System.Drawing.Size(135, 99)
        Me.btn16.TabIndex = 49
        Me.btn16.Tag = "16"
        Me.btn16.Text = "000"
        '
        'tit16
        '
        Me.tit16.BackColor = System.Drawing.Color.Black
        Me.tit16.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit16.ForeColor = System.Drawing.Color.White
        Me.tit16.Location = New System.Drawing.Point(159, 386)
        Me.tit16.Name = "tit16"
        Me.tit16.Size = New System.Drawing.Size(135, 26)
        Me.tit16.TabIndex = 48
        Me.tit16.Text = "PEDIR REPUESTOS"
        Me.tit16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn15
        '
        Me.btn15.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn15.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btn15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn15.Appearance.ForeColor = System.Drawing.Color.White
        Me.btn15.Appearance.Options.UseBackColor = True
        Me.btn15.Appearance.Options.UseBorderColor = True
        Me.btn15.Appearance.Options.UseFont = True
        Me.btn15.Appearance.Options.UseForeColor = True
        Me.btn15.Appearance.Options.UseImage = True
        Me.btn15.Appearance.Options.UseTextOptions = True
        Me.btn15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btn15.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btn15.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btn15.Image = CType(resources.GetObject("btn15.Image"), System.Drawing.Image)
        Me.btn15.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btn15.Location = New System.Drawing.Point(18, 287)
        Me.btn15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn15.Name = "btn15"
        Me.btn15.Size = New System.Drawing.Size(135, 99)
        Me.btn15.TabIndex = 47
        Me.btn15.Tag = "15"
        Me.btn15.Text = "000"
        '
        'tit15
        '
        Me.tit15.BackColor = System.Drawing.Color.Black
        Me.tit15.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit15.ForeColor = System.Drawing.Color.White
        Me.tit15.Location = New System.Drawing.Point(18, 386)
        Me.tit15.Name = "tit15"
        Me.tit15.Size = New System.Drawing.Size(135, 26)
        Me.tit15.TabIndex = 46
        Me.tit15.Text = "PEDIR REPUESTOS"
        Me.tit15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelOT
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1029, 631)
        Me.Controls.Add(Me.btn28)
        Me.Controls.Add(Me.tit28)
        Me.Controls.Add(Me.btn27)
        Me.Controls.Add(Me.tit27)
        Me.Controls.Add(Me.btn26)
        Me.Controls.Add(Me.tit26)
        Me.Controls.Add(Me.btn25)
        Me.Controls.Add(Me.tit25)
        Me.Controls.Add(Me.btn24)
        Me.Controls.Add(Me.tit24)
        Me.Controls.Add(Me.btn23)
        Me.Controls.Add(Me.tit23)
        Me.Controls.Add(Me.btn22)
        Me.Controls.Add(Me.tit22)
        Me.Controls.Add(Me.btn21)
        Me.Controls.Add(Me.tit21)
        Me.Controls.Add(Me.btn20)
        Me.Controls.Add(Me.tit20)
        Me.Controls.Add(Me.btn19)
        Me.Controls.Add(Me.tit19)
        Me.Controls.Add(Me.btn18)
        Me.Controls.Add(Me.tit18)
        Me.Controls.Add(Me.btn17)
        Me.Controls.Add(Me.tit17)
        Me.Controls.Add(Me.btn16)
        Me.Controls.Add(Me.tit16)
        Me.Controls.Add(Me.btn15)
        Me.Controls.Add(Me.tit15)
        Me.Controls.Add(Me.btn14)
        Me.Controls.Add(Me.tit14)
        Me.Controls.Add(Me.btn13)
        Me.Controls.Add(Me.tit13)
        Me.Controls.Add(Me.btn12)
        Me.Controls.Add(Me.tit12)
        Me.Controls.Add(Me.btn11)
        Me.Controls.Add(Me.tit11)
        Me.Controls.Add(Me.btn10)
        Me.Controls.Add(Me.tit10)
        Me.Controls.Add(Me.btn09)
        Me.Controls.Add(Me.tit09)
        Me.Controls.Add(Me.btn08)
        Me.Controls.Add(Me.tit08)
        Me.Controls.Add(Me.btn07)
        Me.Controls.Add(Me.tit07)
        Me.Controls.Add(Me.btn06)
        Me.Controls.Add(Me.tit06)
        Me.Controls.Add(Me.btn05)
        Me.Controls.Add(Me.tit05)
        Me.Controls.Add(Me.btn04)
        Me.Controls.Add(Me.tit04)
        Me.Controls.Add(Me.btn03)
        Me.Controls.Add(Me.tit03)
        Me.Controls.Add(Me.btn02)
        Me.Controls.Add(Me.tit02)
        Me.Controls.Add(Me.btn01)
        Me.Controls.Add(Me.tit01)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "PanelOT"
        Me.Text = "PanelOT"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
