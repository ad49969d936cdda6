<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TablasSimples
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
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lblTabla = New DevExpress.XtraEditors.LabelControl()
        Me.lblAyuda = New DevExpress.XtraEditors.LabelControl()
        Me.GridControlTABLA = New DevExpress.XtraGrid.GridControl()
        Me.GridViewTABLA = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEditTEXTO = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.GridControlTABLA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTABLA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.lblAyuda)
        Me.PanelControl1.Controls.Add(Me.lblTabla)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(640, 40)
        Me.PanelControl1.TabIndex = 0
        '
        'lblTabla
        '
        Me.lblTabla.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTabla.Location = New System.Drawing.Point(12, 12)
        Me.lblTabla.Name = "lblTabla"
        Me.lblTabla.Size = New System.Drawing.Size(12, 16)
        Me.lblTabla.TabIndex = 0
        Me.lblTabla.Text = "..."
        '
        'lblAyuda
        '
        Me.lblAyuda.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.lblAyuda.Location = New System.Drawing.Point(260, 14)
        Me.lblAyuda.Name = "lblAyuda"
        Me.lblAyuda.Size = New System.Drawing.Size(360, 13)
        Me.lblAyuda.TabIndex = 1
        Me.lblAyuda.Text = "Ingrese los nuevos registros en la última fila. (Supr) Eliminar registro"
        '
        'GridControlTABLA
        '
        Me.GridControlTABLA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlTABLA.Location = New System.Drawing.Point(0, 40)
        Me.GridControlTABLA.MainView = Me.GridViewTABLA
        Me.GridControlTABLA.Name = "GridControlTABLA"
        Me.GridControlTABLA.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditTEXTO})
        Me.GridControlTABLA.Size = New System.Drawing.Size(640, 400)
        Me.GridControlTABLA.TabIndex = 1
        Me.GridControlTABLA.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewTABLA})
        '
        'GridViewTABLA
        '
        Me.GridViewTABLA.Appearance.EvenRow.BackColor = System.Drawing.Color.LightCyan
        Me.GridViewTABLA.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTABLA.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewTABLA.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewTABLA.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewTABLA.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTABLA.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewTABLA.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewTABLA.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2})
        Me.GridViewTABLA.GridControl = Me.GridControlTABLA
        Me.GridViewTABLA.Name = "GridViewTABLA"
        Me.GridViewTABLA.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewTABLA.OptionsCustomization.AllowGroup = False
        Me.GridViewTABLA.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewTABLA.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewTABLA.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewTABLA.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn2.AppearanceCell.Options.UseFont = True
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemTextEditTEXTO
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 400
        '
        'RepositoryItemTextEditTEXTO
        '
        Me.RepositoryItemTextEditTEXTO.AutoHeight = False
        Me.RepositoryItemTextEditTEXTO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemTextEditTEXTO.Name = "RepositoryItemTextEditTEXTO"
        '
        'TablasSimples
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 440)
        Me.ControlBox = False
        Me.Controls.Add(Me.GridControlTABLA)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "TablasSimples"
        Me.ShowInTaskbar = False
        Me.Text = "Tablas Simples"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.GridControlTABLA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTABLA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditTEXTO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblTabla As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAyuda As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControlTABLA As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewTABLA As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditTEXTO As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
End Class
