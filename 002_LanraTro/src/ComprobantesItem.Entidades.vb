' Picks the voucher type shown in txtTC, loads the entity lookup from the database, normalizes
' reference numbers, reacts to fiscal printer events and keeps the exempt and taxed amounts adding
' up to the subtotal. CreateDataTableENTIDADES builds its query from the SISBUS system parameter,
' EsProveedor, mbAddNewFlag and ClaseEntidad, then fills the shared tblENTIDADES and binds it to
' GridLookUpEditEntidades. Edits to txtExento or txtGravado call BALANCEAR_EXENTO or
' BALANCEAR_GRAVADO, which rewrite the other amount and then call ACTUALIZAR_IMPORTES. The
' Balancear, mbAddNewFlag and ActualizarImportes flags decide whether that balancing runs.
Imports DevExpress.XtraEditors

Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Only acts while a new voucher is being added. With mbViaOT and an FCE emitter, the total is
    ''' compared with the FCE_MONTO parameter: a total of 500000 against a limit of 400000 gives
    ''' "FCE Factura", and a lower total gives "Factura". Any of the six recognized types is then
    ''' copied to txtTC as is, and any other value falls back to "FCE Factura" or "Factura"
    ''' depending on EsEmisorFCE.
    ''' </summary>
    Private Sub CONTROL_TC()
        'Este procedimiento deberia dejar el TC segun el mbTipoMovimiento
        If mbAddNewFlag = True Then
            If mbViaOT = True AndAlso EsEmisorFCE Then
                If CDbl(txtTotal.Text) >= CDbl(PARAMETRO_SISTEMA("FCE_MONTO")) Then
                    TipoMovimiento = "FCE Factura"
                Else
                    TipoMovimiento = "Factura"
                End If
            End If
            Select Case TipoMovimiento
                Case "Factura", "FCE Factura"
                    txtTC.Text = TipoMovimiento
                Case "Nota de Crédito", "FCE Nota de Crédito"
                    txtTC.Text = TipoMovimiento
                Case "Nota de Débito", "FCE Nota de Débito"
                    txtTC.Text = TipoMovimiento
                Case Else
                    If EsEmisorFCE Then
                        txtTC.Text = "FCE Factura"
                    Else
                        txtTC.Text = "Factura"
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Shows the printer's description of the fiscal status flags that came with the event.
    ''' </summary>
    Private Sub AxHASAR1_ErrorFiscal(ByVal sender As Object, ByVal e As AxFiscalPrinterLib._FiscalEvents_ErrorFiscalEvent) Handles AxHASAR1.ErrorFiscal
        MsgBox("Error Fiscal: " & AxHASAR1.DescripcionStatusFiscal(e.flags))
    End Sub

    Private Sub AxHASAR1_ErrorImpresora(ByVal sender As Object, ByVal e As AxFiscalPrinterLib._FiscalEvents_ErrorImpresoraEvent) Handles AxHASAR1.ErrorImpresora
        ' Printer errors only stop execution when a debugger is attached; otherwise the event has
        ' no effect.
        If Debugger.IsAttached Then Debugger.Break()
    End Sub

    Private Sub AxHASAR1_ImpresoraNoResponde(ByVal sender As Object, ByVal e As AxFiscalPrinterLib._FiscalEvents_ImpresoraNoRespondeEvent) Handles AxHASAR1.ImpresoraNoResponde
        If Debugger.IsAttached Then Debugger.Break()
    End Sub
    ''' <summary>
    ''' The busy and OK printer events are handled with empty bodies.
    ''' </summary>
    Private Sub AxHASAR1_ImpresoraOcupada(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxHASAR1.ImpresoraOcupada

    End Sub
    Private Sub AxHASAR1_ImpresoraOK(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxHASAR1.ImpresoraOK

    End Sub
    Private Sub txtTalonarioRef_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTalonarioRef.LostFocus
        ' The reference is passed through MASCARA_CEROS with width 4 here, and the reference
        ' number below with width 8, whenever each field loses focus.
        txtTalonarioRef.Text = MASCARA_CEROS(txtTalonarioRef.Text, 4)
    End Sub

    Private Sub txtNumeroRef_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroRef.LostFocus
        txtNumeroRef.Text = MASCARA_CEROS(txtNumeroRef.Text, 8)
    End Sub

    ''' <summary>
    ''' With Refrescar False the three columns are created, so that call must happen once, before
    ''' any refresh; a second False call would add columns with names that already exist. Refrescar
    ''' True keeps the columns and only clears the rows. The same tblENTIDADES instance is returned
    ''' and bound every time.
    ''' </summary>
    Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean, Optional ByVal ClaseEntidad As String = "", Optional ByVal IdTabla As String = "-1") As DataTable

        If Refrescar = False Then
            ' Create columns for the DataTable.
            tblENTIDADES.Columns.Add("ID_ENTIDAD", GetType(String))
            tblENTIDADES.Columns.Add("ENTIDAD_COMPLETA", GetType(String))
            tblENTIDADES.Columns.Add("CLASE_ENTIDAD", GetType(String))
        Else
            tblENTIDADES.Rows.Clear()
        End If

        Dim mySQLCommand As String = ""

        ' In this branch, with SISBUS set to "S" for a client voucher, the queries are narrowed to
        ' a single entity through @ID_ENTIDAD.
        If PARAMETRO_SISTEMA("SISBUS") = "S" And EsProveedor = False Then
            If mbAddNewFlag = True Then
                If EsProveedor = True Then
                    mySQLCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where ACTIVO_B=1 AND TIPO_ENTIDAD='Proveedor' and TP='Articulos' AND ID_ENTIDAD=0 ORDER BY ENTIDAD_COMPLETA"
                Else
                    mySQLCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' and ACTIVO_B = 1 "

                    ' When the Presupuestos form is not open and IdTabla still holds its default
                    ' "-1", the entity comes from the focused row of GrillaPanel's grid.
                    If EstaAbierto(Presupuestos) = False And IdTabla = -1 Then
                        IdTabla = GrillaPanel.GridView1.GetRowCellValue(GrillaPanel.GridView1.FocusedRowHandle, "ID_ENTIDAD")
                    End If

                    ' If no entity id was obtained, neither the id filter nor the ORDER BY is
                    ' appended, and all active clients are listed.
                    If IsNothing(IdTabla) = False Then
                        mySQLCommand = mySQLCommand & " AND ID_ENTIDAD=@ID_ENTIDAD ORDER BY ENTIDAD_COMPLETA"
                    End If
                End If
            Else
                If EsProveedor = True Then
                    mySQLCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD from [VISTA ENTIDADES] where TIPO_ENTIDAD='Proveedor' and TP='Articulos' AND ID_ENTIDAD=@ID_ENTIDAD ORDER BY ENTIDAD_COMPLETA"
                Else
                    mySQLCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' "

                    ' "Cliente" excludes entities of class Seguro, "Seguro" keeps only them, and
                    ' "" or "Franquicia" add no class filter.
                    Select Case ClaseEntidad
                        Case ""
                        Case "Cliente"
                            mySQLCommand = mySQLCommand & " AND CLASE_ENTIDAD <> '" & "Seguro" & "' "
                        Case "Seguro"
                            mySQLCommand = mySQLCommand & " AND CLASE_ENTIDAD = '" & "Seguro" & "' "
                        Case "Franquicia"

                    End Select
                    mySQLCommand = mySQLCommand & " AND ID_ENTIDAD=@ID_ENTIDAD ORDER BY ENTIDAD_COMPLETA"
                End If
            End If
        Else
            ' Without single-entity lookup, new vouchers list only active entities (ACTIVO_B = 1),
            ' while editing lists inactive ones too.
            If mbAddNewFlag = True Then

                If EsProveedor = True Then
                    mySQLCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where ACTIVO_B=1 AND TIPO_ENTIDAD='Proveedor' and TP='Articulos' and ACTIVO_B = 1 ORDER BY ENTIDAD_COMPLETA"
                Else
                    ' A ClaseEntidad outside these four values leaves mySQLCommand empty, so Fill
                    ' fails and the error is reported through PROCESAR_ERROR.
                    Select Case ClaseEntidad
                        Case ""
                            mySQLCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B  from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' and ACTIVO_B = 1 ORDER BY ENTIDAD_COMPLETA"
                        Case "Cliente"
                            mySQLCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B  from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' and ACTIVO_B = 1 ORDER BY ENTIDAD_COMPLETA"
                        Case "Seguro"
                            mySQLCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B  from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' and ACTIVO_B = 1 AND CLASE_ENTIDAD = 'Seguro' ORDER BY ENTIDAD_COMPLETA"
                        Case "Franquicia"
                            mySQLCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B  from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' and ACTIVO_B = 1 ORDER BY ENTIDAD_COMPLETA"
                    End Select
                End If
            Else
                If EsProveedor = True Then
                    mySQLCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD from [VISTA ENTIDADES] where TIPO_ENTIDAD='Proveedor' and TP='Articulos' ORDER BY ENTIDAD_COMPLETA"
                Else
                    Select Case ClaseEntidad
                        Case ""
                            mySQLCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' ORDER BY ENTIDAD_COMPLETA"
                        Case "Cliente"
                            mySQLCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' ORDER BY ENTIDAD_COMPLETA"
                        Case "Seguro"
                            mySQLCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' AND CLASE_ENTIDAD = 'Seguro' ORDER BY ENTIDAD_COMPLETA"
                        Case "Franquicia"
                            mySQLCommand = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD from [VISTA ENTIDADES] where TIPO_ENTIDAD='Cliente' ORDER BY ENTIDAD_COMPLETA"
                    End Select
                End If
            End If
        End If

        Dim sqlCnn As SqlClient.SqlConnection = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim sqlDta As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(mySQLCommand, sqlCnn)
        ' The parameter is added for every query, including those that never reference it; a
        ' Nothing id is sent as DBNull.
        sqlDta.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", If(IdTabla Is Nothing, CObj(DBNull.Value), IdTabla))
        Dim sqlDts As New DataSet("consulta")

        Dim e As Exception
        Dim i As Integer

        Try
            Try
                ' A failed open is reported through PROCESAR_ERROR. The state check below then skips
                ' the load, and the table is returned as it was.
                sqlCnn.Open()
            Catch e
                PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, e.Message, True, False)
            End Try

            If sqlCnn.State = ConnectionState.Open Then
                Try
                    ' The connection is closed right after Fill, and each result row is converted
                    ' by CreateRow into the row shape used for "ENTIDADES".
                    sqlDta.Fill(sqlDts, "consulta")
                    sqlCnn.Close()

                    For i = 0 To sqlDts.Tables("consulta").Rows.Count - 1
                        tblENTIDADES.Rows.Add(CreateRow("ENTIDADES", sqlDts.Tables("consulta").Rows(i)))
                    Next

                    ' The grid columns are added only on the first build; ID_ENTIDAD is kept
                    ' hidden as the value column and ENTIDAD_COMPLETA is shown at 250 wide.
                    If Refrescar = False Then
                        Dim col = GridLookUpEditEntidades.Properties.View.Columns.AddField("ID_ENTIDAD")
                        col.VisibleIndex = 0
                        col.Caption = "?"
                        col.Visible = False

                        Dim col2 = GridLookUpEditEntidades.Properties.View.Columns.AddField("ENTIDAD_COMPLETA")
                        col2.VisibleIndex = 1
                        col2.Caption = "Entidad"
                        col2.Width = 250

                    End If

                    ' The binding is reapplied on every call, so a refresh shows the newly loaded
                    ' rows.
                    With GridLookUpEditEntidades.Properties
                        .DataSource = tblENTIDADES
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "ENTIDAD_COMPLETA"
                        .View.BestFitColumns()
                    End With

                Catch e
                    PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, e.Message, True, False)
                End Try
            End If

            sqlCnn.Dispose()
        Catch
            ' Errors outside the inner handlers are reported from the Err object, which is then
            ' cleared.
            PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblENTIDADES

    End Function

    '05-06-2021: Uso este control para los sumandos, porque si uso el calculate, pais mal
    Private Sub txtExento_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExento.EditValueChanged
        ' An empty field is ignored, so clearing it does not trigger balancing on a blank value.
        If txtExento.Text = "" Then Exit Sub
        BALANCEAR_EXENTO()
    End Sub

    Private Sub txtGravado_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGravado.EditValueChanged
        If txtGravado.Text = "" Then Exit Sub
        BALANCEAR_GRAVADO()
    End Sub

    ''' <summary>
    ''' Leaving a non-empty amount field turns ActualizarImportes back on.
    ''' </summary>
    Private Sub txtGravado_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGravado.LostFocus
        If txtGravado.Text = "" Then Exit Sub
        ActualizarImportes = True
    End Sub

    Private Sub txtExento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExento.LostFocus
        If txtExento.Text = "" Then Exit Sub
        ActualizarImportes = True
    End Sub

    ''' <summary>
    ''' Runs only when Balancear is on and a new voucher is being added. The text fields are
    ''' subtracted through implicit numeric conversion. With subtotal 1000 and exento 300, the
    ''' difference is 700, so txtGravado becomes 700. Setting txtGravado raises its EditValueChanged
    ''' handler, which finds a zero difference and goes straight to ACTUALIZAR_IMPORTES. With exento
    ''' 1200 the balance would be -200, so gravado is set to "0,00", and the method exits with
    ''' ActualizarImportes still False and without calling ACTUALIZAR_IMPORTES.
    ''' </summary>
    Private Sub BALANCEAR_EXENTO()
        If Balancear = False Then Exit Sub
        If mbAddNewFlag = False Then Exit Sub

        'Antes de actualizar, me fijo si son iguales
        If (txtSubtotal.Text - txtExento.Text - txtGravado.Text) <> 0 Then 'Necesito actualizar
            ' ActualizarImportes stays off while the other field is being rewritten.
            ActualizarImportes = False
            Dim dblSaldo As Double = (Math.Round(CDbl(txtSubtotal.Text), 2) - Math.Round(CDbl(txtExento.Text), 2))
            If dblSaldo < 0 Then
                txtGravado.Text = "0,00"
                Exit Sub
            Else
                txtGravado.Text = dblSaldo
            End If
        End If

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    ''' <summary>
    ''' Mirror of BALANCEAR_EXENTO: exento becomes the rounded subtotal minus gravado. With subtotal
    ''' 1000 and gravado 250, exento becomes 750. A negative balance sets exento to "0,00" and exits
    ''' before ACTUALIZAR_IMPORTES.
    ''' </summary>
    Private Sub BALANCEAR_GRAVADO()
        If Balancear = False Then Exit Sub
        If mbAddNewFlag = False Then Exit Sub

        'Antes de actualizar, me fijo si son iguales
        If (txtSubtotal.Text - txtExento.Text - txtGravado.Text) <> 0 Then 'Necesito actualizar
            ActualizarImportes = False
            Dim dblSaldo As Double = (Math.Round(CDbl(txtSubtotal.Text), 2) - Math.Round(CDbl(txtGravado.Text), 2))
            If dblSaldo < 0 Then
                txtExento.Text = "0,00"
                Exit Sub
            Else
                txtExento.Text = dblSaldo
            End If
        End If

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub
End Class
