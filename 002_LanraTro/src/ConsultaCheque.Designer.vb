<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConsultaCheque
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConsultaCheque))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.txtFechaAcreditacion = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaDeposito = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.txtBancoPropio = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtCUIT = New DevExpress.XtraEditors.TextEdit
        Me.txtEndoso = New DevExpress.XtraEditors.TextEdit
        Me.txtLibrado = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.txtLibrador = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtNroCheque = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.CheckEditDIFERIDO = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtImporteLetras = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaVencimiento = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaEmision = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtImporte = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtNroCuenta = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.txtNroRecibo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.txtEntregadoA = New DevExpress.XtraEditors.TextEdit
        Me.txtFechaOP = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.txtNroOP = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.txtMotivoRechazo = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.txtFechaRechazo = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtEndoso2 = New DevExpress.XtraEditors.TextEdit
        Me.txtBanco = New DevExpress.XtraEditors.TextEdit
        Me.BOTONERA = New DevExpress.XtraEditors.ButtonEdit
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.txtFechaAcreditacion.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaAcreditacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaDeposito.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaDeposito.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBancoPropio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCUIT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndoso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLibrado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLibrador.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroCheque.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEditDIFERIDO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaVencimiento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaEmision.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaEmision.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtImporte.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroCuenta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroRecibo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtEntregadoA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaOP.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaOP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNroOP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtMotivoRechazo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaRechazo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFechaRechazo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndoso2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBanco.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl4
        '
        Me.GroupControl4.Appearance.BackColor = System.Drawing.Color.LemonChiffon
        Me.GroupControl4.Appearance.Options.UseBackColor = True
        Me.GroupControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControl4.Controls.Add(Me.txtFechaAcreditacion)
        Me.GroupControl4.Controls.Add(Me.LabelControl16)
        Me.GroupControl4.Controls.Add(Me.txtFechaDeposito)
        Me.GroupControl4.Controls.Add(Me.LabelControl17)
        Me.GroupControl4.Controls.Add(Me.LabelControl15)
        Me.GroupControl4.Controls.Add(Me.txtBancoPropio)
        Me.GroupControl4.Enabled = False
        Me.GroupControl4.Location = New System.Drawing.Point(21, 294)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(516, 88)
        Me.GroupControl4.TabIndex = 0
        Me.GroupControl4.Text = "Información Depósito"
        Me.GroupControl4.UseDisabledStatePainter = False
        '
        'txtFechaAcreditacion
        '
        Me.txtFechaAcreditacion.EditValue = Nothing
        Me.txtFechaAcreditacion.EnterMoveNextControl = True
        Me.txtFechaAcreditacion.Location = New System.Drawing.Point(417, 52)
        Me.txtFechaAcreditacion.Name = "txtFechaAcreditacion"
        Me.txtFechaAcreditacion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFechaAcreditacion.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaAcreditacion.Properties.Appearance.Options.UseFont = True
        Me.txtFechaAcreditacion.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaAcreditacion.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaAcreditacion.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaAcreditacion.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtFechaAcreditacion.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtFechaAcreditacion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaAcreditacion.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtFechaAcreditacion.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaAcreditacion.TabIndex = 126
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Location = New System.Drawing.Point(319, 55)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl16.TabIndex = 128
        Me.LabelControl16.Text = "Fecha Acreditación"
        '
        'txtFechaDeposito
        '
        Me.txtFechaDeposito.EditValue = Nothing
        Me.txtFechaDeposito.EnterMoveNextControl = True
        Me.txtFechaDeposito.Location = New System.Drawing.Point(85, 51)
        Me.txtFechaDeposito.Name = "txtFechaDeposito"
        Me.txtFechaDeposito.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFechaDeposito.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaDeposito.Properties.Appearance.Options.UseFont = True
        Me.txtFechaDeposito.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaDeposito.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaDeposito.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaDeposito.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtFechaDeposito.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtFechaDeposito.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaDeposito.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtFechaDeposito.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaDeposito.TabIndex = 125
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl17.TabIndex = 127
        Me.LabelControl17.Text = "Fecha Depósito"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Location = New System.Drawing.Point(5, 28)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl15.TabIndex = 119
        Me.LabelControl15.Text = "Banco Propio"
        '
        'txtBancoPropio
        '
        Me.txtBancoPropio.Enabled = False
        Me.txtBancoPropio.Location = New System.Drawing.Point(85, 25)
        Me.txtBancoPropio.Name = "txtBancoPropio"
        Me.txtBancoPropio.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtBancoPropio.Properties.Appearance.Options.UseFont = True
        Me.txtBancoPropio.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtBancoPropio.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtBancoPropio.Size = New System.Drawing.Size(426, 20)
        Me.txtBancoPropio.TabIndex = 114
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Location = New System.Drawing.Point(422, 193)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl10.TabIndex = 121
        Me.LabelControl10.Text = "CUIT"
        '
        'txtCUIT
        '
        Me.txtCUIT.Enabled = False
        Me.txtCUIT.EnterMoveNextControl = True
        Me.txtCUIT.Location = New System.Drawing.Point(455, 190)
        Me.txtCUIT.Name = "txtCUIT"
        Me.txtCUIT.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCUIT.Properties.Appearance.Options.UseForeColor = True
        Me.txtCUIT.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCUIT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCUIT.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCUIT.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtCUIT.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtCUIT.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtCUIT.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCUIT.Properties.Mask.EditMask = "[0-9][0-9]-[0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9]-[0-9]"
        Me.txtCUIT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtCUIT.Size = New System.Drawing.Size(161, 20)
        Me.txtCUIT.TabIndex = 120
        '
        'txtEndoso
        '
        Me.txtEndoso.Enabled = False
        Me.txtEndoso.Location = New System.Drawing.Point(101, 242)
        Me.txtEndoso.Name = "txtEndoso"
        Me.txtEndoso.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtEndoso.Properties.Appearance.Options.UseFont = True
        Me.txtEndoso.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtEndoso.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtEndoso.Size = New System.Drawing.Size(315, 20)
        Me.txtEndoso.TabIndex = 114
        '
        'txtLibrado
        '
        Me.txtLibrado.Enabled = False
        Me.txtLibrado.Location = New System.Drawing.Point(101, 216)
        Me.txtLibrado.Name = "txtLibrado"
        Me.txtLibrado.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtLibrado.Properties.Appearance.Options.UseFont = True
        Me.txtLibrado.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtLibrado.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtLibrado.Size = New System.Drawing.Size(315, 20)
        Me.txtLibrado.TabIndex = 113
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Location = New System.Drawing.Point(26, 245)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl12.TabIndex = 119
        Me.LabelControl12.Text = "Endoso"
        '
        'txtLibrador
        '
        Me.txtLibrador.Enabled = False
        Me.txtLibrador.Location = New System.Drawing.Point(101, 190)
        Me.txtLibrador.Name = "txtLibrador"
        Me.txtLibrador.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtLibrador.Properties.Appearance.Options.UseFont = True
        Me.txtLibrador.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtLibrador.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtLibrador.Size = New System.Drawing.Size(315, 20)
        Me.txtLibrador.TabIndex = 112
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Location = New System.Drawing.Point(26, 219)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl11.TabIndex = 118
        Me.LabelControl11.Text = "Librado"
        '
        'txtNroCheque
        '
        Me.txtNroCheque.Enabled = False
        Me.txtNroCheque.Location = New System.Drawing.Point(101, 36)
        Me.txtNroCheque.Name = "txtNroCheque"
        Me.txtNroCheque.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNroCheque.Properties.Appearance.Options.UseFont = True
        Me.txtNroCheque.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtNroCheque.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtNroCheque.Size = New System.Drawing.Size(315, 20)
        Me.txtNroCheque.TabIndex = 115
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Location = New System.Drawing.Point(26, 193)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl9.TabIndex = 116
        Me.LabelControl9.Text = "Librador"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Location = New System.Drawing.Point(26, 39)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl7.TabIndex = 117
        Me.LabelControl7.Text = "Nro.Cheque"
        '
        'CheckEditDIFERIDO
        '
        Me.CheckEditDIFERIDO.Enabled = False
        Me.CheckEditDIFERIDO.Location = New System.Drawing.Point(422, 37)
        Me.CheckEditDIFERIDO.Name = "CheckEditDIFERIDO"
        Me.CheckEditDIFERIDO.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEditDIFERIDO.Properties.Appearance.Options.UseFont = True
        Me.CheckEditDIFERIDO.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.CheckEditDIFERIDO.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.CheckEditDIFERIDO.Properties.Caption = "Diferido"
        Me.CheckEditDIFERIDO.Size = New System.Drawing.Size(81, 19)
        Me.CheckEditDIFERIDO.TabIndex = 111
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Location = New System.Drawing.Point(26, 147)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl6.TabIndex = 110
        Me.LabelControl6.Text = "Importe $"
        '
        'txtImporteLetras
        '
        Me.txtImporteLetras.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporteLetras.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.txtImporteLetras.Location = New System.Drawing.Point(101, 170)
        Me.txtImporteLetras.Name = "txtImporteLetras"
        Me.txtImporteLetras.Size = New System.Drawing.Size(515, 13)
        Me.txtImporteLetras.TabIndex = 109
        Me.txtImporteLetras.Text = "----------------------------------------------------------------------------------------------------"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Location = New System.Drawing.Point(26, 170)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl5.TabIndex = 108
        Me.LabelControl5.Text = "Son $"
        '
        'txtFechaVencimiento
        '
        Me.txtFechaVencimiento.EditValue = Nothing
        Me.txtFechaVencimiento.Enabled = False
        Me.txtFechaVencimiento.EnterMoveNextControl = True
        Me.txtFechaVencimiento.Location = New System.Drawing.Point(322, 118)
        Me.txtFechaVencimiento.Name = "txtFechaVencimiento"
        Me.txtFechaVencimiento.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFechaVencimiento.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaVencimiento.Properties.Appearance.Options.UseFont = True
        Me.txtFechaVencimiento.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaVencimiento.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaVencimiento.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaVencimiento.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtFechaVencimiento.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtFechaVencimiento.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaVencimiento.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtFechaVencimiento.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaVencimiento.TabIndex = 103
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(246, 121)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl3.TabIndex = 105
        Me.LabelControl3.Text = "Vencimiento"
        '
        'txtFechaEmision
        '
        Me.txtFechaEmision.EditValue = Nothing
        Me.txtFechaEmision.Enabled = False
        Me.txtFechaEmision.EnterMoveNextControl = True
        Me.txtFechaEmision.Location = New System.Drawing.Point(101, 118)
        Me.txtFechaEmision.Name = "txtFechaEmision"
        Me.txtFechaEmision.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFechaEmision.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaEmision.Properties.Appearance.Options.UseFont = True
        Me.txtFechaEmision.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaEmision.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaEmision.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaEmision.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtFechaEmision.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtFechaEmision.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaEmision.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtFechaEmision.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaEmision.TabIndex = 102
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(26, 121)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl2.TabIndex = 104
        Me.LabelControl2.Text = "Emisión"
        '
        'txtImporte
        '
        Me.txtImporte.EditValue = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtImporte.Enabled = False
        Me.txtImporte.Location = New System.Drawing.Point(101, 144)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtImporte.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtImporte.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtImporte.Properties.Appearance.Options.UseBackColor = True
        Me.txtImporte.Properties.Appearance.Options.UseFont = True
        Me.txtImporte.Properties.Appearance.Options.UseForeColor = True
        Me.txtImporte.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtImporte.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtImporte.Properties.DisplayFormat.FormatString = "n2"
        Me.txtImporte.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtImporte.Properties.Mask.EditMask = "n2"
        Me.txtImporte.Properties.MaxValue = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtImporte.Size = New System.Drawing.Size(94, 20)
        Me.txtImporte.TabIndex = 101
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Location = New System.Drawing.Point(26, 69)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl8.TabIndex = 100
        Me.LabelControl8.Text = "Banco"
        '
        'txtNroCuenta
        '
        Me.txtNroCuenta.Enabled = False
        Me.txtNroCuenta.Location = New System.Drawing.Point(101, 92)
        Me.txtNroCuenta.Name = "txtNroCuenta"
        Me.txtNroCuenta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNroCuenta.Properties.Appearance.Options.UseFont = True
        Me.txtNroCuenta.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtNroCuenta.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtNroCuenta.Size = New System.Drawing.Size(315, 20)
        Me.txtNroCuenta.TabIndex = 122
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Location = New System.Drawing.Point(26, 12)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl13.TabIndex = 123
        Me.LabelControl13.Text = "Nro.Recibo"
        '
        'txtNroRecibo
        '
        Me.txtNroRecibo.EditValue = "0000 - 00000000"
        Me.txtNroRecibo.Enabled = False
        Me.txtNroRecibo.Location = New System.Drawing.Point(101, 9)
        Me.txtNroRecibo.Name = "txtNroRecibo"
        Me.txtNroRecibo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNroRecibo.Properties.Appearance.Options.UseFont = True
        Me.txtNroRecibo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNroRecibo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNroRecibo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtNroRecibo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtNroRecibo.Size = New System.Drawing.Size(177, 20)
        Me.txtNroRecibo.TabIndex = 115
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(26, 95)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl1.TabIndex = 117
        Me.LabelControl1.Text = "Nro.Cuenta"
        '
        'GroupControl1
        '
        Me.GroupControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControl1.Controls.Add(Me.LabelControl14)
        Me.GroupControl1.Controls.Add(Me.txtEntregadoA)
        Me.GroupControl1.Controls.Add(Me.txtFechaOP)
        Me.GroupControl1.Controls.Add(Me.LabelControl18)
        Me.GroupControl1.Controls.Add(Me.txtNroOP)
        Me.GroupControl1.Controls.Add(Me.LabelControl19)
        Me.GroupControl1.Enabled = False
        Me.GroupControl1.Location = New System.Drawing.Point(21, 404)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(516, 75)
        Me.GroupControl1.TabIndex = 124
        Me.GroupControl1.Text = "Información Endoso"
        Me.GroupControl1.UseDisabledStatePainter = False
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Location = New System.Drawing.Point(3, 13)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl14.TabIndex = 119
        Me.LabelControl14.Text = "Entregado A"
        '
        'txtEntregadoA
        '
        Me.txtEntregadoA.Location = New System.Drawing.Point(85, 10)
        Me.txtEntregadoA.Name = "txtEntregadoA"
        Me.txtEntregadoA.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtEntregadoA.Properties.Appearance.Options.UseFont = True
        Me.txtEntregadoA.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtEntregadoA.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtEntregadoA.Size = New System.Drawing.Size(426, 20)
        Me.txtEntregadoA.TabIndex = 114
        '
        'txtFechaOP
        '
        Me.txtFechaOP.EditValue = Nothing
        Me.txtFechaOP.EnterMoveNextControl = True
        Me.txtFechaOP.Location = New System.Drawing.Point(85, 37)
        Me.txtFechaOP.Name = "txtFechaOP"
        Me.txtFechaOP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFechaOP.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaOP.Properties.Appearance.Options.UseFont = True
        Me.txtFechaOP.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaOP.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaOP.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaOP.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtFechaOP.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtFechaOP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaOP.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtFechaOP.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaOP.TabIndex = 125
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Location = New System.Drawing.Point(3, 40)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl18.TabIndex = 127
        Me.LabelControl18.Text = "F.Orden Pago"
        '
        'txtNroOP
        '
        Me.txtNroOP.EditValue = "0000 - 00000000"
        Me.txtNroOP.Location = New System.Drawing.Point(335, 37)
        Me.txtNroOP.Name = "txtNroOP"
        Me.txtNroOP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNroOP.Properties.Appearance.Options.UseFont = True
        Me.txtNroOP.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNroOP.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNroOP.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtNroOP.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtNroOP.Size = New System.Drawing.Size(176, 20)
        Me.txtNroOP.TabIndex = 115
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Location = New System.Drawing.Point(271, 40)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl19.TabIndex = 123
        Me.LabelControl19.Text = "Orden Pago"
        '
        'GroupControl2
        '
        Me.GroupControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControl2.Controls.Add(Me.txtMotivoRechazo)
        Me.GroupControl2.Controls.Add(Me.LabelControl21)
        Me.GroupControl2.Controls.Add(Me.txtFechaRechazo)
        Me.GroupControl2.Controls.Add(Me.LabelControl20)
        Me.GroupControl2.Enabled = False
        Me.GroupControl2.Location = New System.Drawing.Point(24, 485)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(516, 91)
        Me.GroupControl2.TabIndex = 124
        Me.GroupControl2.Text = "Información Rechazo"
        Me.GroupControl2.UseDisabledStatePainter = False
        '
        'txtMotivoRechazo
        '
        Me.txtMotivoRechazo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMotivoRechazo.Location = New System.Drawing.Point(88, 30)
        Me.txtMotivoRechazo.Name = "txtMotivoRechazo"
        Me.txtMotivoRechazo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtMotivoRechazo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtMotivoRechazo.Size = New System.Drawing.Size(420, 46)
        Me.txtMotivoRechazo.TabIndex = 128
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(6, 29)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl21.TabIndex = 129
        Me.LabelControl21.Text = "Motivo Rechazo"
        '
        'txtFechaRechazo
        '
        Me.txtFechaRechazo.EditValue = Nothing
        Me.txtFechaRechazo.EnterMoveNextControl = True
        Me.txtFechaRechazo.Location = New System.Drawing.Point(88, 4)
        Me.txtFechaRechazo.Name = "txtFechaRechazo"
        Me.txtFechaRechazo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFechaRechazo.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFechaRechazo.Properties.Appearance.Options.UseFont = True
        Me.txtFechaRechazo.Properties.Appearance.Options.UseForeColor = True
        Me.txtFechaRechazo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFechaRechazo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFechaRechazo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtFechaRechazo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtFechaRechazo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFechaRechazo.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtFechaRechazo.Size = New System.Drawing.Size(94, 20)
        Me.txtFechaRechazo.TabIndex = 125
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Location = New System.Drawing.Point(3, 7)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl20.TabIndex = 127
        Me.LabelControl20.Text = "Fecha Rechazo"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(26, 271)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl4.TabIndex = 119
        Me.LabelControl4.Text = "Endoso 2"
        '
        'txtEndoso2
        '
        Me.txtEndoso2.Enabled = False
        Me.txtEndoso2.Location = New System.Drawing.Point(101, 268)
        Me.txtEndoso2.Name = "txtEndoso2"
        Me.txtEndoso2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtEndoso2.Properties.Appearance.Options.UseFont = True
        Me.txtEndoso2.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtEndoso2.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtEndoso2.Size = New System.Drawing.Size(315, 20)
        Me.txtEndoso2.TabIndex = 114
        '
        'txtBanco
        '
        Me.txtBanco.Enabled = False
        Me.txtBanco.Location = New System.Drawing.Point(101, 66)
        Me.txtBanco.Name = "txtBanco"
        Me.txtBanco.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtBanco.Properties.Appearance.Options.UseFont = True
        Me.txtBanco.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtBanco.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtBanco.Size = New System.Drawing.Size(315, 20)
        Me.txtBanco.TabIndex = 115
        '
        'BOTONERA
        '
        Me.BOTONERA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BOTONERA.EditValue = ""
        Me.BOTONERA.Location = New System.Drawing.Point(0, 605)
        Me.BOTONERA.MaximumSize = New System.Drawing.Size(633, 40)
        Me.BOTONERA.MinimumSize = New System.Drawing.Size(633, 40)
        Me.BOTONERA.Name = "BOTONERA"
        Me.BOTONERA.Properties.AllowFocused = False
        Me.BOTONERA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.BOTONERA.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.BOTONERA.Properties.Appearance.Options.UseBackColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseForeColor = True
        Me.BOTONERA.Properties.Appearance.Options.UseImage = True
        Me.BOTONERA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.White
        SerializableAppearanceObject1.Options.UseForeColor = True
        Me.BOTONERA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "(F12) Salir", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("BOTONERA.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.BOTONERA.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BOTONERA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.BOTONERA.Size = New System.Drawing.Size(633, 40)
        Me.BOTONERA.TabIndex = 126
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.LemonChiffon
        Me.Appearance.Options.UseBackColor = True
        '
        'ConsultaCheque
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(633, 645)
        Me.Controls.Add(Me.BOTONERA)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.txtFechaVencimiento)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtNroCuenta)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.txtCUIT)
        Me.Controls.Add(Me.txtEndoso2)
        Me.Controls.Add(Me.txtEndoso)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtLibrado)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.txtLibrador)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.txtNroRecibo)
        Me.Controls.Add(Me.txtBanco)
        Me.Controls.Add(Me.txtNroCheque)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.CheckEditDIFERIDO)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.txtImporteLetras)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.txtFechaEmision)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtImporte)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.GroupControl4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(639, 673)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(639, 673)
        Me.Name = "ConsultaCheque"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cheques de Terceros - Consulta"
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.txtFechaAcreditacion.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaAcreditacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaDeposito.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaDeposito.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBancoPropio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCUIT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndoso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLibrado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLibrador.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroCheque.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEditDIFERIDO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaVencimiento.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaVencimiento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaEmision.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaEmision.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImporte.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroCuenta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroRecibo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtEntregadoA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaOP.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaOP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNroOP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtMotivoRechazo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaRechazo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFechaRechazo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndoso2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBanco.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOTONERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCUIT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEndoso As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLibrado As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLibrador As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroCheque As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEditDIFERIDO As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtImporteLetras As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaVencimiento As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaEmision As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtImporte As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroCuenta As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroRecibo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaAcreditacion As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaDeposito As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtEntregadoA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFechaOP As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroOP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaRechazo As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMotivoRechazo As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEndoso2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBancoPropio As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBanco As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
End Class
