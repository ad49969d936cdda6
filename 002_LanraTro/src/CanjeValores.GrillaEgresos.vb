' Manages the egress (INGRESO_B <> 1) side of the CanjeValores form, and shares its delete and
' selection handlers with the ingress side. CreateDataTableTPE fills tblTipoEgresos with egress
' exchange types and binds it to the lookup editor. CreateDataTableEGRESOS fills tblEgresos with
' the movement's egress lines. Each builds its columns on the first call and only clears rows on
' later calls. After a line is deleted, or edited through a detail dialog, the matching table is
' reloaded from the database and its total recomputed. The selection handlers pass their context
' to the dialogs through shared fields of USR_VariablesGlobalesProyecto.
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports System.Math
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports KRN_ManejoDeErrores

Partial Public Class CanjeValores
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Builds or reloads the lookup list of egress exchange types. Pass False once: it adds the
    ''' ID_TC and TC columns and binds the lookup editor. A second False call would throw to the
    ''' caller from Columns.Add, because those names already exist. True keeps the columns and
    ''' binding and only clears the rows, so the editor already pointing at tblTipoEgresos sees the
    ''' fresh list. The same shared table instance is returned either way.
    ''' </summary>
    Function CreateDataTableTPE(ByVal Refrescar As Boolean) As DataTable 'funcion para actualizar o crear la grilla
        If Refrescar = False Then
            tblTipoEgresos.Columns.Add("ID_TC", GetType(Integer))
            tblTipoEgresos.Columns.Add("TC", GetType(String))
        Else
            tblTipoEgresos.Rows.Clear()
        End If

        Dim sSql As String
        ' INGRESO_B <> 1 keeps every type not flagged as ingress. Rows whose INGRESO_B is NULL are
        ' also left out, since a comparison with NULL is not true in SQL. ORDER BY TC sets the
        ' order of the dropdown.
        sSql = "Select * from [TIPOS CANJE] WHERE INGRESO_B <> 1 ORDER BY TC"
        Dim MyConnSQLServer As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim MyDataAdapterSQLServer As New SqlDataAdapter(sSql, MyConnSQLServer)
        Dim MyDataSetSQLServer As New DataSet("consulta")
        Try
            Try
                ' An open failure is reported to the user. The State check below then skips
                ' the fill, and the table comes back empty, or cleared on refresh.
                MyConnSQLServer.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableTPE", Err.Number, ex.Message, True, False)
            End Try

            If MyConnSQLServer.State = ConnectionState.Open Then
                Try
                    MyDataAdapterSQLServer.Fill(MyDataSetSQLServer, "consulta")
                    ' Close runs only after a successful Fill. If Fill throws, the inner Catch
                    ' reports it and Dispose below still releases the connection.
                    MyConnSQLServer.Close()
                    Dim i As Integer

                    For i = 0 To MyDataSetSQLServer.Tables("consulta").Rows.Count - 1
                        tblTipoEgresos.Rows.Add(CreateRow("TIPOS CANJE", MyDataSetSQLServer.Tables("consulta").Rows(i)))
                    Next i
                    ' Editor columns and binding are set up only on the first build; running this
                    ' again on refresh would add the ID_TC and TC fields to the lookup view a
                    ' second time.
                    If Refrescar = False Then

                        ' ID_TC stays in the view but hidden, because it is the ValueMember saved
                        ' into the grid cell while the user picks by TC.
                        Dim col As GridColumn = RepositoryItemGridLookUpEditTPE.View.Columns.AddField("ID_TC")
                        col.VisibleIndex = 0
                        col.Visible = False

                        Dim col1 As GridColumn = RepositoryItemGridLookUpEditTPE.View.Columns.AddField("TC")
                        With col1
                            .VisibleIndex = 1
                            .Caption = "Tipo de Egreso"
                            .Width = 90
                            .OptionsColumn.AllowSize = False
                            .OptionsColumn.AllowMove = False
                            .OptionsColumn.AllowShowHide = False
                        End With

                        ' With this binding the egress grid cell holds the integer ID_TC and
                        ' displays the matching TC text. A cell with no value shows the NullText
                        ' prompt instead.
                        With RepositoryItemGridLookUpEditTPE
                            .DataSource = tblTipoEgresos
                            .NullText = "[Elija un Tipo]"
                            .ValueMember = "ID_TC"
                            .DisplayMember = "TC"
                        End With

                    End If
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableTPE", Err.Number, ex.Message, True, False)
                End Try


            End If
            MyConnSQLServer.Dispose()
        Catch
            ' The outer handler reads the Err object, which Visual Basic also fills for structured
            ' exceptions; Err.Clear resets it so later Err.Number reads start from zero.
            PROCESAR_ERROR("CreateDataTableTPE", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try


        Return tblTipoEgresos
    End Function

    ''' <summary>
    ''' Builds or reloads tblEgresos with the egress lines of the movement whose number is in
    ''' txtNroMovimiento. As with the types table, use False once to create the columns and True
    ''' afterwards to clear and refill the rows. Rows come from CreateRow applied to each row of the
    ''' view, and the returned table is the shared tblEgresos.
    ''' </summary>
    Function CreateDataTableEGRESOS(ByVal Refrescar As Boolean) As DataTable 'funcion para actualizar o crear la grilla
        If Refrescar = False Then

            tblEgresos.Columns.Add("ID_RV", GetType(Integer))
            tblEgresos.Columns.Add("NRO_MOV", GetType(Integer))
            tblEgresos.Columns.Add("ID_TC", GetType(Integer))
            tblEgresos.Columns.Add("DESCRIPCION", GetType(String))
            tblEgresos.Columns.Add("CANTIDAD", GetType(Double))
            tblEgresos.Columns.Add("IMPORTE", GetType(Double))
            tblEgresos.Columns.Add("COTIZACION", GetType(Double))
            tblEgresos.Columns.Add("ID_MONEDA", GetType(Integer))
            tblEgresos.Columns.Add("FECHA", GetType(Date))
            tblEgresos.Columns.Add("ID_BC", GetType(Integer))
            tblEgresos.Columns.Add("TITULAR", GetType(String))
            tblEgresos.Columns.Add("NRO_TRAN", GetType(Integer))
            tblEgresos.Columns.Add("ID_BP", GetType(Integer))
            tblEgresos.Columns.Add("ID_TARJETA", GetType(Integer))
            tblEgresos.Columns.Add("NRO_CUPON", GetType(String))
            tblEgresos.Columns.Add("FECHA_CUPON", GetType(Date))
            tblEgresos.Columns.Add("CUOTAS", GetType(String))
            tblEgresos.Columns.Add("TITULAR_TARJETA", GetType(String))
            tblEgresos.Columns.Add("NRO_TARJETA", GetType(String))
            tblEgresos.Columns.Add("AUTORIZACION", GetType(String))
            tblEgresos.Columns.Add("RET_TIPO", GetType(String))
            tblEgresos.Columns.Add("RET_NRO", GetType(String))
            tblEgresos.Columns.Add("RET_EMISOR", GetType(String))
            tblEgresos.Columns.Add("RET_FEC_EMISION", GetType(Date))
            tblEgresos.Columns.Add("RET_FEC_OPERACION", GetType(Date))
            tblEgresos.Columns.Add("RET_AUX", GetType(String))
            tblEgresos.Columns.Add("RET_BASE", GetType(Double))
            tblEgresos.Columns.Add("RET_ALICUOTA", GetType(Double))
            tblEgresos.Columns.Add("RET_IMPORTE", GetType(Double))
            tblEgresos.Columns.Add("RET_REFERENCIA", GetType(String))
            tblEgresos.Columns.Add("CHQ_ID_BANCO", GetType(Integer))
            tblEgresos.Columns.Add("CHQ_IMPORTE", GetType(Double))
            tblEgresos.Columns.Add("CHQ_EMISION", GetType(Date))
            tblEgresos.Columns.Add("CHQ_VENCIMIENTO", GetType(Date))
            tblEgresos.Columns.Add("CHQ_NRO", GetType(String))
            tblEgresos.Columns.Add("CHQ_NRO_CTA", GetType(String))
            tblEgresos.Columns.Add("CHQ_LIBRADOR", GetType(String))
            tblEgresos.Columns.Add("CHQ_CUIT", GetType(String))
            tblEgresos.Columns.Add("CHQ_LIBRADO", GetType(String))
            tblEgresos.Columns.Add("CHQ_ENDOSO", GetType(String))
            tblEgresos.Columns.Add("CHQ_DIFERIDO_B", GetType(Boolean))
            tblEgresos.Columns.Add("CHQ_ENDOSO2", GetType(String))
            tblEgresos.Columns.Add("CHQ_OBSERVACIONES", GetType(String))
            tblEgresos.Columns.Add("CHQ_ID", GetType(Integer))
            tblEgresos.Columns.Add("CHQ_VTO", GetType(Date))
            tblEgresos.Columns.Add("CHQ_ENTREGADOA", GetType(String))
            tblEgresos.Columns.Add("ID_MOV", GetType(Integer))
            tblEgresos.Columns.Add("INGRESO_B", GetType(Boolean))

        Else
            tblEgresos.Rows.Clear()
        End If

        Dim sSql As String

        ' In both modes every egress line of the movement is loaded. CInt runs before the Try,
        ' so a non-numeric movement number throws to the caller.
        If mbAddNewFlag = True Then
            ' Example: the text 00000042 becomes CInt 42, and the literal NRO_MOV=42 is appended,
            ' so leading zeros in the text do not affect the match.
            sSql = "Select * from [VISTA MOVIMIENTOS-VALORES] WHERE INGRESO_B <> 1 AND NRO_MOV=" & CInt(txtNroMovimiento.Text).ToString
        Else
            sSql = "Select * from [VISTA MOVIMIENTOS-VALORES] where INGRESO_B <> 1 AND NRO_MOV=@NRO_MOV"
        End If

        Dim MyConnSQLServer As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim MyDataAdapterSQLServer As New SqlDataAdapter(sSql, MyConnSQLServer)
        If mbAddNewFlag = False Then
            ' The parameter is added only in the edit branch because only that query text contains
            ' @NRO_MOV.
            MyDataAdapterSQLServer.SelectCommand.Parameters.AddWithValue("@NRO_MOV", CInt(txtNroMovimiento.Text))
        End If
        Dim MyDataSetSQLServer As New DataSet("consulta")
        Try
            Try
                MyConnSQLServer.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableEGRESOS", Err.Number, ex.Message, True, False)
            End Try

            If MyConnSQLServer.State = ConnectionState.Open Then
                Try
                    MyDataAdapterSQLServer.Fill(MyDataSetSQLServer, "consulta")
                    MyConnSQLServer.Close()
                    Dim i As Integer
                    ' Rows are copied into the shared table one by one rather than replacing it,
                    ' so anything bound to tblEgresos keeps the same DataTable instance across
                    ' refreshes.
                    For i = 0 To MyDataSetSQLServer.Tables("consulta").Rows.Count - 1
                        tblEgresos.Rows.Add(CreateRow("VISTA MOVIMIENTOS-VALORES", MyDataSetSQLServer.Tables("consulta").Rows(i)))
                    Next i

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableEGRESOS", Err.Number, ex.Message, True, False)
                End Try

            End If
            MyConnSQLServer.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableEGRESOS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblEgresos
    End Function

    ''' <summary>
    ''' Sums IMPORTE over the egress grid and writes the result to txtTotalEgresos. Rows are read
    ''' through GridViewEgresos.GetDataRow with handles 0 to tblEgresos.Rows.Count - 1, so every
    ''' table row must have a grid row handle. If a handle has no data row, or an IMPORTE is DBNull,
    ''' the access or CDbl throws and the error is rethrown wrapped with its full text. Example:
    ''' IMPORTE values 100.5 and 49.5 give 150.
    ''' </summary>
    Sub ACTUALIZAR_TOTAL_EGRESOS()
        Dim Total As Double = 0
        Try
            If tblEgresos.Rows.Count - 1 >= 0 Then
                Dim x As Integer
                For x = 0 To tblEgresos.Rows.Count - 1
                    Total += CDbl(GridViewEgresos.GetDataRow(x).Item("IMPORTE"))
                Next
            End If
            ' Assigning the Double to Text converts it with the current culture, so the decimal
            ' separator follows machine settings; an empty table shows 0.
            txtTotalEgresos.Text = Total
        Catch ex As Exception
            Throw New Exception("Actualizar total egresos error: " & ex.ToString())
        End Try
    End Sub

    Private Sub CanjeValores_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call USR_SQL.BORRAR_BLOQUEO(NombreTabla, USR_SQL.MASCARA_CEROS(txtNroMovimiento.Text, 8))
        FG = Nothing
    End Sub

    ''' <summary>
    ''' After the user confirms, Delete on the ingress grid removes the focused saved line from
    ''' [MOVIMIENTOS-VALORES] by its ID_RV. The new-item row is skipped because it has no stored
    ''' ID_RV. The grid row is removed only when ELIMINAR_REGISTRO_GENERAL returns True. The table
    ''' is then rebuilt from the database and the total recalculated, so the grid reflects what
    ''' remains stored.
    ''' </summary>
    Private Sub GridControlINGRESOS_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridControlINGRESOS.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                If XtraMessageBox.Show("Desea eliminar el tipo de ingreso seleccionado ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    If GridViewIngresos.IsNewItemRow(GridViewIngresos.FocusedRowHandle) = False Then
                        If USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [MOVIMIENTOS-VALORES] where [ID_RV]=" & GridViewIngresos.GetRowCellValue(GridViewIngresos.FocusedRowHandle, "ID_RV")) = True Then
                            GridViewIngresos.DeleteRow(GridViewIngresos.FocusedRowHandle)
                            GridViewIngresos.LayoutChanged()
                            CreateDataTableINGRESOS(True)
                            ACTUALIZAR_TOTAL_INGRESOS()
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same flow for the egress grid: confirm, skip the new-item row, delete by ID_RV, then reload
    ''' tblEgresos and recompute txtTotalEgresos. If the database delete returns False, nothing on
    ''' screen changes.
    ''' </summary>
    Private Sub GridControlEGRESOS_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridControlEGRESOS.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                If XtraMessageBox.Show("Desea eliminar el tipo de egreso seleccionado ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    If GridViewEgresos.IsNewItemRow(GridViewEgresos.FocusedRowHandle) = False Then
                        If USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [MOVIMIENTOS-VALORES] where [ID_RV]=" & GridViewEgresos.GetRowCellValue(GridViewEgresos.FocusedRowHandle, "ID_RV")) = True Then
                            GridViewEgresos.DeleteRow(GridViewEgresos.FocusedRowHandle)
                            GridViewEgresos.LayoutChanged()
                            CreateDataTableEGRESOS(True)
                            ACTUALIZAR_TOTAL_EGRESOS()
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Opens the detail dialog for the ingress type chosen in a GridLookUpEdit; sender must be that
    ''' editor or CType throws. Context goes through globals. IdTipoIngreso gets the ID_TC found for
    ''' the chosen text among ingress types (INGRESO_B = 1), and IdTipoEgreso is set to an empty
    ''' string in the handled cases.
    ''' </summary>
    Private Sub SeleccionValorIngreso(ByVal sender As Object, ByVal e As EventArgs)
        Dim GLE As GridLookUpEdit = CType(sender, GridLookUpEdit)
        ' Quotes in the text are doubled so a type name containing an apostrophe still forms a
        ' valid SQL literal.
        USR_VariablesGlobalesProyecto.IdTipoIngreso = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select * FROM [TIPOS CANJE] where TC='" & GLE.Text.Replace("'", "''") & "' and INGRESO_B = 1", "ID_TC")
        Dim TipoCanje As String = GLE.Text

        ' The branch is chosen by the displayed text, not by ID_TC, so each Case label must equal
        ' a TC value exactly.
        Select Case TipoCanje
            Case "Efectivo"
                ' ModoAddSimple is True only on the new-item row. For a saved row it is False, and
                ' IdRegistroActual is set to that row's ID_RV.
                If GridViewIngresos.IsNewItemRow(GridViewIngresos.FocusedRowHandle) = True Then
                    USR_VariablesGlobalesProyecto.ModoAddSimple = True
                Else
                    USR_VariablesGlobalesProyecto.ModoAddSimple = False
                    USR_VariablesGlobalesProyecto.IdRegistroActual = GridViewIngresos.GetFocusedRowCellValue("ID_RV")
                End If

                USR_VariablesGlobalesProyecto.IdTipoEgreso = ""
                ' ShowDialog blocks until the dialog closes, and Dispose then releases that form
                ' instance. The table is reloaded afterwards so the grid and total show what is
                ' stored once the dialog is gone.
                MovEfectivo.ShowDialog()
                MovEfectivo.Dispose()
                CreateDataTableINGRESOS(True)
                ACTUALIZAR_TOTAL_INGRESOS()
            Case "Cheque"
                If GridViewIngresos.IsNewItemRow(GridViewIngresos.FocusedRowHandle) = True Then
                    USR_VariablesGlobalesProyecto.ModoAddSimple = True
                Else
                    USR_VariablesGlobalesProyecto.ModoAddSimple = False
                    USR_VariablesGlobalesProyecto.IdRegistroActual = GridViewIngresos.GetFocusedRowCellValue("ID_RV")
                End If

                USR_VariablesGlobalesProyecto.IdTipoEgreso = ""
                MovIngresoChequeTercero.ShowDialog()
                MovIngresoChequeTercero.Dispose()
                CreateDataTableINGRESOS(True)
                ACTUALIZAR_TOTAL_INGRESOS()
            Case "Transferencia"

            Case "Acred. Banc."

            Case "Tarjeta Crédito"

            Case "Documento"

            Case "Financiación"

            Case "Préstamo"

            Case "Recaudadora"

            Case "Retención"

        End Select

    End Sub

    ''' <summary>
    ''' Egress counterpart of SeleccionValorIngreso. The lookup filters types with INGRESO_B
    ''' &lt;&gt; 1, IdTipoEgreso gets the ID_TC, IdTipoIngreso is blanked, and the egress grid
    ''' supplies ModoAddSimple and IdRegistroActual. Efectivo opens the same MovEfectivo dialog as
    ''' the ingress side, while Cheque Tercero opens MovChequesTerceros.
    ''' </summary>
    Private Sub SeleccionValorEgreso(ByVal sender As Object, ByVal e As EventArgs)
        Dim GLE As GridLookUpEdit = CType(sender, GridLookUpEdit)
        USR_VariablesGlobalesProyecto.IdTipoEgreso = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select * FROM [TIPOS CANJE] where TC='" & GLE.Text.Replace("'", "''") & "' and INGRESO_B <> 1", "ID_TC")
        Dim TipoCanje As String = GLE.Text

        Select Case TipoCanje
            Case "Efectivo"
                If GridViewEgresos.IsNewItemRow(GridViewEgresos.FocusedRowHandle) = True Then
                    USR_VariablesGlobalesProyecto.ModoAddSimple = True
                Else
                    USR_VariablesGlobalesProyecto.ModoAddSimple = False
                    USR_VariablesGlobalesProyecto.IdRegistroActual = GridViewEgresos.GetFocusedRowCellValue("ID_RV")
                End If

                USR_VariablesGlobalesProyecto.IdTipoIngreso = ""
                MovEfectivo.ShowDialog()
                MovEfectivo.Dispose()
                ' tblEgresos holds rows copied from the view, so it is refreshed from the database
                ' after the dialog and the total is recomputed from the new rows.
                CreateDataTableEGRESOS(True)
                ACTUALIZAR_TOTAL_EGRESOS()
            Case "Cheque Tercero"
                If GridViewEgresos.IsNewItemRow(GridViewEgresos.FocusedRowHandle) = True Then
                    USR_VariablesGlobalesProyecto.ModoAddSimple = True
                Else
                    USR_VariablesGlobalesProyecto.ModoAddSimple = False
                    USR_VariablesGlobalesProyecto.IdRegistroActual = GridViewEgresos.GetFocusedRowCellValue("ID_RV")
                End If

                USR_VariablesGlobalesProyecto.IdTipoIngreso = ""
                MovChequesTerceros.ShowDialog()
                MovChequesTerceros.Dispose()
                CreateDataTableEGRESOS(True)
                ACTUALIZAR_TOTAL_EGRESOS()
            Case "Transferencia"

            Case "Acred. Banc."

            Case "Tarjeta Crédito"

            Case "Documento"

            Case "Financiación"

            Case "Préstamo"

            Case "Recaudadora"

            Case "Retención"

        End Select

    End Sub


End Class
