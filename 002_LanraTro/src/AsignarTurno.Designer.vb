<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AsignarTurno
    Inherits System.Windows.Forms.Form

    'Form invalida a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AsignarTurno))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.lblDetalleVehiculos = New DevExpress.XtraEditors.LabelControl()
        Me.txtNroPaños = New DevExpress.XtraEditors.SpinEdit()
        Me.GroupControlVEHICULO = New DevExpress.XtraEditors.GroupControl()
        Me.GridLookUpEditVEHICULOS = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.GridLookUpEditSectores = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridLookUpEditSucursales = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lblSucursal = New DevExpress.XtraEditors.LabelControl()
        Me.RadioGroupCALENDARIO = New DevExpress.XtraEditors.RadioGroup()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroPaños.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlVEHICULO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlVEHICULO.SuspendLayout()
        CType(Me.GridLookUpEditVEHICULOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditSectores.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEditSucursales.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupCALENDARIO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 171)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject1.Image = CType(resources.GetObject("SerializableAppearanceObject1.Image"), System.Drawing.Image)
        SerializableAppearanceObject1.Options.UseForeColor = True
        SerializableAppearanceObject1.Options.UseImage = True
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject2.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Guardar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(550, 40)
        Me.BOTONERA.TabIndex = 5
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(14, 77)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl13.TabIndex = 91
        Me.LabelControl13.Text = "Nro.Paños"
        '
        'lblDetalleVehiculos
        '
        Me.lblDetalleVehiculos.Location = New System.Drawing.Point(5, 0)
        Me.lblDetalleVehiculos.Name = "lblDetalleVehiculos"
        Me.lblDetalleVehiculos.Size = New System.Drawing.Size(12, 13)
        Me.lblDetalleVehiculos.TabIndex = 27
        Me.lblDetalleVehiculos.Text = "..."
        '
        'txtNroPaños
        '
        Me.txtNroPaños.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtNroPaños.Location = New System.Drawing.Point(80, 74)
        Me.txtNroPaños.Name = "txtNroPaños"
        Me.txtNroPaños.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNroPaños.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNroPaños.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtNroPaños.Properties.Appearance.Options.UseBackColor = True
        Me.txtNroPaños.Properties.Appearance.Options.UseFont = True
        Me.txtNroPaños.Properties.Appearance.Options.UseForeColor = True
        Me.txtNroPaños.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNroPaños.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNroPaños.Properties.DisplayFormat.FormatString = "n2"
        Me.txtNroPaños.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtNroPaños.Properties.Mask.EditMask = "n2"
        Me.txtNroPaños.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtNroPaños.Size = New System.Drawing.Size(79, 20)
        Me.txtNroPaños.TabIndex = 1
        '
        'GroupControlVEHICULO
        '
        Me.GroupControlVEHICULO.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControlVEHICULO.Appearance.Options.UseBackColor = True
        Me.GroupControlVEHICULO.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControlVEHICULO.Controls.Add(Me.lblDetalleVehiculos)
        Me.GroupControlVEHICULO.Location = New System.Drawing.Point(80, 38)
        Me.GroupControlVEHICULO.Name = "GroupControlVEHICULO"
        Me.GroupControlVEHICULO.ShowCaption = False
        Me.GroupControlVEHICULO.Size = New System.Drawing.Size(283, 30)
        Me.GroupControlVEHICULO.TabIndex = 90
        Me.GroupControlVEHICULO.Text = "GroupControl1"
        Me.GroupControlVEHICULO.UseDisabledStatePainter = False
        '
        'GridLookUpEditVEHICULOS
        '
        Me.GridLookUpEditVEHICULOS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditVEHICULOS.EnterMoveNextControl = True
        Me.GridLookUpEditVEHICULOS.Location = New System.Drawing.Point(80, 12)
        Me.GridLookUpEditVEHICULOS.Name = "GridLookUpEditVEHICULOS"
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.Options.UseTextOptions = True
        Me.GridLookUpEditVEHICULOS.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridLookUpEditVEHICULOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditVEHICULOS.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditVEHICULOS.Properties.View = Me.GridView2
        Me.GridLookUpEditVEHICULOS.Size = New System.Drawing.Size(458, 20)
        Me.GridLookUpEditVEHICULOS.TabIndex = 0
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsCustomization.AllowColumnMoving = False
        Me.GridView2.OptionsCustomization.AllowFilter = False
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(14, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl1.TabIndex = 89
        Me.LabelControl1.Text = "Vehículo"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(165, 77)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl2.TabIndex = 91
        Me.LabelControl2.Text = "Tipo Reparación"
        Me.LabelControl2.Visible = False
        '
        'GridLookUpEditSectores
        '
        Me.GridLookUpEditSectores.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditSectores.EnterMoveNextControl = True
        Me.GridLookUpEditSectores.Location = New System.Drawing.Point(248, 74)
        Me.GridLookUpEditSectores.Name = "GridLookUpEditSectores"
        Me.GridLookUpEditSectores.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditSectores.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditSectores.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditSectores.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditSectores.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditSectores.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditSectores.Properties.Appearance.Options.UseTextOptions = True
        Me.GridLookUpEditSectores.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridLookUpEditSectores.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.GridLookUpEditSectores.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditSectores.Properties.View = Me.GridView1
        Me.GridLookUpEditSectores.Size = New System.Drawing.Size(290, 20)
        Me.GridLookUpEditSectores.TabIndex = 2
        Me.GridLookUpEditSectores.Visible = False
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridLookUpEditSucursales
        '
        Me.GridLookUpEditSucursales.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditSucursales.EnterMoveNextControl = True
        Me.GridLookUpEditSucursales.Location = New System.Drawing.Point(80, 132)
        Me.GridLookUpEditSucursales.Name = "GridLookUpEditSucursales"
        Me.GridLookUpEditSucursales.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditSucursales.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLookUpEditSucursales.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditSucursales.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditSucursales.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditSucursales.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditSucursales.Properties.Appearance.Options.UseTextOptions = True
        Me.GridLookUpEditSucursales.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridLookUpEditSucursales.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridLookUpEditSucursales.Properties.PopupFormSize = New System.Drawing.Size(500, 350)
        Me.GridLookUpEditSucursales.Properties.View = Me.GridView3
        Me.GridLookUpEditSucursales.Size = New System.Drawing.Size(458, 20)
        Me.GridLookUpEditSucursales.TabIndex = 4
        Me.GridLookUpEditSucursales.Visible = False
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsCustomization.AllowColumnMoving = False
        Me.GridView3.OptionsCustomization.AllowFilter = False
        Me.GridView3.OptionsCustomization.AllowGroup = False
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'lblSucursal
        '
        Me.lblSucursal.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblSucursal.Location = New System.Drawing.Point(14, 135)
        Me.lblSucursal.Name = "lblSucursal"
        Me.lblSucursal.Size = New System.Drawing.Size(48, 13)
        Me.lblSucursal.TabIndex = 104
        Me.lblSucursal.Text = "Sucursal"
        Me.lblSucursal.Visible = False
        '
        'RadioGroupCALENDARIO
        '
        Me.RadioGroupCALENDARIO.Location = New System.Drawing.Point(80, 100)
        Me.RadioGroupCALENDARIO.Name = "RadioGroupCALENDARIO"
        Me.RadioGroupCALENDARIO.Properties.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.RadioGroupCALENDARIO.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroupCALENDARIO.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadioGroupCALENDARIO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Sucursal Actual"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todas")})
        Me.RadioGroupCALENDARIO.Size = New System.Drawing.Size(458, 20)
        Me.RadioGroupCALENDARIO.TabIndex = 3
        '
        'AsignarTurno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(550, 211)
        Me.Controls.Add(Me.GridLookUpEditSucursales)
        Me.Controls.Add(Me.lblSucursal)
        Me.Controls.Add(Me.RadioGroupCALENDARIO)
        Me.Controls.Add(Me.GridLookUpEditSectores)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.txtNroPaños)
        Me.Controls.Add(Me.GroupControlVEHICULO)
        Me.Controls.Add(Me.GridLookUpEditVEHICULOS)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(556, 239)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(556, 239)
        Me.Name = "AsignarTurno"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asignar Turno al Presupuesto"
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroPaños.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlVEHICULO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlVEHICULO.ResumeLayout(False)
        Me.GroupControlVEHICULO.PerformLayout()
        CType(Me.GridLookUpEditVEHICULOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditSectores.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEditSucursales.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupCALENDARIO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDetalleVehiculos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroPaños As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents GroupControlVEHICULO As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridLookUpEditVEHICULOS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditSectores As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLookUpEditSucursales As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblSucursal As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupCALENDARIO As DevExpress.XtraEditors.RadioGroup
End Class
