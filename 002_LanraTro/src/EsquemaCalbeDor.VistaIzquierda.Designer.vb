Partial Class EsquemaCalbeDor
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentVistaIzquierda()
        '
        'CheckEdit68
        '
        Me.CheckEdit68.Location = New System.Drawing.Point(106, 264)
        Me.CheckEdit68.Name = "CheckEdit68"
        Me.CheckEdit68.Properties.Caption = ""
        Me.CheckEdit68.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit68.Properties.ImageIndexChecked = 1
        Me.CheckEdit68.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit68.Properties.Images = Me.imageList3
        Me.CheckEdit68.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit68.TabIndex = 160
        Me.CheckEdit68.Tag = "434"
        '
        'CheckEdit67
        '
        Me.CheckEdit67.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit67.Location = New System.Drawing.Point(83, 284)
        Me.CheckEdit67.Name = "CheckEdit67"
        Me.CheckEdit67.Properties.Caption = ""
        Me.CheckEdit67.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit67.Properties.ImageIndexChecked = 1
        Me.CheckEdit67.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit67.Properties.Images = Me.imageList3
        Me.CheckEdit67.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit67.TabIndex = 159
        Me.CheckEdit67.Tag = "436"
        '
        'CheckEdit66
        '
        Me.CheckEdit66.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit66.Location = New System.Drawing.Point(619, 203)
        Me.CheckEdit66.Name = "CheckEdit66"
        Me.CheckEdit66.Properties.Caption = ""
        Me.CheckEdit66.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit66.Properties.ImageIndexChecked = 1
        Me.CheckEdit66.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit66.Properties.Images = Me.imageList3
        Me.CheckEdit66.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit66.TabIndex = 158
        Me.CheckEdit66.Tag = "318"
        '
        'CheckEdit65
        '
        Me.CheckEdit65.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit65.Location = New System.Drawing.Point(619, 220)
        Me.CheckEdit65.Name = "CheckEdit65"
        Me.CheckEdit65.Properties.Caption = ""
        Me.CheckEdit65.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit65.Properties.ImageIndexChecked = 1
        Me.CheckEdit65.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit65.Properties.Images = Me.imageList3
        Me.CheckEdit65.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit65.TabIndex = 157
        Me.CheckEdit65.Tag = "320"
        '
        'CheckEdit64
        '
        Me.CheckEdit64.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit64.Location = New System.Drawing.Point(619, 237)
        Me.CheckEdit64.Name = "CheckEdit64"
        Me.CheckEdit64.Properties.Caption = ""
        Me.CheckEdit64.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit64.Properties.ImageIndexChecked = 1
        Me.CheckEdit64.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit64.Properties.Images = Me.imageList3
        Me.CheckEdit64.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit64.TabIndex = 156
        Me.CheckEdit64.Tag = "322"
        '
        'CheckEdit63
        '
        Me.CheckEdit63.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit63.Location = New System.Drawing.Point(685, 211)
        Me.CheckEdit63.Name = "CheckEdit63"
        Me.CheckEdit63.Properties.Caption = ""
        Me.CheckEdit63.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit63.Properties.ImageIndexChecked = 1
        Me.CheckEdit63.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit63.Properties.Images = Me.imageList3
        Me.CheckEdit63.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit63.TabIndex = 155
        Me.CheckEdit63.Tag = "310"
        '
        'CheckEdit62
        '
        Me.CheckEdit62.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit62.Location = New System.Drawing.Point(630, 254)
        Me.CheckEdit62.Name = "CheckEdit62"
        Me.CheckEdit62.Properties.Caption = ""
        Me.CheckEdit62.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit62.Properties.ImageIndexChecked = 1
        Me.CheckEdit62.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit62.Properties.Images = Me.imageList3
        Me.CheckEdit62.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit62.TabIndex = 154
        Me.CheckEdit62.Tag = "324"
        '
        'CheckEdit61
        '
        Me.CheckEdit61.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit61.Location = New System.Drawing.Point(161, 252)
        Me.CheckEdit61.Name = "CheckEdit61"
        Me.CheckEdit61.Properties.Caption = ""
        Me.CheckEdit61.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit61.Properties.ImageIndexChecked = 1
        Me.CheckEdit61.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit61.Properties.Images = Me.imageList3
        Me.CheckEdit61.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit61.TabIndex = 153
        Me.CheckEdit61.Tag = "412"
        '
        'CheckEdit60
        '
        Me.CheckEdit60.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit60.Location = New System.Drawing.Point(690, 237)
        Me.CheckEdit60.Name = "CheckEdit60"
        Me.CheckEdit60.Properties.Caption = ""
        Me.CheckEdit60.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit60.Properties.ImageIndexChecked = 1
        Me.CheckEdit60.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit60.Properties.Images = Me.imageList3
        Me.CheckEdit60.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit60.TabIndex = 152
        Me.CheckEdit60.Tag = "308"
        '
        'CheckEdit59
        '
        Me.CheckEdit59.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit59.Location = New System.Drawing.Point(703, 270)
        Me.CheckEdit59.Name = "CheckEdit59"
        Me.CheckEdit59.Properties.Caption = ""
        Me.CheckEdit59.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit59.Properties.ImageIndexChecked = 1
        Me.CheckEdit59.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit59.Properties.Images = Me.imageList3
        Me.CheckEdit59.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit59.TabIndex = 151
        Me.CheckEdit59.Tag = "304"
        '
        'CheckEdit58
        '
        Me.CheckEdit58.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit58.Location = New System.Drawing.Point(678, 278)
        Me.CheckEdit58.Name = "CheckEdit58"
        Me.CheckEdit58.Properties.Caption = ""
        Me.CheckEdit58.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit58.Properties.ImageIndexChecked = 1
        Me.CheckEdit58.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit58.Properties.Images = Me.imageList3
        Me.CheckEdit58.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit58.TabIndex = 150
        Me.CheckEdit58.Tag = "306"
        '
        'CheckEdit57
        '
        Me.CheckEdit57.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit57.Location = New System.Drawing.Point(745, 225)
        Me.CheckEdit57.Name = "CheckEdit57"
        Me.CheckEdit57.Properties.Caption = ""
        Me.CheckEdit57.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit57.Properties.ImageIndexChecked = 1
        Me.CheckEdit57.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit57.Properties.Images = Me.imageList3
        Me.CheckEdit57.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit57.TabIndex = 149
        Me.CheckEdit57.Tag = "300"
        '
        'CheckEdit56
        '
        Me.CheckEdit56.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit56.Location = New System.Drawing.Point(710, 198)
        Me.CheckEdit56.Name = "CheckEdit56"
        Me.CheckEdit56.Properties.Caption = ""
        Me.CheckEdit56.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit56.Properties.ImageIndexChecked = 1
        Me.CheckEdit56.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit56.Properties.Images = Me.imageList3
        Me.CheckEdit56.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit56.TabIndex = 148
        Me.CheckEdit56.Tag = "312"
        '
        'CheckEdit55
        '
        Me.CheckEdit55.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit55.Location = New System.Drawing.Point(547, 270)
        Me.CheckEdit55.Name = "CheckEdit55"
        Me.CheckEdit55.Properties.Caption = ""
        Me.CheckEdit55.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit55.Properties.ImageIndexChecked = 1
        Me.CheckEdit55.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit55.Properties.Images = Me.imageList3
        Me.CheckEdit55.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit55.TabIndex = 147
        Me.CheckEdit55.Tag = "330"
        '
        'CheckEdit54
        '
        Me.CheckEdit54.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit54.Location = New System.Drawing.Point(570, 270)
        Me.CheckEdit54.Name = "CheckEdit54"
        Me.CheckEdit54.Properties.Caption = ""
        Me.CheckEdit54.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit54.Properties.ImageIndexChecked = 1
        Me.CheckEdit54.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit54.Properties.Images = Me.imageList3
        Me.CheckEdit54.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit54.TabIndex = 146
        Me.CheckEdit54.Tag = "326"
        '
        'CheckEdit53
        '
        Me.CheckEdit53.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit53.Location = New System.Drawing.Point(547, 297)
        Me.CheckEdit53.Name = "CheckEdit53"
        Me.CheckEdit53.Properties.Caption = ""
        Me.CheckEdit53.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit53.Properties.ImageIndexChecked = 1
        Me.CheckEdit53.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit53.Properties.Images = Me.imageList3
        Me.CheckEdit53.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit53.TabIndex = 145
        Me.CheckEdit53.Tag = "328"
        '
        'CheckEdit52
        '
        Me.CheckEdit52.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit52.Location = New System.Drawing.Point(360, 284)
        Me.CheckEdit52.Name = "CheckEdit52"
        Me.CheckEdit52.Properties.Caption = ""
        Me.CheckEdit52.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit52.Properties.ImageIndexChecked = 1
        Me.CheckEdit52.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit52.Properties.Images = Me.imageList3
        Me.CheckEdit52.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit52.TabIndex = 144
        Me.CheckEdit52.Tag = "360"
        '
        'CheckEdit51
        '
        Me.CheckEdit51.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit51.Location = New System.Drawing.Point(369, 266)
        Me.CheckEdit51.Name = "CheckEdit51"
        Me.CheckEdit51.Properties.Caption = ""
        Me.CheckEdit51.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit51.Properties.ImageIndexChecked = 1
        Me.CheckEdit51.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit51.Properties.Images = Me.imageList3
        Me.CheckEdit51.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit51.TabIndex = 143
        Me.CheckEdit51.Tag = "362"
        '
        'CheckEdit50
        '
        Me.CheckEdit50.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit50.Location = New System.Drawing.Point(221, 278)
        Me.CheckEdit50.Name = "CheckEdit50"
        Me.CheckEdit50.Properties.Caption = ""
        Me.CheckEdit50.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit50.Properties.ImageIndexChecked = 1
        Me.CheckEdit50.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit50.Properties.Images = Me.imageList3
        Me.CheckEdit50.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit50.TabIndex = 142
        Me.CheckEdit50.Tag = "392"
        '
        'CheckEdit49
        '
        Me.CheckEdit49.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit49.Location = New System.Drawing.Point(235, 252)
        Me.CheckEdit49.Name = "CheckEdit49"
        Me.CheckEdit49.Properties.Caption = ""
        Me.CheckEdit49.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit49.Properties.ImageIndexChecked = 1
        Me.CheckEdit49.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit49.Properties.Images = Me.imageList3
        Me.CheckEdit49.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit49.TabIndex = 141
        Me.CheckEdit49.Tag = "390"
        '
        'CheckEdit48
        '
        Me.CheckEdit48.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit48.Location = New System.Drawing.Point(530, 248)
        Me.CheckEdit48.Name = "CheckEdit48"
        Me.CheckEdit48.Properties.Caption = ""
        Me.CheckEdit48.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit48.Properties.ImageIndexChecked = 1
        Me.CheckEdit48.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit48.Properties.Images = Me.imageList3
        Me.CheckEdit48.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit48.TabIndex = 140
        Me.CheckEdit48.Tag = "332"
        '
        'CheckEdit47
        '
        Me.CheckEdit47.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit47.Location = New System.Drawing.Point(93, 225)
        Me.CheckEdit47.Name = "CheckEdit47"
        Me.CheckEdit47.Properties.Caption = ""
        Me.CheckEdit47.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit47.Properties.ImageIndexChecked = 1
        Me.CheckEdit47.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit47.Properties.Images = Me.imageList3
        Me.CheckEdit47.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit47.TabIndex = 139
        Me.CheckEdit47.Tag = "444"
        '
        'CheckEdit45
        '
        Me.CheckEdit45.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit45.Location = New System.Drawing.Point(4, 252)
        Me.CheckEdit45.Name = "CheckEdit45"
        Me.CheckEdit45.Properties.Caption = ""
        Me.CheckEdit45.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit45.Properties.ImageIndexChecked = 1
        Me.CheckEdit45.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit45.Properties.Images = Me.imageList3
        Me.CheckEdit45.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit45.TabIndex = 137
        Me.CheckEdit45.Tag = "428"
        '
        'CheckEdit44
        '
        Me.CheckEdit44.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit44.Location = New System.Drawing.Point(33, 225)
        Me.CheckEdit44.Name = "CheckEdit44"
        Me.CheckEdit44.Properties.Caption = ""
        Me.CheckEdit44.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit44.Properties.ImageIndexChecked = 1
        Me.CheckEdit44.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit44.Properties.Images = Me.imageList3
        Me.CheckEdit44.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit44.TabIndex = 136
        Me.CheckEdit44.Tag = "430"
        '
        'CheckEdit43
        '
        Me.CheckEdit43.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit43.Location = New System.Drawing.Point(314, 264)
        Me.CheckEdit43.Name = "CheckEdit43"
        Me.CheckEdit43.Properties.Caption = ""
        Me.CheckEdit43.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit43.Properties.ImageIndexChecked = 1
        Me.CheckEdit43.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit43.Properties.Images = Me.imageList3
        Me.CheckEdit43.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit43.TabIndex = 135
        Me.CheckEdit43.Tag = "364"
        '
        'CheckEdit42
        '
        Me.CheckEdit42.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit42.Location = New System.Drawing.Point(457, 264)
        Me.CheckEdit42.Name = "CheckEdit42"
        Me.CheckEdit42.Properties.Caption = ""
        Me.CheckEdit42.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit42.Properties.ImageIndexChecked = 1
        Me.CheckEdit42.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit42.Properties.Images = Me.imageList3
        Me.CheckEdit42.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit42.TabIndex = 134
        Me.CheckEdit42.Tag = "358"
        '
        'CheckEdit41
        '
        Me.CheckEdit41.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit41.Location = New System.Drawing.Point(161, 187)
        Me.CheckEdit41.Name = "CheckEdit41"
        Me.CheckEdit41.Properties.Caption = ""
        Me.CheckEdit41.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit41.Properties.ImageIndexChecked = 1
        Me.CheckEdit41.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit41.Properties.Images = Me.imageList3
        Me.CheckEdit41.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit41.TabIndex = 133
        Me.CheckEdit41.Tag = "404"
        '
        'CheckEdit40
        '
        Me.CheckEdit40.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit40.Location = New System.Drawing.Point(619, 187)
        Me.CheckEdit40.Name = "CheckEdit40"
        Me.CheckEdit40.Properties.Caption = ""
        Me.CheckEdit40.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit40.Properties.ImageIndexChecked = 1
        Me.CheckEdit40.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit40.Properties.Images = Me.imageList3
        Me.CheckEdit40.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit40.TabIndex = 132
        Me.CheckEdit40.Tag = "316"
        '
        'CheckEdit39
        '
        Me.CheckEdit39.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit39.Location = New System.Drawing.Point(619, 168)
        Me.CheckEdit39.Name = "CheckEdit39"
        Me.CheckEdit39.Properties.Caption = ""
        Me.CheckEdit39.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit39.Properties.ImageIndexChecked = 1
        Me.CheckEdit39.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit39.Properties.Images = Me.imageList3
        Me.CheckEdit39.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit39.TabIndex = 131
        Me.CheckEdit39.Tag = "314"
        '
        'CheckEdit38
        '
        Me.CheckEdit38.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit38.Location = New System.Drawing.Point(544, 157)
        Me.CheckEdit38.Name = "CheckEdit38"
        Me.CheckEdit38.Properties.Caption = ""
        Me.CheckEdit38.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit38.Properties.ImageIndexChecked = 1
        Me.CheckEdit38.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit38.Properties.Images = Me.imageList3
        Me.CheckEdit38.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit38.TabIndex = 130
        Me.CheckEdit38.Tag = "340"
        '
        'CheckEdit37
        '
        Me.CheckEdit37.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit37.Location = New System.Drawing.Point(68, 212)
        Me.CheckEdit37.Name = "CheckEdit37"
        Me.CheckEdit37.Properties.Caption = ""
        Me.CheckEdit37.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit37.Properties.ImageIndexChecked = 1
        Me.CheckEdit37.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit37.Properties.Images = Me.imageList3
        Me.CheckEdit37.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit37.TabIndex = 129
        Me.CheckEdit37.Tag = "422"
        '
        'CheckEdit36
        '
        Me.CheckEdit36.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit36.Location = New System.Drawing.Point(23, 168)
        Me.CheckEdit36.Name = "CheckEdit36"
        Me.CheckEdit36.Properties.Caption = ""
        Me.CheckEdit36.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit36.Properties.ImageIndexChecked = 1
        Me.CheckEdit36.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit36.Properties.Images = Me.imageList3
        Me.CheckEdit36.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit36.TabIndex = 128
        Me.CheckEdit36.Tag = "432"
        '
        'CheckEdit34
        '
        Me.CheckEdit34.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit34.Location = New System.Drawing.Point(81, 176)
        Me.CheckEdit34.Name = "CheckEdit34"
        Me.CheckEdit34.Properties.Caption = ""
        Me.CheckEdit34.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit34.Properties.ImageIndexChecked = 1
        Me.CheckEdit34.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit34.Properties.Images = Me.imageList3
        Me.CheckEdit34.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit34.TabIndex = 126
        Me.CheckEdit34.Tag = "420"
        '
        'CheckEdit33
        '
        Me.CheckEdit33.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit33.Location = New System.Drawing.Point(106, 176)
        Me.CheckEdit33.Name = "CheckEdit33"
        Me.CheckEdit33.Properties.Caption = ""
        Me.CheckEdit33.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit33.Properties.ImageIndexChecked = 1
        Me.CheckEdit33.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit33.Properties.Images = Me.imageList3
        Me.CheckEdit33.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit33.TabIndex = 125
        Me.CheckEdit33.Tag = "758"
        '
        'CheckEdit32
        '
        Me.CheckEdit32.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit32.Location = New System.Drawing.Point(345, 242)
        Me.CheckEdit32.Name = "CheckEdit32"
        Me.CheckEdit32.Properties.Caption = ""
        Me.CheckEdit32.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit32.Properties.ImageIndexChecked = 1
        Me.CheckEdit32.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit32.Properties.Images = Me.imageList3
        Me.CheckEdit32.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit32.TabIndex = 124
        Me.CheckEdit32.Tag = "366"
        '
        'CheckEdit31
        '
        Me.CheckEdit31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit31.Location = New System.Drawing.Point(420, 237)
        Me.CheckEdit31.Name = "CheckEdit31"
        Me.CheckEdit31.Properties.Caption = ""
        Me.CheckEdit31.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit31.Properties.ImageIndexChecked = 1
        Me.CheckEdit31.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit31.Properties.Images = Me.imageList3
        Me.CheckEdit31.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit31.TabIndex = 123
        Me.CheckEdit31.Tag = "442"
        '
        'CheckEdit30
        '
        Me.CheckEdit30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit30.Location = New System.Drawing.Point(284, 237)
        Me.CheckEdit30.Name = "CheckEdit30"
        Me.CheckEdit30.Properties.Caption = ""
        Me.CheckEdit30.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit30.Properties.ImageIndexChecked = 1
        Me.CheckEdit30.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit30.Properties.Images = Me.imageList3
        Me.CheckEdit30.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit30.TabIndex = 122
        Me.CheckEdit30.Tag = "440"
        '
        'CheckEdit29
        '
        Me.CheckEdit29.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit29.Location = New System.Drawing.Point(284, 198)
        Me.CheckEdit29.Name = "CheckEdit29"
        Me.CheckEdit29.Properties.Caption = ""
        Me.CheckEdit29.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit29.Properties.ImageIndexChecked = 1
        Me.CheckEdit29.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit29.Properties.Images = Me.imageList3
        Me.CheckEdit29.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit29.TabIndex = 121
        Me.CheckEdit29.Tag = "388"
        '
        'CheckEdit28
        '
        Me.CheckEdit28.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit28.Location = New System.Drawing.Point(429, 198)
        Me.CheckEdit28.Name = "CheckEdit28"
        Me.CheckEdit28.Properties.Caption = ""
        Me.CheckEdit28.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit28.Properties.ImageIndexChecked = 1
        Me.CheckEdit28.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit28.Properties.Images = Me.imageList3
        Me.CheckEdit28.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit28.TabIndex = 120
        Me.CheckEdit28.Tag = "356"
        '
        'CheckEdit26
        '
        Me.CheckEdit26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit26.Location = New System.Drawing.Point(560, 183)
        Me.CheckEdit26.Name = "CheckEdit26"
        Me.CheckEdit26.Properties.Caption = ""
        Me.CheckEdit26.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit26.Properties.ImageIndexChecked = 1
        Me.CheckEdit26.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit26.Properties.Images = Me.imageList3
        Me.CheckEdit26.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit26.TabIndex = 118
        Me.CheckEdit26.Tag = "338"
        '
        'CheckEdit27
        '
        Me.CheckEdit27.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit27.Location = New System.Drawing.Point(574, 198)
        Me.CheckEdit27.Name = "CheckEdit27"
        Me.CheckEdit27.Properties.Caption = ""
        Me.CheckEdit27.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit27.Properties.ImageIndexChecked = 1
        Me.CheckEdit27.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit27.Properties.Images = Me.imageList3
        Me.CheckEdit27.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit27.TabIndex = 119
        Me.CheckEdit27.Tag = "336"
        '
        'CheckEdit25
        '
        Me.CheckEdit25.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit25.Location = New System.Drawing.Point(535, 193)
        Me.CheckEdit25.Name = "CheckEdit25"
        Me.CheckEdit25.Properties.Caption = ""
        Me.CheckEdit25.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit25.Properties.ImageIndexChecked = 1
        Me.CheckEdit25.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit25.Properties.Images = Me.imageList3
        Me.CheckEdit25.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit25.TabIndex = 117
        Me.CheckEdit25.Tag = "334"
        '
        'CheckEdit24
        '
        Me.CheckEdit24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit24.Location = New System.Drawing.Point(343, 183)
        Me.CheckEdit24.Name = "CheckEdit24"
        Me.CheckEdit24.Properties.Caption = ""
        Me.CheckEdit24.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit24.Properties.ImageIndexChecked = 1
        Me.CheckEdit24.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit24.Properties.Images = Me.imageList3
        Me.CheckEdit24.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit24.TabIndex = 116
        Me.CheckEdit24.Tag = "372"
        '
        'CheckEdit23
        '
        Me.CheckEdit23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit23.Location = New System.Drawing.Point(221, 183)
        Me.CheckEdit23.Name = "CheckEdit23"
        Me.CheckEdit23.Properties.Caption = ""
        Me.CheckEdit23.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit23.Properties.ImageIndexChecked = 1
        Me.CheckEdit23.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit23.Properties.Images = Me.imageList3
        Me.CheckEdit23.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit23.TabIndex = 115
        Me.CheckEdit23.Tag = "394"
        '
        'CheckEdit22
        '
        Me.CheckEdit22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit22.Location = New System.Drawing.Point(221, 159)
        Me.CheckEdit22.Name = "CheckEdit22"
        Me.CheckEdit22.Properties.Caption = ""
        Me.CheckEdit22.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit22.Properties.ImageIndexChecked = 1
        Me.CheckEdit22.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit22.Properties.Images = Me.imageList3
        Me.CheckEdit22.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit22.TabIndex = 114
        Me.CheckEdit22.Tag = "396"
        '
        'CheckEdit21
        '
        Me.CheckEdit21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit21.Location = New System.Drawing.Point(384, 183)
        Me.CheckEdit21.Name = "CheckEdit21"
        Me.CheckEdit21.Properties.Caption = ""
        Me.CheckEdit21.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit21.Properties.ImageIndexChecked = 1
        Me.CheckEdit21.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit21.Properties.Images = Me.imageList3
        Me.CheckEdit21.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit21.TabIndex = 113
        Me.CheckEdit21.Tag = "368"
        '
        'CheckEdit20
        '
        Me.CheckEdit20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit20.Location = New System.Drawing.Point(384, 165)
        Me.CheckEdit20.Name = "CheckEdit20"
        Me.CheckEdit20.Properties.Caption = ""
        Me.CheckEdit20.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit20.Properties.ImageIndexChecked = 1
        Me.CheckEdit20.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit20.Properties.Images = Me.imageList3
        Me.CheckEdit20.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit20.TabIndex = 112
        Me.CheckEdit20.Tag = "370"
        '
        'CheckEdit19
        '
        Me.CheckEdit19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit19.Location = New System.Drawing.Point(120, 150)
        Me.CheckEdit19.Name = "CheckEdit19"
        Me.CheckEdit19.Properties.Caption = ""
        Me.CheckEdit19.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit19.Properties.ImageIndexChecked = 1
        Me.CheckEdit19.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit19.Properties.Images = Me.imageList3
        Me.CheckEdit19.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit19.TabIndex = 111
        Me.CheckEdit19.Tag = "416"
        '
        'CheckEdit18
        '
        Me.CheckEdit18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit18.Location = New System.Drawing.Point(196, 132)
        Me.CheckEdit18.Name = "CheckEdit18"
        Me.CheckEdit18.Properties.Caption = ""
        Me.CheckEdit18.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit18.Properties.ImageIndexChecked = 1
        Me.CheckEdit18.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit18.Properties.Images = Me.imageList3
        Me.CheckEdit18.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit18.TabIndex = 110
        Me.CheckEdit18.Tag = "402"
        '
        'CheckEdit17
        '
        Me.CheckEdit17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit17.Location = New System.Drawing.Point(284, 150)
        Me.CheckEdit17.Name = "CheckEdit17"
        Me.CheckEdit17.Properties.Caption = ""
        Me.CheckEdit17.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit17.Properties.ImageIndexChecked = 1
        Me.CheckEdit17.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit17.Properties.Images = Me.imageList3
        Me.CheckEdit17.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit17.TabIndex = 109
        Me.CheckEdit17.Tag = "386"
        '
        'CheckEdit16
        '
        Me.CheckEdit16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit16.Location = New System.Drawing.Point(504, 150)
        Me.CheckEdit16.Name = "CheckEdit16"
        Me.CheckEdit16.Properties.Caption = ""
        Me.CheckEdit16.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit16.Properties.ImageIndexChecked = 1
        Me.CheckEdit16.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit16.Properties.Images = Me.imageList3
        Me.CheckEdit16.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit16.TabIndex = 108
        Me.CheckEdit16.Tag = "342"
        '
        'CheckEdit15
        '
        Me.CheckEdit15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit15.Location = New System.Drawing.Point(429, 150)
        Me.CheckEdit15.Name = "CheckEdit15"
        Me.CheckEdit15.Properties.Caption = ""
        Me.CheckEdit15.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit15.Properties.ImageIndexChecked = 1
        Me.CheckEdit15.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit15.Properties.Images = Me.imageList3
        Me.CheckEdit15.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit15.TabIndex = 107
        Me.CheckEdit15.Tag = "354"
        '
        'CheckEdit14
        '
        Me.CheckEdit14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit14.Location = New System.Drawing.Point(343, 132)
        Me.CheckEdit14.Name = "CheckEdit14"
        Me.CheckEdit14.Properties.Caption = ""
        Me.CheckEdit14.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit14.Properties.ImageIndexChecked = 1
        Me.CheckEdit14.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit14.Properties.Images = Me.imageList3
        Me.CheckEdit14.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit14.TabIndex = 106
        Me.CheckEdit14.Tag = "376"
        '
        'CheckEdit13
        '
        Me.CheckEdit13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit13.Location = New System.Drawing.Point(360, 132)
        Me.CheckEdit13.Name = "CheckEdit13"
        Me.CheckEdit13.Properties.Caption = ""
        Me.CheckEdit13.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit13.Properties.ImageIndexChecked = 1
        Me.CheckEdit13.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit13.Properties.Images = Me.imageList3
        Me.CheckEdit13.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit13.TabIndex = 105
        Me.CheckEdit13.Tag = "374"
        '
        'CheckEdit12
        '
        Me.CheckEdit12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit12.Location = New System.Drawing.Point(429, 118)
        Me.CheckEdit12.Name = "CheckEdit12"
        Me.CheckEdit12.Properties.Caption = ""
        Me.CheckEdit12.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit12.Properties.ImageIndexChecked = 1
        Me.CheckEdit12.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit12.Properties.Images = Me.imageList3
        Me.CheckEdit12.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit12.TabIndex = 104
        Me.CheckEdit12.Tag = "352"
        '
        'CheckEdit11
        '
        Me.CheckEdit11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit11.Location = New System.Drawing.Point(284, 118)
        Me.CheckEdit11.Name = "CheckEdit11"
        Me.CheckEdit11.Properties.Caption = ""
        Me.CheckEdit11.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit11.Properties.ImageIndexChecked = 1
        Me.CheckEdit11.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit11.Properties.Images = Me.imageList3
        Me.CheckEdit11.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit11.TabIndex = 103
        Me.CheckEdit11.Tag = "384"
        '
        'CheckEdit10
        '
        Me.CheckEdit10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit10.Location = New System.Drawing.Point(221, 118)
        Me.CheckEdit10.Name = "CheckEdit10"
        Me.CheckEdit10.Properties.Caption = ""
        Me.CheckEdit10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit10.Properties.ImageIndexChecked = 1
        Me.CheckEdit10.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit10.Properties.Images = Me.imageList3
        Me.CheckEdit10.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit10.TabIndex = 102
        Me.CheckEdit10.Tag = "398"
        '
        'CheckEdit9
        '
        Me.CheckEdit9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit9.Location = New System.Drawing.Point(343, 109)
        Me.CheckEdit9.Name = "CheckEdit9"
        Me.CheckEdit9.Properties.Caption = ""
        Me.CheckEdit9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit9.Properties.ImageIndexChecked = 1
        Me.CheckEdit9.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit9.Properties.Images = Me.imageList3
        Me.CheckEdit9.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit9.TabIndex = 101
        Me.CheckEdit9.Tag = "380"
        '
        'CheckEdit8
        '
        Me.CheckEdit8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit8.Location = New System.Drawing.Point(489, 132)
        Me.CheckEdit8.Name = "CheckEdit8"
        Me.CheckEdit8.Properties.Caption = ""
        Me.CheckEdit8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit8.Properties.ImageIndexChecked = 1
        Me.CheckEdit8.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit8.Properties.Images = Me.imageList3
        Me.CheckEdit8.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit8.TabIndex = 100
        Me.CheckEdit8.Tag = "344"
        '
        'CheckEdit7
        '
        Me.CheckEdit7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit7.Location = New System.Drawing.Point(475, 118)
        Me.CheckEdit7.Name = "CheckEdit7"
        Me.CheckEdit7.Properties.Caption = ""
        Me.CheckEdit7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit7.Properties.ImageIndexChecked = 1
        Me.CheckEdit7.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit7.Properties.Images = Me.imageList3
        Me.CheckEdit7.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit7.TabIndex = 99
        Me.CheckEdit7.Tag = "346"
        '
        'CheckEdit6
        '
        Me.CheckEdit6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit6.Location = New System.Drawing.Point(489, 97)
        Me.CheckEdit6.Name = "CheckEdit6"
        Me.CheckEdit6.Properties.Caption = ""
        Me.CheckEdit6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit6.Properties.ImageIndexChecked = 1
        Me.CheckEdit6.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit6.Properties.Images = Me.imageList3
    End Sub

End Class
