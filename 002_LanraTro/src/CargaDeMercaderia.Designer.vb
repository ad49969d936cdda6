<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CargaDeMercaderia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CargaDeMercaderia))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.RadioGroupMODO = New DevExpress.XtraEditors.RadioGroup
        Me.txtCodArticulo = New DevExpress.XtraEditors.TextEdit
        Me.GroupControlDETALLE = New DevExpress.XtraEditors.GroupControl
        Me.lblDetalleArticulo = New DevExpress.XtraEditors.LabelControl
        Me.txtCantidad = New DevExpress.XtraEditors.TextEdit
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.CheckEditTocaStock = New DevExpress.XtraEditors.CheckEdit
        Me.txtReferencia = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        CType(Me.RadioGroupMODO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlDETALLE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlDETALLE.SuspendLayout()
        CType(Me.txtCantidad.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditTocaStock.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReferencia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(13, 25)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "1"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(12, 116)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(13, 25)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "2"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(12, 169)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(13, 25)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "3"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Location = New System.Drawing.Point(41, 22)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(172, 13)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = "Introduzca el código de barras"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Location = New System.Drawing.Point(279, 179)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(109, 13)
        Me.LabelControl5.TabIndex = 1
        Me.LabelControl5.Text = "Ingrese la cantidad"
        '
        'RadioGroupMODO
        '
        Me.RadioGroupMODO.Location = New System.Drawing.Point(41, 237)
        Me.RadioGroupMODO.Name = "RadioGroupMODO"
        Me.RadioGroupMODO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Manual"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Automático")})
        Me.RadioGroupMODO.Size = New System.Drawing.Size(172, 38)
        Me.RadioGroupMODO.TabIndex = 2
        '
        'txtCodArticulo
        '
        Me.txtCodArticulo.EditValue = ""
        Me.txtCodArticulo.EnterMoveNextControl = True
        Me.txtCodArticulo.Location = New System.Drawing.Point(247, 19)
        Me.txtCodArticulo.Name = "txtCodArticulo"
        Me.txtCodArticulo.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCodArticulo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtCodArticulo.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCodArticulo.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodArticulo.Properties.Appearance.Options.UseFont = True
        Me.txtCodArticulo.Properties.Appearance.Options.UseForeColor = True
        Me.txtCodArticulo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCodArticulo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCodArticulo.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCodArticulo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtCodArticulo.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCodArticulo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCodArticulo.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodArticulo.Properties.MaxLength = 15
        Me.txtCodArticulo.Size = New System.Drawing.Size(217, 20)
        Me.txtCodArticulo.TabIndex = 0
        '
        'GroupControlDETALLE
        '
        Me.GroupControlDETALLE.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupControlDETALLE.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControlDETALLE.Appearance.Options.UseBackColor = True
        Me.GroupControlDETALLE.Appearance.Options.UseFont = True
        Me.GroupControlDETALLE.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControlDETALLE.Controls.Add(Me.lblDetalleArticulo)
        Me.GroupControlDETALLE.Location = New System.Drawing.Point(73, 45)
        Me.GroupControlDETALLE.Name = "GroupControlDETALLE"
        Me.GroupControlDETALLE.ShowCaption = False
        Me.GroupControlDETALLE.Size = New System.Drawing.Size(392, 66)
        Me.GroupControlDETALLE.TabIndex = 94
        Me.GroupControlDETALLE.Text = "GroupControl3"
        Me.GroupControlDETALLE.UseDisabledStatePainter = False
        '
        'lblDetalleArticulo
        '
        Me.lblDetalleArticulo.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblDetalleArticulo.Location = New System.Drawing.Point(5, 0)
        Me.lblDetalleArticulo.Name = "lblDetalleArticulo"
        Me.lblDetalleArticulo.Size = New System.Drawing.Size(12, 16)
        Me.lblDetalleArticulo.TabIndex = 27
        Me.lblDetalleArticulo.Text = "..."
        '
        'txtCantidad
        '
        Me.txtCantidad.EditValue = "999"
        Me.txtCantidad.EnterMoveNextControl = True
        Me.txtCantidad.Location = New System.Drawing.Point(394, 174)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCantidad.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantidad.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCantidad.Properties.Appearance.Options.UseBackColor = True
        Me.txtCantidad.Properties.Appearance.Options.UseFont = True
        Me.txtCantidad.Properties.Appearance.Options.UseForeColor = True
        Me.txtCantidad.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCantidad.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCantidad.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCantidad.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtCantidad.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCantidad.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCantidad.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCantidad.Properties.Mask.EditMask = "d"
        Me.txtCantidad.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtCantidad.Properties.MaxLength = 3
        Me.txtCantidad.Size = New System.Drawing.Size(70, 22)
        Me.txtCantidad.TabIndex = 1
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 286)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.LightYellow
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        SerializableAppearanceObject1.Image = CType(resources.GetObject("SerializableAppearanceObject1.Image"), System.Drawing.Image)
        SerializableAppearanceObject1.Options.UseImage = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "F8 Reiniciar", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "F10 Emitir Etiqueta", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "F12 Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons2"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.SkinName = "McSkin"
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(477, 38)
        Me.BOTONERA.TabIndex = 96
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Location = New System.Drawing.Point(226, 22)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(15, 13)
        Me.LabelControl6.TabIndex = 1
        Me.LabelControl6.Text = "C -"
        '
        'CheckEditTocaStock
        '
        Me.CheckEditTocaStock.EditValue = True
        Me.CheckEditTocaStock.Location = New System.Drawing.Point(39, 177)
        Me.CheckEditTocaStock.Name = "CheckEditTocaStock"
        Me.CheckEditTocaStock.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckEditTocaStock.Properties.Appearance.Options.UseFont = True
        Me.CheckEditTocaStock.Properties.Caption = "Toca Stock"
        Me.CheckEditTocaStock.Size = New System.Drawing.Size(94, 19)
        Me.CheckEditTocaStock.TabIndex = 97
        '
        'txtReferencia
        '
        Me.txtReferencia.EditValue = ""
        Me.txtReferencia.EnterMoveNextControl = True
        Me.txtReferencia.Location = New System.Drawing.Point(179, 127)
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtReferencia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtReferencia.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtReferencia.Properties.Appearance.Options.UseBackColor = True
        Me.txtReferencia.Properties.Appearance.Options.UseFont = True
        Me.txtReferencia.Properties.Appearance.Options.UseForeColor = True
        Me.txtReferencia.Properties.Appearance.Options.UseTextOptions = True
        Me.txtReferencia.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtReferencia.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtReferencia.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtReferencia.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtReferencia.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtReferencia.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReferencia.Properties.MaxLength = 20
        Me.txtReferencia.Size = New System.Drawing.Size(285, 20)
        Me.txtReferencia.TabIndex = 98
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Location = New System.Drawing.Point(41, 130)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(121, 13)
        Me.LabelControl7.TabIndex = 1
        Me.LabelControl7.Text = "Referencia (opcional)"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Location = New System.Drawing.Point(12, 237)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(13, 25)
        Me.LabelControl8.TabIndex = 0
        Me.LabelControl8.Text = "4"
        '
        'CargaDeMercaderia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(477, 324)
        Me.Controls.Add(Me.txtReferencia)
        Me.Controls.Add(Me.CheckEditTocaStock)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.txtCantidad)
        Me.Controls.Add(Me.GroupControlDETALLE)
        Me.Controls.Add(Me.txtCodArticulo)
        Me.Controls.Add(Me.RadioGroupMODO)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CargaDeMercaderia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Carga de Mercaderia"
        CType(Me.RadioGroupMODO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlDETALLE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlDETALLE.ResumeLayout(False)
        Me.GroupControlDETALLE.PerformLayout()
        CType(Me.txtCantidad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditTocaStock.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReferencia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupMODO As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents txtCodArticulo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControlDETALLE As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblDetalleArticulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCantidad As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEditTocaStock As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtReferencia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
End Class
