<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmpresasCAI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EmpresasCAI))
        Me.GridControlCAI = New DevExpress.XtraGrid.GridControl
        Me.GridViewCAI = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditCAI = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBoxCOMPROBANTE = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBoxLETRA = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEditVENCIMIENTO = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        CType(Me.GridControlCAI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCAI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditCAI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBoxCOMPROBANTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBoxLETRA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEditVENCIMIENTO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEditVENCIMIENTO.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControlCAI
        '
        Me.GridControlCAI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlCAI.Location = New System.Drawing.Point(0, 0)
        Me.GridControlCAI.MainView = Me.GridViewCAI
        Me.GridControlCAI.Name = "GridControlCAI"
        Me.GridControlCAI.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditCAI, Me.RepositoryItemDateEditVENCIMIENTO, Me.RepositoryItemComboBoxCOMPROBANTE, Me.RepositoryItemComboBoxLETRA})
        Me.GridControlCAI.Size = New System.Drawing.Size(568, 225)
        Me.GridControlCAI.TabIndex = 11
        Me.GridControlCAI.UseDisabledStatePainter = False
        Me.GridControlCAI.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCAI})
        '
        'GridViewCAI
        '
        Me.GridViewCAI.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn10, Me.GridColumn11, Me.GridColumn13, Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5})
        Me.GridViewCAI.GridControl = Me.GridControlCAI
        Me.GridViewCAI.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewCAI.Name = "GridViewCAI"
        Me.GridViewCAI.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCAI.OptionsCustomization.AllowFilter = False
        Me.GridViewCAI.OptionsCustomization.AllowGroup = False
        Me.GridViewCAI.OptionsCustomization.AllowSort = False
        Me.GridViewCAI.OptionsFind.AllowFindPanel = False
        Me.GridViewCAI.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewCAI.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewCAI.OptionsView.ColumnAutoWidth = False
        Me.GridViewCAI.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewCAI.OptionsView.ShowFooter = True
        Me.GridViewCAI.OptionsView.ShowGroupPanel = False
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "IdPC"
        Me.GridColumn10.FieldName = "ID_PC"
        Me.GridColumn10.Name = "GridColumn10"
        '
        'GridColumn11
        '
        Me.GridColumn11.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn11.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn11.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn11.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn11.Caption = "Número"
        Me.GridColumn11.ColumnEdit = Me.RepositoryItemTextEditCAI
        Me.GridColumn11.FieldName = "CAI"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowMove = False
        Me.GridColumn11.OptionsColumn.AllowShowHide = False
        Me.GridColumn11.OptionsColumn.AllowSize = False
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 0
        Me.GridColumn11.Width = 120
        '
        'RepositoryItemTextEditCAI
        '
        Me.RepositoryItemTextEditCAI.AutoHeight = False
        Me.RepositoryItemTextEditCAI.MaxLength = 14
        Me.RepositoryItemTextEditCAI.Name = "RepositoryItemTextEditCAI"
        '
        'GridColumn13
        '
        Me.GridColumn13.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn13.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn13.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn13.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn13.Caption = "Tipo"
        Me.GridColumn13.ColumnEdit = Me.RepositoryItemComboBoxCOMPROBANTE
        Me.GridColumn13.FieldName = "TIPO"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.AllowMove = False
        Me.GridColumn13.OptionsColumn.AllowShowHide = False
        Me.GridColumn13.OptionsColumn.AllowSize = False
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 1
        Me.GridColumn13.Width = 50
        '
        'RepositoryItemComboBoxCOMPROBANTE
        '
        Me.RepositoryItemComboBoxCOMPROBANTE.AutoHeight = False
        Me.RepositoryItemComboBoxCOMPROBANTE.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBoxCOMPROBANTE.Items.AddRange(New Object() {"FC", "NC", "ND", "RM"})
        Me.RepositoryItemComboBoxCOMPROBANTE.Name = "RepositoryItemComboBoxCOMPROBANTE"
        Me.RepositoryItemComboBoxCOMPROBANTE.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "Letra"
        Me.GridColumn1.ColumnEdit = Me.RepositoryItemComboBoxLETRA
        Me.GridColumn1.FieldName = "LETRA"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowMove = False
        Me.GridColumn1.OptionsColumn.AllowShowHide = False
        Me.GridColumn1.OptionsColumn.AllowSize = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 2
        Me.GridColumn1.Width = 50
        '
        'RepositoryItemComboBoxLETRA
        '
        Me.RepositoryItemComboBoxLETRA.AutoHeight = False
        Me.RepositoryItemComboBoxLETRA.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBoxLETRA.Items.AddRange(New Object() {"A", "B", "C", "E", "M", "R"})
        Me.RepositoryItemComboBoxLETRA.Name = "RepositoryItemComboBoxLETRA"
        Me.RepositoryItemComboBoxLETRA.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.Caption = "Talonario"
        Me.GridColumn2.FieldName = "TALONARIO"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowMove = False
        Me.GridColumn2.OptionsColumn.AllowShowHide = False
        Me.GridColumn2.OptionsColumn.AllowSize = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 3
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "N° Desde"
        Me.GridColumn3.FieldName = "DESDE"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowMove = False
        Me.GridColumn3.OptionsColumn.AllowShowHide = False
        Me.GridColumn3.OptionsColumn.AllowSize = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 4
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "N° Hasta"
        Me.GridColumn4.FieldName = "HASTA"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowMove = False
        Me.GridColumn4.OptionsColumn.AllowShowHide = False
        Me.GridColumn4.OptionsColumn.AllowSize = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 5
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.Caption = "Vencimiento"
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemDateEditVENCIMIENTO
        Me.GridColumn5.FieldName = "VENCIMIENTO"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowMove = False
        Me.GridColumn5.OptionsColumn.AllowShowHide = False
        Me.GridColumn5.OptionsColumn.AllowSize = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 6
        Me.GridColumn5.Width = 80
        '
        'RepositoryItemDateEditVENCIMIENTO
        '
        Me.RepositoryItemDateEditVENCIMIENTO.AutoHeight = False
        Me.RepositoryItemDateEditVENCIMIENTO.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEditVENCIMIENTO.Name = "RepositoryItemDateEditVENCIMIENTO"
        '
        'RepositoryItemDateEditVENCIMIENTO.VistaTimeProperties
        '
        Me.RepositoryItemDateEditVENCIMIENTO.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'EmpresasCAI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(568, 225)
        Me.Controls.Add(Me.GridControlCAI)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(574, 253)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(574, 253)
        Me.Name = "EmpresasCAI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Empresa-CAI"
        CType(Me.GridControlCAI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCAI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditCAI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBoxCOMPROBANTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBoxLETRA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEditVENCIMIENTO.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEditVENCIMIENTO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridControlCAI As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewCAI As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditCAI As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBoxCOMPROBANTE As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBoxLETRA As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemDateEditVENCIMIENTO As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
End Class
