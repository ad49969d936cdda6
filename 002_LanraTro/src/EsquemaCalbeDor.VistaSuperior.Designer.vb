Partial Class EsquemaCalbeDor
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentVistaSuperior()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EsquemaCalbeDor))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        '
        'CheckEdit223
        '
        Me.CheckEdit223.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit223.Location = New System.Drawing.Point(651, 190)
        Me.CheckEdit223.Name = "CheckEdit223"
        Me.CheckEdit223.Properties.Caption = ""
        Me.CheckEdit223.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit223.Properties.ImageIndexChecked = 1
        Me.CheckEdit223.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit223.Properties.Images = Me.imageList3
        Me.CheckEdit223.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit223.TabIndex = 166
        Me.CheckEdit223.Tag = "716"
        '
        'CheckEdit222
        '
        Me.CheckEdit222.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit222.Location = New System.Drawing.Point(574, 190)
        Me.CheckEdit222.Name = "CheckEdit222"
        Me.CheckEdit222.Properties.Caption = ""
        Me.CheckEdit222.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit222.Properties.ImageIndexChecked = 1
        Me.CheckEdit222.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit222.Properties.Images = Me.imageList3
        Me.CheckEdit222.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit222.TabIndex = 165
        Me.CheckEdit222.Tag = "718"
        '
        'CheckEdit221
        '
        Me.CheckEdit221.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit221.Location = New System.Drawing.Point(511, 190)
        Me.CheckEdit221.Name = "CheckEdit221"
        Me.CheckEdit221.Properties.Caption = ""
        Me.CheckEdit221.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit221.Properties.ImageIndexChecked = 1
        Me.CheckEdit221.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit221.Properties.Images = Me.imageList3
        Me.CheckEdit221.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit221.TabIndex = 164
        Me.CheckEdit221.Tag = "726"
        '
        'CheckEdit220
        '
        Me.CheckEdit220.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit220.Location = New System.Drawing.Point(203, 103)
        Me.CheckEdit220.Name = "CheckEdit220"
        Me.CheckEdit220.Properties.Caption = ""
        Me.CheckEdit220.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit220.Properties.ImageIndexChecked = 1
        Me.CheckEdit220.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit220.Properties.Images = Me.imageList3
        Me.CheckEdit220.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit220.TabIndex = 163
        Me.CheckEdit220.Tag = "758"
        '
        'CheckEdit219
        '
        Me.CheckEdit219.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit219.Location = New System.Drawing.Point(68, 190)
        Me.CheckEdit219.Name = "CheckEdit219"
        Me.CheckEdit219.Properties.Caption = ""
        Me.CheckEdit219.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit219.Properties.ImageIndexChecked = 1
        Me.CheckEdit219.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit219.Properties.Images = Me.imageList3
        Me.CheckEdit219.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit219.TabIndex = 162
        Me.CheckEdit219.Tag = "768"
        '
        'CheckEdit218
        '
        Me.CheckEdit218.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit218.Location = New System.Drawing.Point(93, 190)
        Me.CheckEdit218.Name = "CheckEdit218"
        Me.CheckEdit218.Properties.Caption = ""
        Me.CheckEdit218.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit218.Properties.ImageIndexChecked = 1
        Me.CheckEdit218.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit218.Properties.Images = Me.imageList3
        Me.CheckEdit218.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit218.TabIndex = 161
        Me.CheckEdit218.Tag = "764"
        '
        'CheckEdit217
        '
        Me.CheckEdit217.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit217.Location = New System.Drawing.Point(134, 190)
        Me.CheckEdit217.Name = "CheckEdit217"
        Me.CheckEdit217.Properties.Caption = ""
        Me.CheckEdit217.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit217.Properties.ImageIndexChecked = 1
        Me.CheckEdit217.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit217.Properties.Images = Me.imageList3
        Me.CheckEdit217.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit217.TabIndex = 160
        Me.CheckEdit217.Tag = "762"
        '
        'CheckEdit216
        '
        Me.CheckEdit216.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit216.Location = New System.Drawing.Point(203, 190)
        Me.CheckEdit216.Name = "CheckEdit216"
        Me.CheckEdit216.Properties.Caption = ""
        Me.CheckEdit216.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit216.Properties.ImageIndexChecked = 1
        Me.CheckEdit216.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit216.Properties.Images = Me.imageList3
        Me.CheckEdit216.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit216.TabIndex = 159
        Me.CheckEdit216.Tag = "760"
        '
        'CheckEdit215
        '
        Me.CheckEdit215.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit215.Location = New System.Drawing.Point(459, 190)
        Me.CheckEdit215.Name = "CheckEdit215"
        Me.CheckEdit215.Properties.Caption = ""
        Me.CheckEdit215.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit215.Properties.ImageIndexChecked = 1
        Me.CheckEdit215.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit215.Properties.Images = Me.imageList3
        Me.CheckEdit215.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit215.TabIndex = 158
        Me.CheckEdit215.Tag = "736"
        '
        'CheckEdit214
        '
        Me.CheckEdit214.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit214.Location = New System.Drawing.Point(364, 190)
        Me.CheckEdit214.Name = "CheckEdit214"
        Me.CheckEdit214.Properties.Caption = ""
        Me.CheckEdit214.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit214.Properties.ImageIndexChecked = 1
        Me.CheckEdit214.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit214.Properties.Images = Me.imageList3
        Me.CheckEdit214.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit214.TabIndex = 157
        Me.CheckEdit214.Tag = "746"
        '
        'CheckEdit213
        '
        Me.CheckEdit213.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit213.Location = New System.Drawing.Point(299, 190)
        Me.CheckEdit213.Name = "CheckEdit213"
        Me.CheckEdit213.Properties.Caption = ""
        Me.CheckEdit213.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit213.Properties.ImageIndexChecked = 1
        Me.CheckEdit213.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit213.Properties.Images = Me.imageList3
        Me.CheckEdit213.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit213.TabIndex = 156
        Me.CheckEdit213.Tag = "750"
        '
        'CheckEdit212
        '
        Me.CheckEdit212.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit212.Location = New System.Drawing.Point(257, 141)
        Me.CheckEdit212.Name = "CheckEdit212"
        Me.CheckEdit212.Properties.Caption = ""
        Me.CheckEdit212.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit212.Properties.ImageIndexChecked = 1
        Me.CheckEdit212.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit212.Properties.Images = Me.imageList3
        Me.CheckEdit212.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit212.TabIndex = 155
        Me.CheckEdit212.Tag = "754"
        '
        'CheckEdit211
        '
        Me.CheckEdit211.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit211.Location = New System.Drawing.Point(328, 138)
        Me.CheckEdit211.Name = "CheckEdit211"
        Me.CheckEdit211.Properties.Caption = ""
        Me.CheckEdit211.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit211.Properties.ImageIndexChecked = 1
        Me.CheckEdit211.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit211.Properties.Images = Me.imageList3
        Me.CheckEdit211.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit211.TabIndex = 154
        Me.CheckEdit211.Tag = "748"
        '
        'CheckEdit210
        '
        Me.CheckEdit210.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit210.Location = New System.Drawing.Point(403, 132)
        Me.CheckEdit210.Name = "CheckEdit210"
        Me.CheckEdit210.Properties.Caption = ""
        Me.CheckEdit210.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit210.Properties.ImageIndexChecked = 1
        Me.CheckEdit210.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit210.Properties.Images = Me.imageList3
        Me.CheckEdit210.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit210.TabIndex = 153
        Me.CheckEdit210.Tag = "742"
        '
        'CheckEdit209
        '
        Me.CheckEdit209.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit209.Location = New System.Drawing.Point(328, 247)
        Me.CheckEdit209.Name = "CheckEdit209"
        Me.CheckEdit209.Properties.Caption = ""
        Me.CheckEdit209.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit209.Properties.ImageIndexChecked = 1
        Me.CheckEdit209.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit209.Properties.Images = Me.imageList3
        Me.CheckEdit209.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit209.TabIndex = 152
        Me.CheckEdit209.Tag = "752"
        '
        'CheckEdit208
        '
        Me.CheckEdit208.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit208.Location = New System.Drawing.Point(403, 247)
        Me.CheckEdit208.Name = "CheckEdit208"
        Me.CheckEdit208.Properties.Caption = ""
        Me.CheckEdit208.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit208.Properties.ImageIndexChecked = 1
        Me.CheckEdit208.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit208.Properties.Images = Me.imageList3
        Me.CheckEdit208.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit208.TabIndex = 151
        Me.CheckEdit208.Tag = "744"
        '
        'CheckEdit207
        '
        Me.CheckEdit207.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit207.Location = New System.Drawing.Point(257, 247)
        Me.CheckEdit207.Name = "CheckEdit207"
        Me.CheckEdit207.Properties.Caption = ""
        Me.CheckEdit207.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit207.Properties.ImageIndexChecked = 1
        Me.CheckEdit207.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit207.Properties.Images = Me.imageList3
        Me.CheckEdit207.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit207.TabIndex = 150
        Me.CheckEdit207.Tag = "756"
        '
        'CheckEdit206
        '
        Me.CheckEdit206.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit206.Location = New System.Drawing.Point(443, 298)
        Me.CheckEdit206.Name = "CheckEdit206"
        Me.CheckEdit206.Properties.Caption = ""
        Me.CheckEdit206.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit206.Properties.ImageIndexChecked = 1
        Me.CheckEdit206.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit206.Properties.Images = Me.imageList3
        Me.CheckEdit206.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit206.TabIndex = 149
        Me.CheckEdit206.Tag = "740"
        '
        'CheckEdit205
        '
        Me.CheckEdit205.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit205.Location = New System.Drawing.Point(461, 298)
        Me.CheckEdit205.Name = "CheckEdit205"
        Me.CheckEdit205.Properties.Caption = ""
        Me.CheckEdit205.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit205.Properties.ImageIndexChecked = 1
        Me.CheckEdit205.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit205.Properties.Images = Me.imageList3
        Me.CheckEdit205.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit205.TabIndex = 148
        Me.CheckEdit205.Tag = "738"
        '
        'CheckEdit204
        '
        Me.CheckEdit204.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit204.Location = New System.Drawing.Point(459, 88)
        Me.CheckEdit204.Name = "CheckEdit204"
        Me.CheckEdit204.Properties.Caption = ""
        Me.CheckEdit204.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit204.Properties.ImageIndexChecked = 1
        Me.CheckEdit204.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit204.Properties.Images = Me.imageList3
        Me.CheckEdit204.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit204.TabIndex = 147
        Me.CheckEdit204.Tag = "732"
        '
        'CheckEdit203
        '
        Me.CheckEdit203.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit203.Location = New System.Drawing.Point(442, 77)
        Me.CheckEdit203.Name = "CheckEdit203"
        Me.CheckEdit203.Properties.Caption = ""
        Me.CheckEdit203.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit203.Properties.ImageIndexChecked = 1
        Me.CheckEdit203.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit203.Properties.Images = Me.imageList3
        Me.CheckEdit203.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit203.TabIndex = 146
        Me.CheckEdit203.Tag = "734"
        '
        'CheckEdit202
        '
        Me.CheckEdit202.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckEdit202.Location = New System.Drawing.Point(748, 190)
        Me.CheckEdit202.Name = "CheckEdit202"
        Me.CheckEdit202.Properties.Caption = ""
        Me.CheckEdit202.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.CheckEdit202.Properties.ImageIndexChecked = 1
        Me.CheckEdit202.Properties.ImageIndexUnchecked = 3
        Me.CheckEdit202.Properties.Images = Me.imageList3
        Me.CheckEdit202.Size = New System.Drawing.Size(20, 22)
        Me.CheckEdit202.TabIndex = 145
        Me.CheckEdit202.Tag = "700"
        '
        'PictureEdit8
        '
        Me.PictureEdit8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureEdit8.EditValue = resources.GetObject("PictureEdit8.EditValue")
        Me.PictureEdit8.Location = New System.Drawing.Point(0, 0)
        Me.PictureEdit8.Name = "PictureEdit8"
        Me.PictureEdit8.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit8.Size = New System.Drawing.Size(767, 406)
        Me.PictureEdit8.TabIndex = 5
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(10, 399)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl1.TabIndex = 92
        Me.LabelControl1.Text = "LabelControl1"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.PageVisible = False
        Me.XtraTabPage2.Size = New System.Drawing.Size(773, 432)
        Me.XtraTabPage2.Text = "Indice Items"
        '
        'lblDescripcionParte
        '
        Me.lblDescripcionParte.AutoSize = True
        Me.lblDescripcionParte.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblDescripcionParte.Location = New System.Drawing.Point(276, 461)
        Me.lblDescripcionParte.Name = "lblDescripcionParte"
        Me.lblDescripcionParte.Size = New System.Drawing.Size(12, 17)
        Me.lblDescripcionParte.TabIndex = 164
        Me.lblDescripcionParte.Text = "."
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 579)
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
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject2.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Asignar Items", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(1041, 52)
        Me.BOTONERA.TabIndex = 91
        '
        'EsquemaCalbeDor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1041, 631)
        Me.Controls.Add(Me.lblDescripcionParte)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EsquemaCalbeDor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asignación de Items Avanzado"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PictureEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.SOLAPAS_ESQUEMA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SOLAPAS_ESQUEMA.ResumeLayout(False)
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.CheckEdit71.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit70.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit69.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit68.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit67.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit66.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit65.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit64.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit63.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit62.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit61.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit60.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit59.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit58.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit57.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit56.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit55.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit54.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit53.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit52.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit51.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit50.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit49.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit48.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit47.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit45.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit44.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit43.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit42.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit41.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit40.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit39.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit38.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit37.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit36.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit34.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit33.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit32.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit31.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit30.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit29.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit28.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit26.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit27.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit25.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit24.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit19.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FotoEsquemaIzquierda.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.CheckEdit142.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit141.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit140.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit139.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit138.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit137.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit136.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit135.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit134.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit133.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit132.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit131.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit130.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit129.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit128.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit127.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit126.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit125.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit124.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit123.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit122.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit121.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit120.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit119.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit118.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit117.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit116.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit115.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit114.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit113.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit112.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit111.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit110.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit109.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit107.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit106.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit105.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit104.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit103.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit102.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit101.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit100.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit98.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit97.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit96.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit95.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit94.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit93.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit92.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit91.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit90.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit89.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit88.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit87.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit86.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit85.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit84.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit83.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit82.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit81.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit80.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit79.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit78.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit77.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit76.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit75.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit74.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit73.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit72.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FotoEsquemaDerecha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.CheckEdit35.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit171.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit170.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit169.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit168.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit167.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit166.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit165.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit164.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit163.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit162.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit161.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit160.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit159.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit158.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit157.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit156.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit155.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit154.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit153.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit152.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit151.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit150.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit149.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit148.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit147.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit146.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit145.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit144.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit143.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage6.ResumeLayout(False)
        CType(Me.CheckEdit99.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit201.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit200.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit199.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit198.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit197.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit196.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit195.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit194.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit193.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit192.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit191.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit190.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit189.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit188.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit187.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit186.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit185.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit184.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit183.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit182.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit181.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit180.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit179.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit178.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit177.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit176.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit175.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit174.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit173.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit172.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage7.ResumeLayout(False)
        CType(Me.CheckEdit243.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit242.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit241.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit240.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit239.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit238.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit237.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit236.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit235.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit234.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit233.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit232.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit231.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit230.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit229.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit228.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit227.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit226.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit225.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit224.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit223.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit222.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit221.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit220.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit219.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit218.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit217.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit216.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit215.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit214.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit213.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit212.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit211.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit210.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit209.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit208.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit207.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit206.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit205.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit204.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit203.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit202.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
