' Builds the receipt form: on Load it fills the module-level tables behind the entity, cost
' center, balance, value, payment type and current-account editors, then builds the receipt header
' table and binds it to the form's editors. mbAddNewFlag splits the work into a new-receipt path
' and a read-only consultation path. On the new path, IdRegistroActual codes -2, -3, -4 and -6
' pick the entity from other forms, and -6 also rewrites stored rows and inserts an advance line.
' Each table is created once per form, and a Refrescar flag chooses between adding columns and
' clearing rows. In consultation, CreateDataTable sets EnNegro from the loaded row, and Load reads
' it afterwards.
Partial Public Class Recibos
    Inherits DevExpress.XtraEditors.XtraForm

    Dim m_confirmar As Boolean = True
    Dim m_cambios As Boolean = False
    Dim m_guardar As Boolean = False
    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' Holds the receipt header row; its columns come from Campos in order, so the indices used for
    ''' the query and the bindings depend on that array's order.
    ''' </summary>
    Dim tbl As New DataTable(NombreTabla)
    Dim tblEntidades As New DataTable("ENTIDADES")
    Dim tblCC As New DataTable("CC")
    Dim tblSaldos As New DataTable("RECIBOS-SALDOS")
    Dim tblCtaCte As New DataTable("CTACTE")
    Dim tblValores As New DataTable("RECIBOS-VALORES")
    Dim tblTipopagoEntidad As New DataTable("TIPOS PAGO ENTIDAD")

    Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales

    ''' <summary>
    ''' Index 0 is the key used in the WHERE clause; indices 4 to 7 are bound to the entity, totals
    ''' and observations editors.
    ''' </summary>
    Dim Campos() As String = {"ID_REC", "FECHA_REC", "TALONARIO", "NRO_REC", "ID_CLIENTE", "TOTAL_SALDOS", "TOTAL_REC", "OBSERVACIONES", "REFERENCIA", "N_B", "ID_CC"}
    ''' <summary>
    ''' Gives the balances grid a concept picker whose only item is "Anticipo Clientes".
    ''' </summary>
    Dim ComboConceptos As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox

    Dim CopiaFiel As String = ""

    Public Sub New()

        InitializeComponent()

        DevExpress.Skins.SkinManager.EnableFormSkins()

    End Sub

    Private Sub Recibos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        ' Simple add mode forces the new-receipt path whatever mbAddNewFlag held before.
        If USR_VariablesGlobalesProyecto.ModoAddSimple = True Then
            mbAddNewFlag = True
        End If

        '1) Cargar Entidades
        CreateDataTableENTIDADES(False)

        '2) Cargar Centro de Costo
        CreateDataTableCC(False)

        '3) Sacar saldos pendientes
        GridControlSALDOS.ForceInitialize() 'Grilla SALDOS
        GridControlSALDOS.DataSource = CreateDataTableSALDOS(False)

        'VALORES
        GridControlVALORES.DataSource = CreateDataTableVALORES(False)

        ' SeleccionValor runs on every payment-type change and is also called directly with
        ' Nothing arguments further down, so it must cope with a null sender.
        RepositoryItemGridLookUpEditTPE.DataSource = CreateDataTableTPE(False)
        AddHandler RepositoryItemGridLookUpEditTPE.EditValueChanged, AddressOf SeleccionValor


        '4) Cargar Cuenta Corriente
        RepositoryItemGridLookUpEditCTACTE.DataSource = CreateDataTableCTACTE(False)

        ' With the text editor hidden, the user can only pick from the list and cannot type a
        ' concept.
        ComboConceptos.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor

        With ComboConceptos.Items
            .AddRange(New String() {"Anticipo Clientes"})
        End With

        GridControlSALDOS.RepositoryItems.Add(ComboConceptos)

        'Crear Tabla
        CreateDataTable()

        'AGREGO ESTO PARA QUE NO PASE ERROR SI BORRAN EL TALONARIO DESPUES DE HACER UN RECIBO
        If BloquearNroRecibo() = False Then

            ' Closing here and leaving Load skips all the setup below, so none of the
            ' mode-specific code runs.
            Me.Close()
            Exit Sub

        End If

        txtEMPRESA.Text = USR_VariablesGlobalesProyecto.msEmpresa
        txtCUIT_EMPRESA.Text = USR_VariablesGlobalesProyecto.msCuitEmpresa
        lblConIva.Text = USR_VariablesGlobalesProyecto.msIvaEmpresa

        If mbAddNewFlag Then
            Me.Text = Me.Text & " - NUEVO"
            GridLookUpEditENTIDADES.Select()

            ' Code -6 also enters this block, but none of the three entity assignments match it,
            ' so for -6 only the EnNegro branch can apply here.
            If USR_VariablesGlobalesProyecto.IdRegistroActual = -2 Or USR_VariablesGlobalesProyecto.IdRegistroActual = -3 Or USR_VariablesGlobalesProyecto.IdRegistroActual = -4 Or USR_VariablesGlobalesProyecto.IdRegistroActual = -6 Then
                If USR_VariablesGlobalesProyecto.IdRegistroActual = -2 Then
                    GridLookUpEditENTIDADES.EditValue = ComprobantesConcepto.GridLookUpEditEntidades.EditValue
                End If
                If USR_VariablesGlobalesProyecto.IdRegistroActual = -3 Then
                    GridLookUpEditENTIDADES.EditValue = ComprobantesItem.GridLookUpEditEntidades.EditValue
                End If
                If USR_VariablesGlobalesProyecto.IdRegistroActual = -4 Then
                    ' Reads ID_ENTIDAD from the first child row (index 0) under the focused group
                    ' row of the pending-balances grid.
                    GridLookUpEditENTIDADES.EditValue = SaldosPendientes.GridViewCOMPROBANTES.GetRowCellValue(SaldosPendientes.GridViewCOMPROBANTES.GetChildRowHandle(USR_VariablesGlobalesProyecto.FilaEnfocadaSaldos, 0), "ID_ENTIDAD")
                End If

                'SI VIENE DE NOTA DE CREDITO A EFECTIVO
                If USR_VariablesGlobalesProyecto.EnNegro = True Then
                    txtLETRA.ForeColor = Color.Red
                    txtLETRA.BackColor = Color.Transparent
                    lblEtiqueta.Text = "SU PAGO"
                    ' CARGAR_TALONARIO also runs again below for every new receipt, so on this
                    ' path it runs twice.
                    CARGAR_TALONARIO()
                    CreateDataTableTPE(True)
                End If

            End If

            ' Code -6 locks the entity to the one on ComprobantesItem and hides button 1, so the
            ' receipt can only carry the advance built below.
            If USR_VariablesGlobalesProyecto.IdRegistroActual = -6 Then 'viene de comprobantes Items
                'NO HAY TALONARIO

                Me.BOTONERA.Properties.Buttons(1).Visible = False
                GridLookUpEditENTIDADES.EditValue = ComprobantesItem.GridLookUpEditEntidades.EditValue
                GridLookUpEditENTIDADES.Enabled = False
                btnAplicarSaldos.Enabled = False


                GridViewSaldos.BeginDataUpdate()

                'ELIMINO LA GENERACION DE RECIBOS POR ANTICIPO
                If Not USR_SQL.EJECUTAR_SQL("update [RECIBOS-SALDOS] set NRO_REC=999" & CInt(txtNroRecibo.Text) & " WHERE CONCEPTO='Anticipo Clientes' and NRO_REC=" & CInt(txtNroRecibo.Text)) Then
                    MsgBox("Error 228")
                End If

                'ELIMINO LOS VALORES
                If Not USR_SQL.EJECUTAR_SQL("update [RECIBOS-VALORES] set NRO_REC=999" & CInt(txtNroRecibo.Text) & " WHERE DESCRIPCION='Efectivo - MONEDA PESOS' and NRO_REC=" & CInt(txtNroRecibo.Text)) Then
                    MsgBox("Error 231")
                End If

                ' Blocks the UI thread for 1.5 seconds before the insert.
                System.Threading.Thread.Sleep(1500)


                Try
                    ' The single advance line gets ID_CTACTE 0 and N_B 0, takes its amount from
                    ' the voucher total and gets a detail such as "FC A 0001-00000042", with
                    ' quotes doubled. CONTROL is built as "RC-X-" plus talonario and receipt
                    ' number.
                    Dim InsertSQL As String = "insert into [RECIBOS-SALDOS] (NRO_REC,ID_CTACTE,SALDO,CONCEPTO,DETALLE,CONTROL,N_B) values (" & USR_SQL.MASCARA_CEROS(txtNroRecibo.Text, 8) & "," & 0 & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(ComprobantesItem.txtTotal.Text) & ",'" & "Anticipo Clientes" & "','" & (ComprobantesItem.txtTC.Text & " " & ComprobantesItem.txtLETRA.Text & " " & ComprobantesItem.txtNroTalonario.Text & "-" & ComprobantesItem.txtNroComprobante.Text).Replace("'", "''") & "','" & "RC-X-" & txtNroTalonario.Text & "-" & txtNroRecibo.Text & "'," & 0 & ")"

                    USR_SQL.EJECUTAR_SQL(InsertSQL)

                Catch ex As Exception
                    ' Closes the BeginDataUpdate opened above before rethrowing, so the grid is
                    ' not left frozen.
                    GridViewSaldos.EndDataUpdate()
                    Throw New Exception("AgregarItemSaldo Insert error: " & ex.ToString)
                End Try

                GridViewSaldos.EndDataUpdate()

                'Saldos de Recibo
                CreateDataTableSALDOS(True)

                ACTUALIZAR_SALDO()

                'Cta Cte
                RepositoryItemGridLookUpEditCTACTE.DataSource = CreateDataTableCTACTE(True)


                ' Disabling the grid keeps the generated advance line from being edited.
                GridControlSALDOS.Enabled = False


                SeleccionValor(Nothing, Nothing)


            End If

            CARGAR_TALONARIO()

            ' For every other new-receipt origin, the grids are cleared. When the form was opened
            ' from the Entities panel, the entity is then taken from that panel's focused row,
            ' replacing any value set above.
            If USR_VariablesGlobalesProyecto.IdRegistroActual <> -6 Then 'VIENE DE NUEVO RECIBO DESDE GRILLA ENTIDADES

                BORRAR_GRILLAS()
                If USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Entidades" Then
                    GridLookUpEditENTIDADES.EditValue = GrillaPanel.GridView1.GetRowCellValue(GrillaPanel.GridView1.FocusedRowHandle, "ID_ENTIDAD")
                End If

            End If

            ' Button visibility is by position in BOTONERA: new mode hides 2 and 3, and
            ' consultation hides 0 and 1.
            Me.BOTONERA.Properties.Buttons(2).Visible = False
            Me.BOTONERA.Properties.Buttons(3).Visible = False


        Else

            Me.Text = Me.Text & " - CONSULTA"

            Me.BOTONERA.Properties.Buttons(0).Visible = False
            Me.BOTONERA.Properties.Buttons(1).Visible = False

            'NEGRO - RECIBO
            If USR_VariablesGlobalesProyecto.EnNegro = False Then
                txtLETRA.ForeColor = Color.Black
                txtLETRA.BackColor = Color.Transparent
                lblEtiqueta.Text = "RECIBO"
            Else
                txtLETRA.ForeColor = Color.Red
                txtLETRA.BackColor = Color.Transparent
                lblEtiqueta.Text = "SU PAGO"
            End If

            PanelControl2.Enabled = False 'ENTIDADES - CC

            PanelControl7.Enabled = False

            ' Removing the new-item row stops rows from being added in consultation, and the
            ' AllowEdit settings below stop edits to existing cells.
            GridViewSaldos.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
            GridViewValores.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None

            btnAplicarSaldos.Enabled = False

            'Cta Cte
            RepositoryItemGridLookUpEditCTACTE.DataSource = CreateDataTableCTACTE(True)

            GridViewSaldos.RefreshData() 'ACTUALIZA DATOS
            With GridViewSaldos
                .Columns.Item("ID_CTACTE").OptionsColumn.AllowEdit = False
                .Columns.Item("DETALLE").OptionsColumn.AllowEdit = False
                .Columns.Item("SALDO").OptionsColumn.AllowEdit = False
                .Columns.Item("CONCEPTO").OptionsColumn.AllowEdit = False
            End With

            With GridViewValores
                .Columns.Item("ID_TPE").OptionsColumn.AllowEdit = False
            End With

        End If 'mbAddNewFlag

    End Sub

    ''' <summary>
    ''' On a second call, the first Columns.Add raises a duplicate-name error that the Catch
    ''' discards, so the existing schema is kept.
    ''' </summary>
    Public Function CreateDataTable() As DataTable

        Dim lrowcount As Integer = 0

        Try

            tbl.Columns.Add(Campos(lrowcount), GetType(System.Int32)) 'TIPO DE BASE'0
            lrowcount += 1
            tbl.Columns.Add(Campos(lrowcount), GetType(System.DateTime)) 'TIPO DE BASE'1
            lrowcount += 1
            tbl.Columns.Add(Campos(lrowcount), GetType(System.String)) 'TIPO DE BASE'2
            lrowcount += 1
            tbl.Columns.Add(Campos(lrowcount), GetType(System.String)) 'TIPO DE BASE'3
            lrowcount += 1
            tbl.Columns.Add(Campos(lrowcount), GetType(System.Int32)) 'TIPO DE BASE'4
            lrowcount += 1
            tbl.Columns.Add(Campos(lrowcount), GetType(System.Double)) 'TIPO DE BASE'5
            lrowcount += 1
            tbl.Columns.Add(Campos(lrowcount), GetType(System.Double)) 'TIPO DE BASE'6
            lrowcount += 1
            tbl.Columns.Add(Campos(lrowcount), GetType(System.String)) 'TIPO DE BASE'7
            lrowcount += 1
            tbl.Columns.Add(Campos(lrowcount), GetType(System.String)) 'TIPO DE BASE'8
            lrowcount += 1
            tbl.Columns.Add(Campos(lrowcount), GetType(System.Boolean)) 'TIPO DE BASE'9
            lrowcount += 1
            tbl.Columns.Add(Campos(lrowcount), GetType(System.Int32)) 'TIPO DE BASE'10

        Catch
            Err.Clear()
        End Try

        Dim varSql As String
        ' The new-receipt query filters on the literal 0, so the @ID parameter added below is used
        ' only by the consultation query.
        If (mbAddNewFlag = True) Then
            varSql = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=" & 0
        Else
            varSql = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=@ID"
        End If

        Dim connection As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim adapter As New SqlClient.SqlDataAdapter(varSql, connection)
        adapter.SelectCommand.Parameters.AddWithValue("@ID", If(USR_VariablesGlobalesProyecto.IdRegistroActual, ""))
        Dim DataSet As New DataSet("consulta")

        Try
            Try
                ' A failed open is reported. The State check below then skips the fill, and an
                ' empty table is returned.
                connection.Open()

            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number.ToString, ex.Message, True, False)
            End Try

            If (connection.State = ConnectionState.Open) Then

                Try

                    adapter.Fill(DataSet, "consulta")
                    connection.Close()

                    Dim liInd As Integer
                    'Le agrega los datos a la tabla
                    For liInd = 0 To DataSet.Tables("consulta").Rows.Count() - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, DataSet.Tables("consulta").Rows(liInd)))
                    Next

                    If mbAddNewFlag Then
                        ' Dates come from the server clock, not the local machine.
                        txtFechaEnLetras.Text = Format(FG.DEVOLVER_FECHA_SERVER(False), "dddd, dd MMMM yyyy")
                        txtFecha.Text = SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
                    Else
                        ' Consultation reads Rows(0). If no row exists, the error goes to the
                        ' inner Catch, which reports it and skips the rest of this setup.
                        txtFechaEnLetras.Text = Format(tbl.Rows(0)("FECHA_REC"), "dddd, dd MMMM yyyy")
                        txtFecha.Text = tbl.Rows(0)("FECHA_REC")
                    End If

                    If mbAddNewFlag Then
                        ' The next receipt number is padded to 8 digits, so 125 becomes
                        ' "00000125". The cost center defaults to the key of the "N/A" entry.
                        txtNroRecibo.Text = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PROXIMO_RECIBO(), 8)
                        GridLookUpEditCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", "N/A", True)


                        GridLookUpEditCC.Enabled = True

                    Else
                        ' The talonario is padded to 4 digits with a " - " separator, so "1"
                        ' becomes "0001 - ".
                        txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(tbl.Rows(0)("TALONARIO").ToString, 4) & " - "
                        txtNroRecibo.Text = USR_SQL.MASCARA_CEROS(tbl.Rows(0)("NRO_REC").ToString, 8)
                        GridLookUpEditCC.EditValue = tbl.Rows(0)("ID_CC")

                        GridLookUpEditCC.Enabled = False

                    End If

                    'Controles
                    GridLookUpEditENTIDADES.DataBindings.Add("EditValue", tbl, Campos(4))
                    txtTotalSaldos.DataBindings.Add("EditValue", tbl, Campos(5))
                    txtTotalRecibo.DataBindings.Add("EditValue", tbl, Campos(6))
                    txtObservaciones.DataBindings.Add("EditValue", tbl, Campos(7))

                    ' Exit Try leaves only this inner block, so connection.Dispose below still
                    ' runs in new mode.
                    If mbAddNewFlag Then Exit Try

                    ' N_B is a Boolean column, so False compares equal to 0 and gives EnNegro
                    ' False; any other value gives True.
                    If tbl.Rows(0)("N_B") = 0 Then
                        USR_VariablesGlobalesProyecto.EnNegro = False
                    Else
                        USR_VariablesGlobalesProyecto.EnNegro = True
                    End If


                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number.ToString, ex.Message, True, False)
                End Try
            End If

            connection.Dispose()

        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number.ToString, Err.Description, True, False)
            Err.Clear()
        End Try

        ' Always returns the same tbl instance, whether or not the load succeeded.
        Return tbl

    End Function

    Public Function CreateDataTableCC(ByVal Refrescar As Boolean) As DataTable
        ' Fills tblCC and the cost center editor from "CENTRO COSTO", keyed by ID_CC and showing
        ' CC.
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCC, GridLookUpEditCC, "CENTRO COSTO", "ID_CC", "CC", "Centro de Costo", mbAddNewFlag, Refrescar)
    End Function

    Public Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As DataTable
        ' Fills tblEntidades and the entity editor from the client entities view, keyed by
        ' ID_ENTIDAD and showing ENTIDAD_PAGO.
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblEntidades, GridLookUpEditENTIDADES, "VISTA ENTIDADES CLIENTE", "ID_ENTIDAD", "ENTIDAD_PAGO", "Entidades Disponibles", mbAddNewFlag, Refrescar)
    End Function

    Private Sub GridLookUpEditENTIDADES_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditENTIDADES.EditValueChanged

        ' Empty text or text starting with "[" disables the balance and value panels and the apply
        ' button; any other text enables all three.
        If GridLookUpEditENTIDADES.Text.StartsWith("[") Or GridLookUpEditENTIDADES.Text = "" Then

            btnAplicarSaldos.Enabled = False

            PanelControlSALDOS.Enabled = False

            PanelControlVALORES.Enabled = False

        Else

            btnAplicarSaldos.Enabled = True

            PanelControlSALDOS.Enabled = True

            PanelControlVALORES.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Refrescar False adds the columns and must run only once per form, since it sits outside any
    ''' Try. Refrescar True keeps the schema and clears the rows.
    ''' </summary>
    Public Function CreateDataTableSALDOS(ByVal Refrescar As Boolean) As DataTable

        Dim varSql As String

        If Refrescar = False Then
            tblSaldos.Columns.Add("ID_RS", GetType(System.Int32))
            tblSaldos.Columns.Add("NRO_REC", GetType(System.Int32))
            tblSaldos.Columns.Add("CONCEPTO", GetType(System.String))
            tblSaldos.Columns.Add("ID_CTACTE", GetType(System.Int32))
            tblSaldos.Columns.Add("FECHA_VENCIMIENTO", GetType(System.DateTime))
            tblSaldos.Columns.Add("FECHA_COMPROBANTE", GetType(System.DateTime))
            tblSaldos.Columns.Add("DETALLE", GetType(System.String))
            tblSaldos.Columns.Add("DEBE", GetType(System.Double))
            tblSaldos.Columns.Add("HABER", GetType(System.Double))
            tblSaldos.Columns.Add("CONTROL", GetType(System.String))
            tblSaldos.Columns.Add("N_B", GetType(System.Boolean))
            tblSaldos.Columns.Add("SALDO", GetType(System.Double))
        Else
            tblSaldos.Rows.Clear()
        End If

        If (mbAddNewFlag = True) Then

            If USR_VariablesGlobalesProyecto.EnNegro = False Then
                ' Uses the receipt number currently shown, so "00000125" queries NRO_REC 125. Rows
                ' with N_B 1 are excluded, and the largest balances come first.
                varSql = "Select * from [VISTA RECIBOS-SALDOS] WHERE NRO_REC=" & CInt(txtNroRecibo.Text) & " and N_B <> 1 ORDER BY SALDO DESC"
            Else

                'NO TRAIGO SALDOS PORQUE EN NEGRO NO SE MUESTRAN
                Return tblSaldos

            End If
        Else

            ' Consultation loads by the receipt key passed as @ID.
            varSql = "Select * from [VISTA RECIBOS-SALDOS] where ID_REC=@ID ORDER BY SALDO DESC"

        End If

        Dim connection As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim adapter As New SqlClient.SqlDataAdapter(varSql, connection)
        adapter.SelectCommand.Parameters.AddWithValue("@ID", If(USR_VariablesGlobalesProyecto.IdRegistroActual, ""))
        Dim DataSet As New DataSet("consulta")

        Try
            Try
                connection.Open()

            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableSALDOS", Err.Number.ToString, ex.Message, True, False)
            End Try

            If (connection.State = ConnectionState.Open) Then

                Try

                    adapter.Fill(DataSet, "consulta")
                    connection.Close()

                    Dim liInd As Integer
                    'Le agrega los datos a la tabla
                    For liInd = 0 To DataSet.Tables("consulta").Rows.Count() - 1
                        tblSaldos.Rows.Add(CreateRow("VISTA RECIBOS-SALDOS", DataSet.Tables("consulta").Rows(liInd)))
                    Next


                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableSALDOS", Err.Number.ToString, ex.Message, True, False)
                End Try
            End If

            connection.Dispose()

        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableSALDOS", Err.Number.ToString, Err.Description, True, False)
            Err.Clear()
        End Try

        ' Returns the same tblSaldos that the balances grid uses as its DataSource, so refills
        ' show in the grid without rebinding.
        Return tblSaldos

    End Function

End Class
