<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Proformas
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtReferencia = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPatente = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFechaSolicitud = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFechaRecepcion = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtInteresado = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTelefonos = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSeguro = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAsesor = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCobertura = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFranquicia = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMarca = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtModelo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAnio = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEditPRESUPUESTADA = New DevExpress.XtraEditors.CheckEdit()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtReferencia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPatente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaSolicitud.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaRecepcion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInteresado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelefonos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSeguro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAsesor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCobertura.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFranquicia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMarca.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtModelo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAnio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditPRESUPUESTADA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.txtReferencia)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.txtPatente)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.txtFechaSolicitud)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.txtFechaRecepcion)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.txtInteresado)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.txtTelefonos)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.txtEmail)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.txtSeguro)
        Me.GroupControl1.Controls.Add(Me.LabelControl9)
        Me.GroupControl1.Controls.Add(Me.txtAsesor)
        Me.GroupControl1.Controls.Add(Me.LabelControl10)
        Me.GroupControl1.Controls.Add(Me.txtCobertura)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Controls.Add(Me.txtFranquicia)
        Me.GroupControl1.Controls.Add(Me.LabelControl12)
        Me.GroupControl1.Controls.Add(Me.txtMarca)
        Me.GroupControl1.Controls.Add(Me.LabelControl13)
        Me.GroupControl1.Controls.Add(Me.txtModelo)
        Me.GroupControl1.Controls.Add(Me.LabelControl14)
        Me.GroupControl1.Controls.Add(Me.txtAnio)
        Me.GroupControl1.Controls.Add(Me.CheckEditPRESUPUESTADA)
        Me.GroupControl1.Location = New System.Drawing.Point(10, 10)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(740, 242)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Proforma OnLine"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(10, 35)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Comprobante"
        '
        'txtReferencia
        '
        Me.txtReferencia.Enabled = False
        Me.txtReferencia.Location = New System.Drawing.Point(110, 32)
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtReferencia.Properties.Appearance.Options.UseFont = True
        Me.txtReferencia.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtReferencia.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtReferencia.Size = New System.Drawing.Size(255, 20)
        Me.txtReferencia.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(380, 35)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Patente"
        '
        'txtPatente
        '
        Me.txtPatente.Enabled = False
        Me.txtPatente.Location = New System.Drawing.Point(480, 32)
        Me.txtPatente.Name = "txtPatente"
        Me.txtPatente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtPatente.Properties.Appearance.Options.UseFont = True
        Me.txtPatente.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtPatente.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtPatente.Size = New System.Drawing.Size(255, 20)
        Me.txtPatente.TabIndex = 3
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(10, 61)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "F.Solicitud"
        '
        'txtFechaSolicitud
        '
        Me.txtFechaSolicitud.Enabled = False
        Me.txtFechaSolicitud.Location = New System.Drawing.Point(110, 58)
        Me.txtFechaSolicitud.Name = "txtFechaSolicitud"
        Me.txtFechaSolicitud.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFechaSolicitud.Properties.Appearance.Options.UseFont = True
        Me.txtFechaSolicitud.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtFechaSolicitud.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtFechaSolicitud.Size = New System.Drawing.Size(255, 20)
        Me.txtFechaSolicitud.TabIndex = 5
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(380, 61)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "F.Recepción"
        '
        'txtFechaRecepcion
        '
        Me.txtFechaRecepcion.Enabled = False
        Me.txtFechaRecepcion.Location = New System.Drawing.Point(480, 58)
        Me.txtFechaRecepcion.Name = "txtFechaRecepcion"
        Me.txtFechaRecepcion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFechaRecepcion.Properties.Appearance.Options.UseFont = True
        Me.txtFechaRecepcion.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtFechaRecepcion.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtFechaRecepcion.Size = New System.Drawing.Size(255, 20)
        Me.txtFechaRecepcion.TabIndex = 7
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(10, 87)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl5.TabIndex = 8
        Me.LabelControl5.Text = "Interesado"
        '
        'txtInteresado
        '
        Me.txtInteresado.Enabled = False
        Me.txtInteresado.Location = New System.Drawing.Point(110, 84)
        Me.txtInteresado.Name = "txtInteresado"
        Me.txtInteresado.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtInteresado.Properties.Appearance.Options.UseFont = True
        Me.txtInteresado.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtInteresado.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtInteresado.Size = New System.Drawing.Size(255, 20)
        Me.txtInteresado.TabIndex = 9
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(380, 87)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl6.TabIndex = 10
        Me.LabelControl6.Text = "Teléfono/s"
        '
        'txtTelefonos
        '
        Me.txtTelefonos.Enabled = False
        Me.txtTelefonos.Location = New System.Drawing.Point(480, 84)
        Me.txtTelefonos.Name = "txtTelefonos"
        Me.txtTelefonos.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTelefonos.Properties.Appearance.Options.UseFont = True
        Me.txtTelefonos.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtTelefonos.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTelefonos.Size = New System.Drawing.Size(255, 20)
        Me.txtTelefonos.TabIndex = 11
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(10, 113)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl7.TabIndex = 12
        Me.LabelControl7.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Enabled = False
        Me.txtEmail.Location = New System.Drawing.Point(110, 110)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtEmail.Properties.Appearance.Options.UseFont = True
        Me.txtEmail.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtEmail.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtEmail.Size = New System.Drawing.Size(255, 20)
        Me.txtEmail.TabIndex = 13
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(380, 113)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl8.TabIndex = 14
        Me.LabelControl8.Text = "Seguro"
        '
        'txtSeguro
        '
        Me.txtSeguro.Enabled = False
        Me.txtSeguro.Location = New System.Drawing.Point(480, 110)
        Me.txtSeguro.Name = "txtSeguro"
        Me.txtSeguro.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtSeguro.Properties.Appearance.Options.UseFont = True
        Me.txtSeguro.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtSeguro.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSeguro.Size = New System.Drawing.Size(255, 20)
        Me.txtSeguro.TabIndex = 15
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(10, 139)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl9.TabIndex = 16
        Me.LabelControl9.Text = "Asesor"
        '
        'txtAsesor
        '
        Me.txtAsesor.Enabled = False
        Me.txtAsesor.Location = New System.Drawing.Point(110, 136)
        Me.txtAsesor.Name = "txtAsesor"
        Me.txtAsesor.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtAsesor.Properties.Appearance.Options.UseFont = True
        Me.txtAsesor.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtAsesor.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtAsesor.Size = New System.Drawing.Size(255, 20)
        Me.txtAsesor.TabIndex = 17
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(380, 139)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl10.TabIndex = 18
        Me.LabelControl10.Text = "Cobertura"
        '
        'txtCobertura
        '
        Me.txtCobertura.Enabled = False
        Me.txtCobertura.Location = New System.Drawing.Point(480, 136)
        Me.txtCobertura.Name = "txtCobertura"
        Me.txtCobertura.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtCobertura.Properties.Appearance.Options.UseFont = True
        Me.txtCobertura.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtCobertura.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCobertura.Size = New System.Drawing.Size(255, 20)
        Me.txtCobertura.TabIndex = 19
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(10, 165)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl11.TabIndex = 20
        Me.LabelControl11.Text = "Franquicia"
        '
        'txtFranquicia
        '
        Me.txtFranquicia.Enabled = False
        Me.txtFranquicia.Location = New System.Drawing.Point(110, 162)
        Me.txtFranquicia.Name = "txtFranquicia"
        Me.txtFranquicia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFranquicia.Properties.Appearance.Options.UseFont = True
        Me.txtFranquicia.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtFranquicia.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtFranquicia.Size = New System.Drawing.Size(255, 20)
        Me.txtFranquicia.TabIndex = 21
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(380, 165)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl12.TabIndex = 22
        Me.LabelControl12.Text = "Marca"
        '
        'txtMarca
        '
        Me.txtMarca.Enabled = False
        Me.txtMarca.Location = New System.Drawing.Point(480, 162)
        Me.txtMarca.Name = "txtMarca"
        Me.txtMarca.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtMarca.Properties.Appearance.Options.UseFont = True
        Me.txtMarca.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtMarca.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtMarca.Size = New System.Drawing.Size(255, 20)
        Me.txtMarca.TabIndex = 23
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(10, 191)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl13.TabIndex = 24
        Me.LabelControl13.Text = "Modelo"
        '
        'txtModelo
        '
        Me.txtModelo.Enabled = False
        Me.txtModelo.Location = New System.Drawing.Point(110, 188)
        Me.txtModelo.Name = "txtModelo"
        Me.txtModelo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtModelo.Properties.Appearance.Options.UseFont = True
        Me.txtModelo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtModelo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtModelo.Size = New System.Drawing.Size(255, 20)
        Me.txtModelo.TabIndex = 25
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(380, 191)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl14.TabIndex = 26
        Me.LabelControl14.Text = "Año"
        '
        'txtAnio
        '
        Me.txtAnio.Enabled = False
        Me.txtAnio.Location = New System.Drawing.Point(480, 188)
        Me.txtAnio.Name = "txtAnio"
        Me.txtAnio.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtAnio.Properties.Appearance.Options.UseFont = True
        Me.txtAnio.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtAnio.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtAnio.Size = New System.Drawing.Size(255, 20)
        Me.txtAnio.TabIndex = 27
        '
        'CheckEditPRESUPUESTADA
        '
        Me.CheckEditPRESUPUESTADA.Location = New System.Drawing.Point(108, 216)
        Me.CheckEditPRESUPUESTADA.Name = "CheckEditPRESUPUESTADA"
        Me.CheckEditPRESUPUESTADA.Properties.Caption = "Presupuestada"
        Me.CheckEditPRESUPUESTADA.Size = New System.Drawing.Size(200, 19)
        Me.CheckEditPRESUPUESTADA.TabIndex = 28
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 262)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject1.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Fotos", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(760, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'Proformas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 302)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Proformas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Proforma OnLine"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtReferencia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPatente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaSolicitud.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaRecepcion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInteresado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelefonos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSeguro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAsesor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCobertura.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFranquicia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMarca.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtModelo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAnio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditPRESUPUESTADA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtReferencia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPatente As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaSolicitud As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaRecepcion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtInteresado As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTelefonos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSeguro As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAsesor As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCobertura As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFranquicia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMarca As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtModelo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAnio As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CheckEditPRESUPUESTADA As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
