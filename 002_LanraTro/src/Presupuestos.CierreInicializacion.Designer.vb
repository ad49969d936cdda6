Partial Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentCierreInicializacion()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Presupuestos))
        Me.txtPIVA.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtPIVA.Location = New System.Drawing.Point(5, 223)
        Me.txtPIVA.Name = "txtPIVA"
        Me.txtPIVA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPIVA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPIVA.Properties.Appearance.Options.UseBackColor = True
        Me.txtPIVA.Properties.Appearance.Options.UseForeColor = True
        Me.txtPIVA.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtPIVA.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtPIVA.Properties.DisplayFormat.FormatString = "n2"
        Me.txtPIVA.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtPIVA.Properties.Mask.EditMask = "n2"
        Me.txtPIVA.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtPIVA.Size = New System.Drawing.Size(79, 20)
        Me.txtPIVA.TabIndex = 17
        Me.txtPIVA.Visible = False
        '
        'txtBonificacion
        '
        Me.txtBonificacion.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtBonificacion.Location = New System.Drawing.Point(121, 179)
        Me.txtBonificacion.Name = "txtBonificacion"
        Me.txtBonificacion.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtBonificacion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtBonificacion.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtBonificacion.Properties.Appearance.Options.UseBackColor = True
        Me.txtBonificacion.Properties.Appearance.Options.UseFont = True
        Me.txtBonificacion.Properties.Appearance.Options.UseForeColor = True
        Me.txtBonificacion.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtBonificacion.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtBonificacion.Properties.DisplayFormat.FormatString = "n2"
        Me.txtBonificacion.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtBonificacion.Properties.Mask.EditMask = "n2"
        Me.txtBonificacion.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtBonificacion.Size = New System.Drawing.Size(79, 20)
        Me.txtBonificacion.TabIndex = 13
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(5, 181)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl17.TabIndex = 26
        Me.LabelControl17.Text = "Descuento %"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Multiselect = True
        '
        'Presupuestos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1022, 695)
        Me.Controls.Add(Me.PanelControlPIE)
        Me.Controls.Add(Me.GridControlITEMS)
        Me.Controls.Add(Me.GroupControlDATOS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Presupuestos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Presupuestos"
        CType(Me.GroupControlDATOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlDATOS.ResumeLayout(False)
        Me.GroupControlDATOS.PerformLayout()
        CType(Me.GridLookUpEditEP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKMS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroSiniestro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTieneOR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditUSUARIOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditCAUSAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditSEGUROS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlVEHICULO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlVEHICULO.ResumeLayout(False)
        Me.GroupControlVEHICULO.PerformLayout()
        CType(Me.GridLookUpEditVEHICULOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaVencimiento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaComprobante.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaComprobante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlENTIDAD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlENTIDAD.ResumeLayout(False)
        Me.GroupControlENTIDAD.PerformLayout()
        CType(Me.txtNroTalonario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroComprobante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditEntidades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiasTaltedex.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroPaños.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditARTICULOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEditACCIONES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEditPUNIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEditFUERA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlPIE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlPIE.ResumeLayout(False)
        Me.PanelControlPIE.PerformLayout()
        CType(Me.GroupControlRESPUESTA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlRESPUESTA.ResumeLayout(False)
        Me.GroupControlRESPUESTA.PerformLayout()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlPAÑOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlPAÑOS.ResumeLayout(False)
        CType(Me.GroupControlACCIONES, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlACCIONES.ResumeLayout(False)
        Me.GroupControlACCIONES.PerformLayout()
        CType(Me.GroupControlAJUSTES, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlAJUSTES.ResumeLayout(False)
        Me.GroupControlAJUSTES.PerformLayout()
        CType(Me.txtCotMoneda.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubS_Aust.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubO_Aust.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPorcS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPorcO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubM_Aust.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPorcM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubC_Aust.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPorcC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubR_Aust.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPorcR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalAjustado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlazoEntrega.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRepuestosCargoSeguro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditMONEDAS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaCot.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaCot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlIMPORTES, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlIMPORTES.ResumeLayout(False)
        Me.GroupControlIMPORTES.PerformLayout()
        CType(Me.txtSubS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubtotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditDESCUENTO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditIVA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIVA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGravado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtII.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPIBPROV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPIB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPIVA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBonificacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
