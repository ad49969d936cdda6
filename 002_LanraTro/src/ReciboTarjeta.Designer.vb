<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReciboTarjeta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReciboTarjeta))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.GridLookUpEditTARJETAS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtNroCupon = New DevExpress.XtraEditors.TextEdit()
        Me.txtFecha = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTitular = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtNroTarjeta = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAutorizacion = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtImporte = New DevExpress.XtraEditors.SpinEdit()
        Me.txtImporteSimbolo = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCuotas = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.GridLookUpEditTARJETAS.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.GridView4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtNroCupon.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtFecha.Properties.VistaTimeProperties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtFecha.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtTitular.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtNroTarjeta.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtAutorizacion.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtImporte.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtCuotas.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.BOTONERA.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'GridLookUpEditTARJETAS
        '
        Me.GridLookUpEditTARJETAS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditTARJETAS.EnterMoveNextControl = true
        Me.GridLookUpEditTARJETAS.Location = New System.Drawing.Point(88, 12)
        Me.GridLookUpEditTARJETAS.Name = "GridLookUpEditTARJETAS"
        Me.GridLookUpEditTARJETAS.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditTARJETAS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridLookUpEditTARJETAS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditTARJETAS.Properties.Appearance.Options.UseBackColor = true
        Me.GridLookUpEditTARJETAS.Properties.Appearance.Options.UseFont = true
        Me.GridLookUpEditTARJETAS.Properties.Appearance.Options.UseForeColor = true
        Me.GridLookUpEditTARJETAS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditTARJETAS.Properties.PopupFormSize = New System.Drawing.Size(241, 90)
        Me.GridLookUpEditTARJETAS.Properties.View = Me.GridView4
        Me.GridLookUpEditTARJETAS.Size = New System.Drawing.Size(298, 20)
        Me.GridLookUpEditTARJETAS.TabIndex = 0
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsCustomization.AllowColumnMoving = false
        Me.GridView4.OptionsCustomization.AllowFilter = false
        Me.GridView4.OptionsCustomization.AllowGroup = false
        Me.GridView4.OptionsFilter.AllowFilterEditor = false
        Me.GridView4.OptionsMenu.ShowAutoFilterRowItem = false
        Me.GridView4.OptionsNavigation.AutoMoveRowFocus = false
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = false
        Me.GridView4.OptionsView.ShowGroupPanel = false
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelControl6.Location = New System.Drawing.Point(10, 15)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl6.TabIndex = 75
        Me.LabelControl6.Text = "Tarjeta"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(421, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(107, 13)
        Me.LabelControl1.TabIndex = 77
        Me.LabelControl1.Text = "CUPON DE TARJETA"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelControl7.Location = New System.Drawing.Point(10, 41)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl7.TabIndex = 79
        Me.LabelControl7.Text = "Número"
        '
        'txtNroCupon
        '
        Me.txtNroCupon.EditValue = ""
        Me.txtNroCupon.Location = New System.Drawing.Point(88, 38)
        Me.txtNroCupon.Name = "txtNroCupon"
        Me.txtNroCupon.Properties.Appearance.Options.UseTextOptions = true
        Me.txtNroCupon.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNroCupon.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtNroCupon.Properties.AppearanceDisabled.Options.UseForeColor = true
        Me.txtNroCupon.Properties.Mask.EditMask = "\d+"
        Me.txtNroCupon.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtNroCupon.Properties.MaxLength = 20
        Me.txtNroCupon.Size = New System.Drawing.Size(144, 20)
        Me.txtNroCupon.TabIndex = 1
        '
        'txtFecha
        '
        Me.txtFecha.EditValue = Nothing
        Me.txtFecha.Enabled = false
        Me.txtFecha.EnterMoveNextControl = true
        Me.txtFecha.Location = New System.Drawing.Point(279, 38)
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFecha.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.txtFecha.Properties.Appearance.Options.UseFont = true
        Me.txtFecha.Properties.Appearance.Options.UseForeColor = true
        Me.txtFecha.Properties.Appearance.Options.UseTextOptions = true
        Me.txtFecha.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFecha.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtFecha.Properties.AppearanceDisabled.Options.UseForeColor = true
        Me.txtFecha.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.txtFecha.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFecha.Size = New System.Drawing.Size(107, 20)
        Me.txtFecha.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(240, 41)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl2.TabIndex = 82
        Me.LabelControl2.Text = "Fecha"
        '
        'txtTitular
        '
        Me.txtTitular.Location = New System.Drawing.Point(88, 64)
        Me.txtTitular.Name = "txtTitular"
        Me.txtTitular.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTitular.Properties.Appearance.Options.UseFont = true
        Me.txtTitular.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtTitular.Properties.AppearanceDisabled.Options.UseForeColor = true
        Me.txtTitular.Size = New System.Drawing.Size(298, 20)
        Me.txtTitular.TabIndex = 4
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelControl5.Location = New System.Drawing.Point(10, 67)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl5.TabIndex = 84
        Me.LabelControl5.Text = "Titular"
        '
        'txtNroTarjeta
        '
        Me.txtNroTarjeta.EditValue = ""
        Me.txtNroTarjeta.Location = New System.Drawing.Point(88, 90)
        Me.txtNroTarjeta.Name = "txtNroTarjeta"
        Me.txtNroTarjeta.Properties.Appearance.Options.UseTextOptions = true
        Me.txtNroTarjeta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNroTarjeta.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtNroTarjeta.Properties.AppearanceDisabled.Options.UseForeColor = true
        Me.txtNroTarjeta.Properties.MaxLength = 20
        Me.txtNroTarjeta.Size = New System.Drawing.Size(144, 20)
        Me.txtNroTarjeta.TabIndex = 5
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(11, 93)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl3.TabIndex = 85
        Me.LabelControl3.Text = "Tarjeta N°"
        '
        'txtAutorizacion
        '
        Me.txtAutorizacion.EditValue = ""
        Me.txtAutorizacion.Location = New System.Drawing.Point(88, 116)
        Me.txtAutorizacion.Name = "txtAutorizacion"
        Me.txtAutorizacion.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtAutorizacion.Properties.AppearanceDisabled.Options.UseForeColor = true
        Me.txtAutorizacion.Properties.MaxLength = 20
        Me.txtAutorizacion.Size = New System.Drawing.Size(144, 20)
        Me.txtAutorizacion.TabIndex = 6
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(11, 119)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl4.TabIndex = 87
        Me.LabelControl4.Text = "Autorización"
        '
        'txtImporte
        '
        Me.txtImporte.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtImporte.Location = New System.Drawing.Point(443, 116)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtImporte.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtImporte.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtImporte.Properties.Appearance.Options.UseBackColor = true
        Me.txtImporte.Properties.Appearance.Options.UseFont = true
        Me.txtImporte.Properties.Appearance.Options.UseForeColor = true
        Me.txtImporte.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtImporte.Properties.AppearanceDisabled.Options.UseForeColor = true
        Me.txtImporte.Properties.DisplayFormat.FormatString = "n2"
        Me.txtImporte.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtImporte.Properties.Mask.EditMask = "n2"
        Me.txtImporte.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtImporte.Size = New System.Drawing.Size(86, 20)
        Me.txtImporte.TabIndex = 7
        '
        'txtImporteSimbolo
        '
        Me.txtImporteSimbolo.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtImporteSimbolo.Location = New System.Drawing.Point(380, 119)
        Me.txtImporteSimbolo.Name = "txtImporteSimbolo"
        Me.txtImporteSimbolo.Size = New System.Drawing.Size(57, 13)
        Me.txtImporteSimbolo.TabIndex = 89
        Me.txtImporteSimbolo.Text = "Importe $"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelControl8.Location = New System.Drawing.Point(421, 41)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl8.TabIndex = 79
        Me.LabelControl8.Text = "Cuotas"
        '
        'txtCuotas
        '
        Me.txtCuotas.Location = New System.Drawing.Point(466, 38)
        Me.txtCuotas.Name = "txtCuotas"
        Me.txtCuotas.Properties.Appearance.Options.UseTextOptions = true
        Me.txtCuotas.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCuotas.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtCuotas.Properties.AppearanceDisabled.Options.UseForeColor = true
        Me.txtCuotas.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.txtCuotas.Properties.DisplayFormat.FormatString = "N0"
        Me.txtCuotas.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtCuotas.Properties.DropDownRows = 8
        Me.txtCuotas.Properties.EditFormat.FormatString = "N0"
        Me.txtCuotas.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtCuotas.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.txtCuotas.Properties.MaxLength = 2
        Me.txtCuotas.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.txtCuotas.Size = New System.Drawing.Size(63, 20)
        Me.txtCuotas.TabIndex = 3
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 157)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = false
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67,Byte),Integer), CType(CType(67,Byte),Integer), CType(CType(67,Byte),Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = true
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = true
        Me.BOTONERA.Properties.Appearance.Options.UseImage = true
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject1.Image = CType(resources.GetObject("SerializableAppearanceObject1.Image"),System.Drawing.Image)
        SerializableAppearanceObject1.Options.UseForeColor = true
        SerializableAppearanceObject1.Options.UseImage = true
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject2.Options.UseForeColor = true
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Ingresar y Cerrar", -1, true, true, false, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"),System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, true), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, true, true, false, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"),System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, true)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = false
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(549, 40)
        Me.BOTONERA.TabIndex = 102
        '
        'ReciboTarjeta
        '
        Me.Appearance.BackColor = System.Drawing.Color.LemonChiffon
        Me.Appearance.Options.UseBackColor = true
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(549, 197)
        Me.Controls.Add(Me.txtCuotas)
        Me.Controls.Add(Me.txtImporte)
        Me.Controls.Add(Me.txtImporteSimbolo)
        Me.Controls.Add(Me.txtAutorizacion)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtNroTarjeta)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtTitular)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.txtFecha)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtNroCupon)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.GridLookUpEditTARJETAS)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MaximumSize = New System.Drawing.Size(555, 225)
        Me.MinimizeBox = false
        Me.MinimumSize = New System.Drawing.Size(555, 225)
        Me.Name = "ReciboTarjeta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recibo - Tarjeta de Crédito "
        CType(Me.GridLookUpEditTARJETAS.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridView4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtNroCupon.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtFecha.Properties.VistaTimeProperties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtFecha.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtTitular.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtNroTarjeta.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtAutorizacion.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtImporte.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCuotas.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.BOTONERA.Properties,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents GridLookUpEditTARJETAS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroCupon As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFecha As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTitular As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroTarjeta As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAutorizacion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtImporte As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtImporteSimbolo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCuotas As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
