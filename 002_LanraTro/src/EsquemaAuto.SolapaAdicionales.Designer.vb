Partial Class EsquemaAuto
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentSolapaAdicionales()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EsquemaAuto))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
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
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        '
        'RFAD
        '
        Me.RFAD.Name = "RFAD"
        Me.RFAD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RFAD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RFAD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RFAD.Properties.Appearance.Options.UseBackColor = True
        Me.RFAD.Properties.Appearance.Options.UseFont = True
        Me.RFAD.Properties.Appearance.Options.UseForeColor = True
        Me.RFAD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RFAD.Properties.Caption = "FAD"
        Me.RFAD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem1.Text = "AutoParte"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "FARO AUXILIAR DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.RFAD.SuperTip = SuperToolTip1
        Me.RFAD.TabIndex = 37
        '
        'ROD
        '
        Me.ROD.Location = New System.Drawing.Point(164, 194)
        Me.ROD.Name = "ROD"
        Me.ROD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.ROD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ROD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.ROD.Properties.Appearance.Options.UseBackColor = True
        Me.ROD.Properties.Appearance.Options.UseFont = True
        Me.ROD.Properties.Appearance.Options.UseForeColor = True
        Me.ROD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.ROD.Properties.Caption = "OD"
        Me.ROD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem2.Text = "AutoParte" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "OPTICA DERECHA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.ROD.SuperTip = SuperToolTip2
        Me.ROD.TabIndex = 37
        '
        'RFTD
        '
        Me.RFTD.Location = New System.Drawing.Point(733, 194)
        Me.RFTD.Name = "RFTD"
        Me.RFTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RFTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RFTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RFTD.Properties.Appearance.Options.UseBackColor = True
        Me.RFTD.Properties.Appearance.Options.UseFont = True
        Me.RFTD.Properties.Appearance.Options.UseForeColor = True
        Me.RFTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RFTD.Properties.Caption = "FTD"
        Me.RFTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem3.Text = "AutoParte"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "FARO TRASERO DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.RFTD.SuperTip = SuperToolTip3
        Me.RFTD.TabIndex = 37
        '
        'RPOTD
        '
        Me.RPOTD.Location = New System.Drawing.Point(660, 252)
        Me.RPOTD.Name = "RPOTD"
        Me.RPOTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RPOTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RPOTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RPOTD.Properties.Appearance.Options.UseBackColor = True
        Me.RPOTD.Properties.Appearance.Options.UseFont = True
        Me.RPOTD.Properties.Appearance.Options.UseForeColor = True
        Me.RPOTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RPOTD.Properties.Caption = "POTD"
        Me.RPOTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem4.Text = "AutoParte"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "PORTON TRASERO DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.RPOTD.SuperTip = SuperToolTip4
        Me.RPOTD.TabIndex = 37
        '
        'RPOTI
        '
        Me.RPOTI.Location = New System.Drawing.Point(660, 333)
        Me.RPOTI.Name = "RPOTI"
        Me.RPOTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RPOTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RPOTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RPOTI.Properties.Appearance.Options.UseBackColor = True
        Me.RPOTI.Properties.Appearance.Options.UseFont = True
        Me.RPOTI.Properties.Appearance.Options.UseForeColor = True
        Me.RPOTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RPOTI.Properties.Caption = "POTI"
        Me.RPOTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem5.Text = "AutoParte"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "PORTON TRASERO IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.RPOTI.SuperTip = SuperToolTip5
        Me.RPOTI.TabIndex = 37
        '
        'RREJI
        '
        Me.RREJI.Location = New System.Drawing.Point(86, 333)
        Me.RREJI.Name = "RREJI"
        Me.RREJI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RREJI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RREJI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RREJI.Properties.Appearance.Options.UseBackColor = True
        Me.RREJI.Properties.Appearance.Options.UseFont = True
        Me.RREJI.Properties.Appearance.Options.UseForeColor = True
        Me.RREJI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RREJI.Properties.Caption = "REJI"
        Me.RREJI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem6.Text = "AutoParte"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "REJILLA INFERIOR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.RREJI.SuperTip = SuperToolTip6
        Me.RREJI.TabIndex = 37
        '
        'RPAD
        '
        Me.RPAD.Location = New System.Drawing.Point(125, 242)
        Me.RPAD.Name = "RPAD"
        Me.RPAD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RPAD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RPAD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RPAD.Properties.Appearance.Options.UseBackColor = True
        Me.RPAD.Properties.Appearance.Options.UseFont = True
        Me.RPAD.Properties.Appearance.Options.UseForeColor = True
        Me.RPAD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RPAD.Properties.Caption = "PAD"
        Me.RPAD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem7.Text = "AutoParte"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "PARAGOLPE DELANTERO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.RPAD.SuperTip = SuperToolTip7
        Me.RPAD.TabIndex = 37
        '
        'RCAPO
        '
        Me.RCAPO.Location = New System.Drawing.Point(242, 292)
        Me.RCAPO.Name = "RCAPO"
        Me.RCAPO.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RCAPO.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RCAPO.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RCAPO.Properties.Appearance.Options.UseBackColor = True
        Me.RCAPO.Properties.Appearance.Options.UseFont = True
        Me.RCAPO.Properties.Appearance.Options.UseForeColor = True
        Me.RCAPO.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RCAPO.Properties.Caption = "CAPO"
        Me.RCAPO.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem8.Text = "AutoParte"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "CAPO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.RCAPO.SuperTip = SuperToolTip8
        Me.RCAPO.TabIndex = 37
        '
        'RPAR
        '
        Me.RPAR.Location = New System.Drawing.Point(377, 292)
        Me.RPAR.Name = "RPAR"
        Me.RPAR.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RPAR.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RPAR.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RPAR.Properties.Appearance.Options.UseBackColor = True
        Me.RPAR.Properties.Appearance.Options.UseFont = True
        Me.RPAR.Properties.Appearance.Options.UseForeColor = True
        Me.RPAR.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RPAR.Properties.Caption = "PAR"
        Me.RPAR.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem9.Text = "AutoParte"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "PARABRISA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.RPAR.SuperTip = SuperToolTip9
        Me.RPAR.TabIndex = 37
        '
        'RTECH
        '
        Me.RTECH.Location = New System.Drawing.Point(459, 292)
        Me.RTECH.Name = "RTECH"
        Me.RTECH.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RTECH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RTECH.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RTECH.Properties.Appearance.Options.UseBackColor = True
        Me.RTECH.Properties.Appearance.Options.UseFont = True
        Me.RTECH.Properties.Appearance.Options.UseForeColor = True
        Me.RTECH.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RTECH.Properties.Caption = "TECH"
        Me.RTECH.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem10.Text = "AutoParte"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "TECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.RTECH.SuperTip = SuperToolTip10
        Me.RTECH.TabIndex = 37
        '
        'RLUN
        '
        Me.RLUN.Location = New System.Drawing.Point(579, 292)
        Me.RLUN.Name = "RLUN"
        Me.RLUN.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RLUN.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RLUN.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RLUN.Properties.Appearance.Options.UseBackColor = True
        Me.RLUN.Properties.Appearance.Options.UseFont = True
        Me.RLUN.Properties.Appearance.Options.UseForeColor = True
        Me.RLUN.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RLUN.Properties.Caption = "LUN"
        Me.RLUN.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem11.Text = "AutoParte"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "LUNETA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.RLUN.SuperTip = SuperToolTip11
        Me.RLUN.TabIndex = 37
        '
        'RTB
        '
        Me.RTB.Location = New System.Drawing.Point(648, 292)
        Me.RTB.Name = "RTB"
        Me.RTB.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RTB.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RTB.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RTB.Properties.Appearance.Options.UseBackColor = True
        Me.RTB.Properties.Appearance.Options.UseFont = True
        Me.RTB.Properties.Appearance.Options.UseForeColor = True
        Me.RTB.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RTB.Properties.Caption = "TB"
        Me.RTB.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem12.Text = "AutoParte"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "TAPA BAUL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.RTB.SuperTip = SuperToolTip12
        Me.RTB.TabIndex = 37
        '
        'RPT
        '
        Me.RPT.Location = New System.Drawing.Point(716, 292)
        Me.RPT.Name = "RPT"
        Me.RPT.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RPT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RPT.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RPT.Properties.Appearance.Options.UseBackColor = True
        Me.RPT.Properties.Appearance.Options.UseFont = True
        Me.RPT.Properties.Appearance.Options.UseForeColor = True
        Me.RPT.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RPT.Properties.Caption = "PT"
        Me.RPT.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem13.Text = "AutoParte"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "PORTON TRASERO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.RPT.SuperTip = SuperToolTip13
        Me.RPT.TabIndex = 37
        '
        'RCPT
        '
        Me.RCPT.Location = New System.Drawing.Point(784, 292)
        Me.RCPT.Name = "RCPT"
        Me.RCPT.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RCPT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RCPT.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RCPT.Properties.Appearance.Options.UseBackColor = True
        Me.RCPT.Properties.Appearance.Options.UseFont = True
        Me.RCPT.Properties.Appearance.Options.UseForeColor = True
        Me.RCPT.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RCPT.Properties.Caption = "CPT"
        Me.RCPT.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem14.Text = "AutoParte"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "CUBRE PORTON TRASERO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.RCPT.SuperTip = SuperToolTip14
        Me.RCPT.TabIndex = 37
        '
        'RPAT
        '
        Me.RPAT.Location = New System.Drawing.Point(852, 292)
        Me.RPAT.Name = "RPAT"
        Me.RPAT.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RPAT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RPAT.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RPAT.Properties.Appearance.Options.UseBackColor = True
        Me.RPAT.Properties.Appearance.Options.UseFont = True
        Me.RPAT.Properties.Appearance.Options.UseForeColor = True
        Me.RPAT.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RPAT.Properties.Caption = "PAT"
        Me.RPAT.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem15.Text = "AutoParte"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "PARAGOLPE TRASERO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.RPAT.SuperTip = SuperToolTip15
        Me.RPAT.TabIndex = 37
        '
        'RMGTI
        '
        Me.RMGTI.Location = New System.Drawing.Point(682, 538)
        Me.RMGTI.Name = "RMGTI"
        Me.RMGTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RMGTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RMGTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RMGTI.Properties.Appearance.Options.UseBackColor = True
        Me.RMGTI.Properties.Appearance.Options.UseFont = True
        Me.RMGTI.Properties.Appearance.Options.UseForeColor = True
        Me.RMGTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RMGTI.Properties.Caption = "MGTI"
        Me.RMGTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem16.Text = "AutoParte"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "MOLDURA GUARDABARRO TRASERO IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.RMGTI.SuperTip = SuperToolTip16
        Me.RMGTI.TabIndex = 37
        '
        'RMGTD
        '
        Me.RMGTD.Location = New System.Drawing.Point(682, 52)
        Me.RMGTD.Name = "RMGTD"
        Me.RMGTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RMGTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RMGTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RMGTD.Properties.Appearance.Options.UseBackColor = True
        Me.RMGTD.Properties.Appearance.Options.UseFont = True
        Me.RMGTD.Properties.Appearance.Options.UseForeColor = True
        Me.RMGTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RMGTD.Properties.Caption = "MGTD"
        Me.RMGTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem17.Text = "AutoParte"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "MOLDURA GUARDABARRO TRASERO DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.RMGTD.SuperTip = SuperToolTip17
        Me.RMGTD.TabIndex = 37
        '
        'PictureEdit2
        '
        Me.PictureEdit2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureEdit2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureEdit2.EditValue = CType(resources.GetObject("PictureEdit2.EditValue"), Object)
        Me.PictureEdit2.Location = New System.Drawing.Point(2, 22)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Size = New System.Drawing.Size(941, 558)
        Me.PictureEdit2.TabIndex = 88
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.PageVisible = False
        Me.XtraTabPage3.Size = New System.Drawing.Size(947, 586)
        Me.XtraTabPage3.Text = "Adicionales"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.LogoPictureBox)
        Me.GroupControl2.Controls.Add(Me.PanelControlBOTONERA)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(947, 586)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "Gestor de descargas de items nuevos"
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = CType(resources.GetObject("LogoPictureBox.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(2, 95)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(515, 262)
        Me.LogoPictureBox.TabIndex = 55
        Me.LogoPictureBox.TabStop = False
        '
        'PanelControlBOTONERA
        '
        Me.PanelControlBOTONERA.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.PanelControlBOTONERA.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(174, Byte), Integer))
        Me.PanelControlBOTONERA.Appearance.Options.UseBackColor = True
        Me.PanelControlBOTONERA.Appearance.Options.UseBorderColor = True
        Me.PanelControlBOTONERA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControlBOTONERA.ContentImage = CType(resources.GetObject("PanelControlBOTONERA.ContentImage"), System.Drawing.Image)
        Me.PanelControlBOTONERA.ContentImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.PanelControlBOTONERA.Controls.Add(Me.LabelControl3)
        Me.PanelControlBOTONERA.Controls.Add(Me.btnBajada2)
        Me.PanelControlBOTONERA.Controls.Add(Me.txtEstado)
        Me.PanelControlBOTONERA.Controls.Add(Me.LabelControl2)
        Me.PanelControlBOTONERA.Controls.Add(Me.ProgressBar1)
        Me.PanelControlBOTONERA.Controls.Add(Me.btnCancelar3)
        Me.PanelControlBOTONERA.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControlBOTONERA.Location = New System.Drawing.Point(2, 22)
        Me.PanelControlBOTONERA.Name = "PanelControlBOTONERA"
        Me.PanelControlBOTONERA.Size = New System.Drawing.Size(943, 73)
        Me.PanelControlBOTONERA.TabIndex = 54
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl3.Location = New System.Drawing.Point(519, 3)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(268, 64)
        Me.LabelControl3.TabIndex = 55
        Me.LabelControl3.Text = "Actualice items pulsando el icono de la nube." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NOTA: Se recomienda ten" & _
                    "er una conexión a " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "red estable para evitar pérdidas de datos."
        '
        'btnBajada2
        '
        Me.btnBajada2.AllowFocus = False
        Me.btnBajada2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBajada2.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.btnBajada2.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.btnBajada2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBajada2.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnBajada2.Appearance.Options.UseBackColor = True
        Me.btnBajada2.Appearance.Options.UseBorderColor = True
        Me.btnBajada2.Appearance.Options.UseFont = True
        Me.btnBajada2.Appearance.Options.UseForeColor = True
        Me.btnBajada2.Appearance.Options.UseTextOptions = True
        Me.btnBajada2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.btnBajada2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnBajada2.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnBajada2.Image = CType(resources.GetObject("btnBajada2.Image"), System.Drawing.Image)
        Me.btnBajada2.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnBajada2.Location = New System.Drawing.Point(803, 0)
        Me.btnBajada2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnBajada2.Name = "btnBajada2"
        Me.btnBajada2.Size = New System.Drawing.Size(70, 73)
        Me.btnBajada2.TabIndex = 33
        Me.btnBajada2.TabStop = False
        Me.btnBajada2.ToolTip = "Actualizar información desde la nube."
        '
        'txtEstado
        '
        Me.txtEstado.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtEstado.Location = New System.Drawing.Point(274, 32)
        Me.txtEstado.Name = "txtEstado"
        Me.txtEstado.Size = New System.Drawing.Size(12, 13)
        Me.txtEstado.TabIndex = 52
        Me.txtEstado.Text = "..."
        Me.txtEstado.UseWaitCursor = True
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl2.Location = New System.Drawing.Point(25, 27)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(221, 16)
        Me.LabelControl2.TabIndex = 32
        Me.LabelControl2.Text = "Sincronizar items de LanraTro.com"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(274, 12)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(172, 14)
        Me.ProgressBar1.TabIndex = 46
        Me.ProgressBar1.Visible = False
        '
        'btnCancelar3
        '
        Me.btnCancelar3.AllowFocus = False
        Me.btnCancelar3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelar3.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.btnCancelar3.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.btnCancelar3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar3.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnCancelar3.Appearance.Options.UseBackColor = True
        Me.btnCancelar3.Appearance.Options.UseBorderColor = True
        Me.btnCancelar3.Appearance.Options.UseFont = True
        Me.btnCancelar3.Appearance.Options.UseForeColor = True
        Me.btnCancelar3.Appearance.Options.UseTextOptions = True
        Me.btnCancelar3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.btnCancelar3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnCancelar3.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnCancelar3.Image = CType(resources.GetObject("btnCancelar3.Image"), System.Drawing.Image)
        Me.btnCancelar3.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnCancelar3.Location = New System.Drawing.Point(873, 0)
        Me.btnCancelar3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnCancelar3.Name = "btnCancelar3"
        Me.btnCancelar3.Size = New System.Drawing.Size(70, 73)
        Me.btnCancelar3.TabIndex = 30
        Me.btnCancelar3.TabStop = False
        Me.btnCancelar3.ToolTip = "Cancelar actualización hasta el punto alcanzado."
        Me.btnCancelar3.Visible = False
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 612)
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
    End Sub

End Class
