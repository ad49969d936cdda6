' Handles the items grid of the comprobante form and the remito linked to it. VER_REMITO builds
' the reference with COMPONER_REFERENCIA and looks for a [REM] row that carries it. If none exists
' and the form is adding, it inserts the header and item rows through EJECUTAR_SQL_PARAMETROS,
' then opens Remitos with the global IdRegistroActual pointed at that remito for the length of the
' dialog. The row-updated handler, the Delete key handler and the IVA lookup's focus loss each set
' ActualizarImportes to True before calling ACTUALIZAR_IMPORTES, and the two grid handlers also
' re-derive the VAT rate and set the IVA lookup first. CreateDataTableCOD_ARTICULOS fills the
' shared tblCodArticulos for the code lookup, and CALCULO_IVAS sums VAT over the grid.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

#Region "REMITO"

    ''' <summary>
    ''' Opens the remito for the current comprobante, creating it first when no remito has a
    ''' matching reference and the form is in add mode.
    ''' </summary>
    Private Sub VER_REMITO()

        ' An empty entity, or display text starting with "[", means no entity is chosen, so
        ' nothing happens.
        If GridLookUpEditEntidades.Text = "" Or GridLookUpEditEntidades.Text.StartsWith("[") Then Exit Sub
        If GridViewITEMS.RowCount < 1 Then Exit Sub

        'Obtengo el valor actual
        Dim mIdRegistroActual As String = ""

        ' Drops uncommitted edits in the focused row, so only committed cell values are read and
        ' saved below.
        GridViewITEMS.CancelUpdateCurrentRow()
        Dim Buscar As String
        ' Referencia must be rebuilt before the lookup, because it is the only key used to find
        ' the remito.
        COMPONER_REFERENCIA()

        ' Quotes in the reference are doubled, so A'B is sent as A''B inside the literal.
        mIdRegistroActual = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_REM,REFERENCIA from [REM] where REFERENCIA='" & Replace(Referencia, "'", "''") & "'", "ID_REM")

        'Si no existe el remito, debe insertarse
        If mIdRegistroActual = "..." Then

            ' Outside add mode a missing remito is neither created nor shown.
            If mbAddNewFlag = False Then Exit Sub
            ' This global is True when the remito is created here and False when an existing one
            ' is opened.
            USR_VariablesGlobalesProyecto.ModoAddSimple = True

            Dim coment$ = "Sin observaciones."
            ' The next remito number comes from USR_SQL, and the talonario comes from the TAL_REM
            ' key.
            Dim SQL_INSERT_MAESTROS As String, ProximoNumero As String = USR_SQL.DEVOLUCION_PROXIMO_REMITO().ToString
            ' Buscar starts with "RMC-R-", then holds the talonario and the number passed through
            ' MASCARA_CEROS with widths 4 and 8. It is stored as CONTROL and used after the insert
            ' to read back the new ID_REM.
            Buscar = "RMC-R-" & MASCARA_CEROS(CStr(CInt(CONTROL_CLAVE("TAL_REM", "N"))), 4) & "-" & MASCARA_CEROS(ProximoNumero, 8)

            'Obtengo la referencia
            Try
                'Armo la sentencia sql de insert
                SQL_INSERT_MAESTROS = "insert into [REM] (FECHA,ID_ENTIDAD,ID_TC,LETRA,TALONARIO,NRO,ID_MONEDA,COT_MONEDA,OBSERVACIONES,ANULADA_B," & _
                                        "CONTROL,FECHA_VENC,REFERENCIA,PROVEEDOR_B,ID_TRANSPORTE,VALOR_DECLARADO,BULTOS) values (@p0,@p1,@p2,'R',@p3,@p4,@p5,1,@p6,0,@p7,'01/01/1900',@p8,0,1,@p9,0)"
                'Ejecuto la consulta
                If EJECUTAR_SQL_PARAMETROS(SQL_INSERT_MAESTROS, txtFechaComprobante.Text, GridLookUpEditEntidades.EditValue, _
                                        USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "DESCRIPCION", "ID_TC", CStr(txtTC.EditValue), True), _
                                        CInt(CONTROL_CLAVE("TAL_REM", "N")), ProximoNumero, GridLookUpEditMONEDAS.EditValue, _
                                        coment, Buscar, Referencia, FORMATO_IMPORTE(txtTotal.Text)) = False Then Throw New Exception("insert into [REM] failed")

                'Obtengo el numerador del último insert
                mIdRegistroActual = USR_SQL.DEVOLUCION_PRIMARIA("REM", "CONTROL", "ID_REM", Buscar, True) 'ID_REM de REMITOS para insertar los detalles

                'Grabo el grid de items...

                Dim IndiceInsert As Integer

                ' Sets the last row index to save. With 1 or 2 rows all rows are saved (RowCount 2
                ' gives rows 0 and 1). With more rows the last one is left out (RowCount 5 gives
                ' rows 0 to 3).
                If GridViewITEMS.RowCount <= 2 Then
                    IndiceInsert = GridViewITEMS.RowCount - 1
                Else
                    IndiceInsert = GridViewITEMS.RowCount - 2
                End If

                For i As Integer = 0 To IndiceInsert
                    ' Rows whose article cell shows bracketed placeholder text have no article
                    ' chosen and are skipped.
                    If Not GridViewITEMS.GetRowCellDisplayText(i, "ID_ARTICULO").StartsWith("[") Then
                        SQL_INSERT_MAESTROS = "insert into [REM ITEMS] (ID_REM,ID_ARTICULO,CODIGO,DESCRIPCION,CANTIDAD) values (@p0,@p1,@p2,@p3,@p4)"
                        ' Each item stores the new ID_REM, the article ID, the article's CODIGO
                        ' looked up from [ARTICULOS], the shown description and the quantity
                        ' passed through FORMATO_IMPORTE. A False result stops the loop with an
                        ' exception.
                        If EJECUTAR_SQL_PARAMETROS(SQL_INSERT_MAESTROS, mIdRegistroActual, GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO"), _
                                                DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "CODIGO", CStr(GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO")), False), _
                                                GridViewITEMS.GetRowCellDisplayText(i, "DESCRIPCION"), FORMATO_IMPORTE(GridViewITEMS.GetRowCellDisplayText(i, "CANTIDAD"))) = False Then Throw New Exception("insert into [REM ITEMS] failed")
                    End If
                Next

            Catch ex As Exception

                ' Any failure in the insert block ends the method here, so the Remitos dialog is
                ' not opened.
                Throw New Exception("system row: " & ex.ToString)


            End Try

        Else

            ' An existing remito was found, so it is opened in non-add mode with its ID_REM.
            USR_VariablesGlobalesProyecto.ModoAddSimple = False

        End If

        ' The caller's current record ID is saved, replaced with the remito's ID while Remitos is
        ' shown, and restored when the dialog closes.
        Dim IdRegistroAnterior As String = USR_VariablesGlobalesProyecto.IdRegistroActual
        USR_VariablesGlobalesProyecto.IdRegistroActual = mIdRegistroActual

        Remitos.ShowDialog()
        Remitos.Dispose()
        USR_VariablesGlobalesProyecto.IdRegistroActual = IdRegistroAnterior


    End Sub

    ''' <summary>
    ''' Runs one non-query on a new connection and returns True on success. Errors are written to
    ''' the console and reported as False, which VER_REMITO turns into an exception.
    ''' </summary>
    Private Function EJECUTAR_SQL_PARAMETROS(ByVal SQL As String, ByVal ParamArray Valores() As Object) As Boolean

        Using cnn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Using cmd As New SqlCommand(SQL, cnn)
                For i As Integer = 0 To Valores.Length - 1
                    ' Values are bound by position: the first becomes @p0, the second @p1, and so
                    ' on. Nothing becomes DBNull, because a parameter whose Value is Nothing is
                    ' not sent to SQL Server.
                    cmd.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
                Next
                Try
                    cnn.Open()
                    cmd.ExecuteNonQuery()
                    Return True
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                    Return False
                End Try
            End Using
        End Using

    End Function

#End Region

#Region "GRID_DE_ITEMS"

    ''' <summary>
    ''' Builds Referencia as prefix plus letra, talonario and number. For example, a customer
    ''' "Factura" with letra A, talonario 0001 and number 00000012 gives "FCC-A-0001-00000012". The
    ''' prefix is chosen only when EnNegro is False.
    ''' </summary>
    Private Sub COMPONER_REFERENCIA()

        ' coef stays 1 unless the type is one of the two credit-note types, which set it to -1.
        coef = 1

        If USR_VariablesGlobalesProyecto.EnNegro = False Then

            Select Case txtTC.Text

                Case "FCE Factura"
                    ' FCE types get a prefix only for customers. For suppliers no prefix is
                    ' assigned in this case.
                    If USR_VariablesGlobalesProyecto.EsProveedor = False Then
                        Referencia = "FCE-"
                    End If

                Case "FCE Nota de Débito"
                    If USR_VariablesGlobalesProyecto.EsProveedor = False Then
                        Referencia = "NDE-"
                    End If

                Case "FCE Nota de Crédito"
                    coef = -1
                    If USR_VariablesGlobalesProyecto.EsProveedor = False Then
                        Referencia = "NCE-"
                    End If

                Case "Factura"
                    If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                        Referencia = "FCP-"
                    Else
                        Referencia = "FCC-"
                    End If

                Case "Nota de Débito"
                    If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                        Referencia = "NDP-"
                    Else
                        Referencia = "NDC-"
                    End If

                Case "Nota de Crédito"
                    coef = -1
                    If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                        Referencia = "NCP-"
                    Else
                        Referencia = "NCC-"
                    End If

                ' The retention types only show a warning and assign no prefix.
                Case "Retención Ganancias"

                    XtraMessageBox.Show("El tipo de comprobante seleccionado no se asienta en cuenta corriente, el mismo se ingresa en condición de contado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Case "Retención Ingresos Brutos"

                    XtraMessageBox.Show("El tipo de comprobante seleccionado no se asienta en cuenta corriente, el mismo se ingresa en condición de contado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Case "Retención SUSS"

                    XtraMessageBox.Show("El tipo de comprobante seleccionado no se asienta en cuenta corriente, el mismo se ingresa en condición de contado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Case "Asistencia Técnica"

                    Referencia = "ATC-"

            End Select
        End If

        Referencia = Referencia & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
        ' mControlFactura is given the same finished reference.
        mControlFactura = Referencia

    End Sub

    ''' <summary>
    ''' Loads article IDs and codes into tblCodArticulos. The first call (Refrescar False) adds the
    ''' columns and configures the lookup editor. Later calls (True) only clear the rows and reload
    ''' them, since adding a column name twice would raise DuplicateNameException.
    ''' </summary>
    Public Function CreateDataTableCOD_ARTICULOS(ByVal Refrescar As Boolean) As DataTable


        If Refrescar = False Then
            tblCodArticulos.Columns.Add("ID_ARTICULO", GetType(String))
            tblCodArticulos.Columns.Add("CODIGO", GetType(String))
        Else
            tblCodArticulos.Rows.Clear()
        End If

        Dim SQL As String

        SQL = "Select ID_ARTICULO,CODIGO from [ARTICULOS] ORDER BY CODIGO"

        Dim cnn As SqlConnection = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim adapter As SqlDataAdapter = New SqlDataAdapter(SQL, cnn)
        Dim ds As DataSet = New DataSet("consulta")

        Try
            Try
                cnn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableCOD_ARTICULOS", Err.Number, ex.Message, True, False)
            End Try

            ' If opening failed, the error has already been reported and the table is returned
            ' without new rows.
            If cnn.State = ConnectionState.Open Then
                Try

                    adapter.Fill(ds, "consulta")
                    cnn.Close()

                    For i As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                        ' CreateRow builds each table row from a result row, so the rows keep the
                        ' ORDER BY CODIGO order.
                        tblCodArticulos.Rows.Add(CreateRow("COD ARTICULOS", ds.Tables("consulta").Rows(i)))
                    Next

                    If Refrescar = False Then

                        Dim colId As GridColumn

                        ' The ID column stays in the view but is hidden, so the cell can store
                        ' ID_ARTICULO while it shows CODIGO.
                        colId = RepositoryItemGridLookUpEditCODIGOS.View.Columns.AddField("ID_ARTICULO")
                        colId.VisibleIndex = 0
                        colId.Visible = False

                        Dim colName As GridColumn

                        colName = RepositoryItemGridLookUpEditCODIGOS.View.Columns.AddField("CODIGO")
                        colName.VisibleIndex = 1
                        colName.Caption = "Código"

                        With RepositoryItemGridLookUpEditCODIGOS

                            .DataSource = tblCodArticulos
                            ' This bracketed null text is the kind of display text that the
                            ' StartsWith("[") checks in this file treat as "nothing chosen".
                            .NullText = "[Elija un Item]"
                            .ValueMember = "ID_ARTICULO"
                            .DisplayMember = "CODIGO"

                            .View.BestFitColumns()

                        End With

                    End If


                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableCOD_ARTICULOS", CStr(Err.Number), ex.Message, True, False)
                End Try
            End If

            ' The connection is disposed only when no exception reaches the outer Catch.
            cnn.Dispose()


        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableCOD_ARTICULOS", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblCodArticulos

    End Function

    ''' <summary>
    ''' Sums PUNIT × CANTIDAD × PORC_IVA / 100 over every grid row. For example, price 10, quantity
    ''' 3 and rate 21 add 30 × 0.21 = 6.3.
    ''' </summary>
    Public Function CALCULO_IVAS() As Double

        Dim FraccionIva, ImporteFila As Double

        Dim Total_IVA As Double = 0

        For i As Integer = 0 To GridViewITEMS.RowCount - 1

            ImporteFila = CDbl(GridViewITEMS.GetRowCellValue(i, "PUNIT")) * CDbl(GridViewITEMS.GetRowCellValue(i, "CANTIDAD"))
            FraccionIva = CDbl(GridViewITEMS.GetRowCellValue(i, "PORC_IVA")) / 100

            Total_IVA = Total_IVA + (ImporteFila * FraccionIva)

        Next

        Return Total_IVA

    End Function


    ''' <summary>
    ''' After a row is committed, this handler refreshes the row's PORC_IVA and the IVA lookup, then
    ''' recalculates totals and the purchase discount.
    ''' </summary>
    Private Sub GridViewITEMS_RowUpdated(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridViewITEMS.RowUpdated

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = sender

        ' ActualizarImportes is held False while the row and the IVA lookup change, and is set
        ' True only just before ACTUALIZAR_IMPORTES runs.
        ActualizarImportes = False

        If CONTROL_IVAS() = True Or CDbl(GridLookUpEditIVA.Text) = 0 Then

            Select Case txtLETRA.Text

                Case "A", "X", "M"

                    ' Letters A, X and M fetch the item detail with False, and B and C with True.
                    ' The PorcIva read afterwards comes from mItemVenta.
                    USR_SQL.DEVOLUCION_DETALLE_ITEM_COMPROBANTES(GridLookUpEditEntidades.EditValue, e.Row.Item("ID_ARTICULO"), False)

                Case "B", "C"

                    USR_SQL.DEVOLUCION_DETALLE_ITEM_COMPROBANTES(GridLookUpEditEntidades.EditValue, e.Row.Item("ID_ARTICULO"), True)

            End Select

            If IvaUnico <> -1 Then

                ' Both branches copy mItemVenta.PorcIva into the row. IvaUnico only decides
                ' whether a zero rate leaves the IVA lookup untouched.
                e.Row.Item("PORC_IVA") = mItemVenta.PorcIva

                If mItemVenta.PorcIva <> 0 Then

                    Select Case txtLETRA.Text

                        'Columna de seleccionar el iva
                        Case "A", "M"
                            ' A and M select the [TASAS IVA] row whose TI equals the formatted
                            ' rate. B, X and C always select the TI '0' row.
                            GridLookUpEditIVA.Text = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='" & FORMATO_IMPORTE(e.Row.Item("PORC_IVA").ToString) & "'", "ID_TI")

                        Case "B", "X", "C"

                            GridLookUpEditIVA.Text = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='0'", "ID_TI")

                    End Select

                End If

            Else

                e.Row.Item("PORC_IVA") = mItemVenta.PorcIva

                Select Case txtLETRA.Text

                    'Columna de seleccionar el iva
                    Case "A", "M"
                        GridLookUpEditIVA.Text = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='" & FORMATO_IMPORTE(CStr(mItemVenta.PorcIva)) & "'", "ID_TI")

                    Case "B", "X", "C"

                        GridLookUpEditIVA.Text = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='0'", "ID_TI")

                End Select

            End If

        Else

            ' When CONTROL_IVAS is False and the lookup is not 0, the detail is fetched with True
            ' and the lookup is set to the TI '99' row.
            USR_SQL.DEVOLUCION_DETALLE_ITEM_COMPROBANTES(GridLookUpEditEntidades.EditValue, e.Row.Item("ID_ARTICULO"), True)
            e.Row.Item("PORC_IVA") = USR_VariablesGlobalesProyecto.mItemVenta.PorcIva
            GridLookUpEditIVA.Text = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='99'", "ID_TI")

        End If

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

        CONTROL_DESCUENTO_COMPRAS()

        Select Case GridLookUpEditIVA.Text
            Case "99"
                GridLookUpEditIVA.Enabled = False
            Case Else
                GridLookUpEditIVA.Enabled = False
        End Select

    End Sub


    ''' <summary>
    ''' The Delete key removes the focused item, but only in add mode and only on a data row,
    ''' because negative handles are not data rows.
    ''' </summary>
    Private Sub GridViewITEMS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewITEMS.KeyDown

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = sender

        If View.FocusedRowHandle < 0 Then Exit Sub
        If mbAddNewFlag = False Then Exit Sub
        If e.KeyCode = Keys.Delete Then

            ' The "0" prefix makes an empty ID_IC parse as 0: "" becomes "0" and 0, while "57"
            ' becomes "057" and 57.
            Dim Registro As Integer = CInt(CInt(CStr("0" & View.GetRowCellValue(View.FocusedRowHandle, "ID_IC"))).ToString)
            If XtraMessageBox.Show("Desea borrar el registro ( " & CStr(View.GetRowCellValue(View.FocusedRowHandle, "DESCRIPCION")) & " ) ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub

            Try
                ' The database row is deleted first, and the grid row is removed only if that
                ' delete succeeds.
                If USR_SQL.EJECUTAR_SQL("delete from [CP ITEMS] where ID_IC=" & CStr(Registro)) = False Then Throw New Exception("delete from [CP ITEMS] failed")
                View.DeleteRow(View.FocusedRowHandle)
                Threading.Thread.Sleep(500)
                ActualizarImportes = True
                ACTUALIZAR_IMPORTES()

                ' HABILITAR_IVA_CLIENTE runs before CONTROL_IVAS decides which IVA rate to show.
                HABILITAR_IVA_CLIENTE()

                If CONTROL_IVAS() = True Then

                    If IvaUnico <> -1 Then

                        Select Case txtLETRA.Text

                            'Columna de seleccionar el iva
                            Case "A", "M"
                                GridLookUpEditIVA.Text = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='" & FORMATO_IMPORTE(CStr(IvaUnico)) & "'", "ID_TI")

                            Case "B", "X", "C"
                                GridLookUpEditIVA.Text = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='0'", "ID_TI")

                        End Select

                    Else

                        Select Case txtLETRA.Text
                            Case "A", "M"
                                ' After the deletion, the rate is taken from whichever row now has
                                ' focus.
                                GridLookUpEditIVA.Text = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='" & FORMATO_IMPORTE(CStr(View.GetRowCellValue(View.FocusedRowHandle, "PORC_IVA"))) & "'", "ID_TI")
                            Case "B", "X", "C"
                                GridLookUpEditIVA.Text = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='0'", "ID_TI")
                        End Select

                    End If

                Else

                    GridLookUpEditIVA.Text = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='99'", "ID_TI")

                End If

                ActualizarImportes = True
                ACTUALIZAR_IMPORTES()

                CONTROL_DESCUENTO_COMPRAS()

                Select Case GridLookUpEditIVA.Text
                    Case "99"
                        GridLookUpEditIVA.Enabled = False
                    Case Else
                        GridLookUpEditIVA.Enabled = False
                End Select

            Catch ex As Exception
                ' Any failure in the delete sequence is rethrown with the text "Delete error".
                Throw New Exception("Delete error: " & ex.ToString)
            End Try


        End If

    End Sub

#End Region


    ''' <summary>
    ''' Leaving the IVA lookup always recalculates totals and the purchase discount, so a manual
    ''' rate change takes effect.
    ''' </summary>
    Private Sub GridLookUpEditIVA_LostFocus(sender As Object, e As EventArgs) Handles GridLookUpEditIVA.LostFocus

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
        CONTROL_DESCUENTO_COMPRAS()

    End Sub

End Class
