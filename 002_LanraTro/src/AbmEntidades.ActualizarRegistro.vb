' Validates the client or supplier form, fills defaults for some empty lookups, then writes the
' record to ENTIDADES as an insert or an update. For a new record it also adds a default
' BANCO-CUENTA row. Control runs top to bottom: field checks, the duplicate-name and
' duplicate-CUIT checks for the add or edit path, the grabar label, the imputation sync and the
' electronic credit invoice checks, then one SQL statement built from the column names in Campos.
' Form state picks the path: mbAddNewFlag chooses insert or update,
' USR_VariablesGlobalesProyecto.EsProveedor chooses supplier or client rules, and IdRegistroActual
' keys the update. A rejected check shows a message, moves focus, clears m_guardar and returns
' False; any exception is caught at the end and also returns False.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class AbmEntidades
    Inherits XtraForm

    ''' <summary>
    ''' Returns True only after the ENTIDADES statement has run and, on an insert, the default bank
    ''' row was added. Returns False on a rejected check or a caught exception. Each validation
    ''' branch sets m_guardar to False before leaving, so a caller reading it after a rejected check
    ''' sees False.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            m_guardar = True
            ' Resets the tab control to its first page before the checks start selecting controls.
            SOLAPAS.SelectedTabPageIndex = 0

            ' Trimming first means a name of only spaces fails the empty check below. The
            ' duplicate-name queries then compare the trimmed text, so " ABC " is checked and
            ' saved as "ABC".
            txtEntidad.Text = txtEntidad.Text.Trim

            'CONTROL DE CAMPOS OBLIGATORIOS
            If txtEntidad.Text = "" Then
                ' The dialog has only an OK button. Once it is acknowledged, focus returns to the
                ' name box and the save stops; the same pattern repeats for each required field
                ' below.
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    m_guardar = False
                    txtEntidad.Select()
                    Return False
                End If
            End If

            ' txtTE is required in the same way as the name and has no default.
            If txtTE.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    m_guardar = False
                    txtTE.Select()
                    Return False
                End If
            End If

            If txtCE.Text = "" Then

                ' An empty txtCE is not rejected. It is filled with the text No Asignado, which is
                ' later saved through @P27.
                txtCE.Text = "No Asignado"

            End If

            If GridLookUpEditLocalidades.Text = "" Then

                ' An empty locality is replaced by what DEVOLUCION_PRIMARIA returns for
                ' LOCALIDADES with the value N/A, so @P6 gets that lookup result instead of an
                ' empty selection.
                GridLookUpEditLocalidades.EditValue = DEVOLUCION_PRIMARIA("LOCALIDADES", "LOCALIDAD", "ID_LOCALIDAD", "N/A", True)

            End If

            ' The IVA condition is required, and the visible text N/A counts as missing just like
            ' an empty box.
            If GridLookUpEditIVA.Text = "" Or GridLookUpEditIVA.Text = "N/A" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    m_guardar = False
                    GridLookUpEditIVA.Select()
                    Return False
                End If
            End If

            ' Per the message, index 0 is cash and needs a term of zero days, so cash with 30 is
            ' rejected. CDbl throws on empty or non-numeric text, which ends in the outer Catch
            ' and a False return.
            If RadioGroupFormaImputacion.SelectedIndex = 0 And Not CDbl(txtModalidadPago.Text) = 0 Then
                If XtraMessageBox.Show("La forma de imputación es de contado, por ende debe la modalidad de pago debe ser cero días, por favor modifique dicho valor e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    m_guardar = False
                    txtModalidadPago.Focus()
                    txtModalidadPago.Select()
                    Return False
                End If
            End If

            ' Index 1 is current account and needs a term above zero, so current account with 0 is
            ' rejected. Together with the previous check, this keeps the radio group and the term
            ' consistent before the resync after grabar.
            If RadioGroupFormaImputacion.SelectedIndex = 1 And CDbl(txtModalidadPago.Text) = 0 Then
                If XtraMessageBox.Show("La forma de imputación es de cuenta corriente, por ende debe la modalidad de pago debe ser mayor a cero días, por favor modifique dicho valor e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    m_guardar = False
                    txtModalidadPago.Focus()
                    txtModalidadPago.Select()
                    Return False
                End If
            End If

            ' Suppliers may not have the IVA condition Consumidor Final. Because of this, the CUIT
            ' block further down never takes its Consumidor Final branch for a supplier.
            If USR_VariablesGlobalesProyecto.EsProveedor And GridLookUpEditIVA.Text = "Consumidor Final" Then
                If XtraMessageBox.Show("Un proveedor NO puede ser Consumidor Final.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    m_guardar = False
                    GridLookUpEditIVA.Select()
                    Return False
                End If
            End If

            ' The IB lookup is required only when KRN_PadronWeb.RetieneIB equals P; otherwise an
            ' empty or N/A value passes. AndAlso skips the text tests when the flag differs.
            If KRN_PadronWeb.RetieneIB = "P" AndAlso (GridLookUpEditIB.Text = "" Or GridLookUpEditIB.Text = "N/A") Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    m_guardar = False
                    GridLookUpEditIB.Select()
                    Return False
                End If
            End If

            ' Text beginning with [ is treated the same as no account. Suppliers get a default
            ' from PLAN CUENTAS looked up by the value ACTIVO, while clients must pick an account.
            If GridLookUpEditCUENTAS.Text.StartsWith("[") Or GridLookUpEditCUENTAS.Text = "" Then
                If USR_VariablesGlobalesProyecto.EsProveedor Then
                    GridLookUpEditCUENTAS.EditValue = DEVOLUCION_PRIMARIA("PLAN CUENTAS", "PLAN_NOMBRE", "ID_PLAN", "ACTIVO", True)
                Else
                    If XtraMessageBox.Show("Ingrese una cuenta a imputar a la entidad en cuestión.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        m_guardar = False
                        GridLookUpEditCUENTAS.Select()
                        Return False
                    End If
                End If
            End If

            ' The supplier type is required only for suppliers; clients may leave txtTP empty.
            If USR_VariablesGlobalesProyecto.EsProveedor And txtTP.Text = "" Then
                If XtraMessageBox.Show("Debe ingresar el tipo de proveedor ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtTP.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            ' Clients need an email only when the system parameter CLIEMAILOBLIG equals S. Unlike
            ' the other checks, the dialog result is not tested, so this branch always returns
            ' False after showing the message.
            If USR_VariablesGlobalesProyecto.EsProveedor = False And PARAMETRO_SISTEMA("CLIEMAILOBLIG") = "S" And txtEmail.Text = "" Then
                XtraMessageBox.Show("El campo Email es obligatorio por parámetro, debe ingresar un valor.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtEmail.Select()
                m_guardar = False
                Return False

            End If

            'CONTROL_CUIT
            If (USR_VariablesGlobalesProyecto.EsProveedor = False And txtCUIT.Text = "00-00000000-0") Then

            ElseIf GridLookUpEditIVA.Text = "Consumidor Final" Then

                ' This branch is reached when the client shortcut did not match and the IVA
                ' condition is Consumidor Final. An empty CUIT becomes the literal 00-00000000-0
                ' and no digit check runs. A client already holding that literal skips the whole
                ' block through its empty first branch.
                If txtCUIT.Text = "" Then
                    txtCUIT.Text = "00-00000000-0"
                End If

            Else 'todo lo demás

                ' Every other case needs a non-empty CUIT that passes CONTROL_CUIT. This includes
                ' every supplier, because Consumidor Final was already refused for suppliers.
                If txtCUIT.Text = "" Then

                    If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        txtCUIT.Select()
                        m_guardar = False
                        Return False
                    End If

                End If

                ' A CUIT that fails CONTROL_CUIT stops the save. Exit Function returns the Boolean
                ' default, False.
                If Not CONTROL_CUIT(txtCUIT.Text) Then
                    XtraMessageBox.Show("El número de CUIT es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txtCUIT.Select()
                    m_guardar = False
                    Exit Function
                End If

            End If


            ' A price list left empty, or showing text that begins with [, defaults to the LISTA
            ' PRECIOS entry looked up by NRO 1 before @P23 is read.
            If GridLookUpEditLP.Text.StartsWith("[") Or GridLookUpEditLP.Text = "" Then

                GridLookUpEditLP.EditValue = DEVOLUCION_PRIMARIA("LISTA PRECIOS", "NRO", "ID_LP", "1", True)

            End If

            '-------------------------------------------------------------------------------------------------------------------------------------------------------------
            '-------------------------------------GUARDAR UN REGISTRO NUEVO------------------------------------------------------------------------------------------------
            '-------------------------------------------------------------------------------------------------------------------------------------------------------------
            If mbAddNewFlag = True Then


                Dim fldCAPTION As String

                If USR_VariablesGlobalesProyecto.EsProveedor Then
                    fldCAPTION = "Proveedor"
                Else
                    fldCAPTION = "Cliente"
                End If

                'CONTROL DE REGISTROS EXISTENTES
                If CANTIDAD_REGISTROS("Select ENTIDAD,TIPO_ENTIDAD from [ENTIDADES] where ENTIDAD='" & Replace(txtEntidad.Text, "'", "''") & "' and TIPO_ENTIDAD='" & USR_VariablesGlobalesProyecto.TipoEntidad & "'") > 0 Then
                    ' Reached when CANTIDAD_REGISTROS finds a row with the same trimmed name and
                    ' the same TipoEntidad. Apostrophes in the name are doubled before
                    ' concatenation. The same name under the other entity type is accepted.
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        txtEntidad.Select()
                        m_guardar = False
                        Return False
                    End If
                End If

                'CONTROL_CUIT
                If (USR_VariablesGlobalesProyecto.EsProveedor = False And txtCUIT.Text = "00-00000000-0") Then
                    ' A client with the literal CUIT 00-00000000-0 jumps straight to grabar, so
                    ' clients sharing that literal are never reported as CUIT duplicates.
                    GoTo grabar
                ElseIf GridLookUpEditIVA.Text <> "Consumidor Final" Then
                    ' A CUIT already present in ENTIDADES, for any entity type, prompts Yes or No;
                    ' Yes continues to grabar and No stops. The second argument to
                    ' CONTROL_CUIT_ENTIDAD_REPETIDO is empty here, while the edit path passes the
                    ' ID_ENTIDAD of tbl's first row.
                    If CANTIDAD_REGISTROS("Select CUIT from [ENTIDADES] where CUIT='" & Replace(txtCUIT.Text, "'", "''") & "'") > 0 Then
                        If XtraMessageBox.Show("Las siguientes Entidades ya existen en el Sistema con el mismo N° de CUIT ingresado:" & CONTROL_CUIT_ENTIDAD_REPETIDO(txtCUIT.Text, "") & "Desea Ingresar la Entidad de todas formas ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                            txtCUIT.Select()
                            m_guardar = False
                            Return False
                        End If
                    End If
                End If

            Else
                '-------------------------------------------------------------------------------------------------------------------------------------------------------
                '-------------------------------------ACTUALIZAR UN REGISTRO NUEVO------------------------------------------------------------------------------------------------
                '-------------------------------------------------------------------------------------------------------------------------------------------------------------

                Dim fldCAPTION As String, fldID_ENTIDAD As String


                If USR_VariablesGlobalesProyecto.EsProveedor Then

                    fldCAPTION = "Proveedor"
                    ' The edit path looks up an ID for the typed name in the supplier or client
                    ' view. The check below treats the result "..." as no row with that name.
                    fldID_ENTIDAD = DEVOLUCION_PRIMARIA("VISTA ENTIDADES PROVEEDOR", "ENTIDAD", "ID_ENTIDAD", txtEntidad.Text, True)
                Else
                    fldCAPTION = "Cliente"
                    fldID_ENTIDAD = DEVOLUCION_PRIMARIA("VISTA ENTIDADES CLIENTE", "ENTIDAD", "ID_ENTIDAD", txtEntidad.Text, True)
                End If


                'CONTROL DE REGISTROS EXISTENTES

                If fldID_ENTIDAD <> "..." Then
                    ' A rename is blocked only when a row with this name and TipoEntidad exists
                    ' and the looked-up ID differs from the first cell of tbl's first row. A name
                    ' that matches that row itself passes.
                    If CANTIDAD_REGISTROS("Select ENTIDAD,TIPO_ENTIDAD from [ENTIDADES] where ENTIDAD='" & Replace(txtEntidad.Text, "'", "''") & "' and TIPO_ENTIDAD='" & USR_VariablesGlobalesProyecto.TipoEntidad & "'") > 0 And fldID_ENTIDAD <> tbl.Rows(0).Item(0) Then
                        If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                            txtEntidad.Select()
                            m_guardar = False
                            Return False
                        End If
                    End If
                End If

                'CONTROL_CUIT
                If (USR_VariablesGlobalesProyecto.EsProveedor = False And txtCUIT.Text = "00-00000000-0") Then
                    ' Same client shortcut as on the add path: the literal CUIT skips the
                    ' duplicate search on an edit too.
                    GoTo grabar
                End If

                ' Consumidor Final entities skip the duplicate CUIT search entirely.
                If GridLookUpEditIVA.Text <> "Consumidor Final" Then

                    If mbAddNewFlag Then
                        If CANTIDAD_REGISTROS("Select CUIT from [ENTIDADES] where CUIT='" & Replace(txtCUIT.Text, "'", "''") & "'") > 0 Then
                            If XtraMessageBox.Show("Las siguientes Entidades ya existen en el Sistema con el mismo N° de CUIT ingresado:" & CONTROL_CUIT_ENTIDAD_REPETIDO(txtCUIT.Text, tbl.Rows(0)("ID_ENTIDAD").ToString) & "Desea Ingresar la Entidad de todas formas ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                                txtCUIT.Select()
                                m_guardar = False
                                Return False
                            End If
                        End If
                    ElseIf CuitActual <> txtCUIT.Text Then
                        ' On an edit, the search runs only when the CUIT text differs from
                        ' CuitActual. For example, if CuitActual is 20-11111111-2 and the box
                        ' still shows it, no query runs and the save continues.
                        If CANTIDAD_REGISTROS("Select CUIT from [ENTIDADES] where CUIT='" & Replace(txtCUIT.Text, "'", "''") & "'") > 0 Then
                            If XtraMessageBox.Show("Las siguientes Entidades ya existen en el Sistema con el mismo N° de CUIT ingresado:" & CONTROL_CUIT_ENTIDAD_REPETIDO(txtCUIT.Text, tbl.Rows(0)("ID_ENTIDAD").ToString) & "Desea Ingresar la Entidad de todas formas ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                                txtCUIT.Select()
                                m_guardar = False
                                Return False
                            End If
                        End If
                    End If

                End If

            End If


' Jump target for the client shortcuts. Every path that has not returned arrives here, and the FCE
' checks after it still apply to those clients.
grabar:

            If mbAddNewFlag = True Then
                If USR_VariablesGlobalesProyecto.EsProveedor Then
                    ' New records get a reference built from txtCONTROL with the prefix PO for
                    ' suppliers or CL for clients, so control 125 gives PO 125. New suppliers also
                    ' get the VIAJANTES entry looked up by N/A. Edits send the reference already
                    ' shown.
                    txtReferencia.Text = "PO " & txtCONTROL.Text

                    'VIAJANTES
                    GridLookUpEditVIAJANTES.EditValue = DEVOLUCION_PRIMARIA("VIAJANTES", "VIAJANTE", "ID_VIAJANTE", "N/A", True)
                Else
                    txtReferencia.Text = "CL " & txtCONTROL.Text
                End If
            End If

            'SINCRONIZACION DE OBJTIVOS de RADIOGRUPO MODALIDAD DE PAGO CONTADO <=> CTA CORRIENTE
            If CInt(txtModalidadPago.Text) > 0 Then

                ' Resyncs the radio group from the integer term: 30 selects index 1, and 0 or less
                ' selects index 0. This runs before the FCE checks, so the index 0 test below
                ' reflects the term. CInt throws on non-numeric text, which ends in the outer
                ' Catch.
                RadioGroupFormaImputacion.SelectedIndex = 1

            Else

                RadioGroupFormaImputacion.SelectedIndex = 0

            End If


            'SI LA ENTIDAD ES CLIENTE Y EL DE RI -> CONTROL DE OBLIGATORIEDAD, SI FUE SELECCIONADA
            If USR_VariablesGlobalesProyecto.EsProveedor = False Then

                ' These rules apply to clients only. A client marked as a receiver of electronic
                ' credit invoices must be Responsable Inscripto and must be on current account.
                If CheckBoxFCE.Checked Then
                    If GridLookUpEditIVA.Text <> "Responsable Inscripto" Then
                        If XtraMessageBox.Show("La entidad debe ser responsable inscripto para ser receptora de factura de crédito electrónica.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                            GridLookUpEditIVA.Focus()
                            m_guardar = False
                            Return False
                        End If
                    End If
                    If RadioGroupFormaImputacion.SelectedIndex = 0 Then
                        If XtraMessageBox.Show("La entidad es receptora de factura de crédito electrónica, debe asignar la modalidad de pago en cuenta corriente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                            RadioGroupFormaImputacion.Focus()
                            m_guardar = False
                            Return False
                        End If
                    End If
                End If

                If CheckBoxFCE.Checked Then
                    ' SelectedIndex -1 means nothing is chosen in RadioGroupFCE. An FCE client
                    ' must choose one of its options before saving.
                    If RadioGroupFCE.SelectedIndex = -1 Then
                        If XtraMessageBox.Show("La entidad es receptora de factura de crédito electrónica." & Chr(13) & Chr(10) & "Bajo el nuevo esquema, la MIPYME al emitir la FCE DEBE INFORMAR si transmite" & Chr(13) & Chr(10) & "la misma a un Agente de Depósito Colectivo (ADC)," & Chr(13) & Chr(10) & "o bien si lo hace al Sistema de Circulación Abierta de la Cámara" & Chr(13) & Chr(10) & "de Compensación Electrónica de la República Argentina (SCA – COELSA).", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                            RadioGroupFCE.Focus()
                            m_guardar = False
                            Return False
                        End If
                    End If
                End If

            End If

            ' The connection is created here but opened only in the inner Try, after the SQL text
            ' is complete.
            Dim cn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim cmd As New SqlCommand



            '------------------------------------------------------------------------
            'ARMADO DEL QUERY
            '------------------------------------------------------------------------
            Dim SQL As String

            ' User values go in as parameters @P1 to @P29, with gaps at 17, 19 and 25. Those
            ' columns, and columns 30 and 31, are written as literals built from controls.
            ' AddWithValue infers each SQL type from the .NET value it receives.
            cmd.Parameters.AddWithValue("@P1", txtTE.Text)
            cmd.Parameters.AddWithValue("@P2", txtCONTROL.Text)
            cmd.Parameters.AddWithValue("@P3", txtEntidad.Text)
            cmd.Parameters.AddWithValue("@P4", txtContacto.Text)
            cmd.Parameters.AddWithValue("@P5", txtDireccion.Text)
            cmd.Parameters.AddWithValue("@P6", GridLookUpEditLocalidades.EditValue)
            cmd.Parameters.AddWithValue("@P7", txtTelLab.Text)
            cmd.Parameters.AddWithValue("@P8", txtTelCel.Text)
            cmd.Parameters.AddWithValue("@P9", txtFax.Text)
            cmd.Parameters.AddWithValue("@P10", txtEmail.Text.ToLower)
            cmd.Parameters.AddWithValue("@P11", txtWeb.Text.ToLower)
            cmd.Parameters.AddWithValue("@P12", txtCUIT.Text)
            cmd.Parameters.AddWithValue("@P13", txtDNI.Text)
            cmd.Parameters.AddWithValue("@P14", GridLookUpEditIVA.EditValue)
            cmd.Parameters.AddWithValue("@P15", txtFechaAlta.Text)
            cmd.Parameters.AddWithValue("@P16", txtObservaciones.Text)
            cmd.Parameters.AddWithValue("@P18", txtTP.Text)
            cmd.Parameters.AddWithValue("@P20", txtReferencia.Text)
            cmd.Parameters.AddWithValue("@P21", txtIB.Text)
            cmd.Parameters.AddWithValue("@P22", GridLookUpEditCUENTAS.EditValue)
            cmd.Parameters.AddWithValue("@P23", GridLookUpEditLP.EditValue)
            cmd.Parameters.AddWithValue("@P24", FORMATO_IMPORTE(txtLimiteCredito.Text))
            cmd.Parameters.AddWithValue("@P26", GridLookUpEditVIAJANTES.EditValue)
            cmd.Parameters.AddWithValue("@P27", txtCE.Text)
            cmd.Parameters.AddWithValue("@P28", GridLookUpEditIB.EditValue)
            cmd.Parameters.AddWithValue("@P29", GridLookUpEditRG.EditValue)

            If mbAddNewFlag = True Then

                ' Column names come from Campos items 1 to 31 in order. The values list must
                ' follow the same order, with each position matching its parameter or literal, so
                ' item 18 pairs with @P18. Item 0 is not inserted; the update uses it as the key
                ' column.
                SQL = "insert into [ENTIDADES] ("
                SQL = SQL & Campos.Item(1) & ","
                SQL = SQL & Campos.Item(2) & ","
                SQL = SQL & Campos.Item(3) & ","
                SQL = SQL & Campos.Item(4) & ","
                SQL = SQL & Campos.Item(5) & ","
                SQL = SQL & Campos.Item(6) & ","
                SQL = SQL & Campos.Item(7) & ","
                SQL = SQL & Campos.Item(8) & ","
                SQL = SQL & Campos.Item(9) & ","
                SQL = SQL & Campos.Item(10) & ","
                SQL = SQL & Campos.Item(11) & ","
                SQL = SQL & Campos.Item(12) & ","
                SQL = SQL & Campos.Item(13) & ","
                SQL = SQL & Campos.Item(14) & ","
                SQL = SQL & Campos.Item(15) & ","
                SQL = SQL & Campos.Item(16) & ","
                SQL = SQL & Campos.Item(17) & ","
                SQL = SQL & Campos.Item(18) & ","
                SQL = SQL & Campos.Item(19) & ","
                SQL = SQL & Campos.Item(20) & ","
                SQL = SQL & Campos.Item(21) & ","
                SQL = SQL & Campos.Item(22) & ","
                SQL = SQL & Campos.Item(23) & ","
                SQL = SQL & Campos.Item(24) & ","
                SQL = SQL & Campos.Item(25) & ","
                SQL = SQL & Campos.Item(26) & ","
                SQL = SQL & Campos.Item(27) & ","
                SQL = SQL & Campos.Item(28) & ","
                SQL = SQL & Campos.Item(29) & ","
                SQL = SQL & Campos.Item(30) & ","
                SQL = SQL & Campos.Item(31)
                SQL = SQL & ") values ("
                SQL = SQL & "@P1,"
                SQL = SQL & "@P2,"
                SQL = SQL & "@P3,"
                SQL = SQL & "@P4,"
                SQL = SQL & "@P5,"
                SQL = SQL & "@P6,"
                SQL = SQL & "@P7,"
                SQL = SQL & "@P8,"
                SQL = SQL & "@P9,"
                SQL = SQL & "@P10,"
                SQL = SQL & "@P11,"
                SQL = SQL & "@P12,"
                SQL = SQL & "@P13,"
                SQL = SQL & "@P14,"
                SQL = SQL & "@P15,"
                SQL = SQL & "@P16,"

                ' Item 17: RadioGroupACTIVO index 0 writes 1, and any other index writes 0.
                If RadioGroupACTIVO.SelectedIndex = 0 Then
                    SQL = SQL & "1,"
                Else
                    SQL = SQL & "0,"
                End If

                SQL = SQL & "@P18,"

                ' Item 19 inverts the index: cash (index 0) stores 1 and current account (index 1)
                ' stores 0, so a 30-day term stores 0.
                If RadioGroupFormaImputacion.SelectedIndex = 0 Then
                    SQL = SQL & "1,"
                Else
                    SQL = SQL & "0,"
                End If

                SQL = SQL & "@P20,"
                SQL = SQL & "@P21,"
                SQL = SQL & "@P22,"
                SQL = SQL & "@P23,"
                SQL = SQL & "@P24,"
                ' Item 25, the term, is concatenated as an integer from CInt instead of being
                ' passed as a parameter. For example, the text 30 becomes the literal 30.
                SQL = SQL & CInt(txtModalidadPago.Text) & ","
                SQL = SQL & "@P26,"
                SQL = SQL & "@P27,"
                SQL = SQL & "@P28,"
                SQL = SQL & "@P29,"

                ' Item 30 stores 1 when the FCE checkbox is ticked and 0 otherwise.
                If CheckBoxFCE.Checked Then
                    SQL = SQL & "1,"
                Else
                    SQL = SQL & "0,"
                End If

                ' Item 31 maps the FCE choice: no selection (-1) stores 0, option 0 stores 1, and
                ' option 1 stores 2. Only these three indexes append a value before the closing
                ' parenthesis.
                Select Case RadioGroupFCE.SelectedIndex
                    Case -1
                        SQL = SQL & "0"
                    Case 0
                        SQL = SQL & "1"
                    Case 1
                        SQL = SQL & "2"

                End Select

                SQL = SQL & ")"

            Else

                ' The update mirrors the insert column by column, with names wrapped in brackets
                ' and the same literal rules for items 17, 19, 25, 30 and 31. A change to one list
                ' must be copied to the other.
                SQL = "update [ENTIDADES] SET "
                SQL = SQL & "[" & Campos.Item(1) & "]=@P1,"
                SQL = SQL & "[" & Campos.Item(2) & "]=@P2,"
                SQL = SQL & "[" & Campos.Item(3) & "]=@P3,"
                SQL = SQL & "[" & Campos.Item(4) & "]=@P4,"
                SQL = SQL & "[" & Campos.Item(5) & "]=@P5,"
                SQL = SQL & "[" & Campos.Item(6) & "]=@P6,"
                SQL = SQL & "[" & Campos.Item(7) & "]=@P7,"
                SQL = SQL & "[" & Campos.Item(8) & "]=@P8,"
                SQL = SQL & "[" & Campos.Item(9) & "]=@P9,"
                SQL = SQL & "[" & Campos.Item(10) & "]=@P10,"
                SQL = SQL & "[" & Campos.Item(11) & "]=@P11,"
                SQL = SQL & "[" & Campos.Item(12) & "]=@P12,"
                SQL = SQL & "[" & Campos.Item(13) & "]=@P13,"
                SQL = SQL & "[" & Campos.Item(14) & "]=@P14,"
                SQL = SQL & "[" & Campos.Item(15) & "]=@P15,"
                SQL = SQL & "[" & Campos.Item(16) & "]=@P16,"

                If RadioGroupACTIVO.SelectedIndex = 0 Then
                    SQL = SQL & "[" & Campos.Item(17) & "]=1,"
                Else
                    SQL = SQL & "[" & Campos.Item(17) & "]=0,"
                End If

                SQL = SQL & "[" & Campos.Item(18) & "]=@P18,"

                If RadioGroupFormaImputacion.SelectedIndex = 0 Then
                    SQL = SQL & "[" & Campos.Item(19) & "]=1,"
                Else
                    SQL = SQL & "[" & Campos.Item(19) & "]=0,"
                End If

                SQL = SQL & "[" & Campos.Item(20) & "]=@P20,"
                SQL = SQL & "[" & Campos.Item(21) & "]=@P21,"
                SQL = SQL & "[" & Campos.Item(22) & "]=@P22,"
                SQL = SQL & "[" & Campos.Item(23) & "]=@P23,"
                SQL = SQL & "[" & Campos.Item(24) & "]=@P24,"
                SQL = SQL & "[" & Campos.Item(25) & "]=" & CInt(txtModalidadPago.Text) & ","
                SQL = SQL & "[" & Campos.Item(26) & "]=@P26,"
                SQL = SQL & "[" & Campos.Item(27) & "]=@P27,"
                SQL = SQL & "[" & Campos.Item(28) & "]=@P28,"
                SQL = SQL & "[" & Campos.Item(29) & "]=@P29,"

                If CheckBoxFCE.Checked Then
                    SQL = SQL & "[" & Campos.Item(30) & "]=1,"
                Else
                    SQL = SQL & "[" & Campos.Item(30) & "]=0,"
                End If

                Select Case RadioGroupFCE.SelectedIndex
                    Case -1
                        SQL = SQL & "[" & Campos.Item(31) & "]=0"
                    Case 0
                        SQL = SQL & "[" & Campos.Item(31) & "]=1"
                    Case 1
                        SQL = SQL & "[" & Campos.Item(31) & "]=2"

                End Select

            End If


            If mbAddNewFlag = True Then
                'SI FUE INSERT,SIN CONDICION
            Else
                'SI FUE UPDATE, CONDICION

                cmd.Parameters.AddWithValue("@ID", USR_VariablesGlobalesProyecto.IdRegistroActual)
                ' The WHERE clause compares Campos item 0 with @ID, taken from IdRegistroActual.
                ' The parameter is added only on this path because the insert has no @ID.
                SQL = SQL & " WHERE " & Campos.Item(0) & "=@ID"

            End If


            '------------------------------------------------------------------------
            'EJECUCION DEL Query
            '------------------------------------------------------------------------

            Dim dr As SqlDataReader = Nothing
            ' ExecuteReader runs the insert or update; the reader is only closed, never read. The
            ' Finally closes the reader and connection and disposes the command even when
            ' execution throws, and that exception then reaches the outer Catch.
            Try
                cn.Open()
                cmd.CommandText = SQL
                cmd.Connection = cn

                dr = cmd.ExecuteReader
            Finally
                If dr IsNot Nothing Then dr.Close()
                cn.Close()
                cmd.Dispose()
            End Try

            If mbAddNewFlag = True Then
                ' The new row's ID is looked up by name in NombreTabla and kept in
                ' ValorNuevoSimple, which links the bank row below.
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = DEVOLUCION_PRIMARIA(NombreTabla, "ENTIDAD", "ID_ENTIDAD", txtEntidad.Text, True)

                'CREAR UNA ENTIDAD BANCARIA POR DEFECTO
                Dim fldTIPO As String = ""
                ' TIPO P marks a supplier's bank row and C marks a client's.
                If USR_VariablesGlobalesProyecto.EsProveedor Then fldTIPO = "P" Else fldTIPO = "C"
                Try
                    ' Adds one BANCO-CUENTA row for the new entity: the trimmed name with doubled
                    ' apostrophes as holder, ID_BANCO 1, account and CBU '0', ID_TCB 1 and
                    ' PROPIA_B 0. A False from EJECUTAR_SQL is turned into an exception.
                    If Not EJECUTAR_SQL("insert into [BANCO-CUENTA] (TITULAR,ID_BANCO,NRO_CUENTA,NRO_CBU,ID_TCB,PROPIA_B,ID_ENTIDAD,OBSERVACIONES,TIPO) values ( '" & Replace(txtEntidad.Text.Trim, "'", "''") & "',1,'0','0',1,0," & USR_VariablesGlobalesProyecto.ValorNuevoSimple & ",'Cuenta generada por sistema','" & fldTIPO & "')") Then
                        Throw New Exception("No se pudo generar la cuenta bancaria por defecto.")
                    End If
                Catch ex As Exception
                    ' The ENTIDADES row is already written when this runs. The rethrown exception
                    ' reaches the outer Catch, which shows its message and returns False even
                    ' though the entity exists.
                    XtraMessageBox.Show("Hubo un error al generar cuenta bancaria N/A, comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Throw New Exception("system row: " & ex.ToString)
                End Try

            End If


            ' Reached only after every check passed, the statement ran and, for a new record, the
            ' bank row was added.
            Return True

        Catch ex As Exception

            ' Every exception in the method ends here as a message and a False return: CDbl or
            ' CInt on bad numbers, SQL errors, or the rethrown bank-row failure. m_guardar is not
            ' changed here.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


    End Function


End Class
