Partial Class EsquemaCalbeDor
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentVistaTrasera()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EsquemaCalbeDor))
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit194)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit193)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit192)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit191)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit190)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit189)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit188)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit187)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit186)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit185)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit184)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit183)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit182)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit181)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit180)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit179)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit178)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit177)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit176)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit175)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit174)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit173)
        Me.XtraTabPage6.Controls.Add(Me.CheckEdit172)
        Me.XtraTabPage6.Controls.Add(Me.PictureEdit6)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(767, 406)
        Me.XtraTabPage6.Text = "Vista Trasera"
        '
        'CheckEdit99
        '
        Me.CheckEdit99.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit99.Location = New System.Drawing.Point(370, 3)
        Me.CheckEdit99.Name = "CheckEdit99"
        Me.CheckEdit99.Properties.Caption = ""
        Me.CheckEdit99.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit99.Properties.ImageIndexChecked = 1
        Me.CheckEdit99.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit99.Properties.Images = Me.imageList3
        Me.CheckEdit99.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit99.TabIndex = 195
        Me.CheckEdit99.Tag = "502"
        '
        'CheckEdit201
        '
        Me.CheckEdit201.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit201.Location = New System.Drawing.Point(240, 240)
        Me.CheckEdit201.Name = "CheckEdit201"
        Me.CheckEdit201.Properties.Caption = ""
        Me.CheckEdit201.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit201.Properties.ImageIndexChecked = 1
        Me.CheckEdit201.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit201.Properties.Images = Me.imageList3
        Me.CheckEdit201.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit201.TabIndex = 194
        Me.CheckEdit201.Tag = "652"
        '
        'CheckEdit200
        '
        Me.CheckEdit200.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit200.Location = New System.Drawing.Point(411, 161)
        Me.CheckEdit200.Name = "CheckEdit200"
        Me.CheckEdit200.Properties.Caption = ""
        Me.CheckEdit200.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit200.Properties.ImageIndexChecked = 1
        Me.CheckEdit200.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit200.Properties.Images = Me.imageList3
        Me.CheckEdit200.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit200.TabIndex = 193
        Me.CheckEdit200.Tag = "762"
        '
        'CheckEdit199
        '
        Me.CheckEdit199.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit199.Location = New System.Drawing.Point(499, 80)
        Me.CheckEdit199.Name = "CheckEdit199"
        Me.CheckEdit199.Properties.Caption = ""
        Me.CheckEdit199.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit199.Properties.ImageIndexChecked = 1
        Me.CheckEdit199.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit199.Properties.Images = Me.imageList3
        Me.CheckEdit199.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit199.TabIndex = 192
        Me.CheckEdit199.Tag = "608"
        '
        'CheckEdit198
        '
        Me.CheckEdit198.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit198.Location = New System.Drawing.Point(240, 80)
        Me.CheckEdit198.Name = "CheckEdit198"
        Me.CheckEdit198.Properties.Caption = ""
        Me.CheckEdit198.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit198.Properties.ImageIndexChecked = 1
        Me.CheckEdit198.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit198.Properties.Images = Me.imageList3
        Me.CheckEdit198.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit198.TabIndex = 191
        Me.CheckEdit198.Tag = "602"
        '
        'CheckEdit197
        '
        Me.CheckEdit197.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit197.Location = New System.Drawing.Point(374, 325)
        Me.CheckEdit197.Name = "CheckEdit197"
        Me.CheckEdit197.Properties.Caption = ""
        Me.CheckEdit197.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit197.Properties.ImageIndexChecked = 1
        Me.CheckEdit197.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit197.Properties.Images = Me.imageList3
        Me.CheckEdit197.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit197.TabIndex = 190
        Me.CheckEdit197.Tag = "648"
        '
        'CheckEdit196
        '
        Me.CheckEdit196.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit196.Location = New System.Drawing.Point(374, 305)
        Me.CheckEdit196.Name = "CheckEdit196"
        Me.CheckEdit196.Properties.Caption = ""
        Me.CheckEdit196.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit196.Properties.ImageIndexChecked = 1
        Me.CheckEdit196.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit196.Properties.Images = Me.imageList3
        Me.CheckEdit196.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit196.TabIndex = 189
        Me.CheckEdit196.Tag = "644"
        '
        'CheckEdit195
        '
        Me.CheckEdit195.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit195.Location = New System.Drawing.Point(490, 282)
        Me.CheckEdit195.Name = "CheckEdit195"
        Me.CheckEdit195.Properties.Caption = ""
        Me.CheckEdit195.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit195.Properties.ImageIndexChecked = 1
        Me.CheckEdit195.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit195.Properties.Images = Me.imageList3
        Me.CheckEdit195.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit195.TabIndex = 188
        Me.CheckEdit195.Tag = "642"
        '
        'CheckEdit194
        '
        Me.CheckEdit194.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit194.Location = New System.Drawing.Point(249, 282)
        Me.CheckEdit194.Name = "CheckEdit194"
        Me.CheckEdit194.Properties.Caption = ""
        Me.CheckEdit194.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit194.Properties.ImageIndexChecked = 1
        Me.CheckEdit194.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit194.Properties.Images = Me.imageList3
        Me.CheckEdit194.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit194.TabIndex = 187
        Me.CheckEdit194.Tag = "640"
        '
        'CheckEdit193
        '
        Me.CheckEdit193.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit193.Location = New System.Drawing.Point(480, 240)
        Me.CheckEdit193.Name = "CheckEdit193"
        Me.CheckEdit193.Properties.Caption = ""
        Me.CheckEdit193.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit193.Properties.ImageIndexChecked = 1
        Me.CheckEdit193.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit193.Properties.Images = Me.imageList3
        Me.CheckEdit193.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit193.TabIndex = 186
        Me.CheckEdit193.Tag = "638"
        '
        'CheckEdit192
        '
        Me.CheckEdit192.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit192.Location = New System.Drawing.Point(411, 220)
        Me.CheckEdit192.Name = "CheckEdit192"
        Me.CheckEdit192.Properties.Caption = ""
        Me.CheckEdit192.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit192.Properties.ImageIndexChecked = 1
        Me.CheckEdit192.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit192.Properties.Images = Me.imageList3
        Me.CheckEdit192.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit192.TabIndex = 185
        Me.CheckEdit192.Tag = "634"
        '
        'CheckEdit191
        '
        Me.CheckEdit191.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit191.Location = New System.Drawing.Point(333, 219)
        Me.CheckEdit191.Name = "CheckEdit191"
        Me.CheckEdit191.Properties.Caption = ""
        Me.CheckEdit191.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit191.Properties.ImageIndexChecked = 1
        Me.CheckEdit191.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit191.Properties.Images = Me.imageList3
        Me.CheckEdit191.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit191.TabIndex = 184
        Me.CheckEdit191.Tag = "630"
        '
        'CheckEdit190
        '
        Me.CheckEdit190.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit190.Location = New System.Drawing.Point(508, 208)
        Me.CheckEdit190.Name = "CheckEdit190"
        Me.CheckEdit190.Properties.Caption = ""
        Me.CheckEdit190.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit190.Properties.ImageIndexChecked = 1
        Me.CheckEdit190.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit190.Properties.Images = Me.imageList3
        Me.CheckEdit190.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit190.TabIndex = 183
        Me.CheckEdit190.Tag = "624"
        '
        'CheckEdit189
        '
        Me.CheckEdit189.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit189.Location = New System.Drawing.Point(231, 208)
        Me.CheckEdit189.Name = "CheckEdit189"
        Me.CheckEdit189.Properties.Caption = ""
        Me.CheckEdit189.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit189.Properties.ImageIndexChecked = 1
        Me.CheckEdit189.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit189.Properties.Images = Me.imageList3
        Me.CheckEdit189.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit189.TabIndex = 182
        Me.CheckEdit189.Tag = "624"
        '
        'CheckEdit188
        '
        Me.CheckEdit188.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit188.Location = New System.Drawing.Point(553, 182)
        Me.CheckEdit188.Name = "CheckEdit188"
        Me.CheckEdit188.Properties.Caption = ""
        Me.CheckEdit188.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit188.Properties.ImageIndexChecked = 1
        Me.CheckEdit188.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit188.Properties.Images = Me.imageList3
        Me.CheckEdit188.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit188.TabIndex = 181
        Me.CheckEdit188.Tag = "422"
        '
        'CheckEdit187
        '
        Me.CheckEdit187.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit187.Location = New System.Drawing.Point(193, 182)
        Me.CheckEdit187.Name = "CheckEdit187"
        Me.CheckEdit187.Properties.Caption = ""
        Me.CheckEdit187.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit187.Properties.ImageIndexChecked = 1
        Me.CheckEdit187.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit187.Properties.Images = Me.imageList3
        Me.CheckEdit187.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit187.TabIndex = 180
        Me.CheckEdit187.Tag = "222"
        '
        'CheckEdit186
        '
        Me.CheckEdit186.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit186.Location = New System.Drawing.Point(323, 193)
        Me.CheckEdit186.Name = "CheckEdit186"
        Me.CheckEdit186.Properties.Caption = ""
        Me.CheckEdit186.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit186.Properties.ImageIndexChecked = 1
        Me.CheckEdit186.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit186.Properties.Images = Me.imageList3
        Me.CheckEdit186.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit186.TabIndex = 179
        Me.CheckEdit186.Tag = "626"
        '
        'CheckEdit185
        '
        Me.CheckEdit185.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit185.Location = New System.Drawing.Point(231, 150)
        Me.CheckEdit185.Name = "CheckEdit185"
        Me.CheckEdit185.Properties.Caption = ""
        Me.CheckEdit185.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit185.Properties.ImageIndexChecked = 1
        Me.CheckEdit185.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit185.Properties.Images = Me.imageList3
        Me.CheckEdit185.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit185.TabIndex = 178
        Me.CheckEdit185.Tag = "614"
        '
        'CheckEdit184
        '
        Me.CheckEdit184.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit184.Location = New System.Drawing.Point(508, 150)
        Me.CheckEdit184.Name = "CheckEdit184"
        Me.CheckEdit184.Properties.Caption = ""
        Me.CheckEdit184.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit184.Properties.ImageIndexChecked = 1
        Me.CheckEdit184.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit184.Properties.Images = Me.imageList3
        Me.CheckEdit184.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit184.TabIndex = 177
        Me.CheckEdit184.Tag = "622"
        '
        'CheckEdit183
        '
        Me.CheckEdit183.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit183.Location = New System.Drawing.Point(273, 150)
        Me.CheckEdit183.Name = "CheckEdit183"
        Me.CheckEdit183.Properties.Caption = ""
        Me.CheckEdit183.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit183.Properties.ImageIndexChecked = 1
        Me.CheckEdit183.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit183.Properties.Images = Me.imageList3
        Me.CheckEdit183.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit183.TabIndex = 176
        Me.CheckEdit183.Tag = "616"
        '
        'CheckEdit182
        '
        Me.CheckEdit182.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit182.Location = New System.Drawing.Point(469, 149)
        Me.CheckEdit182.Name = "CheckEdit182"
        Me.CheckEdit182.Properties.Caption = ""
        Me.CheckEdit182.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit182.Properties.ImageIndexChecked = 1
        Me.CheckEdit182.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit182.Properties.Images = Me.imageList3
        Me.CheckEdit182.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit182.TabIndex = 175
        Me.CheckEdit182.Tag = "620"
        '
        'CheckEdit181
        '
        Me.CheckEdit181.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit181.Location = New System.Drawing.Point(333, 132)
        Me.CheckEdit181.Name = "CheckEdit181"
        Me.CheckEdit181.Properties.Caption = ""
        Me.CheckEdit181.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit181.Properties.ImageIndexChecked = 1
        Me.CheckEdit181.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit181.Properties.Images = Me.imageList3
        Me.CheckEdit181.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit181.TabIndex = 174
        Me.CheckEdit181.Tag = "650"
        '
        'CheckEdit180
        '
        Me.CheckEdit180.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit180.Location = New System.Drawing.Point(370, 192)
        Me.CheckEdit180.Name = "CheckEdit180"
        Me.CheckEdit180.Properties.Caption = ""
        Me.CheckEdit180.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit180.Properties.ImageIndexChecked = 1
        Me.CheckEdit180.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit180.Properties.Images = Me.imageList3
        Me.CheckEdit180.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit180.TabIndex = 173
        Me.CheckEdit180.Tag = "628"
        '
        'CheckEdit179
        '
        Me.CheckEdit179.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit179.Location = New System.Drawing.Point(370, 240)
        Me.CheckEdit179.Name = "CheckEdit179"
        Me.CheckEdit179.Properties.Caption = ""
        Me.CheckEdit179.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit179.Properties.ImageIndexChecked = 1
        Me.CheckEdit179.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit179.Properties.Images = Me.imageList3
        Me.CheckEdit179.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit179.TabIndex = 172
        Me.CheckEdit179.Tag = "636"
        '
        'CheckEdit178
        '
        Me.CheckEdit178.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit178.Location = New System.Drawing.Point(370, 220)
        Me.CheckEdit178.Name = "CheckEdit178"
        Me.CheckEdit178.Properties.Caption = ""
        Me.CheckEdit178.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit178.Properties.ImageIndexChecked = 1
        Me.CheckEdit178.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit178.Properties.Images = Me.imageList3
        Me.CheckEdit178.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit178.TabIndex = 171
        Me.CheckEdit178.Tag = "632"
        '
        'CheckEdit177
        '
        Me.CheckEdit177.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit177.Location = New System.Drawing.Point(370, 149)
        Me.CheckEdit177.Name = "CheckEdit177"
        Me.CheckEdit177.Properties.Caption = ""
        Me.CheckEdit177.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit177.Properties.ImageIndexChecked = 1
        Me.CheckEdit177.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit177.Properties.Images = Me.imageList3
        Me.CheckEdit177.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit177.TabIndex = 170
        Me.CheckEdit177.Tag = "618"
        '
        'CheckEdit176
        '
        Me.CheckEdit176.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit176.Location = New System.Drawing.Point(370, 123)
        Me.CheckEdit176.Name = "CheckEdit176"
        Me.CheckEdit176.Properties.Caption = ""
        Me.CheckEdit176.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit176.Properties.ImageIndexChecked = 1
        Me.CheckEdit176.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit176.Properties.Images = Me.imageList3
        Me.CheckEdit176.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit176.TabIndex = 169
        Me.CheckEdit176.Tag = "610"
        '
        'CheckEdit175
        '
        Me.CheckEdit175.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit175.Location = New System.Drawing.Point(370, 71)
        Me.CheckEdit175.Name = "CheckEdit175"
        Me.CheckEdit175.Properties.Caption = ""
        Me.CheckEdit175.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit175.Properties.ImageIndexChecked = 1
        Me.CheckEdit175.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit175.Properties.Images = Me.imageList3
        Me.CheckEdit175.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit175.TabIndex = 168
        Me.CheckEdit175.Tag = "760"
        '
        'CheckEdit174
        '
        Me.CheckEdit174.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit174.Location = New System.Drawing.Point(370, 45)
        Me.CheckEdit174.Name = "CheckEdit174"
        Me.CheckEdit174.Properties.Caption = ""
        Me.CheckEdit174.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit174.Properties.ImageIndexChecked = 1
        Me.CheckEdit174.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit174.Properties.Images = Me.imageList3
        Me.CheckEdit174.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit174.TabIndex = 167
        Me.CheckEdit174.Tag = "604"
        '
        'CheckEdit173
        '
        Me.CheckEdit173.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit173.Location = New System.Drawing.Point(167, 123)
        Me.CheckEdit173.Name = "CheckEdit173"
        Me.CheckEdit173.Properties.Caption = ""
        Me.CheckEdit173.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit173.Properties.ImageIndexChecked = 1
        Me.CheckEdit173.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit173.Properties.Images = Me.imageList3
        Me.CheckEdit173.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit173.TabIndex = 166
        Me.CheckEdit173.Tag = "600"
        '
        'CheckEdit172
        '
        Me.CheckEdit172.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit172.Location = New System.Drawing.Point(576, 123)
        Me.CheckEdit172.Name = "CheckEdit172"
        Me.CheckEdit172.Properties.Caption = ""
        Me.CheckEdit172.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit172.Properties.ImageIndexChecked = 1
        Me.CheckEdit172.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit172.Properties.Images = Me.imageList3
        Me.CheckEdit172.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit172.TabIndex = 165
        Me.CheckEdit172.Tag = "612"
        '
        'PictureEdit6
        '
        Me.PictureEdit6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureEdit6.EditValue = CType(resources.GetObject("PictureEdit6.EditValue"), Object)
        Me.PictureEdit6.Location = New System.Drawing.Point(0, 0)
        Me.PictureEdit6.Name = "PictureEdit6"
        Me.PictureEdit6.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit6.Size = New System.Drawing.Size(767, 406)
        Me.PictureEdit6.TabIndex = 5
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit243)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit242)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit241)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit240)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit239)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit238)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit237)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit236)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit235)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit234)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit233)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit232)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit231)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit230)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit229)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit228)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit227)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit226)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit225)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit224)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit223)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit222)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit221)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit220)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit219)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit218)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit217)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit216)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit215)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit214)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit213)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit212)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit211)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit210)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit209)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit208)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit207)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit206)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit205)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit204)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit203)
        Me.XtraTabPage7.Controls.Add(Me.CheckEdit202)
        Me.XtraTabPage7.Controls.Add(Me.PictureEdit8)
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.Size = New System.Drawing.Size(767, 406)
        Me.XtraTabPage7.Text = "Vista Superior"
        '
        'CheckEdit243
        '
        Me.CheckEdit243.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit243.Location = New System.Drawing.Point(18, 150)
        Me.CheckEdit243.Name = "CheckEdit243"
        Me.CheckEdit243.Properties.Caption = ""
        Me.CheckEdit243.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit243.Properties.ImageIndexChecked = 1
        Me.CheckEdit243.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit243.Properties.Images = Me.imageList3
        Me.CheckEdit243.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit243.TabIndex = 186
        Me.CheckEdit243.Tag = "776"
        '
        'CheckEdit242
        '
        Me.CheckEdit242.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit242.Location = New System.Drawing.Point(18, 225)
        Me.CheckEdit242.Name = "CheckEdit242"
        Me.CheckEdit242.Properties.Caption = ""
        Me.CheckEdit242.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit242.Properties.ImageIndexChecked = 1
        Me.CheckEdit242.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit242.Properties.Images = Me.imageList3
        Me.CheckEdit242.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit242.TabIndex = 185
        Me.CheckEdit242.Tag = "780"
        '
        'CheckEdit241
        '
        Me.CheckEdit241.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit241.Location = New System.Drawing.Point(2, 190)
        Me.CheckEdit241.Name = "CheckEdit241"
        Me.CheckEdit241.Properties.Caption = ""
        Me.CheckEdit241.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit241.Properties.ImageIndexChecked = 1
        Me.CheckEdit241.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit241.Properties.Images = Me.imageList3
        Me.CheckEdit241.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit241.TabIndex = 184
        Me.CheckEdit241.Tag = "638"
        '
        'CheckEdit240
        '
        Me.CheckEdit240.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit240.Location = New System.Drawing.Point(20, 190)
        Me.CheckEdit240.Name = "CheckEdit240"
        Me.CheckEdit240.Properties.Caption = ""
        Me.CheckEdit240.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit240.Properties.ImageIndexChecked = 1
        Me.CheckEdit240.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit240.Properties.Images = Me.imageList3
        Me.CheckEdit240.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit240.TabIndex = 183
        Me.CheckEdit240.Tag = "778"
        '
        'CheckEdit239
        '
        Me.CheckEdit239.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit239.Location = New System.Drawing.Point(43, 190)
        Me.CheckEdit239.Name = "CheckEdit239"
        Me.CheckEdit239.Properties.Caption = ""
        Me.CheckEdit239.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit239.Properties.ImageIndexChecked = 1
        Me.CheckEdit239.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit239.Properties.Images = Me.imageList3
        Me.CheckEdit239.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit239.TabIndex = 182
        Me.CheckEdit239.Tag = "774"
        '
        'CheckEdit238
        '
        Me.CheckEdit238.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit238.Location = New System.Drawing.Point(56, 150)
        Me.CheckEdit238.Name = "CheckEdit238"
        Me.CheckEdit238.Properties.Caption = ""
        Me.CheckEdit238.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit238.Properties.ImageIndexChecked = 1
        Me.CheckEdit238.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit238.Properties.Images = Me.imageList3
        Me.CheckEdit238.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit238.TabIndex = 181
        Me.CheckEdit238.Tag = "770"
        '
        'CheckEdit237
        '
        Me.CheckEdit237.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit237.Location = New System.Drawing.Point(56, 225)
        Me.CheckEdit237.Name = "CheckEdit237"
        Me.CheckEdit237.Properties.Caption = ""
        Me.CheckEdit237.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit237.Properties.ImageIndexChecked = 1
        Me.CheckEdit237.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit237.Properties.Images = Me.imageList3
        Me.CheckEdit237.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit237.TabIndex = 180
        Me.CheckEdit237.Tag = "772"
        '
        'CheckEdit236
        '
        Me.CheckEdit236.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit236.Location = New System.Drawing.Point(717, 234)
        Me.CheckEdit236.Name = "CheckEdit236"
        Me.CheckEdit236.Properties.Caption = ""
        Me.CheckEdit236.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit236.Properties.ImageIndexChecked = 1
        Me.CheckEdit236.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit236.Properties.Images = Me.imageList3
        Me.CheckEdit236.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit236.TabIndex = 179
        Me.CheckEdit236.Tag = "706"
        '
        'CheckEdit235
        '
        Me.CheckEdit235.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit235.Location = New System.Drawing.Point(717, 141)
        Me.CheckEdit235.Name = "CheckEdit235"
        Me.CheckEdit235.Properties.Caption = ""
        Me.CheckEdit235.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit235.Properties.ImageIndexChecked = 1
        Me.CheckEdit235.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit235.Properties.Images = Me.imageList3
        Me.CheckEdit235.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit235.TabIndex = 178
        Me.CheckEdit235.Tag = "702"
        '
        'CheckEdit234
        '
        Me.CheckEdit234.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit234.Location = New System.Drawing.Point(690, 225)
        Me.CheckEdit234.Name = "CheckEdit234"
        Me.CheckEdit234.Properties.Caption = ""
        Me.CheckEdit234.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit234.Properties.ImageIndexChecked = 1
        Me.CheckEdit234.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit234.Properties.Images = Me.imageList3
        Me.CheckEdit234.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit234.TabIndex = 177
        Me.CheckEdit234.Tag = "712"
        '
        'CheckEdit233
        '
        Me.CheckEdit233.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit233.Location = New System.Drawing.Point(690, 164)
        Me.CheckEdit233.Name = "CheckEdit233"
        Me.CheckEdit233.Properties.Caption = ""
        Me.CheckEdit233.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit233.Properties.ImageIndexChecked = 1
        Me.CheckEdit233.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit233.Properties.Images = Me.imageList3
        Me.CheckEdit233.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit233.TabIndex = 176
        Me.CheckEdit233.Tag = "710"
        '
        'CheckEdit232
        '
        Me.CheckEdit232.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit232.Location = New System.Drawing.Point(534, 167)
        Me.CheckEdit232.Name = "CheckEdit232"
        Me.CheckEdit232.Properties.Caption = ""
        Me.CheckEdit232.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit232.Properties.ImageIndexChecked = 1
        Me.CheckEdit232.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit232.Properties.Images = Me.imageList3
        Me.CheckEdit232.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit232.TabIndex = 175
        Me.CheckEdit232.Tag = "720"
        '
        'CheckEdit231
        '
        Me.CheckEdit231.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit231.Location = New System.Drawing.Point(534, 212)
        Me.CheckEdit231.Name = "CheckEdit231"
        Me.CheckEdit231.Properties.Caption = ""
        Me.CheckEdit231.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit231.Properties.ImageIndexChecked = 1
        Me.CheckEdit231.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit231.Properties.Images = Me.imageList3
        Me.CheckEdit231.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit231.TabIndex = 174
        Me.CheckEdit231.Tag = "721"
        '
        'CheckEdit230
        '
        Me.CheckEdit230.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit230.Location = New System.Drawing.Point(522, 264)
        Me.CheckEdit230.Name = "CheckEdit230"
        Me.CheckEdit230.Properties.Caption = ""
        Me.CheckEdit230.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit230.Properties.ImageIndexChecked = 1
        Me.CheckEdit230.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit230.Properties.Images = Me.imageList3
        Me.CheckEdit230.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit230.TabIndex = 173
        Me.CheckEdit230.Tag = "730"
        '
        'CheckEdit229
        '
        Me.CheckEdit229.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit229.Location = New System.Drawing.Point(522, 115)
        Me.CheckEdit229.Name = "CheckEdit229"
        Me.CheckEdit229.Properties.Caption = ""
        Me.CheckEdit229.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit229.Properties.ImageIndexChecked = 1
        Me.CheckEdit229.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit229.Properties.Images = Me.imageList3
        Me.CheckEdit229.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit229.TabIndex = 172
        Me.CheckEdit229.Tag = "722"
        '
        'CheckEdit228
        '
        Me.CheckEdit228.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit228.Location = New System.Drawing.Point(511, 234)
        Me.CheckEdit228.Name = "CheckEdit228"
        Me.CheckEdit228.Properties.Caption = ""
        Me.CheckEdit228.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit228.Properties.ImageIndexChecked = 1
        Me.CheckEdit228.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit228.Properties.Images = Me.imageList3
        Me.CheckEdit228.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit228.TabIndex = 171
        Me.CheckEdit228.Tag = "728"
        '
        'CheckEdit227
        '
        Me.CheckEdit227.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit227.Location = New System.Drawing.Point(511, 141)
        Me.CheckEdit227.Name = "CheckEdit227"
        Me.CheckEdit227.Properties.Caption = ""
        Me.CheckEdit227.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit227.Properties.ImageIndexChecked = 1
        Me.CheckEdit227.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit227.Properties.Images = Me.imageList3
        Me.CheckEdit227.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit227.TabIndex = 170
        Me.CheckEdit227.Tag = "724"
        '
        'CheckEdit226
        '
        Me.CheckEdit226.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit226.Location = New System.Drawing.Point(726, 190)
        Me.CheckEdit226.Name = "CheckEdit226"
        Me.CheckEdit226.Properties.Caption = ""
        Me.CheckEdit226.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit226.Properties.ImageIndexChecked = 1
        Me.CheckEdit226.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit226.Properties.Images = Me.imageList3
        Me.CheckEdit226.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit226.TabIndex = 169
        Me.CheckEdit226.Tag = "704"
        '
        'CheckEdit225
        '
        Me.CheckEdit225.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit225.Location = New System.Drawing.Point(701, 190)
        Me.CheckEdit225.Name = "CheckEdit225"
        Me.CheckEdit225.Properties.Caption = ""
        Me.CheckEdit225.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit225.Properties.ImageIndexChecked = 1
        Me.CheckEdit225.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit225.Properties.Images = Me.imageList3
        Me.CheckEdit225.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit225.TabIndex = 168
        Me.CheckEdit225.Tag = "708"
        '
        'CheckEdit224
        '
        Me.CheckEdit224.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit224.Location = New System.Drawing.Point(676, 190)
        Me.CheckEdit224.Name = "CheckEdit224"
        Me.CheckEdit224.Properties.Caption = ""
        Me.CheckEdit224.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.CheckEdit224.Properties.ImageIndexChecked = 1
        Me.CheckEdit224.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit224.Properties.Images = Me.imageList3
        Me.CheckEdit224.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit224.TabIndex = 167
        Me.CheckEdit224.Tag = "714"
    End Sub

End Class
