<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReciboCheque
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReciboCheque))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.GridLookUpEditBANCOS = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtImporte = New DevExpress.XtraEditors.SpinEdit
        Me.txtFechaVencimiento = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaEmision = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtImporteLetras = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.CheckEditDIFERIDO = New DevExpress.XtraEditors.CheckEdit
        Me.txtNroCheque = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtCUIT = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.txtLibrador = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtLibrado = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.txtEndoso = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.txtNroCta = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtEndoso2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.txtObservaciones = New DevExpress.XtraEditors.MemoEdit
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.GridLookUpEditBANCOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtImporte.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaVencimiento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaEmision.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaEmision.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditDIFERIDO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroCheque.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCUIT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLibrador.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLibrado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndoso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroCta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndoso2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridLookUpEditBANCOS
        '
        Me.GridLookUpEditBANCOS.EditValue = "[Seleccione un Item]"
        Me.GridLookUpEditBANCOS.EnterMoveNextControl = True
        Me.GridLookUpEditBANCOS.Location = New System.Drawing.Point(89, 35)
        Me.GridLookUpEditBANCOS.Name = "GridLookUpEditBANCOS"
        Me.GridLookUpEditBANCOS.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.GridLookUpEditBANCOS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridLookUpEditBANCOS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEditBANCOS.Properties.Appearance.Options.UseBackColor = True
        Me.GridLookUpEditBANCOS.Properties.Appearance.Options.UseFont = True
        Me.GridLookUpEditBANCOS.Properties.Appearance.Options.UseForeColor = True
        Me.GridLookUpEditBANCOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(CType(4, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GridLookUpEditBANCOS.Properties.ImmediatePopup = True
        Me.GridLookUpEditBANCOS.Properties.PopupFormSize = New System.Drawing.Size(480, 150)
        Me.GridLookUpEditBANCOS.Properties.View = Me.GridView1
        Me.GridLookUpEditBANCOS.Size = New System.Drawing.Size(315, 20)
        Me.GridLookUpEditBANCOS.TabIndex = 0
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsFilter.AllowFilterEditor = False
        Me.GridView1.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView1.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Location = New System.Drawing.Point(10, 38)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl8.TabIndex = 77
        Me.LabelControl8.Text = "Banco"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(442, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl1.TabIndex = 78
        Me.LabelControl1.Text = "CHEQUE"
        '
        'txtImporte
        '
        Me.txtImporte.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtImporte.Location = New System.Drawing.Point(509, 35)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtImporte.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtImporte.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtImporte.Properties.Appearance.Options.UseBackColor = True
        Me.txtImporte.Properties.Appearance.Options.UseFont = True
        Me.txtImporte.Properties.Appearance.Options.UseForeColor = True
        Me.txtImporte.Properties.DisplayFormat.FormatString = "n2"
        Me.txtImporte.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtImporte.Properties.Mask.EditMask = "n2"
        Me.txtImporte.Properties.MaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtImporte.Size = New System.Drawing.Size(94, 20)
        Me.txtImporte.TabIndex = 79
        '
        'txtFechaVencimiento
        '
        Me.txtFechaVencimiento.EditValue = Nothing
        Me.txtFechaVencimiento.EnterMoveNextControl = True
        Me.txtFechaVencimiento.Location = New System.Drawing.Point(310, 61)
        Me.txtFechaVencimiento.Name = "txtFechaVencimiento"
        Me.txtFechaVencimiento.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFechaVencimiento.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaVencimiento.Properties.Appearance.Options.UseFont = True
        Me.txtFechaVencimiento.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaVencimiento.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaVencimiento.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaVencimiento.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaVencimiento.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaVencimiento.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaVencimiento.TabIndex = 3
        Me.txtFechaVencimiento.Visible = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(234, 64)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl3.TabIndex = 88
        Me.LabelControl3.Text = "Vencimiento"
        Me.LabelControl3.Visible = False
        '
        'txtFechaEmision
        '
        Me.txtFechaEmision.EditValue = Nothing
        Me.txtFechaEmision.EnterMoveNextControl = True
        Me.txtFechaEmision.Location = New System.Drawing.Point(89, 61)
        Me.txtFechaEmision.Name = "txtFechaEmision"
        Me.txtFechaEmision.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFechaEmision.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaEmision.Properties.Appearance.Options.UseFont = True
        Me.txtFechaEmision.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaEmision.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaEmision.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaEmision.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaEmision.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFechaEmision.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaEmision.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(10, 64)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl2.TabIndex = 87
        Me.LabelControl2.Text = "Emisión"
        '
        'txtImporteLetras
        '
        Me.txtImporteLetras.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporteLetras.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.txtImporteLetras.Location = New System.Drawing.Point(89, 99)
        Me.txtImporteLetras.Name = "txtImporteLetras"
        Me.txtImporteLetras.Size = New System.Drawing.Size(492, 13)
        Me.txtImporteLetras.TabIndex = 92
        Me.txtImporteLetras.Text = "--------------------------------------------------" & _
            "--------------------------------------------------"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Location = New System.Drawing.Point(38, 99)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl5.TabIndex = 91
        Me.LabelControl5.Text = "Son $"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Location = New System.Drawing.Point(442, 38)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl6.TabIndex = 93
        Me.LabelControl6.Text = "Importe $"
        '
        'CheckEditDIFERIDO
        '
        Me.CheckEditDIFERIDO.Location = New System.Drawing.Point(522, 362)
        Me.CheckEditDIFERIDO.Name = "CheckEditDIFERIDO"
        Me.CheckEditDIFERIDO.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckEditDIFERIDO.Properties.Appearance.Options.UseFont = True
        Me.CheckEditDIFERIDO.Properties.Caption = "Diferido"
        Me.CheckEditDIFERIDO.Size = New System.Drawing.Size(81, 19)
        Me.CheckEditDIFERIDO.TabIndex = 10
        '
        'txtNroCheque
        '
        Me.txtNroCheque.Location = New System.Drawing.Point(89, 140)
        Me.txtNroCheque.Name = "txtNroCheque"
        Me.txtNroCheque.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNroCheque.Properties.Appearance.Options.UseFont = True
        Me.txtNroCheque.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNroCheque.Properties.MaxLength = 40
        Me.txtNroCheque.Size = New System.Drawing.Size(315, 20)
        Me.txtNroCheque.TabIndex = 4
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Location = New System.Drawing.Point(10, 143)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl7.TabIndex = 96
        Me.LabelControl7.Text = "Número"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl10.Location = New System.Drawing.Point(409, 195)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl10.TabIndex = 98
        Me.LabelControl10.Text = "CUIT"
        '
        'txtCUIT
        '
        Me.txtCUIT.EnterMoveNextControl = True
        Me.txtCUIT.Location = New System.Drawing.Point(442, 192)
        Me.txtCUIT.Name = "txtCUIT"
        Me.txtCUIT.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCUIT.Properties.Appearance.Options.UseForeColor = True
        Me.txtCUIT.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCUIT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCUIT.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCUIT.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Gray
        Me.txtCUIT.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCUIT.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCUIT.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCUIT.Properties.Mask.EditMask = "[0-9][0-9]-[0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9]-[0-9]"
        Me.txtCUIT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtCUIT.Size = New System.Drawing.Size(161, 20)
        Me.txtCUIT.TabIndex = 7
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Location = New System.Drawing.Point(10, 195)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl9.TabIndex = 96
        Me.LabelControl9.Text = "Librador"
        '
        'txtLibrador
        '
        Me.txtLibrador.Location = New System.Drawing.Point(88, 192)
        Me.txtLibrador.Name = "txtLibrador"
        Me.txtLibrador.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtLibrador.Properties.Appearance.Options.UseFont = True
        Me.txtLibrador.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLibrador.Properties.MaxLength = 40
        Me.txtLibrador.Size = New System.Drawing.Size(315, 20)
        Me.txtLibrador.TabIndex = 6
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Location = New System.Drawing.Point(10, 221)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl11.TabIndex = 96
        Me.LabelControl11.Text = "Librado"
        '
        'txtLibrado
        '
        Me.txtLibrado.Location = New System.Drawing.Point(88, 218)
        Me.txtLibrado.Name = "txtLibrado"
        Me.txtLibrado.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtLibrado.Properties.Appearance.Options.UseFont = True
        Me.txtLibrado.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLibrado.Properties.MaxLength = 40
        Me.txtLibrado.Size = New System.Drawing.Size(315, 20)
        Me.txtLibrado.TabIndex = 8
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Location = New System.Drawing.Point(10, 247)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl12.TabIndex = 96
        Me.LabelControl12.Text = "Endoso"
        '
        'txtEndoso
        '
        Me.txtEndoso.Location = New System.Drawing.Point(88, 244)
        Me.txtEndoso.Name = "txtEndoso"
        Me.txtEndoso.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtEndoso.Properties.Appearance.Options.UseFont = True
        Me.txtEndoso.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEndoso.Properties.MaxLength = 40
        Me.txtEndoso.Size = New System.Drawing.Size(315, 20)
        Me.txtEndoso.TabIndex = 9
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Location = New System.Drawing.Point(10, 169)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl13.TabIndex = 96
        Me.LabelControl13.Text = "Nro.Cuenta"
        '
        'txtNroCta
        '
        Me.txtNroCta.Location = New System.Drawing.Point(89, 166)
        Me.txtNroCta.Name = "txtNroCta"
        Me.txtNroCta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNroCta.Properties.Appearance.Options.UseFont = True
        Me.txtNroCta.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNroCta.Properties.MaxLength = 40
        Me.txtNroCta.Size = New System.Drawing.Size(315, 20)
        Me.txtNroCta.TabIndex = 5
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(10, 273)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl4.TabIndex = 96
        Me.LabelControl4.Text = "Endoso 2"
        '
        'txtEndoso2
        '
        Me.txtEndoso2.Location = New System.Drawing.Point(88, 270)
        Me.txtEndoso2.Name = "txtEndoso2"
        Me.txtEndoso2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtEndoso2.Properties.Appearance.Options.UseFont = True
        Me.txtEndoso2.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEndoso2.Properties.MaxLength = 40
        Me.txtEndoso2.Size = New System.Drawing.Size(315, 20)
        Me.txtEndoso2.TabIndex = 10
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Location = New System.Drawing.Point(408, 247)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl14.TabIndex = 96
        Me.LabelControl14.Text = "(1er Endoso)"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Location = New System.Drawing.Point(408, 273)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl15.TabIndex = 96
        Me.LabelControl15.Text = "(Ult. Endoso)"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Location = New System.Drawing.Point(10, 303)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl16.TabIndex = 96
        Me.LabelControl16.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtObservaciones.Location = New System.Drawing.Point(10, 321)
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(393, 60)
        Me.txtObservaciones.TabIndex = 11
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 385)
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
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F11) Ingresar y Cerrar", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(609, 40)
        Me.BOTONERA.TabIndex = 99
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.LemonChiffon
        Me.Appearance.Options.UseBackColor = True
        '
        'ReciboCheque
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(609, 425)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.txtObservaciones)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.txtCUIT)
        Me.Controls.Add(Me.txtEndoso2)
        Me.Controls.Add(Me.txtEndoso)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtLibrado)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.txtLibrador)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.txtNroCta)
        Me.Controls.Add(Me.txtNroCheque)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.CheckEditDIFERIDO)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.txtImporteLetras)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.txtFechaVencimiento)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtFechaEmision)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtImporte)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.GridLookUpEditBANCOS)
        Me.Controls.Add(Me.LabelControl8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(615, 453)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(615, 453)
        Me.Name = "ReciboCheque"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recibo - Ingreso de Cheque"
        CType(Me.GridLookUpEditBANCOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImporte.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaVencimiento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaEmision.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaEmision.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditDIFERIDO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroCheque.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCUIT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLibrador.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLibrado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndoso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroCta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndoso2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridLookUpEditBANCOS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtImporte As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtFechaVencimiento As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaEmision As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtImporteLetras As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEditDIFERIDO As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtNroCheque As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCUIT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLibrador As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLibrado As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEndoso As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroCta As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEndoso2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtObservaciones As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
