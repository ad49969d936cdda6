Partial Class PantallaPrincipal
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPaginasInicioAyuda()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PantallaPrincipal))
        Me.RibbonPage6.Text = "Estadísticas"
        Me.RibbonPage6.Visible = False
        Me.RibbonPageGroup33.ItemLinks.Add(Me.btnVarTaller)
        Me.RibbonPageGroup33.Name = "RibbonPageGroup33"
        Me.RibbonPageGroup33.ShowCaptionButton = False
        Me.RibbonPageGroup33.Text = "Análisis en Tiempo Real"
        Me.RibbonPageCategory4.Name = "RibbonPageCategory4"
        Me.RibbonPageCategory4.Text = "RibbonPageCategory4"
        Me.RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup6, Me.RibbonPageGroup35, Me.RibbonPageGroupREPORTESSALIDA, Me.CotizaciónDolar, Me.RibbonPageGroupAlarmas, Me.RibbonPageGroup17})
        Me.RibbonPage2.Name = "RibbonPage2"
        Me.RibbonPage2.Text = "Inicio"
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BarButtonItem10)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BarButtonItem15)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BarButtonItem16)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        Me.RibbonPageGroup6.ShowCaptionButton = False
        Me.RibbonPageGroup6.Text = "Agenda Telefónica"
        Me.RibbonPageGroup35.ItemLinks.Add(Me.btnProformaBlanco)
        Me.RibbonPageGroup35.ItemLinks.Add(Me.btnPeritajeBlanco)
        Me.RibbonPageGroup35.Name = "RibbonPageGroup35"
        Me.RibbonPageGroup35.ShowCaptionButton = False
        Me.RibbonPageGroup35.Text = "Utilidades"
        Me.RibbonPageGroupREPORTESSALIDA.ItemLinks.Add(Me.btnReportesEstadisticos)
        Me.RibbonPageGroupREPORTESSALIDA.ItemLinks.Add(Me.btnReportesGenerales)
        Me.RibbonPageGroupREPORTESSALIDA.Name = "RibbonPageGroupREPORTESSALIDA"
        Me.RibbonPageGroupREPORTESSALIDA.ShowCaptionButton = False
        Me.RibbonPageGroupREPORTESSALIDA.Text = "Rep.Estadísticos"
        Me.CotizaciónDolar.ItemLinks.Add(Me.BarButtonItem65)
        Me.CotizaciónDolar.ItemLinks.Add(Me.txtFechaCot)
        Me.CotizaciónDolar.ItemLinks.Add(Me.txtHoraCot)
        Me.CotizaciónDolar.ItemLinks.Add(Me.txtValorCot)
        Me.CotizaciónDolar.Name = "CotizaciónDolar"
        Me.CotizaciónDolar.ShowCaptionButton = False
        Me.CotizaciónDolar.Text = "Cotización Dólar"
        Me.CotizaciónDolar.Visible = False
        Me.RibbonPageGroupAlarmas.ItemLinks.Add(Me.btnAlarmas)
        Me.RibbonPageGroupAlarmas.ItemLinks.Add(Me.btnAddAlarma)
        Me.RibbonPageGroupAlarmas.ItemLinks.Add(Me.btnDelAlarma)
        Me.RibbonPageGroupAlarmas.Name = "RibbonPageGroupAlarmas"
        Me.RibbonPageGroupAlarmas.ShowCaptionButton = False
        Me.RibbonPageGroupAlarmas.Text = "Gestión Alarmas"
        Me.RibbonPageGroupAlarmas.Visible = False
        Me.RibbonPageGroup17.ItemLinks.Add(Me.btnImportarPadron)
        Me.RibbonPageGroup17.Name = "RibbonPageGroup17"
        Me.RibbonPageGroup17.ShowCaptionButton = False
        Me.RibbonPageGroup17.Text = "Utilidades"
        Me.RibbonPageGroup17.Visible = False
        Me.RibbonPage3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup5, Me.RibbonPageGroup7, Me.RibbonPageGroup8, Me.RibbonPageGroupTesting, Me.RibbonPageGroup36})
        Me.RibbonPage3.Image = CType(resources.GetObject("RibbonPage3.Image"), System.Drawing.Image)
        Me.RibbonPage3.Name = "RibbonPage3"
        Me.RibbonPage3.Text = "Ayuda"
        Me.RibbonPageGroup1.ItemLinks.Add(Me.RegistroLicencia)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.ShowCaptionButton = False
        Me.RibbonPageGroup1.Text = "Licencia"
        Me.RibbonPageGroup1.Visible = False
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BarButtonItem9)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BarButtonItem22)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.btnRptPersonales)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.btnLinkFtp)
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.ShowCaptionButton = False
        Me.RibbonPageGroup5.Text = "Actualizaciones"
        Me.RibbonPageGroup7.ItemLinks.Add(Me.BarButtonItem19)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.btnSoporteOperativo)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.BarButtonItem21)
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.ShowCaptionButton = False
        Me.RibbonPageGroup7.Text = "Soporte"
        Me.RibbonPageGroup8.ItemLinks.Add(Me.btnBACKUP)
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.ShowCaptionButton = False
        Me.RibbonPageGroup8.Text = "Backup"
        Me.RibbonPageGroupTesting.ItemLinks.Add(Me.btnTesting)
        Me.RibbonPageGroupTesting.Name = "RibbonPageGroupTesting"
        Me.RibbonPageGroupTesting.ShowCaptionButton = False
        Me.RibbonPageGroupTesting.Text = "Testing"
        Me.RibbonPageGroup36.ItemLinks.Add(Me.btnControlCtaCte)
        Me.RibbonPageGroup36.Name = "RibbonPageGroup36"
        Me.RibbonPageGroup36.ShowCaptionButton = False
        Me.RibbonPageGroup36.Text = "Herramientas"
        Me.BarButtonItem4.Caption = "Ver Propietarios"
        Me.BarButtonItem4.Id = 9
        Me.BarButtonItem4.LargeImageIndex = 1
        Me.BarButtonItem4.Name = "BarButtonItem4"
        Me.TimerLICENCIA.Enabled = True
        Me.TimerLICENCIA.Interval = 1000
        Me.TimerTAS.Enabled = True
        Me.TimerTAS.Interval = 1000
        Me.RibbonPageCategory2.Name = "RibbonPageCategory2"
        Me.RibbonPageCategory2.Text = "RibbonPageCategory2"
        Me.BarListItem1.Caption = "Reportes"
        Me.BarListItem1.Id = 79
        Me.BarListItem1.ImageIndex = 9
        Me.BarListItem1.Name = "BarListItem1"
        Me.BarListItem1.Strings.AddRange(New Object() {"Movimientos Bancarios"})
        Me.PanelControlLICENCIA.Appearance.BackColor = System.Drawing.Color.Red
        Me.PanelControlLICENCIA.Appearance.Options.UseBackColor = True
        Me.PanelControlLICENCIA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControlLICENCIA.Controls.Add(Me.LabelControlLICENCIA)
        Me.PanelControlLICENCIA.Location = New System.Drawing.Point(0, 0)
        Me.PanelControlLICENCIA.Name = "PanelControlLICENCIA"
        Me.PanelControlLICENCIA.Size = New System.Drawing.Size(393, 23)
        Me.PanelControlLICENCIA.TabIndex = 1
        Me.PanelControlLICENCIA.Visible = False
        Me.LabelControlLICENCIA.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControlLICENCIA.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControlLICENCIA.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControlLICENCIA.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControlLICENCIA.Location = New System.Drawing.Point(3, 0)
        Me.LabelControlLICENCIA.Name = "LabelControlLICENCIA"
        Me.LabelControlLICENCIA.Size = New System.Drawing.Size(493, 20)
        Me.LabelControlLICENCIA.TabIndex = 0
        Me.LabelControlLICENCIA.Text = "(Este producto requiere activación - Active su producto desde el menú Ayuda.)"
        Me.ImageList4.ImageStream = CType(resources.GetObject("ImageList4.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList4.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList4.Images.SetKeyName(0, "deletecell.png")
        Me.ImageList4.Images.SetKeyName(1, "filefind.png")
        Me.ImageList4.Images.SetKeyName(2, "add_16.ico")
        Me.ImageList4.Images.SetKeyName(3, "remov_16.ico")
        Me.ImageList4.Images.SetKeyName(4, "dedoup.png")
        Me.ImageList4.Images.SetKeyName(5, "dedodown.png")
        Me.ImageList4.Images.SetKeyName(6, "url_16.gif")
        Me.ImageList4.Images.SetKeyName(7, "noleido162.png")
        Me.ImageList4.Images.SetKeyName(8, "volver16.png")
        Me.ImageList4.Images.SetKeyName(9, "imprimir16.png")
        Me.ImageList4.Images.SetKeyName(10, "Chequera16.png")
        Me.ImageList4.Images.SetKeyName(11, "printer_basic_blue16.png")
        Me.ImageList4.Images.SetKeyName(12, "minus-5-16(1).png")
        Me.ImageList4.Images.SetKeyName(13, "plus-5-16(1).png")
        Me.ImageList4.Images.SetKeyName(14, "plus-5-16.png")
        Me.ImageList4.Images.SetKeyName(15, "minus-5-16.png")
        Me.ImageList4.Images.SetKeyName(16, "printer-16.png")
        Me.ImageList4.Images.SetKeyName(17, "arrow-4-16.png")
        Me.ImageList4.Images.SetKeyName(18, "search-2-16.png")
        Me.ImageList4.Images.SetKeyName(19, "collaborator-16.png")
        Me.ImageList4.Images.SetKeyName(20, "pin-16.png")
        Me.ImageList4.Images.SetKeyName(21, "price-tag-16.png")
        Me.ImageList4.Images.SetKeyName(22, "tag-16.png")
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1192, 548)
        Me.Controls.Add(Me.PanelControlLICENCIA)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.splitter1)
        Me.Controls.Add(Me.navBarControl1)
        Me.Controls.Add(Me.BARRA_STATUS)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        LookAndFeel.SkinName = "Office 2010 Blue"
        Me.MinimumSize = New System.Drawing.Size(800, 564)
        Me.Name = "PantallaPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PantallaPrincipal"
        Me.BARRA_STATUS.ResumeLayout(False)
        Me.BARRA_STATUS.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        CType(Me.navBarControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navBarControl1.ResumeLayout(False)
        Me.navBarGroupControlContainer3.ResumeLayout(False)
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlLICENCIA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlLICENCIA.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
