<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReclamarArticulo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReclamarArticulo))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtCodArticulo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControlDETALLE = New DevExpress.XtraEditors.GroupControl()
        Me.lblDetalleArticulo = New DevExpress.XtraEditors.LabelControl()
        Me.txtCantidad = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlDETALLE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlDETALLE.SuspendLayout()
        CType(Me.txtCantidad.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 206)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.LightYellow
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Reclamar Artículo", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.SkinName = "McSkin"
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(589, 38)
        Me.BOTONERA.TabIndex = 2
        '
        'txtCodArticulo
        '
        Me.txtCodArticulo.EditValue = ""
        Me.txtCodArticulo.EnterMoveNextControl = True
        Me.txtCodArticulo.Location = New System.Drawing.Point(250, 18)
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
        Me.txtCodArticulo.Properties.MaxLength = 36
        Me.txtCodArticulo.Size = New System.Drawing.Size(327, 20)
        Me.txtCodArticulo.TabIndex = 0
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Location = New System.Drawing.Point(67, 21)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(169, 13)
        Me.LabelControl4.TabIndex = 34
        Me.LabelControl4.Text = "Nro. de Pieza a Reclamar (Int)"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(7, 11)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(13, 25)
        Me.LabelControl1.TabIndex = 32
        Me.LabelControl1.Text = "1"
        '
        'GroupControlDETALLE
        '
        Me.GroupControlDETALLE.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupControlDETALLE.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControlDETALLE.Appearance.Options.UseBackColor = True
        Me.GroupControlDETALLE.Appearance.Options.UseFont = True
        Me.GroupControlDETALLE.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControlDETALLE.Controls.Add(Me.lblDetalleArticulo)
        Me.GroupControlDETALLE.Location = New System.Drawing.Point(67, 44)
        Me.GroupControlDETALLE.Name = "GroupControlDETALLE"
        Me.GroupControlDETALLE.ShowCaption = False
        Me.GroupControlDETALLE.Size = New System.Drawing.Size(510, 66)
        Me.GroupControlDETALLE.TabIndex = 95
        Me.GroupControlDETALLE.Text = "GroupControl3"
        Me.GroupControlDETALLE.UseDisabledStatePainter = False
        '
        'lblDetalleArticulo
        '
        Me.lblDetalleArticulo.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lblDetalleArticulo.Location = New System.Drawing.Point(5, 0)
        Me.lblDetalleArticulo.Name = "lblDetalleArticulo"
        Me.lblDetalleArticulo.Size = New System.Drawing.Size(9, 11)
        Me.lblDetalleArticulo.TabIndex = 27
        Me.lblDetalleArticulo.Text = "..."
        '
        'txtCantidad
        '
        Me.txtCantidad.EditValue = "999"
        Me.txtCantidad.EnterMoveNextControl = True
        Me.txtCantidad.Location = New System.Drawing.Point(507, 122)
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
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Location = New System.Drawing.Point(328, 127)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(173, 13)
        Me.LabelControl5.TabIndex = 98
        Me.LabelControl5.Text = "Ingrese la cantidad a reclamar"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(5, 117)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(13, 25)
        Me.LabelControl2.TabIndex = 96
        Me.LabelControl2.Text = "2"
        '
        'ReclamarArticulo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 244)
        Me.Controls.Add(Me.txtCantidad)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.GroupControlDETALLE)
        Me.Controls.Add(Me.txtCodArticulo)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(595, 273)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(595, 273)
        Me.Name = "ReclamarArticulo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reclamar Artículo"
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlDETALLE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlDETALLE.ResumeLayout(False)
        Me.GroupControlDETALLE.PerformLayout()
        CType(Me.txtCantidad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtCodArticulo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControlDETALLE As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblDetalleArticulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCantidad As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
End Class
