Partial Class EsquemaAuto
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentCambiarPuertasRuedas()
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
        Me.CLLTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CLLTI.Properties.Caption = "LLTI"
        Me.CLLTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem1.Text = "AutoParte"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "LLANTA TRASERA IZQUIERDA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.CLLTI.SuperTip = SuperToolTip1
        Me.CLLTI.TabIndex = 37
        'CLLDD
        Me.CLLDD.Location = New System.Drawing.Point(287, 130)
        Me.CLLDD.Name = "CLLDD"
        Me.CLLDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CLLDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CLLDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CLLDD.Properties.Appearance.Options.UseBackColor = True
        Me.CLLDD.Properties.Appearance.Options.UseFont = True
        Me.CLLDD.Properties.Appearance.Options.UseForeColor = True
        Me.CLLDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CLLDD.Properties.Caption = "LLDD"
        Me.CLLDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem2.Text = "AutoParte"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "LLANTA DELANTERA DERECHA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.CLLDD.SuperTip = SuperToolTip2
        Me.CLLDD.TabIndex = 37
        'CZI
        Me.CZI.Location = New System.Drawing.Point(459, 509)
        Me.CZI.Name = "CZI"
        Me.CZI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CZI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CZI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CZI.Properties.Appearance.Options.UseBackColor = True
        Me.CZI.Properties.Appearance.Options.UseFont = True
        Me.CZI.Properties.Appearance.Options.UseForeColor = True
        Me.CZI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CZI.Properties.Caption = "ZI"
        Me.CZI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem3.Text = "AutoParte"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "ZOCALO IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.CZI.SuperTip = SuperToolTip3
        Me.CZI.TabIndex = 37
        'CVPTD
        Me.CVPTD.Location = New System.Drawing.Point(502, 167)
        Me.CVPTD.Name = "CVPTD"
        Me.CVPTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CVPTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CVPTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CVPTD.Properties.Appearance.Options.UseBackColor = True
        Me.CVPTD.Properties.Appearance.Options.UseFont = True
        Me.CVPTD.Properties.Appearance.Options.UseForeColor = True
        Me.CVPTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CVPTD.Properties.Caption = "VPTD"
        Me.CVPTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem4.Text = "AutoParte"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "VIDRIO PUERTA TRASERA DERECHA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.CVPTD.SuperTip = SuperToolTip4
        Me.CVPTD.TabIndex = 37
        'CVPDD
        Me.CVPDD.Location = New System.Drawing.Point(414, 167)
        Me.CVPDD.Name = "CVPDD"
        Me.CVPDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CVPDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CVPDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CVPDD.Properties.Appearance.Options.UseBackColor = True
        Me.CVPDD.Properties.Appearance.Options.UseFont = True
        Me.CVPDD.Properties.Appearance.Options.UseForeColor = True
        Me.CVPDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CVPDD.Properties.Caption = "VPDD"
        Me.CVPDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem5.Text = "AutoParte"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "VIDRIO PUERTA DELANTERA DERECHA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.CVPDD.SuperTip = SuperToolTip5
        Me.CVPDD.TabIndex = 37
        'CVPTI
        Me.CVPTI.Location = New System.Drawing.Point(502, 409)
        Me.CVPTI.Name = "CVPTI"
        Me.CVPTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CVPTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CVPTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CVPTI.Properties.Appearance.Options.UseBackColor = True
        Me.CVPTI.Properties.Appearance.Options.UseFont = True
        Me.CVPTI.Properties.Appearance.Options.UseForeColor = True
        Me.CVPTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CVPTI.Properties.Caption = "VPTI"
        Me.CVPTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem6.Text = "AutoParte"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "VIDRIO PUERTA TRASERA IZQUIERDA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.CVPTI.SuperTip = SuperToolTip6
        Me.CVPTI.TabIndex = 37
        'CMPTD
        Me.CMPTD.Location = New System.Drawing.Point(502, 107)
        Me.CMPTD.Name = "CMPTD"
        Me.CMPTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CMPTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CMPTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CMPTD.Properties.Appearance.Options.UseBackColor = True
        Me.CMPTD.Properties.Appearance.Options.UseFont = True
        Me.CMPTD.Properties.Appearance.Options.UseForeColor = True
        Me.CMPTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CMPTD.Properties.Caption = "MPTD"
        Me.CMPTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem7.Text = "AutoParte"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "MOLDURA PUERTA TRASERA DERECHA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.CMPTD.SuperTip = SuperToolTip7
        Me.CMPTD.TabIndex = 37
        'CMPDD
        Me.CMPDD.Location = New System.Drawing.Point(405, 103)
        Me.CMPDD.Name = "CMPDD"
        Me.CMPDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CMPDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CMPDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CMPDD.Properties.Appearance.Options.UseBackColor = True
        Me.CMPDD.Properties.Appearance.Options.UseFont = True
        Me.CMPDD.Properties.Appearance.Options.UseForeColor = True
        Me.CMPDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CMPDD.Properties.Caption = "MPDD"
        Me.CMPDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem8.Text = "AutoParte"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "MOLDURA PUERTA DEL. DERECHA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.CMPDD.SuperTip = SuperToolTip8
        Me.CMPDD.TabIndex = 37
        'CMPTI
        Me.CMPTI.Location = New System.Drawing.Point(502, 482)
        Me.CMPTI.Name = "CMPTI"
        Me.CMPTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CMPTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CMPTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CMPTI.Properties.Appearance.Options.UseBackColor = True
        Me.CMPTI.Properties.Appearance.Options.UseFont = True
        Me.CMPTI.Properties.Appearance.Options.UseForeColor = True
        Me.CMPTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CMPTI.Properties.Caption = "MPTI"
        Me.CMPTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem9.Text = "AutoParte"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "MOLDURA PUERTA TRASERA IZQUIERDA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.CMPTI.SuperTip = SuperToolTip9
        Me.CMPTI.TabIndex = 37
        'CPTI
        Me.CPTI.Location = New System.Drawing.Point(492, 446)
        Me.CPTI.Name = "CPTI"
        Me.CPTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CPTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CPTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CPTI.Properties.Appearance.Options.UseBackColor = True
        Me.CPTI.Properties.Appearance.Options.UseFont = True
        Me.CPTI.Properties.Appearance.Options.UseForeColor = True
        Me.CPTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CPTI.Properties.Caption = "PTI"
        Me.CPTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem10.Text = "AutoParte"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "PUERTA TRASERA IZQUIERDA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.CPTI.SuperTip = SuperToolTip10
        Me.CPTI.TabIndex = 37
        'CPTD
        Me.CPTD.Location = New System.Drawing.Point(492, 130)
        Me.CPTD.Name = "CPTD"
        Me.CPTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CPTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CPTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CPTD.Properties.Appearance.Options.UseBackColor = True
        Me.CPTD.Properties.Appearance.Options.UseFont = True
        Me.CPTD.Properties.Appearance.Options.UseForeColor = True
        Me.CPTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CPTD.Properties.Caption = "PTD"
        Me.CPTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem11.Text = "AutoParte"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "PUERTA TRASERA DERECHA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.CPTD.SuperTip = SuperToolTip11
        Me.CPTD.TabIndex = 37
        'CPDD
        Me.CPDD.Location = New System.Drawing.Point(396, 130)
        Me.CPDD.Name = "CPDD"
        Me.CPDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CPDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CPDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CPDD.Properties.Appearance.Options.UseBackColor = True
        Me.CPDD.Properties.Appearance.Options.UseFont = True
        Me.CPDD.Properties.Appearance.Options.UseForeColor = True
        Me.CPDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CPDD.Properties.Caption = "PDD"
        Me.CPDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem12.Text = "AutoParte"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "PUERTA DELANTERA DERECHA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.CPDD.SuperTip = SuperToolTip12
        Me.CPDD.TabIndex = 37
        'CPDI
        Me.CPDI.Location = New System.Drawing.Point(396, 446)
        Me.CPDI.Name = "CPDI"
        Me.CPDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CPDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CPDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CPDI.Properties.Appearance.Options.UseBackColor = True
        Me.CPDI.Properties.Appearance.Options.UseFont = True
        Me.CPDI.Properties.Appearance.Options.UseForeColor = True
        Me.CPDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CPDI.Properties.Caption = "PDI"
        Me.CPDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem13.Text = "AutoParte"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "PUERTA DELANTERA IZQUIERDA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.CPDI.SuperTip = SuperToolTip13
        Me.CPDI.TabIndex = 37
        'CMPDI
        Me.CMPDI.Location = New System.Drawing.Point(396, 482)
        Me.CMPDI.Name = "CMPDI"
        Me.CMPDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CMPDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CMPDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CMPDI.Properties.Appearance.Options.UseBackColor = True
        Me.CMPDI.Properties.Appearance.Options.UseFont = True
        Me.CMPDI.Properties.Appearance.Options.UseForeColor = True
        Me.CMPDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CMPDI.Properties.Caption = "MPDI"
        Me.CMPDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem14.Text = "AutoParte"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "MOLDURA PUERTA DEL. IZQUIERDA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.CMPDI.SuperTip = SuperToolTip14
        Me.CMPDI.TabIndex = 37
        'CVPDI
        Me.CVPDI.Location = New System.Drawing.Point(414, 409)
        Me.CVPDI.Name = "CVPDI"
        Me.CVPDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CVPDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CVPDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CVPDI.Properties.Appearance.Options.UseBackColor = True
        Me.CVPDI.Properties.Appearance.Options.UseFont = True
        Me.CVPDI.Properties.Appearance.Options.UseForeColor = True
        Me.CVPDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CVPDI.Properties.Caption = "VPDI"
        Me.CVPDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem15.Text = "AutoParte"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "VIDRIO PUERTA DELANTERA IZQUIERDA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.CVPDI.SuperTip = SuperToolTip15
        Me.CVPDI.TabIndex = 37
        'CLAI
        Me.CLAI.Location = New System.Drawing.Point(459, 374)
        Me.CLAI.Name = "CLAI"
        Me.CLAI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CLAI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CLAI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CLAI.Properties.Appearance.Options.UseBackColor = True
        Me.CLAI.Properties.Appearance.Options.UseFont = True
        Me.CLAI.Properties.Appearance.Options.UseForeColor = True
        Me.CLAI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CLAI.Properties.Caption = "LAI"
        Me.CLAI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem16.Text = "AutoParte"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "LATERAL IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.CLAI.SuperTip = SuperToolTip16
        Me.CLAI.TabIndex = 37
        'CLAD
        Me.CLAD.Location = New System.Drawing.Point(459, 208)
        Me.CLAD.Name = "CLAD"
        Me.CLAD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CLAD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CLAD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CLAD.Properties.Appearance.Options.UseBackColor = True
        Me.CLAD.Properties.Appearance.Options.UseFont = True
        Me.CLAD.Properties.Appearance.Options.UseForeColor = True
        Me.CLAD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CLAD.Properties.Caption = "LAD"
        Me.CLAD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem17.Text = "AutoParte"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "LATERAL DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.CLAD.SuperTip = SuperToolTip17
        Me.CLAD.TabIndex = 37
        'CZD
        Me.CZD.Location = New System.Drawing.Point(473, 80)
        Me.CZD.Name = "CZD"
        Me.CZD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CZD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CZD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CZD.Properties.Appearance.Options.UseBackColor = True
        Me.CZD.Properties.Appearance.Options.UseFont = True
        Me.CZD.Properties.Appearance.Options.UseForeColor = True
        Me.CZD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CZD.Properties.Caption = "ZD"
        Me.CZD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem18.Text = "AutoParte"
        ToolTipItem18.LeftIndent = 6
        ToolTipItem18.Text = "ZOCALO DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip18.Items.Add(ToolTipTitleItem18)
        SuperToolTip18.Items.Add(ToolTipItem18)
        Me.CZD.SuperTip = SuperToolTip18
        Me.CZD.TabIndex = 37
        'CNEDD
        Me.CNEDD.Location = New System.Drawing.Point(287, 103)
        Me.CNEDD.Name = "CNEDD"
        Me.CNEDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CNEDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CNEDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CNEDD.Properties.Appearance.Options.UseBackColor = True
        Me.CNEDD.Properties.Appearance.Options.UseFont = True
        Me.CNEDD.Properties.Appearance.Options.UseForeColor = True
        Me.CNEDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CNEDD.Properties.Caption = "NEDD"
        Me.CNEDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem19.Text = "AutoParte"
        ToolTipItem19.LeftIndent = 6
        ToolTipItem19.Text = "NEUMATICO DEL. DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip19.Items.Add(ToolTipTitleItem19)
        SuperToolTip19.Items.Add(ToolTipItem19)
        Me.CNEDD.SuperTip = SuperToolTip19
        Me.CNEDD.TabIndex = 37
        'CNEDI
        Me.CNEDI.Location = New System.Drawing.Point(278, 482)
        Me.CNEDI.Name = "CNEDI"
        Me.CNEDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CNEDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CNEDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CNEDI.Properties.Appearance.Options.UseBackColor = True
        Me.CNEDI.Properties.Appearance.Options.UseFont = True
        Me.CNEDI.Properties.Appearance.Options.UseForeColor = True
        Me.CNEDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CNEDI.Properties.Caption = "NEDI"
        Me.CNEDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem20.Text = "AutoParte"
        ToolTipItem20.LeftIndent = 6
        ToolTipItem20.Text = "NEUMATICO DEL. IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip20.Items.Add(ToolTipTitleItem20)
        SuperToolTip20.Items.Add(ToolTipItem20)
        Me.CNEDI.SuperTip = SuperToolTip20
        Me.CNEDI.TabIndex = 37
        'CNETI
        Me.CNETI.Location = New System.Drawing.Point(646, 469)
        Me.CNETI.Name = "CNETI"
        Me.CNETI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CNETI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CNETI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CNETI.Properties.Appearance.Options.UseBackColor = True
        Me.CNETI.Properties.Appearance.Options.UseFont = True
        Me.CNETI.Properties.Appearance.Options.UseForeColor = True
        Me.CNETI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CNETI.Properties.Caption = "NETI"
        Me.CNETI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem21.Text = "AutoParte"
        ToolTipItem21.LeftIndent = 6
        ToolTipItem21.Text = "NEUMATICO TRASERO IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip21.Items.Add(ToolTipTitleItem21)
        SuperToolTip21.Items.Add(ToolTipItem21)
        Me.CNETI.SuperTip = SuperToolTip21
        Me.CNETI.TabIndex = 37
        'CNETD
        Me.CNETD.Location = New System.Drawing.Point(646, 117)
        Me.CNETD.Name = "CNETD"
        Me.CNETD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CNETD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CNETD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CNETD.Properties.Appearance.Options.UseBackColor = True
        Me.CNETD.Properties.Appearance.Options.UseFont = True
        Me.CNETD.Properties.Appearance.Options.UseForeColor = True
        Me.CNETD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CNETD.Properties.Caption = "NETD"
        Me.CNETD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem22.Text = "AutoParte"
        ToolTipItem22.LeftIndent = 6
        ToolTipItem22.Text = "NEUMATICO TRASERO DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip22.Items.Add(ToolTipTitleItem22)
        SuperToolTip22.Items.Add(ToolTipItem22)
        Me.CNETD.SuperTip = SuperToolTip22
        Me.CNETD.TabIndex = 37
        'CTRTD
        Me.CTRTD.Location = New System.Drawing.Point(614, 167)
        Me.CTRTD.Name = "CTRTD"
        Me.CTRTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CTRTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CTRTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CTRTD.Properties.Appearance.Options.UseBackColor = True
        Me.CTRTD.Properties.Appearance.Options.UseFont = True
        Me.CTRTD.Properties.Appearance.Options.UseForeColor = True
        Me.CTRTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CTRTD.Properties.Caption = "TRTD"
        Me.CTRTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem23.Text = "AutoParte"
        ToolTipItem23.LeftIndent = 6
        ToolTipItem23.Text = "TAZA RUEDA TRASERA DERECHA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip23.Items.Add(ToolTipTitleItem23)
        SuperToolTip23.Items.Add(ToolTipItem23)
        Me.CTRTD.SuperTip = SuperToolTip23
        Me.CTRTD.TabIndex = 37
        'CTRTI
        Me.CTRTI.Location = New System.Drawing.Point(612, 450)
        Me.CTRTI.Name = "CTRTI"
        Me.CTRTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CTRTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CTRTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CTRTI.Properties.Appearance.Options.UseBackColor = True
        Me.CTRTI.Properties.Appearance.Options.UseFont = True
        Me.CTRTI.Properties.Appearance.Options.UseForeColor = True
        Me.CTRTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CTRTI.Properties.Caption = "TRTI"
        Me.CTRTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem24.Text = "AutoParte"
        ToolTipItem24.LeftIndent = 6
        ToolTipItem24.Text = "TAZA RUEDA TRASERA IZQUIERDA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip24.Items.Add(ToolTipTitleItem24)
        SuperToolTip24.Items.Add(ToolTipItem24)
        Me.CTRTI.SuperTip = SuperToolTip24
        Me.CTRTI.TabIndex = 37
        'CTRDI
        Me.CTRDI.Location = New System.Drawing.Point(300, 455)
        Me.CTRDI.Name = "CTRDI"
        Me.CTRDI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CTRDI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CTRDI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CTRDI.Properties.Appearance.Options.UseBackColor = True
        Me.CTRDI.Properties.Appearance.Options.UseFont = True
        Me.CTRDI.Properties.Appearance.Options.UseForeColor = True
        Me.CTRDI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CTRDI.Properties.Caption = "TRDI"
        Me.CTRDI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem25.Text = "AutoParte"
        ToolTipItem25.LeftIndent = 6
        ToolTipItem25.Text = "TAZA RUEDA DEL. IZQUIERDA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip25.Items.Add(ToolTipTitleItem25)
        SuperToolTip25.Items.Add(ToolTipItem25)
        Me.CTRDI.SuperTip = SuperToolTip25
        Me.CTRDI.TabIndex = 37
        'CTRDD
        Me.CTRDD.Location = New System.Drawing.Point(300, 157)
        Me.CTRDD.Name = "CTRDD"
        Me.CTRDD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CTRDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CTRDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CTRDD.Properties.Appearance.Options.UseBackColor = True
        Me.CTRDD.Properties.Appearance.Options.UseFont = True
        Me.CTRDD.Properties.Appearance.Options.UseForeColor = True
        Me.CTRDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CTRDD.Properties.Caption = "TRDD"
        Me.CTRDD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem26.Text = "AutoParte"
        ToolTipItem26.LeftIndent = 6
        ToolTipItem26.Text = "TAZA RUEDA DEL. DERECHA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip26.Items.Add(ToolTipTitleItem26)
        SuperToolTip26.Items.Add(ToolTipItem26)
        Me.CTRDD.SuperTip = SuperToolTip26
        Me.CTRDD.TabIndex = 37
        'CLLTD
        Me.CLLTD.Location = New System.Drawing.Point(631, 144)
        Me.CLLTD.Name = "CLLTD"
        Me.CLLTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CLLTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CLLTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CLLTD.Properties.Appearance.Options.UseBackColor = True
        Me.CLLTD.Properties.Appearance.Options.UseFont = True
        Me.CLLTD.Properties.Appearance.Options.UseForeColor = True
        Me.CLLTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CLLTD.Properties.Caption = "LLTD"
        Me.CLLTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem27.Text = "AutoParte"
        ToolTipItem27.LeftIndent = 6
        ToolTipItem27.Text = "LLANTA TRASERA DERECHA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip27.Items.Add(ToolTipTitleItem27)
        SuperToolTip27.Items.Add(ToolTipItem27)
        Me.CLLTD.SuperTip = SuperToolTip27
        Me.CLLTD.TabIndex = 37
        'CPTTD
        Me.CPTTD.Location = New System.Drawing.Point(733, 130)
        Me.CPTTD.Name = "CPTTD"
        Me.CPTTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CPTTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CPTTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CPTTD.Properties.Appearance.Options.UseBackColor = True
        Me.CPTTD.Properties.Appearance.Options.UseFont = True
        Me.CPTTD.Properties.Appearance.Options.UseForeColor = True
        Me.CPTTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CPTTD.Properties.Caption = "PTTD"
        Me.CPTTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem28.Text = "AutoParte"
        ToolTipItem28.LeftIndent = 6
        ToolTipItem28.Text = "PARAGOLGE TRASERO DERECHO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip28.Items.Add(ToolTipTitleItem28)
        SuperToolTip28.Items.Add(ToolTipItem28)
        Me.CPTTD.SuperTip = SuperToolTip28
        Me.CPTTD.TabIndex = 37
        'CPTTI
        Me.CPTTI.Location = New System.Drawing.Point(733, 446)
        Me.CPTTI.Name = "CPTTI"
        Me.CPTTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CPTTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CPTTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CPTTI.Properties.Appearance.Options.UseBackColor = True
        Me.CPTTI.Properties.Appearance.Options.UseFont = True
        Me.CPTTI.Properties.Appearance.Options.UseForeColor = True
        Me.CPTTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CPTTI.Properties.Caption = "PTTI"
        Me.CPTTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem29.Text = "AutoParte"
        ToolTipItem29.LeftIndent = 6
        ToolTipItem29.Text = "PARAGOLPE TRASERO IZQUIERDO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip29.Items.Add(ToolTipTitleItem29)
        SuperToolTip29.Items.Add(ToolTipItem29)
        Me.CPTTI.SuperTip = SuperToolTip29
        Me.CPTTI.TabIndex = 37
        'CGTD
        Me.CGTD.Location = New System.Drawing.Point(660, 194)
        Me.CGTD.Name = "CGTD"
        Me.CGTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CGTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CGTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CGTD.Properties.Appearance.Options.UseBackColor = True
        Me.CGTD.Properties.Appearance.Options.UseFont = True
        Me.CGTD.Properties.Appearance.Options.UseForeColor = True
        Me.CGTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CGTD.Properties.Caption = "GTD"
        Me.CGTD.Size = New System.Drawing.Size(62, 21)
    End Sub


End Class
