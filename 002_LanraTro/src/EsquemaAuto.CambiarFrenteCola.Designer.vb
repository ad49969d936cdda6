Partial Class EsquemaAuto
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentCambiarFrenteCola()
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
        Dim SuperToolTip35 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem35 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem35 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip36 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem36 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem36 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip37 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem37 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem37 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip38 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem38 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem38 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EsquemaAuto))
        ToolTipTitleItem10.Text = "AutoParte"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "GUARDABARRO TRASERO DERECHO" & vbCrLf
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.CGTD.SuperTip = SuperToolTip10
        Me.CGTD.TabIndex = 37
        Me.CGTI.Location = New System.Drawing.Point(660, 391)
        Me.CGTI.Name = "CGTI"
        Me.CGTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CGTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CGTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CGTI.Properties.Appearance.Options.UseBackColor = True
        Me.CGTI.Properties.Appearance.Options.UseFont = True
        Me.CGTI.Properties.Appearance.Options.UseForeColor = True
        Me.CGTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CGTI.Properties.Caption = "GTI"
        Me.CGTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem11.Text = "AutoParte"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "GUARDABARRO TRASERO IZQUEIRDO" & vbCrLf
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.CGTI.SuperTip = SuperToolTip11
        Me.CGTI.TabIndex = 37
        Me.CFTI.Location = New System.Drawing.Point(733, 391)
        Me.CFTI.Name = "CFTI"
        Me.CFTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CFTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CFTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CFTI.Properties.Appearance.Options.UseBackColor = True
        Me.CFTI.Properties.Appearance.Options.UseFont = True
        Me.CFTI.Properties.Appearance.Options.UseForeColor = True
        Me.CFTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CFTI.Properties.Caption = "FTI"
        Me.CFTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem12.Text = "AutoParte"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "FARO TRASERO IZQUIERDO" & vbCrLf
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.CFTI.SuperTip = SuperToolTip12
        Me.CFTI.TabIndex = 37
        Me.CGLD.Location = New System.Drawing.Point(278, 194)
        Me.CGLD.Name = "CGLD"
        Me.CGLD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CGLD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CGLD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CGLD.Properties.Appearance.Options.UseBackColor = True
        Me.CGLD.Properties.Appearance.Options.UseFont = True
        Me.CGLD.Properties.Appearance.Options.UseForeColor = True
        Me.CGLD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CGLD.Properties.Caption = "GLD"
        Me.CGLD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem13.Text = "AutoParte"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "GIRO LATERAL DERECHO" & vbCrLf
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.CGLD.SuperTip = SuperToolTip13
        Me.CGLD.TabIndex = 37
        Me.CGLI.Location = New System.Drawing.Point(278, 382)
        Me.CGLI.Name = "CGLI"
        Me.CGLI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CGLI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CGLI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CGLI.Properties.Appearance.Options.UseBackColor = True
        Me.CGLI.Properties.Appearance.Options.UseFont = True
        Me.CGLI.Properties.Appearance.Options.UseForeColor = True
        Me.CGLI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CGLI.Properties.Caption = "GLI"
        Me.CGLI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem14.Text = "AutoParte"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "GIRO LATERAL IZQUIERDO" & vbCrLf
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.CGLI.SuperTip = SuperToolTip14
        Me.CGLI.TabIndex = 37
        Me.COI.Location = New System.Drawing.Point(164, 391)
        Me.COI.Name = "COI"
        Me.COI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.COI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.COI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.COI.Properties.Appearance.Options.UseBackColor = True
        Me.COI.Properties.Appearance.Options.UseFont = True
        Me.COI.Properties.Appearance.Options.UseForeColor = True
        Me.COI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.COI.Properties.Caption = "OI"
        Me.COI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem15.Text = "AutoParte"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "OPTICA IZQUIERDA" & vbCrLf
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.COI.SuperTip = SuperToolTip15
        Me.COI.TabIndex = 37
        Me.CRFAI.Location = New System.Drawing.Point(28, 409)
        Me.CRFAI.Name = "CRFAI"
        Me.CRFAI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CRFAI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CRFAI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CRFAI.Properties.Appearance.Options.UseBackColor = True
        Me.CRFAI.Properties.Appearance.Options.UseFont = True
        Me.CRFAI.Properties.Appearance.Options.UseForeColor = True
        Me.CRFAI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CRFAI.Properties.Caption = "RFAI"
        Me.CRFAI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem16.Text = "AutoParte" & vbCrLf
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "REJILLA FARO AUXILIAR IZQUIERDO" & vbCrLf
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.CRFAI.SuperTip = SuperToolTip16
        Me.CRFAI.TabIndex = 37
        Me.CFAI.Location = New System.Drawing.Point(96, 409)
        Me.CFAI.Name = "CFAI"
        Me.CFAI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CFAI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CFAI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CFAI.Properties.Appearance.Options.UseBackColor = True
        Me.CFAI.Properties.Appearance.Options.UseFont = True
        Me.CFAI.Properties.Appearance.Options.UseForeColor = True
        Me.CFAI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CFAI.Properties.Caption = "FAI"
        Me.CFAI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem17.Text = "AutoParte"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "FARO AUXILIAR IZQUIERDO" & vbCrLf
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.CFAI.SuperTip = SuperToolTip17
        Me.CFAI.TabIndex = 37
        Me.CRFAD.Location = New System.Drawing.Point(39, 167)
        Me.CRFAD.Name = "CRFAD"
        Me.CRFAD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CRFAD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CRFAD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CRFAD.Properties.Appearance.Options.UseBackColor = True
        Me.CRFAD.Properties.Appearance.Options.UseFont = True
        Me.CRFAD.Properties.Appearance.Options.UseForeColor = True
        Me.CRFAD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CRFAD.Properties.Caption = "RFAD"
        Me.CRFAD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem18.Text = "AutoParte"
        ToolTipItem18.LeftIndent = 6
        ToolTipItem18.Text = "REJILLA FARO AUXILIAR DERECHO"
        SuperToolTip18.Items.Add(ToolTipTitleItem18)
        SuperToolTip18.Items.Add(ToolTipItem18)
        Me.CRFAD.SuperTip = SuperToolTip18
        Me.CRFAD.TabIndex = 37
        Me.CFAD.Location = New System.Drawing.Point(107, 167)
        Me.CFAD.Name = "CFAD"
        Me.CFAD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CFAD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CFAD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CFAD.Properties.Appearance.Options.UseBackColor = True
        Me.CFAD.Properties.Appearance.Options.UseFont = True
        Me.CFAD.Properties.Appearance.Options.UseForeColor = True
        Me.CFAD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CFAD.Properties.Caption = "FAD"
        Me.CFAD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem19.Text = "AutoParte"
        ToolTipItem19.LeftIndent = 6
        ToolTipItem19.Text = "FARO AUXILIAR DERECHO" & vbCrLf
        SuperToolTip19.Items.Add(ToolTipTitleItem19)
        SuperToolTip19.Items.Add(ToolTipItem19)
        Me.CFAD.SuperTip = SuperToolTip19
        Me.CFAD.TabIndex = 37
        Me.COD.Location = New System.Drawing.Point(164, 194)
        Me.COD.Name = "COD"
        Me.COD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.COD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.COD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.COD.Properties.Appearance.Options.UseBackColor = True
        Me.COD.Properties.Appearance.Options.UseFont = True
        Me.COD.Properties.Appearance.Options.UseForeColor = True
        Me.COD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.COD.Properties.Caption = "OD"
        Me.COD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem20.Text = "AutoParte" & vbCrLf
        ToolTipItem20.LeftIndent = 6
        ToolTipItem20.Text = "OPTICA DERECHA" & vbCrLf
        SuperToolTip20.Items.Add(ToolTipTitleItem20)
        SuperToolTip20.Items.Add(ToolTipItem20)
        Me.COD.SuperTip = SuperToolTip20
        Me.COD.TabIndex = 37
        Me.CPC.Location = New System.Drawing.Point(733, 252)
        Me.CPC.Name = "CPC"
        Me.CPC.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CPC.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CPC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CPC.Properties.Appearance.Options.UseBackColor = True
        Me.CPC.Properties.Appearance.Options.UseFont = True
        Me.CPC.Properties.Appearance.Options.UseForeColor = True
        Me.CPC.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CPC.Properties.Caption = "PC"
        Me.CPC.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem21.Text = "AutoParte"
        ToolTipItem21.LeftIndent = 6
        ToolTipItem21.Text = "PANEL DE COLA"
        SuperToolTip21.Items.Add(ToolTipTitleItem21)
        SuperToolTip21.Items.Add(ToolTipItem21)
        Me.CPC.SuperTip = SuperToolTip21
        Me.CPC.TabIndex = 37
        Me.CFTD.Location = New System.Drawing.Point(733, 194)
        Me.CFTD.Name = "CFTD"
        Me.CFTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CFTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CFTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CFTD.Properties.Appearance.Options.UseBackColor = True
        Me.CFTD.Properties.Appearance.Options.UseFont = True
        Me.CFTD.Properties.Appearance.Options.UseForeColor = True
        Me.CFTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CFTD.Properties.Caption = "FTD"
        Me.CFTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem22.Text = "AutoParte"
        ToolTipItem22.LeftIndent = 6
        ToolTipItem22.Text = "FARO TRASERO DERECHO" & vbCrLf
        SuperToolTip22.Items.Add(ToolTipTitleItem22)
        SuperToolTip22.Items.Add(ToolTipItem22)
        Me.CFTD.SuperTip = SuperToolTip22
        Me.CFTD.TabIndex = 37
        Me.CPOTD.Location = New System.Drawing.Point(660, 252)
        Me.CPOTD.Name = "CPOTD"
        Me.CPOTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CPOTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CPOTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CPOTD.Properties.Appearance.Options.UseBackColor = True
        Me.CPOTD.Properties.Appearance.Options.UseFont = True
        Me.CPOTD.Properties.Appearance.Options.UseForeColor = True
        Me.CPOTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CPOTD.Properties.Caption = "POTD"
        Me.CPOTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem23.Text = "AutoParte"
        ToolTipItem23.LeftIndent = 6
        ToolTipItem23.Text = "PORTON TRASERO DERECHO" & vbCrLf
        SuperToolTip23.Items.Add(ToolTipTitleItem23)
        SuperToolTip23.Items.Add(ToolTipItem23)
        Me.CPOTD.SuperTip = SuperToolTip23
        Me.CPOTD.TabIndex = 37
        Me.CPOTI.Location = New System.Drawing.Point(660, 333)
        Me.CPOTI.Name = "CPOTI"
        Me.CPOTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CPOTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CPOTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CPOTI.Properties.Appearance.Options.UseBackColor = True
        Me.CPOTI.Properties.Appearance.Options.UseFont = True
        Me.CPOTI.Properties.Appearance.Options.UseForeColor = True
        Me.CPOTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CPOTI.Properties.Caption = "POTI"
        Me.CPOTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem24.Text = "AutoParte"
        ToolTipItem24.LeftIndent = 6
        ToolTipItem24.Text = "PORTON TRASERO IZQUIERDO" & vbCrLf
        SuperToolTip24.Items.Add(ToolTipTitleItem24)
        SuperToolTip24.Items.Add(ToolTipItem24)
        Me.CPOTI.SuperTip = SuperToolTip24
        Me.CPOTI.TabIndex = 37
        Me.CREJS.Location = New System.Drawing.Point(83, 269)
        Me.CREJS.Name = "CREJS"
        Me.CREJS.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CREJS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CREJS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CREJS.Properties.Appearance.Options.UseBackColor = True
        Me.CREJS.Properties.Appearance.Options.UseFont = True
        Me.CREJS.Properties.Appearance.Options.UseForeColor = True
        Me.CREJS.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CREJS.Properties.Caption = "REJS"
        Me.CREJS.Size = New System.Drawing.Size(65, 21)
        ToolTipTitleItem25.Text = "AutoParte"
        ToolTipItem25.LeftIndent = 6
        ToolTipItem25.Text = "REJILLA SUPERIOR" & vbCrLf
        SuperToolTip25.Items.Add(ToolTipTitleItem25)
        SuperToolTip25.Items.Add(ToolTipItem25)
        Me.CREJS.SuperTip = SuperToolTip25
        Me.CREJS.TabIndex = 37
        Me.CFRENTE.Location = New System.Drawing.Point(151, 292)
        Me.CFRENTE.Name = "CFRENTE"
        Me.CFRENTE.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CFRENTE.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CFRENTE.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CFRENTE.Properties.Appearance.Options.UseBackColor = True
        Me.CFRENTE.Properties.Appearance.Options.UseFont = True
        Me.CFRENTE.Properties.Appearance.Options.UseForeColor = True
        Me.CFRENTE.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CFRENTE.Properties.Caption = "FRENTE"
        Me.CFRENTE.Size = New System.Drawing.Size(75, 21)
        ToolTipTitleItem26.Text = "AutoParte"
        ToolTipItem26.LeftIndent = 6
        ToolTipItem26.Text = "FRENTE" & vbCrLf
        SuperToolTip26.Items.Add(ToolTipTitleItem26)
        SuperToolTip26.Items.Add(ToolTipItem26)
        Me.CFRENTE.SuperTip = SuperToolTip26
        Me.CFRENTE.TabIndex = 37
        Me.CREJI.Location = New System.Drawing.Point(86, 333)
        Me.CREJI.Name = "CREJI"
        Me.CREJI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CREJI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CREJI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CREJI.Properties.Appearance.Options.UseBackColor = True
        Me.CREJI.Properties.Appearance.Options.UseFont = True
        Me.CREJI.Properties.Appearance.Options.UseForeColor = True
        Me.CREJI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CREJI.Properties.Caption = "REJI"
        Me.CREJI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem27.Text = "AutoParte"
        ToolTipItem27.LeftIndent = 6
        ToolTipItem27.Text = "REJILLA INFERIOR" & vbCrLf
        SuperToolTip27.Items.Add(ToolTipTitleItem27)
        SuperToolTip27.Items.Add(ToolTipItem27)
        Me.CREJI.SuperTip = SuperToolTip27
        Me.CREJI.TabIndex = 37
        Me.CPAD.Location = New System.Drawing.Point(125, 242)
        Me.CPAD.Name = "CPAD"
        Me.CPAD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CPAD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CPAD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CPAD.Properties.Appearance.Options.UseBackColor = True
        Me.CPAD.Properties.Appearance.Options.UseFont = True
        Me.CPAD.Properties.Appearance.Options.UseForeColor = True
        Me.CPAD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CPAD.Properties.Caption = "PAD"
        Me.CPAD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem28.Text = "AutoParte"
        ToolTipItem28.LeftIndent = 6
        ToolTipItem28.Text = "PARAGOLPE DELANTERO" & vbCrLf & vbCrLf
        SuperToolTip28.Items.Add(ToolTipTitleItem28)
        SuperToolTip28.Items.Add(ToolTipItem28)
        Me.CPAD.SuperTip = SuperToolTip28
        Me.CPAD.TabIndex = 37
        Me.CCAPO.Location = New System.Drawing.Point(242, 292)
        Me.CCAPO.Name = "CCAPO"
        Me.CCAPO.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CCAPO.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CCAPO.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CCAPO.Properties.Appearance.Options.UseBackColor = True
        Me.CCAPO.Properties.Appearance.Options.UseFont = True
        Me.CCAPO.Properties.Appearance.Options.UseForeColor = True
        Me.CCAPO.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CCAPO.Properties.Caption = "CAPO"
        Me.CCAPO.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem29.Text = "AutoParte"
        ToolTipItem29.LeftIndent = 6
        ToolTipItem29.Text = "CAPO" & vbCrLf
        SuperToolTip29.Items.Add(ToolTipTitleItem29)
        SuperToolTip29.Items.Add(ToolTipItem29)
        Me.CCAPO.SuperTip = SuperToolTip29
        Me.CCAPO.TabIndex = 37
        Me.CPAR.Location = New System.Drawing.Point(377, 292)
        Me.CPAR.Name = "CPAR"
        Me.CPAR.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CPAR.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CPAR.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CPAR.Properties.Appearance.Options.UseBackColor = True
        Me.CPAR.Properties.Appearance.Options.UseFont = True
        Me.CPAR.Properties.Appearance.Options.UseForeColor = True
        Me.CPAR.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CPAR.Properties.Caption = "PAR"
        Me.CPAR.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem30.Text = "AutoParte"
        ToolTipItem30.LeftIndent = 6
        ToolTipItem30.Text = "PARABRISA" & vbCrLf
        SuperToolTip30.Items.Add(ToolTipTitleItem30)
        SuperToolTip30.Items.Add(ToolTipItem30)
        Me.CPAR.SuperTip = SuperToolTip30
        Me.CPAR.TabIndex = 37
        Me.CTECH.Location = New System.Drawing.Point(459, 292)
        Me.CTECH.Name = "CTECH"
        Me.CTECH.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CTECH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CTECH.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CTECH.Properties.Appearance.Options.UseBackColor = True
        Me.CTECH.Properties.Appearance.Options.UseFont = True
        Me.CTECH.Properties.Appearance.Options.UseForeColor = True
        Me.CTECH.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CTECH.Properties.Caption = "TECH"
        Me.CTECH.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem31.Text = "AutoParte"
        ToolTipItem31.LeftIndent = 6
        ToolTipItem31.Text = "TECHO" & vbCrLf
        SuperToolTip31.Items.Add(ToolTipTitleItem31)
        SuperToolTip31.Items.Add(ToolTipItem31)
        Me.CTECH.SuperTip = SuperToolTip31
        Me.CTECH.TabIndex = 37
        Me.CLUN.Location = New System.Drawing.Point(579, 292)
        Me.CLUN.Name = "CLUN"
        Me.CLUN.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CLUN.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CLUN.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CLUN.Properties.Appearance.Options.UseBackColor = True
        Me.CLUN.Properties.Appearance.Options.UseFont = True
        Me.CLUN.Properties.Appearance.Options.UseForeColor = True
        Me.CLUN.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CLUN.Properties.Caption = "LUN"
        Me.CLUN.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem32.Text = "AutoParte"
        ToolTipItem32.LeftIndent = 6
        ToolTipItem32.Text = "LUNETA" & vbCrLf
        SuperToolTip32.Items.Add(ToolTipTitleItem32)
        SuperToolTip32.Items.Add(ToolTipItem32)
        Me.CLUN.SuperTip = SuperToolTip32
        Me.CLUN.TabIndex = 37
        Me.CTB.Location = New System.Drawing.Point(648, 292)
        Me.CTB.Name = "CTB"
        Me.CTB.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CTB.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CTB.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CTB.Properties.Appearance.Options.UseBackColor = True
        Me.CTB.Properties.Appearance.Options.UseFont = True
        Me.CTB.Properties.Appearance.Options.UseForeColor = True
        Me.CTB.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CTB.Properties.Caption = "TB"
        Me.CTB.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem33.Text = "AutoParte"
        ToolTipItem33.LeftIndent = 6
        ToolTipItem33.Text = "TAPA BAUL" & vbCrLf
        SuperToolTip33.Items.Add(ToolTipTitleItem33)
        SuperToolTip33.Items.Add(ToolTipItem33)
        Me.CTB.SuperTip = SuperToolTip33
        Me.CTB.TabIndex = 37
        Me.CPT.Location = New System.Drawing.Point(716, 292)
        Me.CPT.Name = "CPT"
        Me.CPT.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CPT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CPT.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CPT.Properties.Appearance.Options.UseBackColor = True
        Me.CPT.Properties.Appearance.Options.UseFont = True
        Me.CPT.Properties.Appearance.Options.UseForeColor = True
        Me.CPT.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CPT.Properties.Caption = "PT"
        Me.CPT.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem34.Text = "AutoParte"
        ToolTipItem34.LeftIndent = 6
        ToolTipItem34.Text = "PORTON TRASERO" & vbCrLf
        SuperToolTip34.Items.Add(ToolTipTitleItem34)
        SuperToolTip34.Items.Add(ToolTipItem34)
        Me.CPT.SuperTip = SuperToolTip34
        Me.CPT.TabIndex = 37
        Me.CCPT.Location = New System.Drawing.Point(784, 292)
        Me.CCPT.Name = "CCPT"
        Me.CCPT.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CCPT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CCPT.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CCPT.Properties.Appearance.Options.UseBackColor = True
        Me.CCPT.Properties.Appearance.Options.UseFont = True
        Me.CCPT.Properties.Appearance.Options.UseForeColor = True
        Me.CCPT.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CCPT.Properties.Caption = "CPT"
        Me.CCPT.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem35.Text = "AutoParte"
        ToolTipItem35.LeftIndent = 6
        ToolTipItem35.Text = "CUBRE PORTON TRASERO" & vbCrLf
        SuperToolTip35.Items.Add(ToolTipTitleItem35)
        SuperToolTip35.Items.Add(ToolTipItem35)
        Me.CCPT.SuperTip = SuperToolTip35
        Me.CCPT.TabIndex = 37
        Me.CPAT.Location = New System.Drawing.Point(852, 292)
        Me.CPAT.Name = "CPAT"
        Me.CPAT.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CPAT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CPAT.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CPAT.Properties.Appearance.Options.UseBackColor = True
        Me.CPAT.Properties.Appearance.Options.UseFont = True
        Me.CPAT.Properties.Appearance.Options.UseForeColor = True
        Me.CPAT.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CPAT.Properties.Caption = "PAT"
        Me.CPAT.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem36.Text = "AutoParte"
        ToolTipItem36.LeftIndent = 6
        ToolTipItem36.Text = "PARAGOLPE TRASERO" & vbCrLf
        SuperToolTip36.Items.Add(ToolTipTitleItem36)
        SuperToolTip36.Items.Add(ToolTipItem36)
        Me.CPAT.SuperTip = SuperToolTip36
        Me.CPAT.TabIndex = 37
        Me.CMGTI.Location = New System.Drawing.Point(682, 538)
        Me.CMGTI.Name = "CMGTI"
        Me.CMGTI.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CMGTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CMGTI.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CMGTI.Properties.Appearance.Options.UseBackColor = True
        Me.CMGTI.Properties.Appearance.Options.UseFont = True
        Me.CMGTI.Properties.Appearance.Options.UseForeColor = True
        Me.CMGTI.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CMGTI.Properties.Caption = "MGTI"
        Me.CMGTI.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem37.Text = "AutoParte"
        ToolTipItem37.LeftIndent = 6
        ToolTipItem37.Text = "MOLDURA GUARDABARRO TRASERO IZQUIERDO" & vbCrLf
        SuperToolTip37.Items.Add(ToolTipTitleItem37)
        SuperToolTip37.Items.Add(ToolTipItem37)
        Me.CMGTI.SuperTip = SuperToolTip37
        Me.CMGTI.TabIndex = 37
        Me.CMGTD.Location = New System.Drawing.Point(682, 52)
        Me.CMGTD.Name = "CMGTD"
        Me.CMGTD.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.CMGTD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CMGTD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CMGTD.Properties.Appearance.Options.UseBackColor = True
        Me.CMGTD.Properties.Appearance.Options.UseFont = True
        Me.CMGTD.Properties.Appearance.Options.UseForeColor = True
        Me.CMGTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.CMGTD.Properties.Caption = "MGTD"
        Me.CMGTD.Size = New System.Drawing.Size(62, 21)
        ToolTipTitleItem38.Text = "AutoParte"
        ToolTipItem38.LeftIndent = 6
        ToolTipItem38.Text = "MOLDURA GUARDABARRO TRASERO DERECHO" & vbCrLf
        SuperToolTip38.Items.Add(ToolTipTitleItem38)
        SuperToolTip38.Items.Add(ToolTipItem38)
        Me.CMGTD.SuperTip = SuperToolTip38
        Me.CMGTD.TabIndex = 37
        Me.PictureEdit1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureEdit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureEdit1.EditValue = resources.GetObject("PictureEdit1.EditValue")
        Me.PictureEdit1.Location = New System.Drawing.Point(2, 22)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Size = New System.Drawing.Size(941, 558)
        Me.PictureEdit1.TabIndex = 88
        Me.SOLAPAS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SOLAPAS.Location = New System.Drawing.Point(0, 0)
        Me.SOLAPAS.Name = "SOLAPAS"
        Me.SOLAPAS.SelectedTabPage = Me.XtraTabPage1
        Me.SOLAPAS.Size = New System.Drawing.Size(953, 612)
        Me.SOLAPAS.TabIndex = 35
        Me.SOLAPAS.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        Me.XtraTabPage1.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(947, 586)
        Me.XtraTabPage1.Text = "Cambiar"
    End Sub

End Class
