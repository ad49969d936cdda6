<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelTurnos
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelTurnos))
        Dim TimeRuler3 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler()
        Dim TimeRuler4 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler()
        Me.PANEL_SUPERIOR = New System.Windows.Forms.Panel()
        Me.LabelLIMITE = New DevExpress.XtraEditors.LabelControl()
        Me.txtCampo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtCriterio = New DevExpress.XtraEditors.TextEdit()
        Me.btnBuscar = New DevExpress.XtraEditors.SimpleButton()
        Me.ULT_ACTUALIZACION = New System.Windows.Forms.Label()
        Me.Refrescar = New DevExpress.XtraEditors.SimpleButton()
        Me.lblNroPaños = New DevExpress.XtraEditors.LabelControl()
        Me.lblMaxPaños = New DevExpress.XtraEditors.LabelControl()
        Me.lblNroSemana = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.DateNavigator1 = New DevExpress.XtraScheduler.DateNavigator()
        Me.SchedulerControl1 = New DevExpress.XtraScheduler.SchedulerControl()
        Me.SchedulerStorage1 = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.TimerREFRESH = New System.Windows.Forms.Timer(Me.components)
        Me.RadioGroupCALENDARIO = New DevExpress.XtraEditors.RadioGroup()
        Me.PANEL_SUPERIOR.SuspendLayout()
        CType(Me.txtCampo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCriterio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupCALENDARIO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PANEL_SUPERIOR
        '
        Me.PANEL_SUPERIOR.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PANEL_SUPERIOR.Controls.Add(Me.RadioGroupCALENDARIO)
        Me.PANEL_SUPERIOR.Controls.Add(Me.LabelLIMITE)
        Me.PANEL_SUPERIOR.Controls.Add(Me.txtCampo)
        Me.PANEL_SUPERIOR.Controls.Add(Me.txtCriterio)
        Me.PANEL_SUPERIOR.Controls.Add(Me.btnBuscar)
        Me.PANEL_SUPERIOR.Controls.Add(Me.ULT_ACTUALIZACION)
        Me.PANEL_SUPERIOR.Controls.Add(Me.Refrescar)
        Me.PANEL_SUPERIOR.Controls.Add(Me.lblNroPaños)
        Me.PANEL_SUPERIOR.Controls.Add(Me.lblMaxPaños)
        Me.PANEL_SUPERIOR.Controls.Add(Me.lblNroSemana)
        Me.PANEL_SUPERIOR.Controls.Add(Me.LabelControl4)
        Me.PANEL_SUPERIOR.Controls.Add(Me.LabelControl2)
        Me.PANEL_SUPERIOR.Controls.Add(Me.LabelControl3)
        Me.PANEL_SUPERIOR.Controls.Add(Me.LabelControl1)
        Me.PANEL_SUPERIOR.Dock = System.Windows.Forms.DockStyle.Top
        Me.PANEL_SUPERIOR.Location = New System.Drawing.Point(0, 0)
        Me.PANEL_SUPERIOR.Name = "PANEL_SUPERIOR"
        Me.PANEL_SUPERIOR.Size = New System.Drawing.Size(871, 69)
        Me.PANEL_SUPERIOR.TabIndex = 0
        '
        'LabelLIMITE
        '
        Me.LabelLIMITE.Appearance.BackColor = System.Drawing.Color.Crimson
        Me.LabelLIMITE.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelLIMITE.Location = New System.Drawing.Point(297, 3)
        Me.LabelLIMITE.Name = "LabelLIMITE"
        Me.LabelLIMITE.Size = New System.Drawing.Size(87, 13)
        Me.LabelLIMITE.TabIndex = 98
        Me.LabelLIMITE.Text = "(Límite Alcanzado)"
        Me.LabelLIMITE.Visible = False
        '
        'txtCampo
        '
        Me.txtCampo.EditValue = ""
        Me.txtCampo.Location = New System.Drawing.Point(50, 40)
        Me.txtCampo.Name = "txtCampo"
        Me.txtCampo.Properties.Appearance.BackColor = System.Drawing.Color.Khaki
        Me.txtCampo.Properties.Appearance.Options.UseBackColor = True
        Me.txtCampo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCampo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtCampo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtCampo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCampo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtCampo.Properties.Items.AddRange(New Object() {"Patente", "Comentario"})
        Me.txtCampo.Properties.PopupFormSize = New System.Drawing.Size(41, 0)
        Me.txtCampo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtCampo.Size = New System.Drawing.Size(100, 20)
        Me.txtCampo.TabIndex = 0
        '
        'txtCriterio
        '
        Me.txtCriterio.EditValue = ""
        Me.txtCriterio.EnterMoveNextControl = True
        Me.txtCriterio.Location = New System.Drawing.Point(156, 40)
        Me.txtCriterio.Name = "txtCriterio"
        Me.txtCriterio.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.txtCriterio.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCriterio.Properties.Appearance.Options.UseBackColor = True
        Me.txtCriterio.Properties.Appearance.Options.UseForeColor = True
        Me.txtCriterio.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCriterio.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtCriterio.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCriterio.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCriterio.Properties.MaxLength = 50
        Me.txtCriterio.Size = New System.Drawing.Size(177, 20)
        Me.txtCriterio.TabIndex = 1
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBuscar.Image = CType(resources.GetObject("btnBuscar.Image"), System.Drawing.Image)
        Me.btnBuscar.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.btnBuscar.Location = New System.Drawing.Point(339, 40)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(32, 22)
        Me.btnBuscar.TabIndex = 2
        Me.btnBuscar.ToolTip = "Inicia la búsqueda según el filtro aplicado."
        '
        'ULT_ACTUALIZACION
        '
        Me.ULT_ACTUALIZACION.Font = New System.Drawing.Font("Arial Unicode MS", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ULT_ACTUALIZACION.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ULT_ACTUALIZACION.Location = New System.Drawing.Point(464, 19)
        Me.ULT_ACTUALIZACION.Name = "ULT_ACTUALIZACION"
        Me.ULT_ACTUALIZACION.Size = New System.Drawing.Size(250, 19)
        Me.ULT_ACTUALIZACION.TabIndex = 95
        '
        'Refrescar
        '
        Me.Refrescar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Refrescar.Image = CType(resources.GetObject("Refrescar.Image"), System.Drawing.Image)
        Me.Refrescar.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.Refrescar.Location = New System.Drawing.Point(426, 16)
        Me.Refrescar.Name = "Refrescar"
        Me.Refrescar.Size = New System.Drawing.Size(32, 22)
        Me.Refrescar.TabIndex = 94
        Me.Refrescar.ToolTip = "Refresca grilla actual."
        '
        'lblNroPaños
        '
        Me.lblNroPaños.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblNroPaños.Appearance.ForeColor = System.Drawing.Color.Gold
        Me.lblNroPaños.Location = New System.Drawing.Point(233, 16)
        Me.lblNroPaños.Name = "lblNroPaños"
        Me.lblNroPaños.Size = New System.Drawing.Size(20, 19)
        Me.lblNroPaños.TabIndex = 93
        Me.lblNroPaños.Text = "99"
        '
        'lblMaxPaños
        '
        Me.lblMaxPaños.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblMaxPaños.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblMaxPaños.Location = New System.Drawing.Point(404, 21)
        Me.lblMaxPaños.Name = "lblMaxPaños"
        Me.lblMaxPaños.Size = New System.Drawing.Size(14, 13)
        Me.lblMaxPaños.TabIndex = 93
        Me.lblMaxPaños.Text = "99"
        '
        'lblNroSemana
        '
        Me.lblNroSemana.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNroSemana.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblNroSemana.Location = New System.Drawing.Point(128, 3)
        Me.lblNroSemana.Name = "lblNroSemana"
        Me.lblNroSemana.Size = New System.Drawing.Size(14, 13)
        Me.lblNroSemana.TabIndex = 93
        Me.lblNroSemana.Text = "99"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelControl4.Location = New System.Drawing.Point(12, 43)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl4.TabIndex = 92
        Me.LabelControl4.Text = "Buscar"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelControl2.Location = New System.Drawing.Point(12, 3)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(110, 13)
        Me.LabelControl2.TabIndex = 92
        Me.LabelControl2.Text = "Nro de Semana Actual:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelControl3.Location = New System.Drawing.Point(268, 21)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(130, 13)
        Me.LabelControl3.TabIndex = 92
        Me.LabelControl3.Text = "<< Máximo permitido: "
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelControl1.Location = New System.Drawing.Point(12, 21)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(215, 13)
        Me.LabelControl1.TabIndex = 92
        Me.LabelControl1.Text = "Nro de Paños asignados en la Semana:"
        '
        'DateNavigator1
        '
        Me.DateNavigator1.Dock = System.Windows.Forms.DockStyle.Right
        Me.DateNavigator1.HotDate = Nothing
        Me.DateNavigator1.Location = New System.Drawing.Point(692, 69)
        Me.DateNavigator1.Name = "DateNavigator1"
        Me.DateNavigator1.SchedulerControl = Me.SchedulerControl1
        Me.DateNavigator1.Size = New System.Drawing.Size(179, 607)
        Me.DateNavigator1.TabIndex = 32
        '
        'SchedulerControl1
        '
        Me.SchedulerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SchedulerControl1.LimitInterval.Duration = System.TimeSpan.Parse("2917190.23:59:59.9999999")
        Me.SchedulerControl1.LimitInterval.Start = New Date(2013, 1, 1, 0, 0, 0, 0)
        Me.SchedulerControl1.Location = New System.Drawing.Point(0, 69)
        Me.SchedulerControl1.Name = "SchedulerControl1"
        Me.SchedulerControl1.Size = New System.Drawing.Size(692, 607)
        Me.SchedulerControl1.Start = New Date(2013, 10, 14, 0, 0, 0, 0)
        Me.SchedulerControl1.Storage = Me.SchedulerStorage1
        Me.SchedulerControl1.TabIndex = 33
        Me.SchedulerControl1.Text = "SchedulerControl1"
        Me.SchedulerControl1.Views.DayView.TimeRulers.Add(TimeRuler3)
        Me.SchedulerControl1.Views.WorkWeekView.TimeRulers.Add(TimeRuler4)
        '
        'SchedulerStorage1
        '
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.SystemColors.Window, "None", "&None"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.Gold, "Turno Directo", "&Turno Directo"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.Tomato, "Turno Presupuesto", "Turno &Presupuesto"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.Lime, ""))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.RoyalBlue, ""))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.Violet, ""))
        '
        'TimerREFRESH
        '
        Me.TimerREFRESH.Enabled = True
        Me.TimerREFRESH.Interval = 1000
        '
        'RadioGroupCALENDARIO
        '
        Me.RadioGroupCALENDARIO.Location = New System.Drawing.Point(426, 42)
        Me.RadioGroupCALENDARIO.Name = "RadioGroupCALENDARIO"
        Me.RadioGroupCALENDARIO.Properties.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.RadioGroupCALENDARIO.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroupCALENDARIO.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadioGroupCALENDARIO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Sucursal Actual"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Todas")})
        Me.RadioGroupCALENDARIO.Size = New System.Drawing.Size(223, 20)
        Me.RadioGroupCALENDARIO.TabIndex = 99
        '
        'PanelTurnos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(871, 676)
        Me.Controls.Add(Me.SchedulerControl1)
        Me.Controls.Add(Me.DateNavigator1)
        Me.Controls.Add(Me.PANEL_SUPERIOR)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "PanelTurnos"
        Me.Text = "PanelTurnos"
        Me.PANEL_SUPERIOR.ResumeLayout(False)
        Me.PANEL_SUPERIOR.PerformLayout()
        CType(Me.txtCampo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCriterio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupCALENDARIO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PANEL_SUPERIOR As System.Windows.Forms.Panel
    Friend WithEvents lblNroPaños As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMaxPaños As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNroSemana As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateNavigator1 As DevExpress.XtraScheduler.DateNavigator
    Friend WithEvents SchedulerControl1 As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents SchedulerStorage1 As DevExpress.XtraScheduler.SchedulerStorage
    Friend WithEvents Refrescar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TimerREFRESH As System.Windows.Forms.Timer
    Friend WithEvents ULT_ACTUALIZACION As System.Windows.Forms.Label
    Friend WithEvents btnBuscar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCriterio As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCampo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelLIMITE As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupCALENDARIO As DevExpress.XtraEditors.RadioGroup
End Class
