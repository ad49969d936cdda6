' Drives the form for adding or editing a customer or supplier, with EsProveedor choosing which
' controls show and which defaults apply. Load sets the controls and fills the lookup tables
' through the CreateDataTable routines. It then branches: a new record gets a control number, the
' server date and default lookup ids, while an existing one may get name and CUIT locked and is
' checked against permissions. CreateRow turns a DataRow into an object array, in Campos order for
' the main table or a fixed column set for lookups. ADD_ITEM opens quick-add dialogs and reselects
' the new item using the shared ValorNuevoSimple value.
Imports DevExpress.XtraGrid.Views.Base.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports System.Data
Partial Public Class AbmEntidades
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Its name is NombreTabla, the same value CreateRow matches first, so rows of this table are
    ''' mapped using Campos.
    ''' </summary>
    Dim tbl As New DataTable(NombreTabla)
    Dim tblIVA As New DataTable("CONDICIONES IVA")
    Dim tblLocalidades As New DataTable("VISTA LOCALIDADES")
    Dim tblFP As New DataTable("TIPOS PAGO ENTIDAD")
    Dim tblItemsIB As New DataTable("INFORMACION BANCARIA")
    Dim tblBancos As New DataTable("BANCOS")
    ''' <summary>
    ''' Shares the name "VISTA LOCALIDADES" with tblLocalidades, so CreateRow maps rows of either
    ''' table with the same four locality columns.
    ''' </summary>
    Dim tblSucursales As New DataTable("VISTA LOCALIDADES")
    Dim tblTC As New DataTable("TIPOS CUENTA")
    Dim tblCuentas As New DataTable("PLAN CUENTAS")
    Dim tblLP As New DataTable("LISTA PRECIOS")
    Dim tblViajantes As New DataTable("VIAJANTES")
    Dim tblIB As New DataTable("CONDICIONES IB")
    Dim tblRG As New DataTable("RG")

    Dim m_confirmar As Boolean = True
    Dim m_cambios As Boolean = False
    Dim m_guardar As Boolean = False

    ''' <summary>
    ''' Sets TipoEntidad and the visibility of supplier-only controls. Only the customer branch
    ''' touches the RG label and lookup; the supplier branch leaves their visibility as it already
    ''' was.
    ''' </summary>
    Private Sub SETEAR_CONTROLES_ENTIDAD()


        If EsProveedor = False Then
            TipoEntidad = "Cliente"
            lblNombre.Text = "Cliente"
            btnCAI.Visible = False
            LabelControl16.Visible = False
            txtTP.Visible = False
            lblRG.Visible = False
            GridLookUpEditRG.Visible = False
        Else

            TipoEntidad = "Proveedor"
            lblNombre.Text = "Razón Social"
            btnCAI.Visible = True
            LabelControl16.Visible = True
            txtTP.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The controls are configured and the lookup tables created before any lookup editor gets a
    ''' default EditValue further down.
    ''' </summary>
    Private Sub AbmEntidades_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        SETEAR_CONTROLES_ENTIDAD()
        ' A quick-add request through ModoAddSimple forces new-record mode even when mbAddNewFlag
        ' is false.
        If ModoAddSimple = True Then
            mbAddNewFlag = True
        End If
        CreateDataTableIVA(False)
        CreateDataTableIB(False)
        CreateDataTableLOCALIDADES(False)
        CreateDataTableCUENTAS(False)
        CreateDataTableLP(False)
        CreateDataTableVIAJANTES(False)
        CreateDataTableRG(False)
        CreateDataTable()

        If EsProveedor = True Then
            Me.GroupControl1.BackColor = Color.Khaki
            Me.LabelControl20.Visible = False
            Me.GridLookUpEditLP.Visible = False
            Me.LabelControl35.Visible = False
            Me.GridLookUpEditVIAJANTES.Visible = False
            Me.LabelControl22.Visible = False

            ' mbConcepto picks which voucher form and income type apply. When either matches,
            ' txtTP is fixed to that type and locked.
            If mbConcepto = True Then
                If EstaAbierto(ComprobantesConcepto) Or IdTipoIngreso = "Servicios" Then
                    txtTP.Text = "Servicios"
                    txtTP.Enabled = False
                End If
            Else
                If EstaAbierto(ComprobantesItem) Or IdTipoIngreso = "Articulos" Then
                    txtTP.Text = "Articulos"
                    txtTP.Enabled = False
                End If
            End If
            CheckBoxFCE.Visible = False
        Else
            Me.GroupControl1.BackColor = Color.SkyBlue
            Me.LabelControl20.Visible = True
            Me.GridLookUpEditLP.Visible = True
            Me.LabelControl35.Visible = True
            Me.GridLookUpEditVIAJANTES.Visible = True
            Me.LabelControl22.Visible = True
            CheckBoxFCE.Visible = True
        End If
        If mbAddNewFlag = True Then

            Me.Text = Me.Text & " - NUEVO"
            ' CONTROL_CLAVE fills the control number for the new entity from the "NRO_ENTIDAD" key
            ' with the "A" argument.
            txtCONTROL.Text = CONTROL_CLAVE("NRO_ENTIDAD", "A")

            GroupControl2.Visible = False

            Dim F As KRN_FuncionesGenerales.FuncionesGenerales = New KRN_FuncionesGenerales.FuncionesGenerales
            ' The registration date comes from the server through FuncionesGenerales, not from the
            ' local clock, and is then formatted with FORMATO_FECHA.
            txtFechaAlta.Text = FORMATO_FECHA(F.DEVOLVER_FECHA_SERVER(False))
            txtCUIT.Enabled = True
            btnBANCOS.Visible = False
            btnCAI.Visible = False
            If EsProveedor = True Then
                ' DEVOLUCION_PRIMARIA takes a table, a descriptive column, its id column and a
                ' text value, and its result becomes the editor's EditValue. Suppliers default to
                ' "Responsable Inscripto" and customers to "Consumidor Final".
                GridLookUpEditIVA.EditValue = DEVOLUCION_PRIMARIA("CONDICIONES IVA", "COND_IVA", "ID_COND_IVA", "Responsable Inscripto", True)
            Else
                GridLookUpEditIVA.EditValue = DEVOLUCION_PRIMARIA("CONDICIONES IVA", "COND_IVA", "ID_COND_IVA", "Consumidor Final", True)
            End If
            GridLookUpEditLP.EditValue = DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "ID_LP", "1", True)
            GridLookUpEditRG.EditValue = DEVOLUCION_PRIMARIA("RET GAN", "RG", "ID_RG", "SIN RETENC", True)

            ' Only new customers get the placeholder CUIT "00-00000000-0" and the plan-cuentas
            ' entry "999999999"; suppliers start with both empty.
            If EsProveedor = False Then
                txtCUIT.Text = "00-00000000-0"

                GridLookUpEditCUENTAS.EditValue = DEVOLUCION_PRIMARIA("PLAN CUENTAS", "PLAN_NRO", "ID_PLAN", "999999999", True)

            End If
            If SeguroViaPre = True Then
                txtCE.Text = "Seguro"
                txtCE.Enabled = False
            End If
            ' Runs after the SeguroViaPre block, so an open SelectorFacturacion overrides it. For
            ' example, destination "Franquicia" sets "No Asignado" and "Seguro" sets "Seguro".
            ' txtCE is locked in every case, even for a destination not listed, which keeps
            ' whatever text was already there.
            If EstaAbierto(SelectorFacturacion) = True Then
                Select Case SelectorFacturacion.ComboBoxEditDESTINO.Text
                    Case "Cliente"
                        txtCE.Text = "No Asignado"
                    Case "Seguro"
                        txtCE.Text = "Seguro"
                    Case "Franquicia"
                        txtCE.Text = "No Asignado"
                End Select
                txtCE.Enabled = False
            End If
        Else
            ' If the entity already has rows in [CP], its name and CUIT are locked.
            ' IdRegistroActual is concatenated straight into the SQL text.
            If CANTIDAD_REGISTROS("Select ID_ENTIDAD FROM [CP] where ID_ENTIDAD=" & IdRegistroActual) > 0 Then
                txtEntidad.Enabled = False
                txtCUIT.Enabled = False
            End If

            GroupControl2.Visible = True
            ACTUALIZAR_SALDO()

            Me.Text = Me.Text & " - MODIFICACION"

            btnBANCOS.Visible = True

            SETEAR_CONTROLES_ENTIDAD()

            ' Credit limit is editable for customers only with the VE_LIM_CRED permission;
            ' suppliers are not affected by this check.
            If EsProveedor = False AndAlso AUTORIZAR_PERMISO("VE_LIM_CRED") = False Then
                txtLimiteCredito.Enabled = False
            End If
            btnEmails.Visible = True

        End If
        txtEntidad.Select()


        ' Without the modify permission for this entity type (CP_MOD_PROV or VE_MOD_CLIE), the
        ' first button of BOTONERA is hidden.
        If EsProveedor = True Then
            If AUTORIZAR_PERMISO("CP_MOD_PROV") = False Then
                BOTONERA.Properties.Buttons(0).Visible = False
            End If
        Else
            If AUTORIZAR_PERMISO("VE_MOD_CLIE") = False Then
                BOTONERA.Properties.Buttons(0).Visible = False
            End If
        End If

        ' System parameter SISCTACTE "S" selects index 1 of the current-account radio group; any
        ' other value selects index 0.
        If PARAMETRO_SISTEMA("SISCTACTE") = "S" Then
            RadioGroupCTACTE.SelectedIndex = 1
        Else
            RadioGroupCTACTE.SelectedIndex = 0
        End If

        ' In edit mode, an entity named exactly "PARTICULAR" cannot be renamed.
        If mbAddNewFlag = False AndAlso txtEntidad.Text = "PARTICULAR" Then
            txtEntidad.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Returns an object array for a row of the named table, or Nothing for a table not listed.
    ''' Select Case takes the first match, so NombreTabla wins if it equals any of the literal
    ''' names.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As System.Data.DataRow) As Object()

        Select Case Tabla
            Case NombreTabla
                ' Index 31 gives 32 slots, one for each name in Campos; index 31 is ESQUEMAFCE.
                ' Adding a column to Campos also needs a larger array and another assignment here.
                Dim MyResult(31) As Object

                MyResult(0) = dr.Item(Campos(0))
                MyResult(1) = dr.Item(Campos(1))
                MyResult(2) = dr.Item(Campos(2))
                MyResult(3) = dr.Item(Campos(3))
                MyResult(4) = dr.Item(Campos(4))
                MyResult(5) = dr.Item(Campos(5))
                MyResult(6) = dr.Item(Campos(6))
                MyResult(7) = dr.Item(Campos(7))
                MyResult(8) = dr.Item(Campos(8))
                MyResult(9) = dr.Item(Campos(9))
                MyResult(10) = dr.Item(Campos(10))
                MyResult(11) = dr.Item(Campos(11))
                MyResult(12) = dr.Item(Campos(12))
                MyResult(13) = dr.Item(Campos(13))
                MyResult(14) = dr.Item(Campos(14))
                MyResult(15) = dr.Item(Campos(15))
                MyResult(16) = dr.Item(Campos(16))
                MyResult(17) = dr.Item(Campos(17))
                MyResult(18) = dr.Item(Campos(18))
                MyResult(19) = dr.Item(Campos(19))
                MyResult(20) = dr.Item(Campos(20))
                MyResult(21) = dr.Item(Campos(21))
                MyResult(22) = dr.Item(Campos(22))
                MyResult(23) = dr.Item(Campos(23))
                MyResult(24) = dr.Item(Campos(24))
                MyResult(25) = dr.Item(Campos(25))
                MyResult(26) = dr.Item(Campos(26))
                MyResult(27) = dr.Item(Campos(27))
                MyResult(28) = dr.Item(Campos(28))
                MyResult(29) = dr.Item(Campos(29))
                MyResult(30) = dr.Item(Campos(30))
                MyResult(31) = dr.Item(Campos(31))

                Return MyResult
            Case "CONDICIONES IVA"

                Dim MyResult(1) As Object
                MyResult(0) = dr.Item("ID_COND_IVA")
                MyResult(1) = dr.Item("COND_IVA")
                Return MyResult

            Case "VISTA LOCALIDADES"

                Dim MyResult(3) As Object
                MyResult(0) = dr.Item("ID_LOCALIDAD")
                MyResult(1) = dr.Item("LOCALIDAD")
                MyResult(2) = dr.Item("PROVINCIA")
                MyResult(3) = dr.Item("PAIS")
                Return MyResult
            Case "CATEGORIAS PROVEEDOR"
                Dim MyResult(1) As Object
                MyResult(0) = dr.Item("ID_CP")
                MyResult(1) = dr.Item("CP")
                Return MyResult
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' The order of these names is the column order CreateRow produces for the main table. Each
    ''' name must exist in the DataRow, or dr.Item fails on that column.
    ''' </summary>
    Public Campos As New List(Of String) From {"ID_ENTIDAD", "TIPO_ENTIDAD", "NRO_ENTIDAD", "ENTIDAD", "CONTACTO", "DIRECCION", "ID_LOCALIDAD", _
                                 "TEL_TRA", "TEL_CEL", "FAX", "EMAIL", "WEB", "CUIT", "DNI", _
                                 "ID_COND_IVA", "FECHA_ALTA", "OBSERVACIONES", "ACTIVO_B", "TP", "PAGO_CONTADO_B", "REFERENCIA", _
                                 "NRO_IB", "ID_PLAN", "ID_LP", "LIMITE_CREDITO", _
                                "MODALIDAD_PAGO", "ID_VIAJANTE", "CLASE_ENTIDAD", "ID_IB", "ID_RG", "RECEPTOR_FCE_B", "ESQUEMAFCE"}

    Dim CuitActual As String = "?"
    Dim m_cancelar As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' Form skins are enabled after InitializeComponent has built the controls.
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    ''' <summary>
    ''' F11 saves and F12 closes. Unless the form's KeyPreview is on, these keys reach this handler
    ''' only when the form itself has focus.
    ''' </summary>
    Private Sub AbmEntidades_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Opens a dialog that writes ValorNuevoSimple; an empty value after it closes means nothing
    ''' was added and the method exits. Matching is case-insensitive through UCase, and any other
    ''' table name only leaves ValorNuevoSimple cleared and ModoEdicionSimple set.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ValorNuevoSimple = ""
        ModoEdicionSimple = True

        Select Case UCase(TablaCombo)
            Case "LOCALIDADES"
                ModoAddSimple = True
                If ValorNuevoSimple = "" Then
                    ValorNuevoSimple = ""
                    AbmLocalidades.ShowDialog()
                    AbmLocalidades.Dispose()
                    ' ModoAddSimple is the same flag this form's Load reads, so it is cleared as
                    ' soon as the localities dialog closes.
                    ModoAddSimple = False
                    If ValorNuevoSimple = "" Then Exit Sub
                    ' The locality lookup is reloaded before ValorNuevoSimple is assigned, so the
                    ' editor's data already holds the new item; the value is used directly as
                    ' EditValue.
                    CreateDataTableLOCALIDADES(True)
                    If Not ValorNuevoSimple Is Nothing Then
                        GridLookUpEditLocalidades.EditValue = ValorNuevoSimple
                    End If
                    ValorNuevoSimple = ""
                End If
            Case "VIAJANTES"
                ' RegistroSimple is configured through mRegistroSimple fields to edit the
                ' VIAJANTES table by ID_VIAJANTE and VIAJANTE.
                mRegistroSimple.frmCaption = "Viajantes"
                mRegistroSimple.frmLabel = "Viajante"
                mRegistroSimple.frmNombreTabla = "VIAJANTES"
                mRegistroSimple.frmNombreIdRegistro = "ID_VIAJANTE"
                mRegistroSimple.frmNombreRegistro = "VIAJANTE"
                AgregaItem = True
                IdNexoItem = 0
                If ValorNuevoSimple = "" Then
                    ValorNuevoSimple = ""
                    RegistroSimple.ShowDialog()
                    RegistroSimple.Dispose()
                    If ValorNuevoSimple = "" Then Exit Sub
                    CreateDataTableVIAJANTES(True)
                    If Not ValorNuevoSimple Is Nothing Then
                        ' Unlike localities, the dialog returns the traveler's name, so
                        ' DEVOLUCION_PRIMARIA turns it into its ID_VIAJANTE before selecting it.
                        GridLookUpEditVIAJANTES.EditValue = DEVOLUCION_PRIMARIA("VIAJANTES", "VIAJANTE", "ID_VIAJANTE", ValorNuevoSimple, True)
                    End If
                    ValorNuevoSimple = ""
                End If

        End Select

    End Sub

    ''' <summary>
    ''' An empty CUIT is accepted. A non-empty one that fails CONTROL_CUIT shows a warning and
    ''' cancels validation, which keeps focus in the field.
    ''' </summary>
    Private Sub txtCUIT_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCUIT.Validating
        If txtCUIT.Text = "" Then
            e.Cancel = False
            Exit Sub
        End If
        If CONTROL_CUIT(txtCUIT.Text) = False Then
            XtraMessageBox.Show("El número de CUIT es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

End Class
