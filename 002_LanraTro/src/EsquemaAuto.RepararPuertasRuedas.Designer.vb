Partial Class EsquemaAuto
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentRepararPuertasRuedas()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem18 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip19 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem19 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip20 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem20 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem20 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip21 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem21 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem21 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip22 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem22 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem22 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip23 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem23 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem23 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip24 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem24 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem24 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip25 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem25 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem25 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip26 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem26 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem26 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip27 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem27 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem27 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip28 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem28 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem28 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip29 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem29 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem29 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip30 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem30 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem30 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        ToolTipTitleItem1.Text = "AutoParte"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "MOLDURA PUERTA TRASERA IZQUIERDA" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.RMPTI.SuperTip = SuperToolTip1
        Me.RMPTI.TabIndex = 37
        Me.RPTI.Location = New System.Drawing.Point(492, 446)
        Me.RPTI.Name = "RPTI"
        Me.RPTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RPTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RPTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RPTI.Properties.Appearance.Options.UseBackColor = True
        Me.RPTI.Properties.Appearance.Options.UseFont = True
        Me.RPTI.Properties.Appearance.Options.UseForeColor = True
        Me.RPTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RPTI.Properties.Caption = "PTI"
        Me.RPTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem2.Text = "AutoParte"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "PUERTA TRASERA IZQUIERDA" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.RPTI.SuperTip = SuperToolTip2
        Me.RPTI.TabIndex = 37
        Me.RPTD.Location = New System.Drawing.Point(492, 130)
        Me.RPTD.Name = "RPTD"
        Me.RPTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RPTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RPTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RPTD.Properties.Appearance.Options.UseBackColor = True
        Me.RPTD.Properties.Appearance.Options.UseFont = True
        Me.RPTD.Properties.Appearance.Options.UseForeColor = True
        Me.RPTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RPTD.Properties.Caption = "PTD"
        Me.RPTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem3.Text = "AutoParte"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "PUERTA TRASERA DERECHA" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.RPTD.SuperTip = SuperToolTip3
        Me.RPTD.TabIndex = 37
        Me.RPDD.Location = New System.Drawing.Point(396, 130)
        Me.RPDD.Name = "RPDD"
        Me.RPDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RPDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RPDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RPDD.Properties.Appearance.Options.UseBackColor = True
        Me.RPDD.Properties.Appearance.Options.UseFont = True
        Me.RPDD.Properties.Appearance.Options.UseForeColor = True
        Me.RPDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RPDD.Properties.Caption = "PDD"
        Me.RPDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem4.Text = "AutoParte"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "PUERTA DELANTERA DERECHA" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.RPDD.SuperTip = SuperToolTip4
        Me.RPDD.TabIndex = 37
        Me.RPDI.Location = New System.Drawing.Point(396, 446)
        Me.RPDI.Name = "RPDI"
        Me.RPDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RPDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RPDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RPDI.Properties.Appearance.Options.UseBackColor = True
        Me.RPDI.Properties.Appearance.Options.UseFont = True
        Me.RPDI.Properties.Appearance.Options.UseForeColor = True
        Me.RPDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RPDI.Properties.Caption = "PDI"
        Me.RPDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem5.Text = "AutoParte"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "PUERTA DELANTERA IZQUIERDA" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.RPDI.SuperTip = SuperToolTip5
        Me.RPDI.TabIndex = 37
        Me.RMPDI.Location = New System.Drawing.Point(396, 482)
        Me.RMPDI.Name = "RMPDI"
        Me.RMPDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RMPDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RMPDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RMPDI.Properties.Appearance.Options.UseBackColor = True
        Me.RMPDI.Properties.Appearance.Options.UseFont = True
        Me.RMPDI.Properties.Appearance.Options.UseForeColor = True
        Me.RMPDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RMPDI.Properties.Caption = "MPDI"
        Me.RMPDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem6.Text = "AutoParte"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "MOLDURA PUERTA DEL. IZQUIERDA" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.RMPDI.SuperTip = SuperToolTip6
        Me.RMPDI.TabIndex = 37
        Me.RVPDI.Location = New System.Drawing.Point(414, 409)
        Me.RVPDI.Name = "RVPDI"
        Me.RVPDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RVPDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RVPDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RVPDI.Properties.Appearance.Options.UseBackColor = True
        Me.RVPDI.Properties.Appearance.Options.UseFont = True
        Me.RVPDI.Properties.Appearance.Options.UseForeColor = True
        Me.RVPDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RVPDI.Properties.Caption = "VPDI"
        Me.RVPDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem7.Text = "AutoParte"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "VIDRIO PUERTA DELANTERA IZQUIERDA" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.RVPDI.SuperTip = SuperToolTip7
        Me.RVPDI.TabIndex = 37
        Me.RLAI.Location = New System.Drawing.Point(459, 374)
        Me.RLAI.Name = "RLAI"
        Me.RLAI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RLAI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RLAI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RLAI.Properties.Appearance.Options.UseBackColor = True
        Me.RLAI.Properties.Appearance.Options.UseFont = True
        Me.RLAI.Properties.Appearance.Options.UseForeColor = True
        Me.RLAI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RLAI.Properties.Caption = "LAI"
        Me.RLAI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem8.Text = "AutoParte"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "LATERAL IZQUIERDO" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.RLAI.SuperTip = SuperToolTip8
        Me.RLAI.TabIndex = 37
        Me.RLAD.Location = New System.Drawing.Point(459, 208)
        Me.RLAD.Name = "RLAD"
        Me.RLAD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RLAD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RLAD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RLAD.Properties.Appearance.Options.UseBackColor = True
        Me.RLAD.Properties.Appearance.Options.UseFont = True
        Me.RLAD.Properties.Appearance.Options.UseForeColor = True
        Me.RLAD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RLAD.Properties.Caption = "LAD"
        Me.RLAD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem9.Text = "AutoParte"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "LATERAL DERECHO" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.RLAD.SuperTip = SuperToolTip9
        Me.RLAD.TabIndex = 37
        Me.RZD.Location = New System.Drawing.Point(473, 80)
        Me.RZD.Name = "RZD"
        Me.RZD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RZD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RZD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RZD.Properties.Appearance.Options.UseBackColor = True
        Me.RZD.Properties.Appearance.Options.UseFont = True
        Me.RZD.Properties.Appearance.Options.UseForeColor = True
        Me.RZD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RZD.Properties.Caption = "ZD"
        Me.RZD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem10.Text = "AutoParte"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "ZOCALO DERECHO" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.RZD.SuperTip = SuperToolTip10
        Me.RZD.TabIndex = 37
        Me.RNEDD.Location = New System.Drawing.Point(287, 103)
        Me.RNEDD.Name = "RNEDD"
        Me.RNEDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RNEDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RNEDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RNEDD.Properties.Appearance.Options.UseBackColor = True
        Me.RNEDD.Properties.Appearance.Options.UseFont = True
        Me.RNEDD.Properties.Appearance.Options.UseForeColor = True
        Me.RNEDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RNEDD.Properties.Caption = "NEDD"
        Me.RNEDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem11.Text = "AutoParte"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "NEUMATICO DEL. DERECHO" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.RNEDD.SuperTip = SuperToolTip11
        Me.RNEDD.TabIndex = 37
        Me.RNEDI.Location = New System.Drawing.Point(278, 482)
        Me.RNEDI.Name = "RNEDI"
        Me.RNEDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RNEDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RNEDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RNEDI.Properties.Appearance.Options.UseBackColor = True
        Me.RNEDI.Properties.Appearance.Options.UseFont = True
        Me.RNEDI.Properties.Appearance.Options.UseForeColor = True
        Me.RNEDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RNEDI.Properties.Caption = "NEDI"
        Me.RNEDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem12.Text = "AutoParte"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "NEUMATICO DEL. IZQUIERDO" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.RNEDI.SuperTip = SuperToolTip12
        Me.RNEDI.TabIndex = 37
        Me.RNETI.Location = New System.Drawing.Point(646, 469)
        Me.RNETI.Name = "RNETI"
        Me.RNETI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RNETI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RNETI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RNETI.Properties.Appearance.Options.UseBackColor = True
        Me.RNETI.Properties.Appearance.Options.UseFont = True
        Me.RNETI.Properties.Appearance.Options.UseForeColor = True
        Me.RNETI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RNETI.Properties.Caption = "NETI"
        Me.RNETI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem13.Text = "AutoParte"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "NEUMATICO TRASERO IZQUIERDO" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.RNETI.SuperTip = SuperToolTip13
        Me.RNETI.TabIndex = 37
        Me.RNETD.Location = New System.Drawing.Point(646, 117)
        Me.RNETD.Name = "RNETD"
        Me.RNETD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RNETD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RNETD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RNETD.Properties.Appearance.Options.UseBackColor = True
        Me.RNETD.Properties.Appearance.Options.UseFont = True
        Me.RNETD.Properties.Appearance.Options.UseForeColor = True
        Me.RNETD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RNETD.Properties.Caption = "NETD"
        Me.RNETD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem14.Text = "AutoParte"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "NEUMATICO TRASERO DERECHO" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.RNETD.SuperTip = SuperToolTip14
        Me.RNETD.TabIndex = 37
        Me.RTRTD.Location = New System.Drawing.Point(614, 167)
        Me.RTRTD.Name = "RTRTD"
        Me.RTRTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RTRTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RTRTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RTRTD.Properties.Appearance.Options.UseBackColor = True
        Me.RTRTD.Properties.Appearance.Options.UseFont = True
        Me.RTRTD.Properties.Appearance.Options.UseForeColor = True
        Me.RTRTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RTRTD.Properties.Caption = "TRTD"
        Me.RTRTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem15.Text = "AutoParte"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "TAZA RUEDA TRASERA DERECHA" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.RTRTD.SuperTip = SuperToolTip15
        Me.RTRTD.TabIndex = 37
        Me.RTRTI.Location = New System.Drawing.Point(612, 450)
        Me.RTRTI.Name = "RTRTI"
        Me.RTRTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RTRTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RTRTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RTRTI.Properties.Appearance.Options.UseBackColor = True
        Me.RTRTI.Properties.Appearance.Options.UseFont = True
        Me.RTRTI.Properties.Appearance.Options.UseForeColor = True
        Me.RTRTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RTRTI.Properties.Caption = "TRTI"
        Me.RTRTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem16.Text = "AutoParte"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "TAZA RUEDA TRASERA IZQUIERDA" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.RTRTI.SuperTip = SuperToolTip16
        Me.RTRTI.TabIndex = 37
        Me.RTRDI.Location = New System.Drawing.Point(300, 455)
        Me.RTRDI.Name = "RTRDI"
        Me.RTRDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RTRDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RTRDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RTRDI.Properties.Appearance.Options.UseBackColor = True
        Me.RTRDI.Properties.Appearance.Options.UseFont = True
        Me.RTRDI.Properties.Appearance.Options.UseForeColor = True
        Me.RTRDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RTRDI.Properties.Caption = "TRDI"
        Me.RTRDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem17.Text = "AutoParte"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "TAZA RUEDA DEL. IZQUIERDA" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.RTRDI.SuperTip = SuperToolTip17
        Me.RTRDI.TabIndex = 37
        Me.RTRDD.Location = New System.Drawing.Point(300, 157)
        Me.RTRDD.Name = "RTRDD"
        Me.RTRDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RTRDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RTRDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RTRDD.Properties.Appearance.Options.UseBackColor = True
        Me.RTRDD.Properties.Appearance.Options.UseFont = True
        Me.RTRDD.Properties.Appearance.Options.UseForeColor = True
        Me.RTRDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RTRDD.Properties.Caption = "TRDD"
        Me.RTRDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem18.Text = "AutoParte"
        ToolTipItem18.LeftIndent = 6
        ToolTipItem18.Text = "TAZA RUEDA DEL. DERECHA" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip18.Items.Add(ToolTipTitleItem18)
        SuperToolTip18.Items.Add(ToolTipItem18)
        Me.RTRDD.SuperTip = SuperToolTip18
        Me.RTRDD.TabIndex = 37
        Me.RLLTD.Location = New System.Drawing.Point(631, 144)
        Me.RLLTD.Name = "RLLTD"
        Me.RLLTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RLLTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RLLTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RLLTD.Properties.Appearance.Options.UseBackColor = True
        Me.RLLTD.Properties.Appearance.Options.UseFont = True
        Me.RLLTD.Properties.Appearance.Options.UseForeColor = True
        Me.RLLTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RLLTD.Properties.Caption = "LLTD"
        Me.RLLTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem19.Text = "AutoParte"
        ToolTipItem19.LeftIndent = 6
        ToolTipItem19.Text = "LLANTA TRASERA DERECHA" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip19.Items.Add(ToolTipTitleItem19)
        SuperToolTip19.Items.Add(ToolTipItem19)
        Me.RLLTD.SuperTip = SuperToolTip19
        Me.RLLTD.TabIndex = 37
        Me.RPTTD.Location = New System.Drawing.Point(733, 130)
        Me.RPTTD.Name = "RPTTD"
        Me.RPTTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RPTTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RPTTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RPTTD.Properties.Appearance.Options.UseBackColor = True
        Me.RPTTD.Properties.Appearance.Options.UseFont = True
        Me.RPTTD.Properties.Appearance.Options.UseForeColor = True
        Me.RPTTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RPTTD.Properties.Caption = "PTTD"
        Me.RPTTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem20.Text = "AutoParte"
        ToolTipItem20.LeftIndent = 6
        ToolTipItem20.Text = "PARAGOLGE TRASERO DERECHO" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip20.Items.Add(ToolTipTitleItem20)
        SuperToolTip20.Items.Add(ToolTipItem20)
        Me.RPTTD.SuperTip = SuperToolTip20
        Me.RPTTD.TabIndex = 37
        Me.RPTTI.Location = New System.Drawing.Point(733, 446)
        Me.RPTTI.Name = "RPTTI"
        Me.RPTTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RPTTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RPTTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RPTTI.Properties.Appearance.Options.UseBackColor = True
        Me.RPTTI.Properties.Appearance.Options.UseFont = True
        Me.RPTTI.Properties.Appearance.Options.UseForeColor = True
        Me.RPTTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RPTTI.Properties.Caption = "PTTI"
        Me.RPTTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem21.Text = "AutoParte"
        ToolTipItem21.LeftIndent = 6
        ToolTipItem21.Text = "PARAGOLPE TRASERO IZQUIERDO" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip21.Items.Add(ToolTipTitleItem21)
        SuperToolTip21.Items.Add(ToolTipItem21)
        Me.RPTTI.SuperTip = SuperToolTip21
        Me.RPTTI.TabIndex = 37
        Me.RGTD.Location = New System.Drawing.Point(660, 194)
        Me.RGTD.Name = "RGTD"
        Me.RGTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RGTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RGTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RGTD.Properties.Appearance.Options.UseBackColor = True
        Me.RGTD.Properties.Appearance.Options.UseFont = True
        Me.RGTD.Properties.Appearance.Options.UseForeColor = True
        Me.RGTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RGTD.Properties.Caption = "GTD"
        Me.RGTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem22.Text = "AutoParte"
        ToolTipItem22.LeftIndent = 6
        ToolTipItem22.Text = "GUARDABARRO TRASERO DERECHO" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip22.Items.Add(ToolTipTitleItem22)
        SuperToolTip22.Items.Add(ToolTipItem22)
        Me.RGTD.SuperTip = SuperToolTip22
        Me.RGTD.TabIndex = 37
        Me.RGTI.Location = New System.Drawing.Point(660, 391)
        Me.RGTI.Name = "RGTI"
        Me.RGTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RGTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RGTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RGTI.Properties.Appearance.Options.UseBackColor = True
        Me.RGTI.Properties.Appearance.Options.UseFont = True
        Me.RGTI.Properties.Appearance.Options.UseForeColor = True
        Me.RGTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RGTI.Properties.Caption = "GTI"
        Me.RGTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem23.Text = "AutoParte"
        ToolTipItem23.LeftIndent = 6
        ToolTipItem23.Text = "GUARDABARRO TRASERO IZQUEIRDO" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip23.Items.Add(ToolTipTitleItem23)
        SuperToolTip23.Items.Add(ToolTipItem23)
        Me.RGTI.SuperTip = SuperToolTip23
        Me.RGTI.TabIndex = 37
        Me.RFTI.Location = New System.Drawing.Point(733, 391)
        Me.RFTI.Name = "RFTI"
        Me.RFTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RFTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RFTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RFTI.Properties.Appearance.Options.UseBackColor = True
        Me.RFTI.Properties.Appearance.Options.UseFont = True
        Me.RFTI.Properties.Appearance.Options.UseForeColor = True
        Me.RFTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RFTI.Properties.Caption = "FTI"
        Me.RFTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem24.Text = "AutoParte"
        ToolTipItem24.LeftIndent = 6
        ToolTipItem24.Text = "FARO TRASERO IZQUIERDO" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip24.Items.Add(ToolTipTitleItem24)
        SuperToolTip24.Items.Add(ToolTipItem24)
        Me.RFTI.SuperTip = SuperToolTip24
        Me.RFTI.TabIndex = 37
        Me.RGLD.Location = New System.Drawing.Point(278, 194)
        Me.RGLD.Name = "RGLD"
        Me.RGLD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RGLD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RGLD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RGLD.Properties.Appearance.Options.UseBackColor = True
        Me.RGLD.Properties.Appearance.Options.UseFont = True
        Me.RGLD.Properties.Appearance.Options.UseForeColor = True
        Me.RGLD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RGLD.Properties.Caption = "GLD"
        Me.RGLD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem25.Text = "AutoParte"
        ToolTipItem25.LeftIndent = 6
        ToolTipItem25.Text = "GIRO LATERAL DERECHO" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip25.Items.Add(ToolTipTitleItem25)
        SuperToolTip25.Items.Add(ToolTipItem25)
        Me.RGLD.SuperTip = SuperToolTip25
        Me.RGLD.TabIndex = 37
        Me.RGLI.Location = New System.Drawing.Point(278, 382)
        Me.RGLI.Name = "RGLI"
        Me.RGLI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RGLI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RGLI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RGLI.Properties.Appearance.Options.UseBackColor = True
        Me.RGLI.Properties.Appearance.Options.UseFont = True
        Me.RGLI.Properties.Appearance.Options.UseForeColor = True
        Me.RGLI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RGLI.Properties.Caption = "GLI"
        Me.RGLI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem26.Text = "AutoParte"
        ToolTipItem26.LeftIndent = 6
        ToolTipItem26.Text = "GIRO LATERAL IZQUIERDO" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip26.Items.Add(ToolTipTitleItem26)
        SuperToolTip26.Items.Add(ToolTipItem26)
        Me.RGLI.SuperTip = SuperToolTip26
        Me.RGLI.TabIndex = 37
        Me.ROI.Location = New System.Drawing.Point(164, 391)
        Me.ROI.Name = "ROI"
        Me.ROI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.ROI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ROI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.ROI.Properties.Appearance.Options.UseBackColor = True
        Me.ROI.Properties.Appearance.Options.UseFont = True
        Me.ROI.Properties.Appearance.Options.UseForeColor = True
        Me.ROI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.ROI.Properties.Caption = "OI"
        Me.ROI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem27.Text = "AutoParte"
        ToolTipItem27.LeftIndent = 6
        ToolTipItem27.Text = "OPTICA IZQUIERDA" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip27.Items.Add(ToolTipTitleItem27)
        SuperToolTip27.Items.Add(ToolTipItem27)
        Me.ROI.SuperTip = SuperToolTip27
        Me.ROI.TabIndex = 37
        Me.RRFAI.Location = New System.Drawing.Point(28, 409)
        Me.RRFAI.Name = "RRFAI"
        Me.RRFAI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RRFAI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RRFAI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RRFAI.Properties.Appearance.Options.UseBackColor = True
        Me.RRFAI.Properties.Appearance.Options.UseFont = True
        Me.RRFAI.Properties.Appearance.Options.UseForeColor = True
        Me.RRFAI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RRFAI.Properties.Caption = "RFAI"
        Me.RRFAI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem28.Text = "AutoParte" & Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        ToolTipItem28.LeftIndent = 6
        ToolTipItem28.Text = "REJILLA FARO AUXILIAR IZQUIERDO" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip28.Items.Add(ToolTipTitleItem28)
        SuperToolTip28.Items.Add(ToolTipItem28)
        Me.RRFAI.SuperTip = SuperToolTip28
        Me.RRFAI.TabIndex = 37
        Me.RFAI.Location = New System.Drawing.Point(96, 409)
        Me.RFAI.Name = "RFAI"
        Me.RFAI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RFAI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RFAI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RFAI.Properties.Appearance.Options.UseBackColor = True
        Me.RFAI.Properties.Appearance.Options.UseFont = True
        Me.RFAI.Properties.Appearance.Options.UseForeColor = True
        Me.RFAI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RFAI.Properties.Caption = "FAI"
        Me.RFAI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem29.Text = "AutoParte"
        ToolTipItem29.LeftIndent = 6
        ToolTipItem29.Text = "FARO AUXILIAR IZQUIERDO" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip29.Items.Add(ToolTipTitleItem29)
        SuperToolTip29.Items.Add(ToolTipItem29)
        Me.RFAI.SuperTip = SuperToolTip29
        Me.RFAI.TabIndex = 37
        Me.RRFAD.Location = New System.Drawing.Point(39, 167)
        Me.RRFAD.Name = "RRFAD"
        Me.RRFAD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.RRFAD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RRFAD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.RRFAD.Properties.Appearance.Options.UseBackColor = True
        Me.RRFAD.Properties.Appearance.Options.UseFont = True
        Me.RRFAD.Properties.Appearance.Options.UseForeColor = True
        Me.RRFAD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RRFAD.Properties.Caption = "RFAD"
        Me.RRFAD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem30.Text = "AutoParte"
        ToolTipItem30.LeftIndent = 6
        ToolTipItem30.Text = "REJILLA FARO AUXILIAR DERECHO"
        SuperToolTip30.Items.Add(ToolTipTitleItem30)
        SuperToolTip30.Items.Add(ToolTipItem30)
        Me.RRFAD.SuperTip = SuperToolTip30
        Me.RRFAD.TabIndex = 37
        Me.RFAD.Location = New System.Drawing.Point(107, 167)
    End Sub
End Class
