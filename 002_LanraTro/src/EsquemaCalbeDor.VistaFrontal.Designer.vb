Partial Class EsquemaCalbeDor
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentVistaFrontal()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EsquemaCalbeDor))
        '
        'CheckEdit95
        '
        Me.CheckEdit95.Name = "CheckEdit95"
        Me.CheckEdit95.Properties.Caption = ""
        Me.CheckEdit95.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit95.Properties.ImageIndexChecked = 1
        Me.CheckEdit95.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit95.Properties.Images = Me.imageList3
        Me.CheckEdit95.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit95.TabIndex = 157
        Me.CheckEdit95.Tag = "194"
        '
        'CheckEdit94
        '
        Me.CheckEdit94.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit94.Location = New System.Drawing.Point(527, 121)
        Me.CheckEdit94.Name = "CheckEdit94"
        Me.CheckEdit94.Properties.Caption = ""
        Me.CheckEdit94.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit94.Properties.ImageIndexChecked = 1
        Me.CheckEdit94.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit94.Properties.Images = Me.imageList3
        Me.CheckEdit94.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit94.TabIndex = 156
        Me.CheckEdit94.Tag = "192"
        '
        'CheckEdit93
        '
        Me.CheckEdit93.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit93.Location = New System.Drawing.Point(499, 97)
        Me.CheckEdit93.Name = "CheckEdit93"
        Me.CheckEdit93.Properties.Caption = ""
        Me.CheckEdit93.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit93.Properties.ImageIndexChecked = 1
        Me.CheckEdit93.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit93.Properties.Images = Me.imageList3
        Me.CheckEdit93.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit93.TabIndex = 155
        Me.CheckEdit93.Tag = "236"
        '
        'CheckEdit92
        '
        Me.CheckEdit92.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit92.Location = New System.Drawing.Point(404, 132)
        Me.CheckEdit92.Name = "CheckEdit92"
        Me.CheckEdit92.Properties.Caption = ""
        Me.CheckEdit92.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit92.Properties.ImageIndexChecked = 1
        Me.CheckEdit92.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit92.Properties.Images = Me.imageList3
        Me.CheckEdit92.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit92.TabIndex = 154
        Me.CheckEdit92.Tag = "170"
        '
        'CheckEdit91
        '
        Me.CheckEdit91.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit91.Location = New System.Drawing.Point(386, 132)
        Me.CheckEdit91.Name = "CheckEdit91"
        Me.CheckEdit91.Properties.Caption = ""
        Me.CheckEdit91.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit91.Properties.ImageIndexChecked = 1
        Me.CheckEdit91.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit91.Properties.Images = Me.imageList3
        Me.CheckEdit91.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit91.TabIndex = 153
        Me.CheckEdit91.Tag = "168"
        '
        'CheckEdit90
        '
        Me.CheckEdit90.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit90.Location = New System.Drawing.Point(404, 108)
        Me.CheckEdit90.Name = "CheckEdit90"
        Me.CheckEdit90.Properties.Caption = ""
        Me.CheckEdit90.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit90.Properties.ImageIndexChecked = 1
        Me.CheckEdit90.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit90.Properties.Images = Me.imageList3
        Me.CheckEdit90.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit90.TabIndex = 152
        Me.CheckEdit90.Tag = "164"
        '
        'CheckEdit89
        '
        Me.CheckEdit89.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit89.Location = New System.Drawing.Point(663, 282)
        Me.CheckEdit89.Name = "CheckEdit89"
        Me.CheckEdit89.Properties.Caption = ""
        Me.CheckEdit89.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit89.Properties.ImageIndexChecked = 1
        Me.CheckEdit89.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit89.Properties.Images = Me.imageList3
        Me.CheckEdit89.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit89.TabIndex = 151
        Me.CheckEdit89.Tag = "226"
        '
        'CheckEdit88
        '
        Me.CheckEdit88.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit88.Location = New System.Drawing.Point(200, 296)
        Me.CheckEdit88.Name = "CheckEdit88"
        Me.CheckEdit88.Properties.Caption = ""
        Me.CheckEdit88.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit88.Properties.ImageIndexChecked = 1
        Me.CheckEdit88.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit88.Properties.Images = Me.imageList3
        Me.CheckEdit88.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit88.TabIndex = 150
        Me.CheckEdit88.Tag = "136"
        '
        'CheckEdit87
        '
        Me.CheckEdit87.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit87.Location = New System.Drawing.Point(295, 264)
        Me.CheckEdit87.Name = "CheckEdit87"
        Me.CheckEdit87.Properties.Caption = ""
        Me.CheckEdit87.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit87.Properties.ImageIndexChecked = 1
        Me.CheckEdit87.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit87.Properties.Images = Me.imageList3
        Me.CheckEdit87.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit87.TabIndex = 149
        Me.CheckEdit87.Tag = "140"
        '
        'CheckEdit86
        '
        Me.CheckEdit86.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit86.Location = New System.Drawing.Point(319, 236)
        Me.CheckEdit86.Name = "CheckEdit86"
        Me.CheckEdit86.Properties.Caption = ""
        Me.CheckEdit86.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit86.Properties.ImageIndexChecked = 1
        Me.CheckEdit86.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit86.Properties.Images = Me.imageList3
        Me.CheckEdit86.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit86.TabIndex = 148
        Me.CheckEdit86.Tag = "238"
        '
        'CheckEdit85
        '
        Me.CheckEdit85.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit85.Location = New System.Drawing.Point(319, 197)
        Me.CheckEdit85.Name = "CheckEdit85"
        Me.CheckEdit85.Properties.Caption = ""
        Me.CheckEdit85.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit85.Properties.ImageIndexChecked = 1
        Me.CheckEdit85.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit85.Properties.Images = Me.imageList3
        Me.CheckEdit85.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit85.TabIndex = 147
        Me.CheckEdit85.Tag = "142"
        '
        'CheckEdit84
        '
        Me.CheckEdit84.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit84.Location = New System.Drawing.Point(319, 150)
        Me.CheckEdit84.Name = "CheckEdit84"
        Me.CheckEdit84.Properties.Caption = ""
        Me.CheckEdit84.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit84.Properties.ImageIndexChecked = 1
        Me.CheckEdit84.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit84.Properties.Images = Me.imageList3
        Me.CheckEdit84.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit84.TabIndex = 146
        Me.CheckEdit84.Tag = "146"
        '
        'CheckEdit83
        '
        Me.CheckEdit83.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit83.Location = New System.Drawing.Point(319, 123)
        Me.CheckEdit83.Name = "CheckEdit83"
        Me.CheckEdit83.Properties.Caption = ""
        Me.CheckEdit83.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit83.Properties.ImageIndexChecked = 1
        Me.CheckEdit83.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit83.Properties.Images = Me.imageList3
        Me.CheckEdit83.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit83.TabIndex = 145
        Me.CheckEdit83.Tag = "148"
        '
        'CheckEdit82
        '
        Me.CheckEdit82.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit82.Location = New System.Drawing.Point(319, 97)
        Me.CheckEdit82.Name = "CheckEdit82"
        Me.CheckEdit82.Properties.Caption = ""
        Me.CheckEdit82.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit82.Properties.ImageIndexChecked = 1
        Me.CheckEdit82.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit82.Properties.Images = Me.imageList3
        Me.CheckEdit82.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit82.TabIndex = 144
        Me.CheckEdit82.Tag = "150"
        '
        'CheckEdit81
        '
        Me.CheckEdit81.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit81.Location = New System.Drawing.Point(618, 108)
        Me.CheckEdit81.Name = "CheckEdit81"
        Me.CheckEdit81.Properties.Caption = ""
        Me.CheckEdit81.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit81.Properties.ImageIndexChecked = 1
        Me.CheckEdit81.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit81.Properties.Images = Me.imageList3
        Me.CheckEdit81.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit81.TabIndex = 143
        Me.CheckEdit81.Tag = "760"
        '
        'CheckEdit80
        '
        Me.CheckEdit80.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit80.Location = New System.Drawing.Point(361, 282)
        Me.CheckEdit80.Name = "CheckEdit80"
        Me.CheckEdit80.Properties.Caption = ""
        Me.CheckEdit80.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit80.Properties.ImageIndexChecked = 1
        Me.CheckEdit80.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit80.Properties.Images = Me.imageList3
        Me.CheckEdit80.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit80.TabIndex = 142
        Me.CheckEdit80.Tag = "178"
        '
        'CheckEdit79
        '
        Me.CheckEdit79.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit79.Location = New System.Drawing.Point(386, 280)
        Me.CheckEdit79.Name = "CheckEdit79"
        Me.CheckEdit79.Properties.Caption = ""
        Me.CheckEdit79.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit79.Properties.ImageIndexChecked = 1
        Me.CheckEdit79.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit79.Properties.Images = Me.imageList3
        Me.CheckEdit79.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit79.TabIndex = 141
        Me.CheckEdit79.Tag = "176"
        '
        'CheckEdit78
        '
        Me.CheckEdit78.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit78.Location = New System.Drawing.Point(433, 264)
        Me.CheckEdit78.Name = "CheckEdit78"
        Me.CheckEdit78.Properties.Caption = ""
        Me.CheckEdit78.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit78.Properties.ImageIndexChecked = 1
        Me.CheckEdit78.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit78.Properties.Images = Me.imageList3
        Me.CheckEdit78.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit78.TabIndex = 140
        Me.CheckEdit78.Tag = "180"
        '
        'CheckEdit77
        '
        Me.CheckEdit77.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit77.Location = New System.Drawing.Point(464, 236)
        Me.CheckEdit77.Name = "CheckEdit77"
        Me.CheckEdit77.Properties.Caption = ""
        Me.CheckEdit77.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit77.Properties.ImageIndexChecked = 1
        Me.CheckEdit77.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit77.Properties.Images = Me.imageList3
        Me.CheckEdit77.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit77.TabIndex = 139
        Me.CheckEdit77.Tag = "236"
        '
        'CheckEdit76
        '
        Me.CheckEdit76.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit76.Location = New System.Drawing.Point(464, 197)
        Me.CheckEdit76.Name = "CheckEdit76"
        Me.CheckEdit76.Properties.Caption = ""
        Me.CheckEdit76.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit76.Properties.ImageIndexChecked = 1
        Me.CheckEdit76.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit76.Properties.Images = Me.imageList3
        Me.CheckEdit76.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit76.TabIndex = 138
        Me.CheckEdit76.Tag = "182"
        '
        'CheckEdit75
        '
        Me.CheckEdit75.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit75.Location = New System.Drawing.Point(464, 147)
        Me.CheckEdit75.Name = "CheckEdit75"
        Me.CheckEdit75.Properties.Caption = ""
        Me.CheckEdit75.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit75.Properties.ImageIndexChecked = 1
        Me.CheckEdit75.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit75.Properties.Images = Me.imageList3
        Me.CheckEdit75.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit75.TabIndex = 137
        Me.CheckEdit75.Tag = "184"
        '
        'CheckEdit74
        '
        Me.CheckEdit74.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit74.Location = New System.Drawing.Point(464, 121)
        Me.CheckEdit74.Name = "CheckEdit74"
        Me.CheckEdit74.Properties.Caption = ""
        Me.CheckEdit74.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit74.Properties.ImageIndexChecked = 1
        Me.CheckEdit74.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit74.Properties.Images = Me.imageList3
        Me.CheckEdit74.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit74.TabIndex = 136
        Me.CheckEdit74.Tag = "186"
        '
        'CheckEdit73
        '
        Me.CheckEdit73.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit73.Location = New System.Drawing.Point(464, 83)
        Me.CheckEdit73.Name = "CheckEdit73"
        Me.CheckEdit73.Properties.Caption = ""
        Me.CheckEdit73.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit73.Properties.ImageIndexChecked = 1
        Me.CheckEdit73.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit73.Properties.Images = Me.imageList3
        Me.CheckEdit73.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit73.TabIndex = 135
        Me.CheckEdit73.Tag = "188"
        '
        'CheckEdit72
        '
        Me.CheckEdit72.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit72.Location = New System.Drawing.Point(527, 67)
        Me.CheckEdit72.Name = "CheckEdit72"
        Me.CheckEdit72.Properties.Caption = ""
        Me.CheckEdit72.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit72.Properties.ImageIndexChecked = 1
        Me.CheckEdit72.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit72.Properties.Images = Me.imageList3
        Me.CheckEdit72.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit72.TabIndex = 134
        Me.CheckEdit72.Tag = "502"
        '
        'FotoEsquemaDerecha
        '
        Me.FotoEsquemaDerecha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FotoEsquemaDerecha.EditValue = resources.GetObject("FotoEsquemaDerecha.EditValue")
        Me.FotoEsquemaDerecha.Location = New System.Drawing.Point(0, 0)
        Me.FotoEsquemaDerecha.Name = "FotoEsquemaDerecha"
        Me.FotoEsquemaDerecha.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.FotoEsquemaDerecha.Size = New System.Drawing.Size(767, 406)
        Me.FotoEsquemaDerecha.TabIndex = 3
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit35)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit171)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit170)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit169)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit168)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit167)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit166)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit165)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit164)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit163)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit162)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit161)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit160)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit159)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit158)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit157)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit156)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit155)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit154)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit153)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit152)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit151)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit150)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit149)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit148)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit147)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit146)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit145)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit144)
        Me.XtraTabPage5.Controls.Add(Me.CheckEdit143)
        Me.XtraTabPage5.Controls.Add(Me.PictureEdit5)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(767, 406)
        Me.XtraTabPage5.Text = "Vista Frontal"
        '
        'CheckEdit35
        '
        Me.CheckEdit35.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit35.Location = New System.Drawing.Point(284, 100)
        Me.CheckEdit35.Name = "CheckEdit35"
        Me.CheckEdit35.Properties.Caption = ""
        Me.CheckEdit35.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit35.Properties.ImageIndexChecked = 1
        Me.CheckEdit35.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit35.Properties.Images = Me.imageList3
        Me.CheckEdit35.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit35.TabIndex = 174
        Me.CheckEdit35.Tag = "736"
        '
        'CheckEdit171
        '
        Me.CheckEdit171.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit171.Location = New System.Drawing.Point(369, 330)
        Me.CheckEdit171.Name = "CheckEdit171"
        Me.CheckEdit171.Properties.Caption = ""
        Me.CheckEdit171.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit171.Properties.ImageIndexChecked = 1
        Me.CheckEdit171.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit171.Properties.Images = Me.imageList3
        Me.CheckEdit171.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit171.TabIndex = 173
        Me.CheckEdit171.Tag = "548"
        '
        'CheckEdit170
        '
        Me.CheckEdit170.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit170.Location = New System.Drawing.Point(495, 330)
        Me.CheckEdit170.Name = "CheckEdit170"
        Me.CheckEdit170.Properties.Caption = ""
        Me.CheckEdit170.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit170.Properties.ImageIndexChecked = 1
        Me.CheckEdit170.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit170.Properties.Images = Me.imageList3
        Me.CheckEdit170.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit170.TabIndex = 172
        Me.CheckEdit170.Tag = "558"
        '
        'CheckEdit169
        '
        Me.CheckEdit169.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit169.Location = New System.Drawing.Point(240, 330)
        Me.CheckEdit169.Name = "CheckEdit169"
        Me.CheckEdit169.Properties.Caption = ""
        Me.CheckEdit169.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit169.Properties.ImageIndexChecked = 1
        Me.CheckEdit169.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit169.Properties.Images = Me.imageList3
        Me.CheckEdit169.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit169.TabIndex = 171
        Me.CheckEdit169.Tag = "546"
        '
        'CheckEdit168
        '
        Me.CheckEdit168.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit168.Location = New System.Drawing.Point(484, 282)
        Me.CheckEdit168.Name = "CheckEdit168"
        Me.CheckEdit168.Properties.Caption = ""
        Me.CheckEdit168.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit168.Properties.ImageIndexChecked = 1
        Me.CheckEdit168.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit168.Properties.Images = Me.imageList3
        Me.CheckEdit168.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit168.TabIndex = 170
        Me.CheckEdit168.Tag = "552"
        '
        'CheckEdit167
        '
        Me.CheckEdit167.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit167.Location = New System.Drawing.Point(509, 282)
        Me.CheckEdit167.Name = "CheckEdit167"
        Me.CheckEdit167.Properties.Caption = ""
        Me.CheckEdit167.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit167.Properties.ImageIndexChecked = 1
        Me.CheckEdit167.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit167.Properties.Images = Me.imageList3
        Me.CheckEdit167.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit167.TabIndex = 169
        Me.CheckEdit167.Tag = "554"
        '
        'CheckEdit166
        '
        Me.CheckEdit166.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit166.Location = New System.Drawing.Point(369, 292)
        Me.CheckEdit166.Name = "CheckEdit166"
        Me.CheckEdit166.Properties.Caption = ""
        Me.CheckEdit166.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit166.Properties.ImageIndexChecked = 1
        Me.CheckEdit166.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit166.Properties.Images = Me.imageList3
        Me.CheckEdit166.Size = New System.Drawing.Size(19, 22)
        Me.CheckEdit166.TabIndex = 168
        Me.CheckEdit166.Tag = "550"
        '
        'CheckEdit165
        '
        Me.CheckEdit165.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit165.Location = New System.Drawing.Point(255, 292)
        Me.CheckEdit165.Name = "CheckEdit165"
        Me.CheckEdit165.Properties.Caption = ""
        Me.CheckEdit165.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit165.Properties.ImageIndexChecked = 1
        Me.CheckEdit165.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit165.Properties.Images = Me.imageList3
        Me.CheckEdit165.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit165.TabIndex = 167
        Me.CheckEdit165.Tag = "544"
        '
        'CheckEdit164
        '
        Me.CheckEdit164.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit164.Location = New System.Drawing.Point(235, 282)
        Me.CheckEdit164.Name = "CheckEdit164"
        Me.CheckEdit164.Properties.Caption = ""
        Me.CheckEdit164.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit164.Properties.ImageIndexChecked = 1
        Me.CheckEdit164.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit164.Properties.Images = Me.imageList3
        Me.CheckEdit164.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit164.TabIndex = 166
        Me.CheckEdit164.Tag = "542"
        '
        'CheckEdit163
        '
        Me.CheckEdit163.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit163.Location = New System.Drawing.Point(210, 273)
        Me.CheckEdit163.Name = "CheckEdit163"
        Me.CheckEdit163.Properties.Caption = ""
        Me.CheckEdit163.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit163.Properties.ImageIndexChecked = 1
        Me.CheckEdit163.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit163.Properties.Images = Me.imageList3
        Me.CheckEdit163.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit163.TabIndex = 165
        Me.CheckEdit163.Tag = "540"
        '
        'CheckEdit162
        '
        Me.CheckEdit162.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit162.Location = New System.Drawing.Point(525, 273)
        Me.CheckEdit162.Name = "CheckEdit162"
        Me.CheckEdit162.Properties.Caption = ""
        Me.CheckEdit162.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit162.Properties.ImageIndexChecked = 1
        Me.CheckEdit162.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit162.Properties.Images = Me.imageList3
        Me.CheckEdit162.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit162.TabIndex = 164
        Me.CheckEdit162.Tag = "556"
        '
        'CheckEdit161
        '
        Me.CheckEdit161.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit161.Location = New System.Drawing.Point(445, 255)
        Me.CheckEdit161.Name = "CheckEdit161"
        Me.CheckEdit161.Properties.Caption = ""
        Me.CheckEdit161.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit161.Properties.ImageIndexChecked = 1
        Me.CheckEdit161.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit161.Properties.Images = Me.imageList3
        Me.CheckEdit161.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit161.TabIndex = 163
        Me.CheckEdit161.Tag = "536"
        '
        'CheckEdit160
        '
        Me.CheckEdit160.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit160.Location = New System.Drawing.Point(369, 255)
        Me.CheckEdit160.Name = "CheckEdit160"
        Me.CheckEdit160.Properties.Caption = ""
        Me.CheckEdit160.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit160.Properties.ImageIndexChecked = 1
        Me.CheckEdit160.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit160.Properties.Images = Me.imageList3
        Me.CheckEdit160.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit160.TabIndex = 162
        Me.CheckEdit160.Tag = "538"
        '
        'CheckEdit159
        '
        Me.CheckEdit159.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit159.Location = New System.Drawing.Point(264, 240)
        Me.CheckEdit159.Name = "CheckEdit159"
        Me.CheckEdit159.Properties.Caption = ""
        Me.CheckEdit159.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit159.Properties.ImageIndexChecked = 1
        Me.CheckEdit159.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit159.Properties.Images = Me.imageList3
        Me.CheckEdit159.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit159.TabIndex = 161
        Me.CheckEdit159.Tag = "528"
        '
        'CheckEdit158
        '
        Me.CheckEdit158.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit158.Location = New System.Drawing.Point(522, 230)
        Me.CheckEdit158.Name = "CheckEdit158"
        Me.CheckEdit158.Properties.Caption = ""
        Me.CheckEdit158.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit158.Properties.ImageIndexChecked = 1
        Me.CheckEdit158.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit158.Properties.Images = Me.imageList3
        Me.CheckEdit158.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit158.TabIndex = 160
        Me.CheckEdit158.Tag = "534"
        '
        'CheckEdit157
        '
        Me.CheckEdit157.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit157.Location = New System.Drawing.Point(219, 230)
        Me.CheckEdit157.Name = "CheckEdit157"
        Me.CheckEdit157.Properties.Caption = ""
        Me.CheckEdit157.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit157.Properties.ImageIndexChecked = 1
        Me.CheckEdit157.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit157.Properties.Images = Me.imageList3
        Me.CheckEdit157.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit157.TabIndex = 159
        Me.CheckEdit157.Tag = "526"
        '
        'CheckEdit156
        '
        Me.CheckEdit156.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit156.Location = New System.Drawing.Point(308, 215)
        Me.CheckEdit156.Name = "CheckEdit156"
        Me.CheckEdit156.Properties.Caption = ""
        Me.CheckEdit156.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit156.Properties.ImageIndexChecked = 1
        Me.CheckEdit156.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit156.Properties.Images = Me.imageList3
        Me.CheckEdit156.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit156.TabIndex = 158
        Me.CheckEdit156.Tag = "530"
        '
        'CheckEdit155
        '
        Me.CheckEdit155.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit155.Location = New System.Drawing.Point(369, 215)
        Me.CheckEdit155.Name = "CheckEdit155"
        Me.CheckEdit155.Properties.Caption = ""
        Me.CheckEdit155.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit155.Properties.ImageIndexChecked = 1
        Me.CheckEdit155.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit155.Properties.Images = Me.imageList3
        Me.CheckEdit155.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit155.TabIndex = 157
        Me.CheckEdit155.Tag = "532"
        '
        'CheckEdit154
        '
        Me.CheckEdit154.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit154.Location = New System.Drawing.Point(522, 204)
        Me.CheckEdit154.Name = "CheckEdit154"
        Me.CheckEdit154.Properties.Caption = ""
        Me.CheckEdit154.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit154.Properties.ImageIndexChecked = 1
        Me.CheckEdit154.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit154.Properties.Images = Me.imageList3
        Me.CheckEdit154.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit154.TabIndex = 156
        Me.CheckEdit154.Tag = "520"
        '
        'CheckEdit153
        '
        Me.CheckEdit153.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit153.Location = New System.Drawing.Point(219, 204)
        Me.CheckEdit153.Name = "CheckEdit153"
        Me.CheckEdit153.Properties.Caption = ""
        Me.CheckEdit153.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit153.Properties.ImageIndexChecked = 1
        Me.CheckEdit153.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit153.Properties.Images = Me.imageList3
        Me.CheckEdit153.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit153.TabIndex = 155
        Me.CheckEdit153.Tag = "524"
        '
        'CheckEdit152
        '
        Me.CheckEdit152.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit152.Location = New System.Drawing.Point(369, 175)
        Me.CheckEdit152.Name = "CheckEdit152"
        Me.CheckEdit152.Properties.Caption = ""
        Me.CheckEdit152.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit152.Properties.ImageIndexChecked = 1
        Me.CheckEdit152.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit152.Properties.Images = Me.imageList3
        Me.CheckEdit152.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit152.TabIndex = 154
        Me.CheckEdit152.Tag = "522"
        '
        'CheckEdit151
        '
        Me.CheckEdit151.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit151.Location = New System.Drawing.Point(593, 122)
        Me.CheckEdit151.Name = "CheckEdit151"
        Me.CheckEdit151.Properties.Caption = ""
        Me.CheckEdit151.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit151.Properties.ImageIndexChecked = 1
        Me.CheckEdit151.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit151.Properties.Images = Me.imageList3
        Me.CheckEdit151.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit151.TabIndex = 153
        Me.CheckEdit151.Tag = "518"
        '
        'CheckEdit150
        '
        Me.CheckEdit150.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit150.Location = New System.Drawing.Point(156, 122)
        Me.CheckEdit150.Name = "CheckEdit150"
        Me.CheckEdit150.Properties.Caption = ""
        Me.CheckEdit150.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit150.Properties.ImageIndexChecked = 1
        Me.CheckEdit150.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit150.Properties.Images = Me.imageList3
        Me.CheckEdit150.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit150.TabIndex = 152
        Me.CheckEdit150.Tag = "510"
        '
        'CheckEdit149
        '
        Me.CheckEdit149.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit149.Location = New System.Drawing.Point(568, 110)
        Me.CheckEdit149.Name = "CheckEdit149"
        Me.CheckEdit149.Properties.Caption = ""
        Me.CheckEdit149.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit149.Properties.ImageIndexChecked = 1
        Me.CheckEdit149.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit149.Properties.Images = Me.imageList3
        Me.CheckEdit149.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit149.TabIndex = 151
        Me.CheckEdit149.Tag = "516"
        '
        'CheckEdit148
        '
        Me.CheckEdit148.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit148.Location = New System.Drawing.Point(181, 110)
        Me.CheckEdit148.Name = "CheckEdit148"
        Me.CheckEdit148.Properties.Caption = ""
        Me.CheckEdit148.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit148.Properties.ImageIndexChecked = 1
        Me.CheckEdit148.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit148.Properties.Images = Me.imageList3
        Me.CheckEdit148.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit148.TabIndex = 150
        Me.CheckEdit148.Tag = "508"
        '
        'CheckEdit147
        '
        Me.CheckEdit147.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit147.Location = New System.Drawing.Point(445, 110)
        Me.CheckEdit147.Name = "CheckEdit147"
        Me.CheckEdit147.Properties.Caption = ""
        Me.CheckEdit147.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit147.Properties.ImageIndexChecked = 1
        Me.CheckEdit147.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit147.Properties.Images = Me.imageList3
        Me.CheckEdit147.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit147.TabIndex = 149
        Me.CheckEdit147.Tag = "512"
        '
        'CheckEdit146
        '
        Me.CheckEdit146.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit146.Location = New System.Drawing.Point(369, 67)
        Me.CheckEdit146.Name = "CheckEdit146"
        Me.CheckEdit146.Properties.Caption = ""
        Me.CheckEdit146.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit146.Properties.ImageIndexChecked = 1
        Me.CheckEdit146.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit146.Properties.Images = Me.imageList3
        Me.CheckEdit146.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit146.TabIndex = 148
        Me.CheckEdit146.Tag = "506"
        '
        'CheckEdit145
        '
        Me.CheckEdit145.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit145.Location = New System.Drawing.Point(490, 21)
        Me.CheckEdit145.Name = "CheckEdit145"
        Me.CheckEdit145.Properties.Caption = ""
        Me.CheckEdit145.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit145.Properties.ImageIndexChecked = 1
        Me.CheckEdit145.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit145.Properties.Images = Me.imageList3
        Me.CheckEdit145.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit145.TabIndex = 147
        Me.CheckEdit145.Tag = "504"
        '
        'CheckEdit144
        '
        Me.CheckEdit144.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit144.Location = New System.Drawing.Point(250, 21)
        Me.CheckEdit144.Name = "CheckEdit144"
        Me.CheckEdit144.Properties.Caption = ""
        Me.CheckEdit144.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit144.Properties.ImageIndexChecked = 1
        Me.CheckEdit144.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit144.Properties.Images = Me.imageList3
        Me.CheckEdit144.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit144.TabIndex = 146
        Me.CheckEdit144.Tag = "500"
        '
        'CheckEdit143
        '
        Me.CheckEdit143.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit143.Location = New System.Drawing.Point(369, 12)
        Me.CheckEdit143.Name = "CheckEdit143"
        Me.CheckEdit143.Properties.Caption = ""
        Me.CheckEdit143.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit143.Properties.ImageIndexChecked = 1
        Me.CheckEdit143.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit143.Properties.Images = Me.imageList3
        Me.CheckEdit143.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit143.TabIndex = 145
        Me.CheckEdit143.Tag = "502"
        '
        'PictureEdit5
        '
        Me.PictureEdit5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureEdit5.EditValue = resources.GetObject("PictureEdit5.EditValue")
        Me.PictureEdit5.Location = New System.Drawing.Point(0, 0)
        Me.PictureEdit5.Name = "PictureEdit5"
        Me.PictureEdit5.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit5.Size = New System.Drawing.Size(767, 406)
        Me.PictureEdit5.TabIndex = 4
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit99)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit201)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit200)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit199)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit198)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit197)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit196)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit195)
    End Sub

End Class
