Partial Class EsquemaCalbeDor
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentVistaDerecha()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EsquemaCalbeDor))
        '
        'CheckEdit6
        '
        Me.CheckEdit6.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit6.TabIndex = 98
        Me.CheckEdit6.Tag = "736"
        '
        'CheckEdit5
        '
        Me.CheckEdit5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit5.Location = New System.Drawing.Point(429, 92)
        Me.CheckEdit5.Name = "CheckEdit5"
        Me.CheckEdit5.Properties.Caption = ""
        Me.CheckEdit5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit5.Properties.ImageIndexChecked = 1
        Me.CheckEdit5.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit5.Properties.Images = Me.imageList3
        Me.CheckEdit5.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit5.TabIndex = 97
        Me.CheckEdit5.Tag = "350"
        '
        'CheckEdit4
        '
        Me.CheckEdit4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit4.Location = New System.Drawing.Point(131, 109)
        Me.CheckEdit4.Name = "CheckEdit4"
        Me.CheckEdit4.Properties.Caption = ""
        Me.CheckEdit4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit4.Properties.ImageIndexChecked = 1
        Me.CheckEdit4.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit4.Properties.Images = Me.imageList3
        Me.CheckEdit4.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit4.TabIndex = 96
        Me.CheckEdit4.Tag = "760"
        '
        'CheckEdit3
        '
        Me.CheckEdit3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit3.Location = New System.Drawing.Point(250, 92)
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Properties.Caption = ""
        Me.CheckEdit3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit3.Properties.ImageIndexChecked = 1
        Me.CheckEdit3.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit3.Properties.Images = Me.imageList3
        Me.CheckEdit3.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit3.TabIndex = 95
        Me.CheckEdit3.Tag = "438"
        '
        'CheckEdit2
        '
        Me.CheckEdit2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit2.Location = New System.Drawing.Point(284, 80)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Properties.Caption = ""
        Me.CheckEdit2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit2.Properties.ImageIndexChecked = 1
        Me.CheckEdit2.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit2.Properties.Images = Me.imageList3
        Me.CheckEdit2.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit2.TabIndex = 94
        Me.CheckEdit2.Tag = "382"
        '
        'CheckEdit1
        '
        Me.CheckEdit1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit1.Location = New System.Drawing.Point(221, 68)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.CheckEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.CheckEdit1.Properties.Caption = ""
        Me.CheckEdit1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit1.Properties.ImageIndexChecked = 1
        Me.CheckEdit1.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit1.Properties.Images = Me.imageList3
        Me.CheckEdit1.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit1.TabIndex = 93
        Me.CheckEdit1.Tag = "502"
        Me.CheckEdit1.ToolTipController = Me.ToolTipController1
        Me.CheckEdit1.ToolTipIconType = DevExpress.Utils.ToolTipIconType.None
        Me.CheckEdit1.ToolTipTitle = "Prueba"
        '
        'FotoEsquemaIzquierda
        '
        Me.FotoEsquemaIzquierda.EditValue = resources.GetObject("FotoEsquemaIzquierda.EditValue")
        Me.FotoEsquemaIzquierda.Location = New System.Drawing.Point(0, 0)
        Me.FotoEsquemaIzquierda.Name = "FotoEsquemaIzquierda"
        Me.FotoEsquemaIzquierda.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.FotoEsquemaIzquierda.Size = New System.Drawing.Size(767, 406)
        Me.FotoEsquemaIzquierda.TabIndex = 2
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit142)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit141)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit140)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit139)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit138)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit137)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit136)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit135)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit134)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit133)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit132)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit131)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit130)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit129)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit128)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit127)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit126)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit125)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit124)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit123)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit122)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit121)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit120)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit119)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit118)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit117)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit116)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit115)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit114)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit113)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit112)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit111)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit110)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit109)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit107)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit106)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit105)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit104)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit103)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit102)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit101)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit100)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit98)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit97)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit96)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit95)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit94)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit93)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit92)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit91)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit90)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit89)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit88)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit87)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit86)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit85)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit84)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit83)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit82)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit81)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit80)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit79)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit78)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit77)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit76)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit75)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit74)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit73)
        Me.XtraTabPage4.Controls.Add(Me.CheckEdit72)
        Me.XtraTabPage4.Controls.Add(Me.FotoEsquemaDerecha)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(767, 406)
        Me.XtraTabPage4.Text = "Vista Derecha (Conductor)"
        '
        'CheckEdit142
        '
        Me.CheckEdit142.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit142.Location = New System.Drawing.Point(588, 222)
        Me.CheckEdit142.Name = "CheckEdit142"
        Me.CheckEdit142.Properties.Caption = ""
        Me.CheckEdit142.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit142.Properties.ImageIndexChecked = 1
        Me.CheckEdit142.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit142.Properties.Images = Me.imageList3
        Me.CheckEdit142.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit142.TabIndex = 204
        Me.CheckEdit142.Tag = "212"
        '
        'CheckEdit141
        '
        Me.CheckEdit141.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit141.Location = New System.Drawing.Point(588, 205)
        Me.CheckEdit141.Name = "CheckEdit141"
        Me.CheckEdit141.Properties.Caption = ""
        Me.CheckEdit141.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit141.Properties.ImageIndexChecked = 1
        Me.CheckEdit141.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit141.Properties.Images = Me.imageList3
        Me.CheckEdit141.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit141.TabIndex = 203
        Me.CheckEdit141.Tag = "210"
        '
        'CheckEdit140
        '
        Me.CheckEdit140.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit140.Location = New System.Drawing.Point(129, 188)
        Me.CheckEdit140.Name = "CheckEdit140"
        Me.CheckEdit140.Properties.Caption = ""
        Me.CheckEdit140.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit140.Properties.ImageIndexChecked = 1
        Me.CheckEdit140.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit140.Properties.Images = Me.imageList3
        Me.CheckEdit140.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit140.TabIndex = 202
        Me.CheckEdit140.Tag = "118"
        '
        'CheckEdit139
        '
        Me.CheckEdit139.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit139.Location = New System.Drawing.Point(129, 205)
        Me.CheckEdit139.Name = "CheckEdit139"
        Me.CheckEdit139.Properties.Caption = ""
        Me.CheckEdit139.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit139.Properties.ImageIndexChecked = 1
        Me.CheckEdit139.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit139.Properties.Images = Me.imageList3
        Me.CheckEdit139.Size = New System.Drawing.Size(19, 22)
        Me.CheckEdit139.TabIndex = 201
        Me.CheckEdit139.Tag = "122"
        '
        'CheckEdit138
        '
        Me.CheckEdit138.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit138.Location = New System.Drawing.Point(129, 222)
        Me.CheckEdit138.Name = "CheckEdit138"
        Me.CheckEdit138.Properties.Caption = ""
        Me.CheckEdit138.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit138.Properties.ImageIndexChecked = 1
        Me.CheckEdit138.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit138.Properties.Images = Me.imageList3
        Me.CheckEdit138.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit138.TabIndex = 200
        Me.CheckEdit138.Tag = "110"
        '
        'CheckEdit137
        '
        Me.CheckEdit137.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit137.Location = New System.Drawing.Point(588, 240)
        Me.CheckEdit137.Name = "CheckEdit137"
        Me.CheckEdit137.Properties.Caption = ""
        Me.CheckEdit137.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit137.Properties.ImageIndexChecked = 1
        Me.CheckEdit137.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit137.Properties.Images = Me.imageList3
        Me.CheckEdit137.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit137.TabIndex = 199
        Me.CheckEdit137.Tag = "214"
        '
        'CheckEdit136
        '
        Me.CheckEdit136.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit136.Location = New System.Drawing.Point(129, 239)
        Me.CheckEdit136.Name = "CheckEdit136"
        Me.CheckEdit136.Properties.Caption = ""
        Me.CheckEdit136.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit136.Properties.ImageIndexChecked = 1
        Me.CheckEdit136.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit136.Properties.Images = Me.imageList3
        Me.CheckEdit136.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit136.TabIndex = 198
        Me.CheckEdit136.Tag = "112"
        '
        'CheckEdit135
        '
        Me.CheckEdit135.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit135.Location = New System.Drawing.Point(116, 253)
        Me.CheckEdit135.Name = "CheckEdit135"
        Me.CheckEdit135.Properties.Caption = ""
        Me.CheckEdit135.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit135.Properties.ImageIndexChecked = 1
        Me.CheckEdit135.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit135.Properties.Images = Me.imageList3
        Me.CheckEdit135.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit135.TabIndex = 197
        Me.CheckEdit135.Tag = "240"
        '
        'CheckEdit134
        '
        Me.CheckEdit134.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit134.Location = New System.Drawing.Point(588, 258)
        Me.CheckEdit134.Name = "CheckEdit134"
        Me.CheckEdit134.Properties.Caption = ""
        Me.CheckEdit134.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit134.Properties.ImageIndexChecked = 1
        Me.CheckEdit134.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit134.Properties.Images = Me.imageList3
        Me.CheckEdit134.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit134.TabIndex = 196
        Me.CheckEdit134.Tag = "216"
        '
        'CheckEdit133
        '
        Me.CheckEdit133.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit133.Location = New System.Drawing.Point(200, 270)
        Me.CheckEdit133.Name = "CheckEdit133"
        Me.CheckEdit133.Properties.Caption = ""
        Me.CheckEdit133.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit133.Properties.ImageIndexChecked = 1
        Me.CheckEdit133.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit133.Properties.Images = Me.imageList3
        Me.CheckEdit133.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit133.TabIndex = 195
        Me.CheckEdit133.Tag = "138"
        '
        'CheckEdit132
        '
        Me.CheckEdit132.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit132.Location = New System.Drawing.Point(66, 205)
        Me.CheckEdit132.Name = "CheckEdit132"
        Me.CheckEdit132.Properties.Caption = ""
        Me.CheckEdit132.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit132.Properties.ImageIndexChecked = 1
        Me.CheckEdit132.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit132.Properties.Images = Me.imageList3
        Me.CheckEdit132.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit132.TabIndex = 194
        Me.CheckEdit132.Tag = "106"
        '
        'CheckEdit131
        '
        Me.CheckEdit131.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit131.Location = New System.Drawing.Point(41, 264)
        Me.CheckEdit131.Name = "CheckEdit131"
        Me.CheckEdit131.Properties.Caption = ""
        Me.CheckEdit131.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit131.Properties.ImageIndexChecked = 1
        Me.CheckEdit131.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit131.Properties.Images = Me.imageList3
        Me.CheckEdit131.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit131.TabIndex = 193
        Me.CheckEdit131.Tag = "120"
        '
        'CheckEdit130
        '
        Me.CheckEdit130.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit130.Location = New System.Drawing.Point(177, 277)
        Me.CheckEdit130.Name = "CheckEdit130"
        Me.CheckEdit130.Properties.Caption = ""
        Me.CheckEdit130.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit130.Properties.ImageIndexChecked = 1
        Me.CheckEdit130.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit130.Properties.Images = Me.imageList3
        Me.CheckEdit130.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit130.TabIndex = 192
        Me.CheckEdit130.Tag = "134"
        '
        'CheckEdit129
        '
        Me.CheckEdit129.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit129.Location = New System.Drawing.Point(66, 277)
        Me.CheckEdit129.Name = "CheckEdit129"
        Me.CheckEdit129.Properties.Caption = ""
        Me.CheckEdit129.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit129.Properties.ImageIndexChecked = 1
        Me.CheckEdit129.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit129.Properties.Images = Me.imageList3
        Me.CheckEdit129.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit129.TabIndex = 191
        Me.CheckEdit129.Tag = "116"
        '
        'CheckEdit128
        '
        Me.CheckEdit128.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit128.Location = New System.Drawing.Point(56, 236)
        Me.CheckEdit128.Name = "CheckEdit128"
        Me.CheckEdit128.Properties.Caption = ""
        Me.CheckEdit128.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit128.Properties.ImageIndexChecked = 1
        Me.CheckEdit128.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit128.Properties.Images = Me.imageList3
        Me.CheckEdit128.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit128.TabIndex = 190
        Me.CheckEdit128.Tag = "108"
        '
        'CheckEdit127
        '
        Me.CheckEdit127.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit127.Location = New System.Drawing.Point(588, 188)
        Me.CheckEdit127.Name = "CheckEdit127"
        Me.CheckEdit127.Properties.Caption = ""
        Me.CheckEdit127.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit127.Properties.ImageIndexChecked = 1
        Me.CheckEdit127.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit127.Properties.Images = Me.imageList3
        Me.CheckEdit127.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit127.TabIndex = 189
        Me.CheckEdit127.Tag = "208"
        '
        'CheckEdit126
        '
        Me.CheckEdit126.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit126.Location = New System.Drawing.Point(129, 170)
        Me.CheckEdit126.Name = "CheckEdit126"
        Me.CheckEdit126.Properties.Caption = ""
        Me.CheckEdit126.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit126.Properties.ImageIndexChecked = 1
        Me.CheckEdit126.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit126.Properties.Images = Me.imageList3
        Me.CheckEdit126.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit126.TabIndex = 188
        Me.CheckEdit126.Tag = "114"
        '
        'CheckEdit125
        '
        Me.CheckEdit125.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit125.Location = New System.Drawing.Point(173, 197)
        Me.CheckEdit125.Name = "CheckEdit125"
        Me.CheckEdit125.Properties.Caption = ""
        Me.CheckEdit125.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit125.Properties.ImageIndexChecked = 1
        Me.CheckEdit125.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit125.Properties.Images = Me.imageList3
        Me.CheckEdit125.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit125.TabIndex = 187
        Me.CheckEdit125.Tag = "124"
        '
        'CheckEdit124
        '
        Me.CheckEdit124.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit124.Location = New System.Drawing.Point(187, 176)
        Me.CheckEdit124.Name = "CheckEdit124"
        Me.CheckEdit124.Properties.Caption = ""
        Me.CheckEdit124.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit124.Properties.ImageIndexChecked = 1
        Me.CheckEdit124.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit124.Properties.Images = Me.imageList3
        Me.CheckEdit124.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit124.TabIndex = 186
        Me.CheckEdit124.Tag = "126"
        '
        'CheckEdit123
        '
        Me.CheckEdit123.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit123.Location = New System.Drawing.Point(641, 264)
        Me.CheckEdit123.Name = "CheckEdit123"
        Me.CheckEdit123.Properties.Caption = ""
        Me.CheckEdit123.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit123.Properties.ImageIndexChecked = 1
        Me.CheckEdit123.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit123.Properties.Images = Me.imageList3
        Me.CheckEdit123.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit123.TabIndex = 185
        Me.CheckEdit123.Tag = "224"
        '
        'CheckEdit122
        '
        Me.CheckEdit122.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit122.Location = New System.Drawing.Point(527, 280)
        Me.CheckEdit122.Name = "CheckEdit122"
        Me.CheckEdit122.Properties.Caption = ""
        Me.CheckEdit122.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit122.Properties.ImageIndexChecked = 1
        Me.CheckEdit122.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit122.Properties.Images = Me.imageList3
        Me.CheckEdit122.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit122.TabIndex = 184
        Me.CheckEdit122.Tag = "202"
        '
        'CheckEdit121
        '
        Me.CheckEdit121.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit121.Location = New System.Drawing.Point(513, 254)
        Me.CheckEdit121.Name = "CheckEdit121"
        Me.CheckEdit121.Properties.Caption = ""
        Me.CheckEdit121.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit121.Properties.ImageIndexChecked = 1
        Me.CheckEdit121.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit121.Properties.Images = Me.imageList3
        Me.CheckEdit121.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit121.TabIndex = 183
        Me.CheckEdit121.Tag = "200"
        '
        'CheckEdit120
        '
        Me.CheckEdit120.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit120.Location = New System.Drawing.Point(527, 162)
        Me.CheckEdit120.Name = "CheckEdit120"
        Me.CheckEdit120.Properties.Caption = ""
        Me.CheckEdit120.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit120.Properties.ImageIndexChecked = 1
        Me.CheckEdit120.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit120.Properties.Images = Me.imageList3
        Me.CheckEdit120.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit120.TabIndex = 182
        Me.CheckEdit120.Tag = "196"
        '
        'CheckEdit119
        '
        Me.CheckEdit119.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit119.Location = New System.Drawing.Point(361, 162)
        Me.CheckEdit119.Name = "CheckEdit119"
        Me.CheckEdit119.Properties.Caption = ""
        Me.CheckEdit119.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit119.Properties.ImageIndexChecked = 1
        Me.CheckEdit119.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit119.Properties.Images = Me.imageList3
        Me.CheckEdit119.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit119.TabIndex = 181
        Me.CheckEdit119.Tag = "160"
        '
        'CheckEdit118
        '
        Me.CheckEdit118.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit118.Location = New System.Drawing.Point(361, 188)
        Me.CheckEdit118.Name = "CheckEdit118"
        Me.CheckEdit118.Properties.Caption = ""
        Me.CheckEdit118.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit118.Properties.ImageIndexChecked = 1
        Me.CheckEdit118.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit118.Properties.Images = Me.imageList3
        Me.CheckEdit118.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit118.TabIndex = 180
        Me.CheckEdit118.Tag = "162"
        '
        'CheckEdit117
        '
        Me.CheckEdit117.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit117.Location = New System.Drawing.Point(404, 179)
        Me.CheckEdit117.Name = "CheckEdit117"
        Me.CheckEdit117.Properties.Caption = ""
        Me.CheckEdit117.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit117.Properties.ImageIndexChecked = 1
        Me.CheckEdit117.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit117.Properties.Images = Me.imageList3
        Me.CheckEdit117.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit117.TabIndex = 179
        Me.CheckEdit117.Tag = "172"
        '
        'CheckEdit116
        '
        Me.CheckEdit116.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit116.Location = New System.Drawing.Point(215, 253)
        Me.CheckEdit116.Name = "CheckEdit116"
        Me.CheckEdit116.Properties.Caption = ""
        Me.CheckEdit116.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit116.Properties.ImageIndexChecked = 1
        Me.CheckEdit116.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit116.Properties.Images = Me.imageList3
        Me.CheckEdit116.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit116.TabIndex = 178
        Me.CheckEdit116.Tag = "132"
        '
        'CheckEdit115
        '
        Me.CheckEdit115.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit115.Location = New System.Drawing.Point(404, 236)
        Me.CheckEdit115.Name = "CheckEdit115"
        Me.CheckEdit115.Properties.Caption = ""
        Me.CheckEdit115.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit115.Properties.ImageIndexChecked = 1
        Me.CheckEdit115.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit115.Properties.Images = Me.imageList3
        Me.CheckEdit115.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit115.TabIndex = 177
        Me.CheckEdit115.Tag = "174"
        '
        'CheckEdit114
        '
        Me.CheckEdit114.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit114.Location = New System.Drawing.Point(215, 197)
        Me.CheckEdit114.Name = "CheckEdit114"
        Me.CheckEdit114.Properties.Caption = ""
        Me.CheckEdit114.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit114.Properties.ImageIndexChecked = 1
        Me.CheckEdit114.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit114.Properties.Images = Me.imageList3
        Me.CheckEdit114.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit114.TabIndex = 176
        Me.CheckEdit114.Tag = "130"
        '
        'CheckEdit113
        '
        Me.CheckEdit113.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit113.Location = New System.Drawing.Point(527, 179)
        Me.CheckEdit113.Name = "CheckEdit113"
        Me.CheckEdit113.Properties.Caption = ""
        Me.CheckEdit113.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit113.Properties.ImageIndexChecked = 1
        Me.CheckEdit113.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit113.Properties.Images = Me.imageList3
        Me.CheckEdit113.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit113.TabIndex = 175
        Me.CheckEdit113.Tag = "198"
        '
        'CheckEdit112
        '
        Me.CheckEdit112.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit112.Location = New System.Drawing.Point(678, 205)
        Me.CheckEdit112.Name = "CheckEdit112"
        Me.CheckEdit112.Properties.Caption = ""
        Me.CheckEdit112.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit112.Properties.ImageIndexChecked = 1
        Me.CheckEdit112.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit112.Properties.Images = Me.imageList3
        Me.CheckEdit112.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit112.TabIndex = 174
        Me.CheckEdit112.Tag = "222"
        '
        'CheckEdit111
        '
        Me.CheckEdit111.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit111.Location = New System.Drawing.Point(666, 179)
        Me.CheckEdit111.Name = "CheckEdit111"
        Me.CheckEdit111.Properties.Caption = ""
        Me.CheckEdit111.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit111.Properties.ImageIndexChecked = 1
        Me.CheckEdit111.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit111.Properties.Images = Me.imageList3
        Me.CheckEdit111.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit111.TabIndex = 173
        Me.CheckEdit111.Tag = "420"
        '
        'CheckEdit110
        '
        Me.CheckEdit110.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit110.Location = New System.Drawing.Point(641, 179)
        Me.CheckEdit110.Name = "CheckEdit110"
        Me.CheckEdit110.Properties.Caption = ""
        Me.CheckEdit110.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit110.Properties.ImageIndexChecked = 1
        Me.CheckEdit110.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit110.Properties.Images = Me.imageList3
        Me.CheckEdit110.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit110.TabIndex = 172
        Me.CheckEdit110.Tag = "758"
        '
        'CheckEdit109
        '
        Me.CheckEdit109.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit109.Location = New System.Drawing.Point(653, 227)
        Me.CheckEdit109.Name = "CheckEdit109"
        Me.CheckEdit109.Properties.Caption = ""
        Me.CheckEdit109.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit109.Properties.ImageIndexChecked = 1
        Me.CheckEdit109.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit109.Properties.Images = Me.imageList3
        Me.CheckEdit109.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit109.TabIndex = 171
        Me.CheckEdit109.Tag = "242"
        '
        'CheckEdit107
        '
        Me.CheckEdit107.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit107.Location = New System.Drawing.Point(746, 254)
        Me.CheckEdit107.Name = "CheckEdit107"
        Me.CheckEdit107.Properties.Caption = ""
        Me.CheckEdit107.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit107.Properties.ImageIndexChecked = 1
        Me.CheckEdit107.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit107.Properties.Images = Me.imageList3
        Me.CheckEdit107.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit107.TabIndex = 169
        Me.CheckEdit107.Tag = "234"
        '
        'CheckEdit106
        '
        Me.CheckEdit106.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit106.Location = New System.Drawing.Point(710, 227)
        Me.CheckEdit106.Name = "CheckEdit106"
        Me.CheckEdit106.Properties.Caption = ""
        Me.CheckEdit106.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit106.Properties.ImageIndexChecked = 1
        Me.CheckEdit106.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit106.Properties.Images = Me.imageList3
        Me.CheckEdit106.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit106.TabIndex = 168
        Me.CheckEdit106.Tag = "230"
        '
        'CheckEdit105
        '
        Me.CheckEdit105.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit105.Location = New System.Drawing.Point(4, 227)
        Me.CheckEdit105.Name = "CheckEdit105"
        Me.CheckEdit105.Properties.Caption = ""
        Me.CheckEdit105.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit105.Properties.ImageIndexChecked = 1
        Me.CheckEdit105.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit105.Properties.Images = Me.imageList3
        Me.CheckEdit105.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit105.TabIndex = 167
        Me.CheckEdit105.Tag = "104"
        '
        'CheckEdit104
        '
        Me.CheckEdit104.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit104.Location = New System.Drawing.Point(33, 197)
        Me.CheckEdit104.Name = "CheckEdit104"
        Me.CheckEdit104.Properties.Caption = ""
        Me.CheckEdit104.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit104.Properties.ImageIndexChecked = 1
        Me.CheckEdit104.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit104.Properties.Images = Me.imageList3
        Me.CheckEdit104.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit104.TabIndex = 166
        Me.CheckEdit104.Tag = "100"
        '
        'CheckEdit103
        '
        Me.CheckEdit103.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit103.Location = New System.Drawing.Point(272, 115)
        Me.CheckEdit103.Name = "CheckEdit103"
        Me.CheckEdit103.Properties.Caption = ""
        Me.CheckEdit103.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit103.Properties.ImageIndexChecked = 1
        Me.CheckEdit103.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit103.Properties.Images = Me.imageList3
        Me.CheckEdit103.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit103.TabIndex = 165
        Me.CheckEdit103.Tag = "154"
        '
        'CheckEdit102
        '
        Me.CheckEdit102.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit102.Location = New System.Drawing.Point(263, 132)
        Me.CheckEdit102.Name = "CheckEdit102"
        Me.CheckEdit102.Properties.Caption = ""
        Me.CheckEdit102.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit102.Properties.ImageIndexChecked = 1
        Me.CheckEdit102.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit102.Properties.Images = Me.imageList3
        Me.CheckEdit102.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit102.TabIndex = 164
        Me.CheckEdit102.Tag = "156"
        '
        'CheckEdit101
        '
        Me.CheckEdit101.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit101.Location = New System.Drawing.Point(247, 147)
        Me.CheckEdit101.Name = "CheckEdit101"
        Me.CheckEdit101.Properties.Caption = ""
        Me.CheckEdit101.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit101.Properties.ImageIndexChecked = 1
        Me.CheckEdit101.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit101.Properties.Images = Me.imageList3
        Me.CheckEdit101.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit101.TabIndex = 163
        Me.CheckEdit101.Tag = "158"
        '
        'CheckEdit100
        '
        Me.CheckEdit100.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit100.Location = New System.Drawing.Point(200, 150)
        Me.CheckEdit100.Name = "CheckEdit100"
        Me.CheckEdit100.Properties.Caption = ""
        Me.CheckEdit100.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit100.Properties.ImageIndexChecked = 1
        Me.CheckEdit100.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit100.Properties.Images = Me.imageList3
        Me.CheckEdit100.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit100.TabIndex = 162
        Me.CheckEdit100.Tag = "128"
        '
        'CheckEdit98
        '
        Me.CheckEdit98.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit98.Location = New System.Drawing.Point(727, 170)
        Me.CheckEdit98.Name = "CheckEdit98"
        Me.CheckEdit98.Properties.Caption = ""
        Me.CheckEdit98.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit98.Properties.ImageIndexChecked = 1
        Me.CheckEdit98.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit98.Properties.Images = Me.imageList3
        Me.CheckEdit98.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit98.TabIndex = 160
        Me.CheckEdit98.Tag = "232"
        '
        'CheckEdit97
        '
        Me.CheckEdit97.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit97.Location = New System.Drawing.Point(618, 150)
        Me.CheckEdit97.Name = "CheckEdit97"
        Me.CheckEdit97.Properties.Caption = ""
        Me.CheckEdit97.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit97.Properties.ImageIndexChecked = 1
        Me.CheckEdit97.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit97.Properties.Images = Me.imageList3
        Me.CheckEdit97.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit97.TabIndex = 159
        Me.CheckEdit97.Tag = "206"
        '
        'CheckEdit96
        '
        Me.CheckEdit96.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit96.Location = New System.Drawing.Point(263, 97)
        Me.CheckEdit96.Name = "CheckEdit96"
        Me.CheckEdit96.Properties.Caption = ""
        Me.CheckEdit96.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit96.Properties.ImageIndexChecked = 1
        Me.CheckEdit96.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit96.Properties.Images = Me.imageList3
        Me.CheckEdit96.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit96.TabIndex = 158
        Me.CheckEdit96.Tag = "736"
        '
        'CheckEdit95
        '
        Me.CheckEdit95.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit95.Location = New System.Drawing.Point(552, 123)
    End Sub

End Class
