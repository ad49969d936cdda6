' Drives the balances part of a voucher compensation form: it loads the "FV" current-account
' references into the shared lookup table tblCtaCte, totals the SALDO column of the balances grid,
' locks the movement number, and writes compensation entries into CTACTE. The apply button clears
' the grids, opens the SaldosCompensacion dialog, then reloads the balances with
' CreateDataTableSALDOS(True) and recomputes the total with ACTUALIZAR_SALDO. The entity chosen in
' GridLookUpEditENTIDADES scopes the lookup query, the lookup filter and each inserted entry.
' CreateDataTableCTACTE must be called once with False, which builds the columns and the binding,
' before any call with True.
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports System.Globalization.CultureInfo
Imports KRN_FuncionesGenerales
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Printing

Partial Public Class CompensacionComprobantes
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' With Refrescar False it adds the four columns and, after a successful fill, sets up the
    ''' lookup columns and binding. With True it only clears and reloads rows, so False must be used
    ''' just once, because DataTable rejects column names that already exist.
    ''' </summary>
    Function CreateDataTableCTACTE(ByVal Refrescar As Boolean) As Data.DataTable
        If Refrescar = False Then
            tblCtaCte.Columns.Add("ID_CTACTE", GetType(System.Int32))
            tblCtaCte.Columns.Add("REFERENCIA", GetType(System.String))
            tblCtaCte.Columns.Add("CONTROL", GetType(System.String))
            tblCtaCte.Columns.Add("ID_ENTIDAD", GetType(System.Int32))
        Else
            tblCtaCte.Rows.Clear()
        End If
        Dim query As String
        ' With no entity text the list covers "FV" references of every entity; otherwise it is
        ' limited to the selected entity.
        If GridLookUpEditENTIDADES.Text = "" Then
            query = "Select ID_CTACTE,REFERENCIA,CONTROL,ID_ENTIDAD from [VISTA COMBOBOX CTACTE SALDOS] WHERE (REFERENCIA LIKE N'FV%') ORDER BY REFERENCIA"
        Else
            query = "Select ID_CTACTE,REFERENCIA,CONTROL,ID_ENTIDAD from [VISTA COMBOBOX CTACTE SALDOS] WHERE ID_ENTIDAD=@ID_ENTIDAD AND (REFERENCIA LIKE N'FV%') ORDER BY REFERENCIA"
        End If
        Dim conexion = New SqlConnection(cadenaConexionSQLWindows)
        Dim data As New SqlDataAdapter(query, conexion)
        ' The parameter is always added, though the first query ignores it; a null entity falls
        ' back to 0, so the parameter is never null.
        data.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", If(GridLookUpEditENTIDADES.EditValue, 0))
        Dim ds As New DataSet("consulta")
        Try
            Try
                ' A failed open is reported to the user. The state check below then skips
                ' the fill, so the table comes back with no rows.
                conexion.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableCTACTE", Err.Number, ex.Message, True, False)
            End Try
            If conexion.State = ConnectionState.Open Then
                Try
                    data.Fill(ds, "consulta")
                    ' The connection is closed as soon as the fill ends, before the fetched rows
                    ' are copied into tblCtaCte.
                    conexion.Close()
                    For Each row As DataRow In ds.Tables("consulta").Rows
                        ' Each fetched row is copied through CreateRow, which is given the view
                        ' name, so tblCtaCte keeps the same object and only its rows change across
                        ' refreshes.
                        tblCtaCte.Rows.Add(CreateRow("VISTA COMBOBOX CTACTE SALDOS", row))
                    Next
                    If Refrescar = False Then
                        ' ID_CTACTE is added to the lookup view but hidden, so users pick by the
                        ' "Comprobante" text while the key stays available as the value member.
                        Dim colABR As GridColumn = RepositoryItemGridLookUpEditCTACTE.View.Columns.AddField("ID_CTACTE")
                        colABR.VisibleIndex = 0
                        colABR.Visible = False
                        Dim colLocalidad As GridColumn = RepositoryItemGridLookUpEditCTACTE.View.Columns.AddField("REFERENCIA")
                        With colLocalidad
                            .VisibleIndex = 1
                            .Caption = "Comprobante"
                            .Width = 90
                            .OptionsColumn.AllowSize = False
                            .OptionsColumn.AllowMove = False
                            .OptionsColumn.AllowShowHide = False
                        End With
                        ' The binding points at tblCtaCte itself, so later refresh calls that
                        ' reload its rows need no rebinding.
                        With RepositoryItemGridLookUpEditCTACTE
                            .DataSource = tblCtaCte
                            .NullText = "[Elija un Comprobante]"
                            .ValueMember = "ID_CTACTE"
                            .DisplayMember = "REFERENCIA"
                        End With
                    End If
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableCTACTE", Err.Number, ex.Message, True, False)
                End Try
            End If
            conexion.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableCTACTE", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' The shared table is returned even after a failure, in which case it may have no rows.
        Return tblCtaCte
    End Function

    ''' <summary>
    ''' Sums SALDO over the grid's rows by index and writes the result to txtTotalSaldos; rows of
    ''' 100.5 and -20 give 80.5, and an empty table gives 0.
    ''' </summary>
    Sub ACTUALIZAR_SALDO()
        Dim totalSaldos As Double = 0
        Try
            If tblSaldos.Rows.Count - 1 >= 0 Then
                For i As Integer = 0 To tblSaldos.Rows.Count - 1
                    totalSaldos = totalSaldos + CDbl(GridViewSaldos.GetDataRow(i)("SALDO"))
                Next
            End If
            ' The Double is converted to text with the current culture's format.
            txtTotalSaldos.Text = totalSaldos
        Catch ex As Exception
            ' Any failure is rethrown with the method name and the full exception text, so callers
            ' must handle it.
            Throw New Exception("Actualizar Saldo error: " & ex.ToString)
        End Try
    End Sub

    Private Sub btnAplicarSaldos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAplicarSaldos.Click
        ' Stops when the entity box shows bracketed text or nothing, so the dialog opens only with
        ' an entity selected.
        If GridLookUpEditENTIDADES.Text.StartsWith("[") = True Then
            Exit Sub
        End If
        If GridLookUpEditENTIDADES.Text = "" Then
            Exit Sub
        End If
        ' The order matters: grids are cleared, balances made editable, the modal dialog runs and
        ' is disposed, and only then are balances reloaded and totalled.
        BORRAR_GRILLAS()
        Me.GridViewSaldos.OptionsBehavior.Editable = True
        SaldosCompensacion.ShowDialog()
        SaldosCompensacion.Dispose()
        CreateDataTableSALDOS(True)
        ACTUALIZAR_SALDO()
    End Sub

    ''' <summary>
    ''' Returns True only after it finds no lock and records one for the movement number, keyed "MN"
    ''' when EnNegro is set and NombreTabla otherwise. An existing lock shows a warning and returns
    ''' False.
    ''' </summary>
    Function BloquearNroMOV() As Boolean
        Try
            If EnNegro = True Then
                If REGISTRO_BLOQUEADO("MN", txtNroMOV.Text) = True Then
                    XtraMessageBox.Show("La compensación de comprobantes está siendo utilizada por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    BloquearNroMOV = False
                Else
                    INGRESAR_BLOQUEO("MN", txtNroMOV.Text)
                    BloquearNroMOV = True
                End If
            Else
                If REGISTRO_BLOQUEADO(NombreTabla, txtNroMOV.Text) = True Then
                    XtraMessageBox.Show("La compensación de comprobantes está siendo utilizada por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    BloquearNroMOV = False
                Else
                    INGRESAR_BLOQUEO(NombreTabla, txtNroMOV.Text)
                    BloquearNroMOV = True
                End If
            End If
        Catch ex As Exception
            ' On any error it also ends the balances grid's data update before returning False.
            Me.GridViewSaldos.EndDataUpdate()
            BloquearNroMOV = False
        End Try
    End Function

    ''' <summary>
    ''' Inserts one CTACTE row for the balance at grid row FilaSaldos, linked to the account entry
    ''' IdCtaCte chosen for it.
    ''' </summary>
    Sub AgregarComprobanteCtaCte(ByVal FilaSaldos As Integer, ByVal NroRec As Integer, ByVal IdCtaCte As Integer)
        Dim ProveedorB As Integer
        Dim impdebe As String
        Dim imphaber As String
        Dim cadena As String
        Dim nrocomp As String
        Dim ComprobanteCtaCte As String
        Dim Comprobante As String
        Dim idEntidad As String
        Try
            ' The value from DEVOLUCION_PRIMARIA over ENTIDADES is later stored as NRO_CUIT.
            idEntidad = USR_SQL.DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "CUIT", GridLookUpEditENTIDADES.EditValue, False)
            If txtTE.Text = "Cliente" Then
                If USR_VariablesGlobalesProyecto.EnNegro = True Then
                    nrocomp = "MNC-X-" & txtNroTalonario.Text & "-" & txtNroMOV.Text.Trim
                Else
                    nrocomp = "MIC-X-" & txtNroTalonario.Text & "-" & txtNroMOV.Text.Trim
                End If
            Else
                If EnNegro = True Then
                    nrocomp = "MNP-X-" & txtNroTalonario.Text & "-" & txtNroMOV.Text.Trim
                Else
                    nrocomp = "MIP-X-" & txtNroTalonario.Text & "-" & txtNroMOV.Text.Trim
                End If
            End If
            ' The linked entry's REFERENCIA decides the debit or credit side below and is stored
            ' as CONTROL.
            ComprobanteCtaCte = USR_SQL.DEVOLUCION_PRIMARIA("CTACTE", "ID_CTACTE", "REFERENCIA", IdCtaCte, False)
            Comprobante = nrocomp

            ' Clients put references starting NCC, NCE, ANC or ACC in DEBE and all others in
            ' HABER; suppliers put NCP, CIP, ANP or ACP in HABER and the rest in DEBE. A client
            ' balance of -150 against an "FV" entry gives DEBE "0" and HABER 150 formatted,
            ' because Abs drops the sign.
            If txtTE.Text = "Cliente" Then
                If ComprobanteCtaCte.StartsWith("NCC") = True Or ComprobanteCtaCte.StartsWith("NCE") = True Or ComprobanteCtaCte.StartsWith("ANC") = True Or ComprobanteCtaCte.StartsWith("ACC") = True Then
                    impdebe = SIS_FuncionesGenerales.FORMATO_IMPORTE(System.Math.Abs(GridViewSaldos.GetRowCellValue(FilaSaldos, "SALDO")))
                    imphaber = 0
                Else
                    impdebe = 0
                    imphaber = SIS_FuncionesGenerales.FORMATO_IMPORTE(System.Math.Abs(GridViewSaldos.GetRowCellValue(FilaSaldos, "SALDO")))
                End If
            Else
                If ComprobanteCtaCte.StartsWith("NCP") = True Or ComprobanteCtaCte.StartsWith("CIP") = True Or ComprobanteCtaCte.StartsWith("ANP") = True Or ComprobanteCtaCte.StartsWith("ACP") = True Then
                    imphaber = SIS_FuncionesGenerales.FORMATO_IMPORTE(System.Math.Abs(GridViewSaldos.GetRowCellValue(FilaSaldos, "SALDO")))
                    impdebe = 0
                Else
                    imphaber = 0
                    impdebe = SIS_FuncionesGenerales.FORMATO_IMPORTE(System.Math.Abs(GridViewSaldos.GetRowCellValue(FilaSaldos, "SALDO")))
                End If
            End If
            ' PROVEEDOR_B follows the global EsProveedor flag rather than the client or supplier
            ' text in txtTE.
            If USR_VariablesGlobalesProyecto.EsProveedor Then
                ProveedorB = 1
            Else
                ProveedorB = 0
            End If
            'Ingreso al Comprobante
            cadena = "insert into [CTACTE] (NRO_CUIT,FECHA_PAGO,FECHA_COMPROBANTE,CONCEPTO,DEBE,HABER,REFERENCIA,CONTROL,PROVEEDOR_B,ID_ENTIDAD,SALDADO_B,FECHA_VENCIMIENTO,REF_CTACTE) values (@NRO_CUIT,@FECHA_PAGO,@FECHA_COMPROBANTE,@CONCEPTO,@DEBE,@HABER,@REFERENCIA,@CONTROL,@PROVEEDOR_B,@ID_ENTIDAD,0,@FECHA_VENCIMIENTO,@REF_CTACTE)"
            ' The Using blocks close the connection even when the insert fails. SALDADO_B is fixed
            ' at 0, all three dates use the server date, and REFERENCIA and REF_CTACTE both get
            ' the built reference.
            Using conexionInsert As New SqlConnection(cadenaConexionSQLWindows)
                Using comando As New SqlCommand(cadena, conexionInsert)
                    comando.Parameters.AddWithValue("@NRO_CUIT", If(CObj(idEntidad), DBNull.Value))
                    comando.Parameters.AddWithValue("@FECHA_PAGO", SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(True)))
                    comando.Parameters.AddWithValue("@FECHA_COMPROBANTE", SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(True)))
                    comando.Parameters.AddWithValue("@CONCEPTO", Convert.ToString(GridViewSaldos.GetRowCellValue(FilaSaldos, "DETALLE")))
                    comando.Parameters.AddWithValue("@DEBE", impdebe)
                    comando.Parameters.AddWithValue("@HABER", imphaber)
                    comando.Parameters.AddWithValue("@REFERENCIA", nrocomp)
                    comando.Parameters.AddWithValue("@CONTROL", If(CObj(ComprobanteCtaCte), DBNull.Value))
                    comando.Parameters.AddWithValue("@PROVEEDOR_B", ProveedorB)
                    comando.Parameters.AddWithValue("@ID_ENTIDAD", If(GridLookUpEditENTIDADES.EditValue, DBNull.Value))
                    comando.Parameters.AddWithValue("@FECHA_VENCIMIENTO", SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(True)))
                    comando.Parameters.AddWithValue("@REF_CTACTE", Comprobante)
                    conexionInsert.Open()
                    comando.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            ' Errors are rethrown wrapped with the method name and full exception text.
            Throw New Exception("AgregarComprobanteCtaCte Insert error: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' On Delete, after OK is confirmed, a real row is removed from the grid only if its
    ''' [MI-SALDOS] record, found by ID_RS, is deleted first. A negative handle is dropped from the
    ''' grid alone.
    ''' </summary>
    Private Sub GridControlSALDOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControlSALDOS.KeyDown
        'DISPARO UN KEYDOWN MANUAL
        Select Case e.KeyCode
            Case Keys.Delete
                If XtraMessageBox.Show("Desea eliminar el saldo seleccionado ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    If GridViewSaldos.FocusedRowHandle > -1 Then
                        If ELIMINAR_REGISTRO_GENERAL("DELETE from [MI-SALDOS] where [ID_RS]=" & GridViewSaldos.GetRowCellValue(GridViewSaldos.FocusedRowHandle, "ID_RS")) = True Then
                            GridViewSaldos.DeleteRow(GridViewSaldos.FocusedRowHandle)
                            GridViewSaldos.LayoutChanged()
                            ACTUALIZAR_SALDO()
                        End If
                    Else
                        GridViewSaldos.DeleteRow(GridViewSaldos.FocusedRowHandle)
                        GridViewSaldos.LayoutChanged()
                        ACTUALIZAR_SALDO()
                    End If
                    ' After a deletion, the entity lookup is enabled again once at most one row
                    ' remains.
                    If GridViewSaldos.RowCount - 1 <= 0 Then
                        GridLookUpEditENTIDADES.Enabled = True
                    End If
                    Exit Sub
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Each time the comprobante editor opens, its list is swapped for a view of its table sorted
    ''' by reference. It keeps only rows of the selected entity where REFERENCIA equals CONTROL, and
    ''' a non-numeric entity yields "1=0", an empty list.
    ''' </summary>
    Private Sub GridViewSaldos_ShownEditor(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewSaldos.ShownEditor
        Dim view As GridView = CType(sender, GridView)
        If view.FocusedColumn.FieldName = "ID_CTACTE" Then
            If TypeOf view.ActiveEditor Is GridLookUpEdit Then
                Dim editor As GridLookUpEdit = CType(view.ActiveEditor, GridLookUpEdit)
                Dim table As DataTable = CType(editor.Properties.DataSource, DataTable)
                'Select de la tabla
                clone = New DataView(table)
                'Obtengo el valor que se va a filtrar
                Dim row As DataRow = view.GetDataRow(view.FocusedRowHandle)
                clone.RowFilter = If(IsNumeric(GridLookUpEditENTIDADES.EditValue), "ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & " AND REFERENCIA=CONTROL", "1=0")
                clone.Sort = "REFERENCIA ASC"
                editor.Properties.DataSource = clone
            End If
        End If
    End Sub

    Private Sub GridViewSaldos_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewSaldos.CellValueChanged
        ' Cases match the column caption, not the field name.
        Select Case e.Column.Caption
            Case "Saldo"
                If Not IsDBNull(e.Value) And Not IsNothing(e.Value) Then
                    ' A negative balance only marks the column with an error; the entered value is
                    ' kept.
                    If CDbl(e.Value) < 0 Then
                        GridViewSaldos.SetColumnError(GridViewSaldos.FocusedColumn, "No se puede modificar este item.")
                        Exit Select
                    End If
                End If
            Case "Concepto"
                ' Editing the concept drops that column's in-place editor, so later edits use the
                ' grid's default editor.
                GridViewSaldos.Columns("CONCEPTO").ColumnEdit = Nothing
        End Select
    End Sub

    Private Sub GridViewSaldos_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewSaldos.InvalidRowException
        ' NoAction suppresses the grid's default error handling when a row fails validation.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub
End Class
