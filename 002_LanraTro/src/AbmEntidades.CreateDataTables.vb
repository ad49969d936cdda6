' Loads one row of the ENTIDADES table into the form's shared table tbl and fills the lookup lists
' the form's edit controls choose from. It binds the controls to tbl's columns, or sets them
' directly from the row, and applies new-record defaults when mbAddNewFlag is set. mbAddNewFlag
' steers every method here between the new-record path and the edit path. In edit mode, tbl must
' already hold the loaded row before ACTUALIZAR_SALDO or the edit branches read tbl.Rows(0). While
' the user edits, the entity name is checked against existing rows and the current balance is
' shown. On a user close, the flags m_cambios, m_confirmar and m_cancelar decide whether to save,
' discard or keep the form open.
Imports DevExpress
Imports DevExpress.XtraEditors
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class AbmEntidades
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shows the entity's current balance in lblDetalleCtaCte, formatted with two decimals and the
    ''' current culture's separators. A new record always shows 0.
    ''' </summary>
    Private Sub ACTUALIZAR_SALDO()
        Dim LimiteCreditoEntidad As Double

        If mbAddNewFlag = True Then
            LimiteCreditoEntidad = 0
        Else
            ' Needs CreateDataTable to have loaded at least one row into tbl, and it also sets the
            ' shared g_IDENTIDAD as a side effect.
            g_IDENTIDAD = tbl.Rows(0).Item("ID_ENTIDAD").ToString
            LimiteCreditoEntidad = DEVOLVER_SALDO_ACTUAL(g_IDENTIDAD, "")
        End If
        lblDetalleCtaCte.Text = "$ " & Format(LimiteCreditoEntidad, "n2")
        ' The colour depends only on the sign. A balance of -1500.5 gets RGB 155,187,89, while
        ' zero or any positive balance gets RGB 192,80,77.
        If LimiteCreditoEntidad < 0 Then
            lblDetalleCtaCte.BackColor = Color.FromArgb(155, 187, 89)
        Else
            lblDetalleCtaCte.BackColor = Color.FromArgb(192, 80, 77)
        End If
    End Sub

    ''' <summary>
    ''' Runs when txtEntidad loses focus, and only for a new record. It blocks leaving the field
    ''' while an ENTIDADES row already has the same ENTIDAD text.
    ''' </summary>
    Private Sub txtRazonSocial_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEntidad.Validating
        If mbAddNewFlag Then
            ' Single quotes are doubled so a name containing an apostrophe stays a valid SQL
            ' string literal. Any count above zero counts as a duplicate.
            If CANTIDAD_REGISTROS("Select ENTIDAD from [ENTIDADES] where ENTIDAD='" & Replace(txtEntidad.Text, "'", "''") & "'") > 0 Then
                If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = DialogResult.OK Then
                    txtEntidad.Select()
                    ' Cancelling the Validating event keeps focus in txtEntidad until the name is
                    ' changed.
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the 32 typed columns of tbl, named by Campos(0) through Campos(31), and loads the
    ''' selected ENTIDADES row. It then binds or sets every edit control from that row and returns
    ''' tbl. Because it adds bindings that are never removed, it is meant to run once per form
    ''' instance, since WinForms rejects a second binding to the same control property.
    ''' </summary>
    Public Function CreateDataTable() As DataTable
        Dim cn As SqlConnection
        Dim da As SqlDataAdapter
        Dim ds As DataSet

        Dim i As Integer = 0
        Dim y As Integer

        Dim CadenaSQL As String

        Try
            ' Column types must match what the bound editors expect. For example, Campos(14),
            ' Campos(22) and Campos(26) are Integer keys for lookups, Campos(15) is a Date and
            ' Campos(24) is a Double.
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1 '0
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '1
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '2
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '3
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '4
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '5
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '6
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '7
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '8
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '9
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '10
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '11
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '12
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '13
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1 '14
            tbl.Columns.Add(Campos(i), GetType(Date))
            i = i + 1 '15
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '16
            tbl.Columns.Add(Campos(i), GetType(Boolean))
            i = i + 1 '17
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '18
            tbl.Columns.Add(Campos(i), GetType(Boolean))
            i = i + 1 '19
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '20
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '21
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1 '22
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1 '23
            tbl.Columns.Add(Campos(i), GetType(Double))
            i = i + 1 '24
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1 '25
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1 '26
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1 '27
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1 '28
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1 '29
            tbl.Columns.Add(Campos(i), GetType(Boolean))
            i = i + 1 '30
            tbl.Columns.Add(Campos(i), GetType(Integer))
        Catch
            ' A failure here is swallowed. If the columns already exist, the first Add throws a
            ' duplicate-name error, so tbl keeps its earlier columns and loading continues.
            Err.Clear()
        End Try

        If mbAddNewFlag Then
            ' A new record filters on key 0 instead of IdRegistroActual, so only a row stored
            ' under key 0 could be loaded.
            CadenaSQL = "Select * from [" & "ENTIDADES" & "] where " & Campos(0) & "=0"
        Else
            CadenaSQL = "Select * from [" & "ENTIDADES" & "] where " & Campos(0) & "=" & IdRegistroActual
        End If

        cn = New SqlConnection(CadenaConexionSQLWindows)
        da = New SqlDataAdapter(CadenaSQL, cn)
        ds = New DataSet("consulta")

        Try
            Try
                ' A failed open is reported to the user. The state check below then skips
                ' loading and binding, and the caller gets tbl with columns but no rows.
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try
            ' A failed open leaves the connection closed, so everything below is skipped and only
            ' tbl's columns are returned.
            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    ' The connection is closed right after Fill, because the rest of the work uses
                    ' the in-memory DataSet.
                    cn.Close()

                    For y = 0 To ds.Tables("consulta").Rows.Count - 1
                        ' Rows are appended to whatever tbl already holds, never replacing it.
                        tbl.Rows.Add(CreateRow(NombreTabla, ds.Tables("consulta").Rows(y)))
                    Next

                    If mbAddNewFlag Then
                        If EsProveedor Then
                            ' For a new record, index 1 is used when EsProveedor is set and index
                            ' 0 otherwise.
                            txtTE.SelectedIndex = 1
                        Else
                            txtTE.SelectedIndex = 0
                        End If
                        ' For a new record the locality is set directly, not bound, using the
                        ' value that DEVOLUCION_PRIMARIA returns for the active branch from
                        ' SUCURSALES.
                        GridLookUpEditLocalidades.EditValue = DEVOLUCION_PRIMARIA("SUCURSALES", "ID_SUCURSAL", "ID_LOCALIDAD", IdSucursalActiva, True)
                    Else
                        ' Every edit-mode read of tbl.Rows(0) throws when the query returned no
                        ' row. The inner Catch then reports it, and the bindings after that point
                        ' are not made.
                        txtTE.Text = tbl.Rows(0)("TIPO_ENTIDAD") 'puede ser cliente O proveedor
                        txtCONTROL.Text = tbl.Rows(0)("NRO_ENTIDAD").ToString 'en caso de que ya exista en la base de datos
                        lblID.Text = tbl.Rows(0)("ID_ENTIDAD").ToString

                        ' Only an edited record binds the locality to Campos(6). tblLocalidades
                        ' keys are strings too, so the lookup's value matches the column type.
                        GridLookUpEditLocalidades.DataBindings.Add("EditValue", tbl, Campos(6))
                    End If

                    txtEntidad.DataBindings.Add("EditValue", tbl, Campos(3))
                    txtContacto.DataBindings.Add("EditValue", tbl, Campos(4))
                    txtDireccion.DataBindings.Add("EditValue", tbl, Campos(5))
                    txtTelLab.DataBindings.Add("EditValue", tbl, Campos(7))
                    txtTelCel.DataBindings.Add("EditValue", tbl, Campos(8))
                    txtFax.DataBindings.Add("EditValue", tbl, Campos(9))
                    txtEmail.DataBindings.Add("EditValue", tbl, Campos(10))
                    txtWeb.DataBindings.Add("EditValue", tbl, Campos(11))
                    txtCUIT.DataBindings.Add("EditValue", tbl, Campos(12))
                    txtDNI.DataBindings.Add("EditValue", tbl, Campos(13))

                    GridLookUpEditIVA.DataBindings.Add("EditValue", tbl, Campos(14))

                    'COMPROBAR SI ESTÁ EMPLEADO EN ALGUN COMPROBANTE PARA INHABILITAR EDICIÓN
                    If mbAddNewFlag = False Then
                        If CANTIDAD_REGISTROS("Select ID_ENTIDAD from [CP] where ID_ENTIDAD=" & tbl.Rows(0)("ID_ENTIDAD")) > 0 Then
                            GridLookUpEditIVA.Enabled = False
                        Else
                            GridLookUpEditIVA.Enabled = True
                        End If
                    End If

                    txtFechaAlta.DataBindings.Add("EditValue", tbl, Campos(15))
                    txtObservaciones.DataBindings.Add("EditValue", tbl, Campos(16))

                    If mbAddNewFlag Then
                        RadioGroupACTIVO.SelectedIndex = 0 ' SIEMPRE ACTIVO AL CARGAR
                    Else
                        ' ACTIVO_B is compared with 0, so a zero or False value selects index 1
                        ' and any other value selects index 0.
                        If tbl.Rows(0)("ACTIVO_B") = 0 Then
                            RadioGroupACTIVO.SelectedIndex = 1
                        Else
                            RadioGroupACTIVO.SelectedIndex = 0
                        End If
                    End If

                    txtTP.DataBindings.Add("EditValue", tbl, Campos(18))

                    If mbAddNewFlag Then
                        ' For example, with ENTCNTADO set to "S" a new entity starts at index 0
                        ' with "0" days. Any other value gives index 1 with "30" days, and that
                        ' text is not bound to tbl.
                        If PARAMETRO_SISTEMA("ENTCNTADO") = "S" Then
                            RadioGroupFormaImputacion.SelectedIndex = 0 ' SIEMPRE CONTADO AL CARGAR
                            txtModalidadPago.Text = "0"
                        Else
                            RadioGroupFormaImputacion.SelectedIndex = 1 ' SIEMPRE CTA CTE AL CARGAR
                            txtModalidadPago.Text = "30"
                        End If
                        CheckBoxFCE.Checked = False
                    Else
                        'SI EL COBRO PROVEEDOR NO ES PAGO CONTADO
                        If tbl.Rows(0)("PAGO_CONTADO_B") = 0 Then
                            RadioGroupFormaImputacion.SelectedIndex = 1
                        Else
                            RadioGroupFormaImputacion.SelectedIndex = 0
                        End If

                        ' The payment days are bound to Campos(25) only when editing.
                        txtModalidadPago.DataBindings.Add("EditValue", tbl, Campos(25))
                        ' Taken after txtCUIT was bound, so CuitActual keeps the CUIT as stored
                        ' when the form opened.
                        CuitActual = txtCUIT.EditValue

                        ' RECEPTOR_FCE_B is used directly as a condition. RadioGroupFCE is shown
                        ' only when it is true.
                        If tbl.Rows(0)("RECEPTOR_FCE_B") Then
                            CheckBoxFCE.Checked = True
                            RadioGroupFCE.Visible = True
                        Else
                            CheckBoxFCE.Checked = False
                            RadioGroupFCE.Visible = False
                        End If

                    End If

                    txtReferencia.DataBindings.Add("EditValue", tbl, Campos(20))

                    txtIB.DataBindings.Add("EditValue", tbl, Campos(21))

                    GridLookUpEditCUENTAS.DataBindings.Add("EditValue", tbl, Campos(22))

                    If mbAddNewFlag Then
                        GridLookUpEditLP.Text = "0"
                    Else
                        ' The price list lookup is assigned rather than bound, so choosing another
                        ' list does not flow back into tbl through a binding.
                        GridLookUpEditLP.EditValue = tbl.Rows(0)("ID_LP")
                    End If

                    txtLimiteCredito.DataBindings.Add("EditValue", tbl, Campos(24))

                    GridLookUpEditVIAJANTES.DataBindings.Add("EditValue", tbl, Campos(26))

                    If mbAddNewFlag Then
                        txtCE.Text = "No Asignado"
                    Else
                        ' Concatenating with an empty string turns a null CLASE_ENTIDAD into empty
                        ' text instead of failing.
                        txtCE.Text = tbl.Rows(0)("CLASE_ENTIDAD") & "" 'PUEDE SER DEUDOR/ACREEDOR
                    End If

                    GridLookUpEditIB.DataBindings.Add("EditValue", tbl, Campos(28))
                    GridLookUpEditRG.DataBindings.Add("EditValue", tbl, Campos(29))

                    If Not mbAddNewFlag Then
                        ' ESQUEMAFCE maps 0 to no selection (-1), 1 to index 0 and 2 to index 1.
                        ' Any other value only shows a message and leaves the radio group as it
                        ' is.
                        Select Case CInt(tbl.Rows(0)("ESQUEMAFCE"))
                            Case 0
                                RadioGroupFCE.SelectedIndex = -1
                            Case 1
                                RadioGroupFCE.SelectedIndex = 0
                            Case 2
                                RadioGroupFCE.SelectedIndex = 1
                            Case Else
                                MsgBox("ERR RADIO FCE")
                        End Select
                    End If

                Catch ex As Exception
                    ' A failure here has already stopped the remaining bindings. The connection is
                    ' still disposed below.
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            cn.Dispose()
        Catch
            ' Reached only for failures outside the inner handlers, such as Dispose. The error is
            ' reported and then cleared.
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl
    End Function

    Public Function CreateDataTableIB(Refrescar As Boolean) As DataTable
        ' Like the other one-line lookups below, this hands CARGAR_COMBOBOX the form's table, the
        ' lookup control, the source table or view, the key column, the display column, a caption,
        ' the new-record flag and Refrescar.
        Return CARGAR_COMBOBOX(tblIB, GridLookUpEditIB, "CONDICIONES IB", "ID_IB", "IB", "Condición Ingresos Brutos", mbAddNewFlag, Refrescar)
    End Function

    Public Function CreateDataTableVIAJANTES(Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblViajantes, GridLookUpEditVIAJANTES, "VIAJANTES", "ID_VIAJANTE", "VIAJANTE", "Viajantes", mbAddNewFlag, Refrescar)
    End Function

    ''' <summary>
    ''' Fills tblLocalidades from VISTA LOCALIDADES and makes it the data source of the locality
    ''' lookup. The first call must pass Refrescar False, and later calls pass True to reload the
    ''' rows only.
    ''' </summary>
    Public Function CreateDataTableLOCALIDADES(Refrescar As Boolean) As DataTable
        Dim cn As SqlConnection
        Dim da As SqlDataAdapter
        Dim ds As DataSet

        Dim CadenaSQL As String
        Dim y As Integer

        If Not Refrescar Then
            ' These Adds sit outside any Try. A second call with Refrescar False therefore throws
            ' a duplicate-column error to the caller.
            tblLocalidades.Columns.Add("ID_LOCALIDAD", GetType(String))
            tblLocalidades.Columns("ID_LOCALIDAD").Caption = "?"
            tblLocalidades.Columns.Add("LOCALIDAD", GetType(String))
            tblLocalidades.Columns("LOCALIDAD").Caption = "Localidad"
            tblLocalidades.Columns.Add("PROVINCIA", GetType(String))
            tblLocalidades.Columns("PROVINCIA").Caption = "Provincia"
            tblLocalidades.Columns.Add("PAIS", GetType(String))
            tblLocalidades.Columns("PAIS").Caption = "País"
        Else
            ' A refresh keeps the columns and grid layout and replaces only the rows.
            tblLocalidades.Rows.Clear()
        End If

        CadenaSQL = "Select ID_LOCALIDAD,LOCALIDAD,PROVINCIA,PAIS from [VISTA LOCALIDADES]"

        cn = New SqlConnection(CadenaConexionSQLWindows)
        da = New SqlDataAdapter(CadenaSQL, cn)
        ds = New DataSet("consulta")

        Try
            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, ex.Message, True, False)
            End Try
            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    cn.Close()

                    For y = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblLocalidades.Rows.Add(CreateRow("VISTA LOCALIDADES", ds.Tables("consulta").Rows(y)))
                    Next

                    ' Grid columns are added only on the first load, so a refresh does not
                    ' duplicate them in the dropdown view.
                    If Not Refrescar Then
                        'CARGO LAS COLUMNAS VISIBLES DE ANTEMANO
                        Dim Colgridlookupedit As DevExpress.XtraGrid.Columns.GridColumn

                        Colgridlookupedit = GridLookUpEditLocalidades.Properties.View.Columns.AddField("ID_LOCALIDAD")
                        Colgridlookupedit.VisibleIndex = 0
                        Colgridlookupedit.Caption = "?"
                        ' The key column stays in the view but is hidden, so only locality,
                        ' province and country are shown.
                        Colgridlookupedit.Visible = False

                        Colgridlookupedit = GridLookUpEditLocalidades.Properties.View.Columns.AddField("LOCALIDAD")
                        Colgridlookupedit.VisibleIndex = 1
                        Colgridlookupedit.Caption = "Localidad"

                        Colgridlookupedit = GridLookUpEditLocalidades.Properties.View.Columns.AddField("PROVINCIA")
                        Colgridlookupedit.VisibleIndex = 2
                        Colgridlookupedit.Caption = "Provincia"

                        Colgridlookupedit = GridLookUpEditLocalidades.Properties.View.Columns.AddField("PAIS")
                        Colgridlookupedit.VisibleIndex = 3
                        Colgridlookupedit.Caption = "País"
                    End If

                    'ASIGNO EL DATASOURCE
                    With GridLookUpEditLocalidades.Properties
                        .DataSource = tblLocalidades
                        .DisplayMember = "Localidad"
                        .NullText = "[Elija un Item]"
                        ' ValueMember makes the lookup's EditValue the ID_LOCALIDAD string. The
                        ' second DisplayMember assignment, LOCALIDAD, is the one in effect.
                        .ValueMember = "ID_LOCALIDAD"
                        .DisplayMember = "LOCALIDAD"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, ex.Message, True, False)
                End Try
            End If
            cn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' Returned even when the open or load failed, in which case it may have no rows.
        Return tblLocalidades
    End Function

    Public Function CreateDataTableIVA(Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblIVA, GridLookUpEditIVA, "CONDICIONES IVA", "ID_COND_IVA", "COND_IVA", "Condición ante el IVA", mbAddNewFlag, Refrescar)
    End Function

    Public Function CreateDataTableCUENTAS(Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblCuentas, GridLookUpEditCUENTAS, "VISTA CUENTAS COMBOBOX", "ID_PLAN", "CUENTA", "Cuentas Disponibles", mbAddNewFlag, Refrescar)
    End Function

    Public Function CreateDataTableLP(Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblLP, GridLookUpEditLP, "VISTA LISTA PRECIOS", "ID_LP", "LISTA", "Listas Disponibles", mbAddNewFlag, Refrescar)
    End Function

    Public Function CreateDataTableRG(Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblRG, GridLookUpEditRG, "RET GAN", "ID_RG", "RG", "Retención", mbAddNewFlag, Refrescar)
    End Function

    ''' <summary>
    ''' Only closes started by the user are checked, and any other close reason passes through
    ''' untouched.
    ''' </summary>
    Private Sub AbmEntidades_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                ' Without m_confirmar no question is asked, and the save runs.
                If m_confirmar Then
                    ' Yes marks the record for saving, No closes without saving, and Cancel keeps
                    ' the form open.
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Asterisk)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                        Case Windows.Forms.DialogResult.Abort

                        Case Windows.Forms.DialogResult.Retry

                        Case Windows.Forms.DialogResult.Ignore

                    End Select
                Else
                    m_guardar = True
                End If
                If m_guardar Then
                    ' A failed save cancels the close, so the user stays on the form with the
                    ' pending edits.
                    If Not ACTUALIZAR_REGISTRO() Then
                        e.Cancel = True
                    End If
                End If
            Else
                ' With no changes, the form closes only when m_cancelar is set; otherwise the
                ' close is refused.
                If Not m_cancelar Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

End Class
