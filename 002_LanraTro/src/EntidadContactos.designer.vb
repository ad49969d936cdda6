<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EntidadContactos
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EntidadContactos))
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.GridControlITEMS = New DevExpress.XtraGrid.GridControl
        Me.GridViewITEMS = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditcontacto = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditEMAIL = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemComboBoxTIPO = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditcontacto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditEMAIL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBoxTIPO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControlITEMS
        '
        Me.GridControlITEMS.Dock = System.Windows.Forms.DockStyle.Fill
        GridLevelNode1.RelationName = "Level1"
        Me.GridControlITEMS.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.GridControlITEMS.Location = New System.Drawing.Point(0, 0)
        Me.GridControlITEMS.MainView = Me.GridViewITEMS
        Me.GridControlITEMS.Name = "GridControlITEMS"
        Me.GridControlITEMS.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEditEMAIL, Me.RepositoryItemComboBoxTIPO, Me.RepositoryItemTextEditcontacto})
        Me.GridControlITEMS.Size = New System.Drawing.Size(578, 339)
        Me.GridControlITEMS.TabIndex = 7
        Me.GridControlITEMS.UseDisabledStatePainter = False
        Me.GridControlITEMS.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewITEMS})
        '
        'GridViewITEMS
        '
        Me.GridViewITEMS.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn10, Me.GridColumn2, Me.GridColumn11})
        Me.GridViewITEMS.GridControl = Me.GridControlITEMS
        Me.GridViewITEMS.GroupFormat = " [#image]{1} :  {2}"
        Me.GridViewITEMS.Name = "GridViewITEMS"
        Me.GridViewITEMS.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewITEMS.OptionsCustomization.AllowFilter = False
        Me.GridViewITEMS.OptionsCustomization.AllowGroup = False
        Me.GridViewITEMS.OptionsCustomization.AllowSort = False
        Me.GridViewITEMS.OptionsFind.AllowFindPanel = False
        Me.GridViewITEMS.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewITEMS.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewITEMS.OptionsView.ColumnAutoWidth = False
        Me.GridViewITEMS.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewITEMS.OptionsView.ShowFooter = True
        Me.GridViewITEMS.OptionsView.ShowGroupPanel = False
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Id"
        Me.GridColumn10.FieldName = "ID"
        Me.GridColumn10.Name = "GridColumn10"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Contacto"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemTextEditcontacto
        Me.GridColumn2.FieldName = "CONTACTO"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 241
        '
        'RepositoryItemTextEditcontacto
        '
        Me.RepositoryItemTextEditcontacto.AutoHeight = False
        Me.RepositoryItemTextEditcontacto.MaxLength = 50
        Me.RepositoryItemTextEditcontacto.Name = "RepositoryItemTextEditcontacto"
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Email"
        Me.GridColumn11.ColumnEdit = Me.RepositoryItemTextEditEMAIL
        Me.GridColumn11.FieldName = "EMAIL"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 1
        Me.GridColumn11.Width = 283
        '
        'RepositoryItemTextEditEMAIL
        '
        Me.RepositoryItemTextEditEMAIL.AutoHeight = False
        Me.RepositoryItemTextEditEMAIL.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.RepositoryItemTextEditEMAIL.Mask.EditMask = "[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}"
        Me.RepositoryItemTextEditEMAIL.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.RepositoryItemTextEditEMAIL.MaxLength = 50
        Me.RepositoryItemTextEditEMAIL.Name = "RepositoryItemTextEditEMAIL"
        '
        'RepositoryItemComboBoxTIPO
        '
        Me.RepositoryItemComboBoxTIPO.AutoHeight = False
        Me.RepositoryItemComboBoxTIPO.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.RepositoryItemComboBoxTIPO.Items.AddRange(New Object() {"Automóvil", "C.Telefónica", "Comercial", "Del asesor", "Del contador", "Fax Particular", "Fax Trabajo", "Localizador", "Móvil", "Otros", "P. de Internet", "Padres", "Particular", "Particular 2", "Télex", "Trabajo", "Trabajo 2", "Urgencia", "Vecino"})
        Me.RepositoryItemComboBoxTIPO.Name = "RepositoryItemComboBoxTIPO"
        Me.RepositoryItemComboBoxTIPO.Sorted = True
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 339)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject2.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(578, 40)
        Me.BOTONERA.TabIndex = 86
        '
        'EntidadContactos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(578, 379)
        Me.Controls.Add(Me.GridControlITEMS)
        Me.Controls.Add(Me.BOTONERA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(584, 407)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(584, 407)
        Me.Name = "EntidadContactos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Entidad Contactos"
        CType(Me.GridControlITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewITEMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditcontacto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditEMAIL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBoxTIPO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridControlITEMS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewITEMS As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBoxTIPO As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEditEMAIL As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents RepositoryItemTextEditcontacto As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
End Class
