Partial Class EsquemaAuto
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentSolapaReparar()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem18 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip19 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem19 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip20 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem20 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem20 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip21 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem21 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem21 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip22 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem22 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem22 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip23 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem23 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem23 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip24 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem24 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem24 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip25 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem25 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem25 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip26 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem26 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem26 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip27 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem27 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem27 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip28 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem28 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem28 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip29 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem29 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem29 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip30 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem30 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem30 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip31 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem31 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem31 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip32 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem32 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem32 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip33 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem33 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem33 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip34 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem34 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem34 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Me.XtraTabPage2.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(947, 586)
        Me.XtraTabPage2.Text = "Reparar"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.RPC)
        Me.GroupControl1.Controls.Add(Me.RREJS)
        Me.GroupControl1.Controls.Add(Me.RFRENTE)
        Me.GroupControl1.Controls.Add(Me.RGDD)
        Me.GroupControl1.Controls.Add(Me.RGDI)
        Me.GroupControl1.Controls.Add(Me.REI)
        Me.GroupControl1.Controls.Add(Me.RED)
        Me.GroupControl1.Controls.Add(Me.RCEDI)
        Me.GroupControl1.Controls.Add(Me.RCEDD)
        Me.GroupControl1.Controls.Add(Me.RMGDI)
        Me.GroupControl1.Controls.Add(Me.RMGDD)
        Me.GroupControl1.Controls.Add(Me.RGFTI)
        Me.GroupControl1.Controls.Add(Me.RGFTD)
        Me.GroupControl1.Controls.Add(Me.RGFDD)
        Me.GroupControl1.Controls.Add(Me.RGFDI)
        Me.GroupControl1.Controls.Add(Me.RLLDI)
        Me.GroupControl1.Controls.Add(Me.RLLTI)
        Me.GroupControl1.Controls.Add(Me.RLLDD)
        Me.GroupControl1.Controls.Add(Me.RZI)
        Me.GroupControl1.Controls.Add(Me.RVPTD)
        Me.GroupControl1.Controls.Add(Me.RVPDD)
        Me.GroupControl1.Controls.Add(Me.RVPTI)
        Me.GroupControl1.Controls.Add(Me.RMPTD)
        Me.GroupControl1.Controls.Add(Me.RMPDD)
        Me.GroupControl1.Controls.Add(Me.RMPTI)
        Me.GroupControl1.Controls.Add(Me.RPTI)
        Me.GroupControl1.Controls.Add(Me.RPTD)
        Me.GroupControl1.Controls.Add(Me.RPDD)
        Me.GroupControl1.Controls.Add(Me.RPDI)
        Me.GroupControl1.Controls.Add(Me.RMPDI)
        Me.GroupControl1.Controls.Add(Me.RVPDI)
        Me.GroupControl1.Controls.Add(Me.RLAI)
        Me.GroupControl1.Controls.Add(Me.RLAD)
        Me.GroupControl1.Controls.Add(Me.RZD)
        Me.GroupControl1.Controls.Add(Me.RNEDD)
        Me.GroupControl1.Controls.Add(Me.RNEDI)
        Me.GroupControl1.Controls.Add(Me.RNETI)
        Me.GroupControl1.Controls.Add(Me.RNETD)
        Me.GroupControl1.Controls.Add(Me.RTRTD)
        Me.GroupControl1.Controls.Add(Me.RTRTI)
        Me.GroupControl1.Controls.Add(Me.RTRDI)
        Me.GroupControl1.Controls.Add(Me.RTRDD)
        Me.GroupControl1.Controls.Add(Me.RLLTD)
        Me.GroupControl1.Controls.Add(Me.RPTTD)
        Me.GroupControl1.Controls.Add(Me.RPTTI)
        Me.GroupControl1.Controls.Add(Me.RGTD)
        Me.GroupControl1.Controls.Add(Me.RGTI)
        Me.GroupControl1.Controls.Add(Me.RFTI)
        Me.GroupControl1.Controls.Add(Me.RGLD)
        Me.GroupControl1.Controls.Add(Me.RGLI)
        Me.GroupControl1.Controls.Add(Me.ROI)
        Me.GroupControl1.Controls.Add(Me.RRFAI)
        Me.GroupControl1.Controls.Add(Me.RFAI)
        Me.GroupControl1.Controls.Add(Me.RRFAD)
        Me.GroupControl1.Controls.Add(Me.RFAD)
        Me.GroupControl1.Controls.Add(Me.ROD)
        Me.GroupControl1.Controls.Add(Me.RFTD)
        Me.GroupControl1.Controls.Add(Me.RPOTD)
        Me.GroupControl1.Controls.Add(Me.RPOTI)
        Me.GroupControl1.Controls.Add(Me.RREJI)
        Me.GroupControl1.Controls.Add(Me.RPAD)
        Me.GroupControl1.Controls.Add(Me.RCAPO)
        Me.GroupControl1.Controls.Add(Me.RPAR)
        Me.GroupControl1.Controls.Add(Me.RTECH)
        Me.GroupControl1.Controls.Add(Me.RLUN)
        Me.GroupControl1.Controls.Add(Me.RTB)
        Me.GroupControl1.Controls.Add(Me.RPT)
        Me.GroupControl1.Controls.Add(Me.RCPT)
        Me.GroupControl1.Controls.Add(Me.RPAT)
        Me.GroupControl1.Controls.Add(Me.RMGTI)
        Me.GroupControl1.Controls.Add(Me.RMGTD)
        Me.GroupControl1.Controls.Add(Me.PictureEdit2)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(945, 582)
        Me.GroupControl1.TabIndex = 35
        Me.GroupControl1.Text = "Croquis despiece de REPARACION"
        '
        'RPC
        '
        Me.RPC.Location = New System.Drawing.Point(733, 252)
        Me.RPC.Name = "RPC"
        Me.RPC.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RPC.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RPC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RPC.Properties.Appearance.Options.UseBackColor = True
        Me.RPC.Properties.Appearance.Options.UseFont = True
        Me.RPC.Properties.Appearance.Options.UseForeColor = True
        Me.RPC.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RPC.Properties.Caption = "PC"
        Me.RPC.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem11.Text = "AutoParte"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "PANEL DE COLA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.RPC.SuperTip = SuperToolTip11
        Me.RPC.TabIndex = 92
        '
        'RREJS
        '
        Me.RREJS.Location = New System.Drawing.Point(83, 269)
        Me.RREJS.Name = "RREJS"
        Me.RREJS.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RREJS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RREJS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RREJS.Properties.Appearance.Options.UseBackColor = True
        Me.RREJS.Properties.Appearance.Options.UseFont = True
        Me.RREJS.Properties.Appearance.Options.UseForeColor = True
        Me.RREJS.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RREJS.Properties.Caption = "REJS"
        Me.RREJS.Size = New System.Drawing.Size(64, 21)
        ToolTipTitleItem12.Text = "AutoParte"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "REJILLA SUPERIOR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.RREJS.SuperTip = SuperToolTip12
        Me.RREJS.TabIndex = 91
        '
        'RFRENTE
        '
        Me.RFRENTE.Location = New System.Drawing.Point(151, 292)
        Me.RFRENTE.Name = "RFRENTE"
        Me.RFRENTE.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RFRENTE.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RFRENTE.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RFRENTE.Properties.Appearance.Options.UseBackColor = True
        Me.RFRENTE.Properties.Appearance.Options.UseFont = True
        Me.RFRENTE.Properties.Appearance.Options.UseForeColor = True
        Me.RFRENTE.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RFRENTE.Properties.Caption = "FRENTE"
        Me.RFRENTE.Size = New System.Drawing.Size(75, 21)
        ToolTipTitleItem13.Text = "AutoParte"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "FRENTE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.RFRENTE.SuperTip = SuperToolTip13
        Me.RFRENTE.TabIndex = 90
        '
        'RGDD
        '
        Me.RGDD.Location = New System.Drawing.Point(232, 167)
        Me.RGDD.Name = "RGDD"
        Me.RGDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RGDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RGDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RGDD.Properties.Appearance.Options.UseBackColor = True
        Me.RGDD.Properties.Appearance.Options.UseFont = True
        Me.RGDD.Properties.Appearance.Options.UseForeColor = True
        Me.RGDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RGDD.Properties.Caption = "GDD"
        Me.RGDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem14.Text = "AutoParte"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "GUARDABARRO DELANTERO DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.RGDD.SuperTip = SuperToolTip14
        Me.RGDD.TabIndex = 89
        '
        'RGDI
        '
        Me.RGDI.Location = New System.Drawing.Point(232, 409)
        Me.RGDI.Name = "RGDI"
        Me.RGDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RGDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RGDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RGDI.Properties.Appearance.Options.UseBackColor = True
        Me.RGDI.Properties.Appearance.Options.UseFont = True
        Me.RGDI.Properties.Appearance.Options.UseForeColor = True
        Me.RGDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RGDI.Properties.Caption = "GDI"
        Me.RGDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem15.Text = "AutoPartes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "GUARDABARRO DELANTERO IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.RGDI.SuperTip = SuperToolTip15
        Me.RGDI.TabIndex = 89
        '
        'REI
        '
        Me.REI.Location = New System.Drawing.Point(377, 556)
        Me.REI.Name = "REI"
        Me.REI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.REI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.REI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.REI.Properties.Appearance.Options.UseBackColor = True
        Me.REI.Properties.Appearance.Options.UseFont = True
        Me.REI.Properties.Appearance.Options.UseForeColor = True
        Me.REI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.REI.Properties.Caption = "EI"
        Me.REI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem16.Text = "AutoParte"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "ESPEJO IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.REI.SuperTip = SuperToolTip16
        Me.REI.TabIndex = 37
        '
        'RED
        '
        Me.RED.Location = New System.Drawing.Point(377, 25)
        Me.RED.Name = "RED"
        Me.RED.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RED.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RED.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RED.Properties.Appearance.Options.UseBackColor = True
        Me.RED.Properties.Appearance.Options.UseFont = True
        Me.RED.Properties.Appearance.Options.UseForeColor = True
        Me.RED.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RED.Properties.Caption = "ED"
        Me.RED.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem17.Text = "AutoParte"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "ESPEJO DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.RED.SuperTip = SuperToolTip17
        Me.RED.TabIndex = 37
        '
        'RCEDI
        '
        Me.RCEDI.Location = New System.Drawing.Point(405, 529)
        Me.RCEDI.Name = "RCEDI"
        Me.RCEDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RCEDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RCEDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RCEDI.Properties.Appearance.Options.UseBackColor = True
        Me.RCEDI.Properties.Appearance.Options.UseFont = True
        Me.RCEDI.Properties.Appearance.Options.UseForeColor = True
        Me.RCEDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RCEDI.Properties.Caption = "CEDI"
        Me.RCEDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem18.Text = "AutoParte"
        ToolTipItem18.LeftIndent = 6
        ToolTipItem18.Text = "CARCAZA ESPEJO DEL. IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip18.Items.Add(ToolTipTitleItem18)
        SuperToolTip18.Items.Add(ToolTipItem18)
        Me.RCEDI.SuperTip = SuperToolTip18
        Me.RCEDI.TabIndex = 37
        '
        'RCEDD
        '
        Me.RCEDD.Location = New System.Drawing.Point(405, 63)
        Me.RCEDD.Name = "RCEDD"
        Me.RCEDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RCEDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RCEDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RCEDD.Properties.Appearance.Options.UseBackColor = True
        Me.RCEDD.Properties.Appearance.Options.UseFont = True
        Me.RCEDD.Properties.Appearance.Options.UseForeColor = True
        Me.RCEDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RCEDD.Properties.Caption = "CEDD"
        Me.RCEDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem19.Text = "AutoParte"
        ToolTipItem19.LeftIndent = 6
        ToolTipItem19.Text = "CARCAZA ESPEJO DEL. DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip19.Items.Add(ToolTipTitleItem19)
        SuperToolTip19.Items.Add(ToolTipItem19)
        Me.RCEDD.SuperTip = SuperToolTip19
        Me.RCEDD.TabIndex = 37
        '
        'RMGDI
        '
        Me.RMGDI.Location = New System.Drawing.Point(242, 538)
        Me.RMGDI.Name = "RMGDI"
        Me.RMGDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RMGDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RMGDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RMGDI.Properties.Appearance.Options.UseBackColor = True
        Me.RMGDI.Properties.Appearance.Options.UseFont = True
        Me.RMGDI.Properties.Appearance.Options.UseForeColor = True
        Me.RMGDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RMGDI.Properties.Caption = "MGDI"
        Me.RMGDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem20.Text = "AutoParte"
        ToolTipItem20.LeftIndent = 6
        ToolTipItem20.Text = "MOLDURA GUARDABARRO DEL. IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip20.Items.Add(ToolTipTitleItem20)
        SuperToolTip20.Items.Add(ToolTipItem20)
        Me.RMGDI.SuperTip = SuperToolTip20
        Me.RMGDI.TabIndex = 37
        '
        'RMGDD
        '
        Me.RMGDD.Location = New System.Drawing.Point(242, 36)
        Me.RMGDD.Name = "RMGDD"
        Me.RMGDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RMGDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RMGDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RMGDD.Properties.Appearance.Options.UseBackColor = True
        Me.RMGDD.Properties.Appearance.Options.UseFont = True
        Me.RMGDD.Properties.Appearance.Options.UseForeColor = True
        Me.RMGDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RMGDD.Properties.Caption = "MGDD"
        Me.RMGDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem21.Text = "Autoparte"
        ToolTipItem21.LeftIndent = 6
        ToolTipItem21.Text = "MOLDURA GUARDAFANGO DELANTERA DERECHA"
        SuperToolTip21.Items.Add(ToolTipTitleItem21)
        SuperToolTip21.Items.Add(ToolTipItem21)
        Me.RMGDD.SuperTip = SuperToolTip21
        Me.RMGDD.TabIndex = 37
        '
        'RGFTI
        '
        Me.RGFTI.Location = New System.Drawing.Point(680, 423)
        Me.RGFTI.Name = "RGFTI"
        Me.RGFTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RGFTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RGFTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RGFTI.Properties.Appearance.Options.UseBackColor = True
        Me.RGFTI.Properties.Appearance.Options.UseFont = True
        Me.RGFTI.Properties.Appearance.Options.UseForeColor = True
        Me.RGFTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RGFTI.Properties.Caption = "GFTI"
        Me.RGFTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem22.Text = "AutoParte"
        ToolTipItem22.LeftIndent = 6
        ToolTipItem22.Text = "GUARDA FANGO TRASERO IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip22.Items.Add(ToolTipTitleItem22)
        SuperToolTip22.Items.Add(ToolTipItem22)
        Me.RGFTI.SuperTip = SuperToolTip22
        Me.RGFTI.TabIndex = 37
        '
        'RGFTD
        '
        Me.RGFTD.Location = New System.Drawing.Point(682, 171)
        Me.RGFTD.Name = "RGFTD"
        Me.RGFTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RGFTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RGFTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RGFTD.Properties.Appearance.Options.UseBackColor = True
        Me.RGFTD.Properties.Appearance.Options.UseFont = True
        Me.RGFTD.Properties.Appearance.Options.UseForeColor = True
        Me.RGFTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RGFTD.Properties.Caption = "GFTD"
        Me.RGFTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem23.Text = "AutoParte"
        ToolTipItem23.LeftIndent = 6
        ToolTipItem23.Text = "GUARDA FANGO TRASERO DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip23.Items.Add(ToolTipTitleItem23)
        SuperToolTip23.Items.Add(ToolTipItem23)
        Me.RGFTD.SuperTip = SuperToolTip23
        Me.RGFTD.TabIndex = 37
        '
        'RGFDD
        '
        Me.RGFDD.Location = New System.Drawing.Point(184, 111)
        Me.RGFDD.Name = "RGFDD"
        Me.RGFDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RGFDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RGFDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RGFDD.Properties.Appearance.Options.UseBackColor = True
        Me.RGFDD.Properties.Appearance.Options.UseFont = True
        Me.RGFDD.Properties.Appearance.Options.UseForeColor = True
        Me.RGFDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RGFDD.Properties.Caption = "GFDD"
        Me.RGFDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem24.Text = "AutoParte"
        ToolTipItem24.LeftIndent = 6
        ToolTipItem24.Text = "GUARDA FANGO DELANTERO DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip24.Items.Add(ToolTipTitleItem24)
        SuperToolTip24.Items.Add(ToolTipItem24)
        Me.RGFDD.SuperTip = SuperToolTip24
        Me.RGFDD.TabIndex = 37
        '
        'RGFDI
        '
        Me.RGFDI.Location = New System.Drawing.Point(184, 469)
        Me.RGFDI.Name = "RGFDI"
        Me.RGFDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RGFDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RGFDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RGFDI.Properties.Appearance.Options.UseBackColor = True
        Me.RGFDI.Properties.Appearance.Options.UseFont = True
        Me.RGFDI.Properties.Appearance.Options.UseForeColor = True
        Me.RGFDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RGFDI.Properties.Caption = "GFDI"
        Me.RGFDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem25.Text = "AutoParte"
        ToolTipItem25.LeftIndent = 6
        ToolTipItem25.Text = "GUARDA FANGO DELANTERO IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip25.Items.Add(ToolTipTitleItem25)
        SuperToolTip25.Items.Add(ToolTipItem25)
        Me.RGFDI.SuperTip = SuperToolTip25
        Me.RGFDI.TabIndex = 37
        '
        'RLLDI
        '
        Me.RLLDI.Location = New System.Drawing.Point(287, 436)
        Me.RLLDI.Name = "RLLDI"
        Me.RLLDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RLLDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RLLDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RLLDI.Properties.Appearance.Options.UseBackColor = True
        Me.RLLDI.Properties.Appearance.Options.UseFont = True
        Me.RLLDI.Properties.Appearance.Options.UseForeColor = True
        Me.RLLDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RLLDI.Properties.Caption = "LLDI"
        Me.RLLDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem26.Text = "AutoParte"
        ToolTipItem26.LeftIndent = 6
        ToolTipItem26.Text = "LLANTA DELANTERA IZQUIERDA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip26.Items.Add(ToolTipTitleItem26)
        SuperToolTip26.Items.Add(ToolTipItem26)
        Me.RLLDI.SuperTip = SuperToolTip26
        Me.RLLDI.TabIndex = 37
        '
        'RLLTI
        '
        Me.RLLTI.Location = New System.Drawing.Point(612, 427)
        Me.RLLTI.Name = "RLLTI"
        Me.RLLTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RLLTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RLLTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RLLTI.Properties.Appearance.Options.UseBackColor = True
        Me.RLLTI.Properties.Appearance.Options.UseFont = True
        Me.RLLTI.Properties.Appearance.Options.UseForeColor = True
        Me.RLLTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RLLTI.Properties.Caption = "LLTI"
        Me.RLLTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem27.Text = "AutoParte"
        ToolTipItem27.LeftIndent = 6
        ToolTipItem27.Text = "LLANTA TRASERA IZQUIERDA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip27.Items.Add(ToolTipTitleItem27)
        SuperToolTip27.Items.Add(ToolTipItem27)
        Me.RLLTI.SuperTip = SuperToolTip27
        Me.RLLTI.TabIndex = 37
        '
        'RLLDD
        '
        Me.RLLDD.Location = New System.Drawing.Point(287, 130)
        Me.RLLDD.Name = "RLLDD"
        Me.RLLDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RLLDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RLLDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RLLDD.Properties.Appearance.Options.UseBackColor = True
        Me.RLLDD.Properties.Appearance.Options.UseFont = True
        Me.RLLDD.Properties.Appearance.Options.UseForeColor = True
        Me.RLLDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RLLDD.Properties.Caption = "LLDD"
        Me.RLLDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem28.Text = "AutoParte"
        ToolTipItem28.LeftIndent = 6
        ToolTipItem28.Text = "LLANTA DELANTERA DERECHA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip28.Items.Add(ToolTipTitleItem28)
        SuperToolTip28.Items.Add(ToolTipItem28)
        Me.RLLDD.SuperTip = SuperToolTip28
        Me.RLLDD.TabIndex = 37
        '
        'RZI
        '
        Me.RZI.Location = New System.Drawing.Point(459, 509)
        Me.RZI.Name = "RZI"
        Me.RZI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RZI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RZI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RZI.Properties.Appearance.Options.UseBackColor = True
        Me.RZI.Properties.Appearance.Options.UseFont = True
        Me.RZI.Properties.Appearance.Options.UseForeColor = True
        Me.RZI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RZI.Properties.Caption = "ZI"
        Me.RZI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem29.Text = "AutoParte"
        ToolTipItem29.LeftIndent = 6
        ToolTipItem29.Text = "ZOCALO IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip29.Items.Add(ToolTipTitleItem29)
        SuperToolTip29.Items.Add(ToolTipItem29)
        Me.RZI.SuperTip = SuperToolTip29
        Me.RZI.TabIndex = 37
        '
        'RVPTD
        '
        Me.RVPTD.Location = New System.Drawing.Point(502, 167)
        Me.RVPTD.Name = "RVPTD"
        Me.RVPTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RVPTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RVPTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RVPTD.Properties.Appearance.Options.UseBackColor = True
        Me.RVPTD.Properties.Appearance.Options.UseFont = True
        Me.RVPTD.Properties.Appearance.Options.UseForeColor = True
        Me.RVPTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RVPTD.Properties.Caption = "VPTD"
        Me.RVPTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem30.Text = "AutoParte"
        ToolTipItem30.LeftIndent = 6
        ToolTipItem30.Text = "VIDRIO PUERTA DELANTERA DERECHA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip30.Items.Add(ToolTipTitleItem30)
        SuperToolTip30.Items.Add(ToolTipItem30)
        Me.RVPTD.SuperTip = SuperToolTip30
        Me.RVPTD.TabIndex = 37
        '
        'RVPDD
        '
        Me.RVPDD.Location = New System.Drawing.Point(414, 167)
        Me.RVPDD.Name = "RVPDD"
        Me.RVPDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RVPDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RVPDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RVPDD.Properties.Appearance.Options.UseBackColor = True
        Me.RVPDD.Properties.Appearance.Options.UseFont = True
        Me.RVPDD.Properties.Appearance.Options.UseForeColor = True
        Me.RVPDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RVPDD.Properties.Caption = "VPDD"
        Me.RVPDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem31.Text = "AutoParte"
        ToolTipItem31.LeftIndent = 6
        ToolTipItem31.Text = "VIDRIO PUERTA DELANTERA DERECHA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip31.Items.Add(ToolTipTitleItem31)
        SuperToolTip31.Items.Add(ToolTipItem31)
        Me.RVPDD.SuperTip = SuperToolTip31
        Me.RVPDD.TabIndex = 37
        '
        'RVPTI
        '
        Me.RVPTI.Location = New System.Drawing.Point(502, 409)
        Me.RVPTI.Name = "RVPTI"
        Me.RVPTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RVPTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RVPTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RVPTI.Properties.Appearance.Options.UseBackColor = True
        Me.RVPTI.Properties.Appearance.Options.UseFont = True
        Me.RVPTI.Properties.Appearance.Options.UseForeColor = True
        Me.RVPTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RVPTI.Properties.Caption = "VPTI"
        Me.RVPTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem32.Text = "AutoParte"
        ToolTipItem32.LeftIndent = 6
        ToolTipItem32.Text = "VIDRIO PUERTA DELANTERA IZQUIERDA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip32.Items.Add(ToolTipTitleItem32)
        SuperToolTip32.Items.Add(ToolTipItem32)
        Me.RVPTI.SuperTip = SuperToolTip32
        Me.RVPTI.TabIndex = 37
        '
        'RMPTD
        '
        Me.RMPTD.Location = New System.Drawing.Point(502, 107)
        Me.RMPTD.Name = "RMPTD"
        Me.RMPTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RMPTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RMPTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RMPTD.Properties.Appearance.Options.UseBackColor = True
        Me.RMPTD.Properties.Appearance.Options.UseFont = True
        Me.RMPTD.Properties.Appearance.Options.UseForeColor = True
        Me.RMPTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RMPTD.Properties.Caption = "MPTD"
        Me.RMPTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem33.Text = "AutoParte"
        ToolTipItem33.LeftIndent = 6
        ToolTipItem33.Text = "MOLDURA PUERTA TRASERA DERECHA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip33.Items.Add(ToolTipTitleItem33)
        SuperToolTip33.Items.Add(ToolTipItem33)
        Me.RMPTD.SuperTip = SuperToolTip33
        Me.RMPTD.TabIndex = 37
        '
        'RMPDD
        '
        Me.RMPDD.Location = New System.Drawing.Point(405, 103)
        Me.RMPDD.Name = "RMPDD"
        Me.RMPDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RMPDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RMPDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RMPDD.Properties.Appearance.Options.UseBackColor = True
        Me.RMPDD.Properties.Appearance.Options.UseFont = True
        Me.RMPDD.Properties.Appearance.Options.UseForeColor = True
        Me.RMPDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RMPDD.Properties.Caption = "MPDD"
        Me.RMPDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem34.Text = "AutoParte"
        ToolTipItem34.LeftIndent = 6
        ToolTipItem34.Text = "MOLDURA PUERTA DEL. DERECHA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip34.Items.Add(ToolTipTitleItem34)
        SuperToolTip34.Items.Add(ToolTipItem34)
        Me.RMPDD.SuperTip = SuperToolTip34
        Me.RMPDD.TabIndex = 37
        '
        'RMPTI
        '
        Me.RMPTI.Location = New System.Drawing.Point(502, 482)
        Me.RMPTI.Name = "RMPTI"
        Me.RMPTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RMPTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RMPTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RMPTI.Properties.Appearance.Options.UseBackColor = True
        Me.RMPTI.Properties.Appearance.Options.UseFont = True
        Me.RMPTI.Properties.Appearance.Options.UseForeColor = True
        Me.RMPTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RMPTI.Properties.Caption = "MPTI"
        Me.RMPTI.Size = New System.Drawing.Size(62, 21)
    End Sub

End Class
