<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Turnos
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Turnos))
        Dim appearance4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim TimeRuler1 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Dim TimeRuler2 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Me.PANEL_SUPERIOR = New System.Windows.Forms.Panel
        Me.LabelLIMITE = New DevExpress.XtraEditors.LabelControl
        Me.ULT_ACTUALIZACION = New System.Windows.Forms.Label
        Me.Refrescar = New DevExpress.XtraEditors.SimpleButton
        Me.lblNroPaños = New DevExpress.XtraEditors.LabelControl
        Me.lblMaxPaños = New DevExpress.XtraEditors.LabelControl
        Me.lblNroSemana = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.SchedulerStorage1 = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.DateNavigator1 = New DevExpress.XtraScheduler.DateNavigator()
        Me.SchedulerControl1 = New DevExpress.XtraScheduler.SchedulerControl()
        Me.TimerREFRESH = New System.Windows.Forms.Timer(Me.components)
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        Me.PANEL_SUPERIOR.SuspendLayout()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PANEL_SUPERIOR
        '
        Me.PANEL_SUPERIOR.Controls.Add(Me.LabelLIMITE)
        Me.PANEL_SUPERIOR.Controls.Add(Me.ULT_ACTUALIZACION)
        Me.PANEL_SUPERIOR.Controls.Add(Me.Refrescar)
        Me.PANEL_SUPERIOR.Controls.Add(Me.lblNroPaños)
        Me.PANEL_SUPERIOR.Controls.Add(Me.lblMaxPaños)
        Me.PANEL_SUPERIOR.Controls.Add(Me.lblNroSemana)
        Me.PANEL_SUPERIOR.Controls.Add(Me.LabelControl2)
        Me.PANEL_SUPERIOR.Controls.Add(Me.LabelControl3)
        Me.PANEL_SUPERIOR.Controls.Add(Me.LabelControl1)
        Me.PANEL_SUPERIOR.Dock = System.Windows.Forms.DockStyle.Top
        Me.PANEL_SUPERIOR.Location = New System.Drawing.Point(0, 0)
        Me.PANEL_SUPERIOR.Name = "PANEL_SUPERIOR"
        Me.PANEL_SUPERIOR.Size = New System.Drawing.Size(840, 42)
        Me.PANEL_SUPERIOR.TabIndex = 0
        '
        'LabelLIMITE
        '
        Me.LabelLIMITE.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelLIMITE.Location = New System.Drawing.Point(313, 3)
        Me.LabelLIMITE.Name = "LabelLIMITE"
        Me.LabelLIMITE.Size = New System.Drawing.Size(87, 13)
        Me.LabelLIMITE.TabIndex = 97
        Me.LabelLIMITE.Text = "(Límite Alcanzado)"
        Me.LabelLIMITE.Visible = False
        '
        'ULT_ACTUALIZACION
        '
        Me.ULT_ACTUALIZACION.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ULT_ACTUALIZACION.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.ULT_ACTUALIZACION.Location = New System.Drawing.Point(493, 20)
        Me.ULT_ACTUALIZACION.Name = "ULT_ACTUALIZACION"
        Me.ULT_ACTUALIZACION.Size = New System.Drawing.Size(250, 19)
        Me.ULT_ACTUALIZACION.TabIndex = 96
        '
        'Refrescar
        '
        Me.Refrescar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Refrescar.Image = CType(resources.GetObject("Refrescar.Image"), System.Drawing.Image)
        Me.Refrescar.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.Refrescar.Location = New System.Drawing.Point(455, 11)
        Me.Refrescar.Name = "Refrescar"
        Me.Refrescar.Size = New System.Drawing.Size(32, 22)
        Me.Refrescar.TabIndex = 95
        Me.Refrescar.ToolTip = "Refresca grilla actual."
        '
        'lblNroPaños
        '
        Me.lblNroPaños.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblNroPaños.Appearance.ForeColor = System.Drawing.Color.DarkRed
        Me.lblNroPaños.Location = New System.Drawing.Point(233, 16)
        Me.lblNroPaños.Name = "lblNroPaños"
        Me.lblNroPaños.Size = New System.Drawing.Size(20, 19)
        Me.lblNroPaños.TabIndex = 93
        Me.lblNroPaños.Text = "99"
        '
        'lblMaxPaños
        '
        Me.lblMaxPaños.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblMaxPaños.Location = New System.Drawing.Point(418, 21)
        Me.lblMaxPaños.Name = "lblMaxPaños"
        Me.lblMaxPaños.Size = New System.Drawing.Size(14, 13)
        Me.lblMaxPaños.TabIndex = 93
        Me.lblMaxPaños.Text = "99"
        '
        'lblNroSemana
        '
        Me.lblNroSemana.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNroSemana.Location = New System.Drawing.Point(128, 3)
        Me.lblNroSemana.Name = "lblNroSemana"
        Me.lblNroSemana.Size = New System.Drawing.Size(14, 13)
        Me.lblNroSemana.TabIndex = 93
        Me.lblNroSemana.Text = "99"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 3)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(110, 13)
        Me.LabelControl2.TabIndex = 92
        Me.LabelControl2.Text = "Nro de Semana Actual:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Location = New System.Drawing.Point(282, 21)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(130, 13)
        Me.LabelControl3.TabIndex = 92
        Me.LabelControl3.Text = "<< Máximo permitido: "
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(12, 21)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(215, 13)
        Me.LabelControl1.TabIndex = 92
        Me.LabelControl1.Text = "Nro de Paños asignados en la Semana:"
        '
        'SchedulerStorage1
        '
        Me.SchedulerStorage1.Appointments.Labels.AddRange(New DevExpress.XtraScheduler.AppointmentLabel() {New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.SystemColors.Window, "None", "&None"), New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.Gold, ""), New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.Tomato, ""), New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.Lime, ""), New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.RoyalBlue, ""), New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.Violet, "")})
        Me.SchedulerStorage1.Appointments.Statuses.AddRange(New DevExpress.XtraScheduler.AppointmentStatus() {New DevExpress.XtraScheduler.AppointmentStatus(DevExpress.XtraScheduler.AppointmentStatusType.Free, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer)), "Free", "&Free"), New DevExpress.XtraScheduler.AppointmentStatus(DevExpress.XtraScheduler.AppointmentStatusType.Tentative, System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(226, Byte), Integer)), "Tentative", "&Tentative"), New DevExpress.XtraScheduler.AppointmentStatus(DevExpress.XtraScheduler.AppointmentStatusType.Busy, System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(226, Byte), Integer)), "Busy", "&Busy"), New DevExpress.XtraScheduler.AppointmentStatus(DevExpress.XtraScheduler.AppointmentStatusType.OutOfOffice, System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(83, Byte), Integer)), "Out Of Office", "&Out Of Office")})
        '
        'DateNavigator1
        '
        Me.DateNavigator1.Dock = System.Windows.Forms.DockStyle.Right
        Me.DateNavigator1.HotDate = Nothing
        Me.DateNavigator1.Location = New System.Drawing.Point(661, 42)
        Me.DateNavigator1.Name = "DateNavigator1"
        Me.DateNavigator1.SchedulerControl = Me.SchedulerControl1
        Me.DateNavigator1.Size = New System.Drawing.Size(179, 532)
        Me.DateNavigator1.TabIndex = 31
        '
        'SchedulerControl1
        '
        Me.SchedulerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SchedulerControl1.Location = New System.Drawing.Point(0, 42)
        Me.SchedulerControl1.Name = "SchedulerControl1"
        Me.SchedulerControl1.OptionsCustomization.AllowDisplayAppointmentForm = DevExpress.XtraScheduler.AllowDisplayAppointmentForm.Always
        Me.SchedulerControl1.Size = New System.Drawing.Size(661, 532)
        Me.SchedulerControl1.Start = New Date(2013, 10, 14, 0, 0, 0, 0)
        Me.SchedulerControl1.Storage = Me.SchedulerStorage1
        Me.SchedulerControl1.TabIndex = 32
        Me.SchedulerControl1.Text = "SchedulerControl1"
        Me.SchedulerControl1.Views.DayView.AllDayAreaScrollBarVisible = True
        Me.SchedulerControl1.Views.DayView.TimeRulers.Add(TimeRuler1)
        CType(Me.SchedulerControl1.Views.WorkWeekView, DevExpress.XtraScheduler.DayView).TimeRulers.Add(TimeRuler2)
        '
        'TimerREFRESH
        '
        Me.TimerREFRESH.Enabled = True
        Me.TimerREFRESH.Interval = 1000
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 574)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        appearance4.ForeColor = System.Drawing.Color.White
        appearance4.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), appearance4, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(840, 40)
        Me.BOTONERA.TabIndex = 89
        '
        'Turnos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(840, 614)
        Me.Controls.Add(Me.SchedulerControl1)
        Me.Controls.Add(Me.DateNavigator1)
        Me.Controls.Add(Me.PANEL_SUPERIOR)
        Me.Controls.Add(Me.BOTONERA)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Turnos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Turnos"
        Me.PANEL_SUPERIOR.ResumeLayout(False)
        Me.PANEL_SUPERIOR.PerformLayout()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PANEL_SUPERIOR As System.Windows.Forms.Panel
    Friend WithEvents SchedulerStorage1 As DevExpress.XtraScheduler.SchedulerStorage
    Friend WithEvents DateNavigator1 As DevExpress.XtraScheduler.DateNavigator
    Friend WithEvents SchedulerControl1 As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNroSemana As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNroPaños As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMaxPaños As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Refrescar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TimerREFRESH As System.Windows.Forms.Timer
    Friend WithEvents ULT_ACTUALIZACION As System.Windows.Forms.Label
    Friend WithEvents LabelLIMITE As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
