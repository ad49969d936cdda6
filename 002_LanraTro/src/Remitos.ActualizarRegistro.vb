Imports KRN_FuncionesGenerales
Imports LorbeTix
Imports DevExpress.XtraExport
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Remitos
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The "Generar y Cerrar", "Imprimir Remito", "Cancelar" and "Salir" buttons set these three
    ''' flags just before they close the form. The first two buttons set all three the same way, so
    ''' only CaptionBotonera tells them apart.
    ''' </summary>
    Private m_confirmar As Boolean = True
    Private m_cambios As Boolean = False
    Private m_guardar As Boolean = False
    ''' <summary>
    ''' Holds the header of the loaded note as filled by CreateDataTable. "Anular Remito" reads
    ''' ID_REM from its row 0, so that row must exist.
    ''' </summary>
    Dim tbl As New DataTable("COMPROBANTE")
    Dim tblTC As New DataTable("TC")
    Dim tblENTIDADES As New DataTable("ENTIDADES")
    Dim tblMonedas As New DataTable("MONEDAS")
    Dim tblTransportes As New DataTable("TRANSPORTES")
    Dim tblDepositos As New DataTable("DEPOSITOS")
    ''' <summary>
    ''' Data source of the items grid. Its columns are created by CreateDataTableCC_ITEMS(False),
    ''' and ID_IC becomes its primary key during Load.
    ''' </summary>
    Dim tblItems As New DataTable("CP ITEMS")
    Dim tblArticulos As New DataTable("ARTICULOS")
    Public mbCerrar As Boolean = False
    ''' <summary>
    ''' CreateRow copies source column Campos(i) into tbl column i, so these 20 names must stay in
    ''' the same order as the tbl.Columns.Add calls.
    ''' </summary>
    Public Campos() As String = {"ID_REM", "FECHA", "ID_ENTIDAD", "ID_TC", "LETRA", "TALONARIO", "NRO", "ID_MONEDA", "COT_MONEDA", "COT_FECHA", "OBSERVACIONES", "ANULADA_B", "CONTROL", "FECHA_VENC", "REFERENCIA", "PROVEEDOR_B", "ID_TRANSPORTE", "VALOR_DECLARADO", "BULTOS", "ID_DEPOSITO"}
    Dim FG As New FuncionesGenerales

    ''' <summary>
    ''' Saves each validated row straight to [REM ITEMS], so items are stored while the note is
    ''' still being edited, before ACTUALIZAR_REGISTRO runs. The checks run in order: article
    ''' present, quantity present and positive, then no other stored row of this note with the same
    ''' article. The first check that fails marks the column, sets e.Valid = False and stops.
    ''' </summary>
    Private Sub GridViewITEMS_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewITEMS.ValidateRow
        Dim view As GridView = DirectCast(sender, GridView)

        ' Stamps the current note id on the row first, so the INSERT and the stored-row lookups
        ' all use IdNexoItemLocal.
        e.Row("ID_REM") = IdNexoItemLocal
        'VALIDO EN EL ERROR PARA EL USUARIO
        If e.Row("ID_ARTICULO").ToString & "" = "" Then
            e.ErrorText = "Debe ingresar un item."
            view.SetColumnError(view.Columns("ID_ARTICULO"), "Debe ingresar un item.")
            e.Valid = False
            Return
        Else
            view.ClearColumnErrors()
        End If

        ' VB string comparison treats Nothing as an empty string, so an empty or DBNull
        ' description is stored as "".
        If e.Row("DESCRIPCION").ToString = Nothing Then
            e.Row("DESCRIPCION") = ""
        End If
        If e.Row("CANTIDAD").ToString & "" = "" Then
            e.ErrorText = "Debe ingresar una cantidad del item en cuestión."
            view.SetColumnError(view.Columns("CANTIDAD"), e.ErrorText)
            e.Valid = False
            Return
        End If
        ' CDbl accepts any numeric text. For example "0" or "-2" is rejected here and "0.5"
        ' passes.
        If CDbl(e.Row("CANTIDAD")) <= 0 Then
            e.ErrorText = "La cantidad ingresada debe ser mayor de cero."
            view.SetColumnError(view.Columns("CANTIDAD"), e.ErrorText)
            e.Valid = False
            Return
        End If
        Dim SqlExiste As String
        Dim nroRegistros As Integer

        ' Counts rows already stored for this note and article. It reads the database, not the
        ' grid, so only saved rows count.
        SqlExiste = "Select ID_REM,ID_ARTICULO from [REM ITEMS] where ID_REM=" & IdNexoItemLocal & " and ID_ARTICULO=" & e.Row("ID_ARTICULO")
        nroRegistros = USR_SQL.CANTIDAD_REGISTROS(SqlExiste)

        ' On the new-item row any match is a duplicate. On an existing row a match is allowed only
        ' when it is that same row.
        If view.IsNewItemRow(e.RowHandle) = True Then
            If nroRegistros > 0 Then
                e.ErrorText = "El artículo ya fué ingresado en este comprobante."
                view.SetColumnError(view.Columns("ID_ARTICULO"), "El artículo ya fué ingresado en este comprobante.")
                e.Valid = False
                Return
            End If
        Else
            If nroRegistros > 0 Then
                ' For example, editing the row with ID_IC 7 passes when the stored match is also
                ' 7, and fails when the article is stored under ID_IC 9.
                Dim NRO_IC_EDITAR As String = e.Row("ID_IC").ToString & ""
                Dim NRO_IC_D As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_IC,ID_REM,ID_ARTICULO from [REM ITEMS] where ID_REM=" & IdNexoItemLocal & " and ID_ARTICULO=" & e.Row("ID_ARTICULO"), "ID_IC")
                If NRO_IC_EDITAR <> NRO_IC_D Then
                    e.ErrorText = "El artículo ya fué ingresado en este comprobante."
                    view.SetColumnError(view.Columns("ID_ARTICULO"), "El artículo ya fué ingresado en este comprobante.")
                    e.Valid = False
                    Return
                End If
            End If
        End If

        Dim Q As Object

        If view.IsNewItemRow(e.RowHandle) = True Then
            Try
                ' Single quotes in CODIGO and DESCRIPCION are doubled, and the quantity is
                ' formatted by FORMATO_IMPORTE before it is put in the text.
                Q = "insert into [REM ITEMS] (ID_REM,ID_ARTICULO,CODIGO,DESCRIPCION,CANTIDAD) values (" & e.Row("ID_REM") & "," & e.Row("ID_ARTICULO") & ",'" & Replace(e.Row("CODIGO") & "", "'", "''") & "','" & Replace(e.Row("DESCRIPCION").ToString, "'", "''") & "'," & SIS_FuncionesGenerales.FORMATO_IMPORTE(e.Row("CANTIDAD").ToString) & " )"
                If USR_SQL.EJECUTAR_SQL(Q) = False Then
                    e.ErrorText = "No se pudo guardar el item."
                    e.Valid = False
                    Exit Sub
                End If
                ' Reads back the highest ID_IC for this note and article. The grid row then holds
                ' the key that the UPDATE branch and the Delete key use later.
                e.Row("ID_IC") = USR_SQL.DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_IC from [REM ITEMS] where ID_REM=@p0 and ID_ARTICULO=@p1 ORDER BY ID_IC DESC", e.Row("ID_REM"), e.Row("ID_ARTICULO"))
            Catch ex As Exception
                Throw New Exception("system row: " & ex.ToString)
            End Try
        Else
            Try
                ' The row is found by both ID_IC and ID_REM, so an ID_IC from another note matches
                ' nothing.
                Q = "update [REM ITEMS] set ID_ARTICULO=" & e.Row("ID_ARTICULO").ToString & ",CODIGO='" & Replace(e.Row("CODIGO").ToString, "'", "''") & "',DESCRIPCION='" & Replace(e.Row("DESCRIPCION").ToString, "'", "''") & "',CANTIDAD=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(e.Row("CANTIDAD").ToString) & " WHERE ID_IC=" & e.Row("ID_IC").ToString & " and ID_REM=" & IdNexoItemLocal
                If USR_SQL.EJECUTAR_SQL(Q) = False Then
                    e.ErrorText = "No se pudo guardar el item."
                    e.Valid = False
                    Exit Sub
                End If
            Catch ex As Exception
                Throw New Exception("Update error :" & ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The Delete key removes the stored item first and then the grid row. If the SQL delete
    ''' reports failure, the grid row stays.
    ''' </summary>
    Private Sub GridViewITEMS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewITEMS.KeyDown
        Dim view As GridView = sender
        Dim mID As Integer
        If view.FocusedRowHandle < 0 Then
            Return
        End If

        ' Outside add mode the grid is read-only, so deleting is ignored.
        If mbAddNewFlag = False Then
            Return
        End If
        If e.KeyCode = Keys.Delete Then
            ' Prefixing "0" turns an empty ID_IC into 0, and "15" into "015", which gives 15.
            mID = CInt(CStr("0" & view.GetRowCellValue(view.FocusedRowHandle, "ID_IC"))).ToString()
            If DevExpress.XtraEditors.XtraMessageBox.Show("Desea borrar el registro ( " + CStr(view.GetRowCellValue(view.FocusedRowHandle, "DESCRIPCION")) + " ) ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Try
                    If USR_SQL.EJECUTAR_SQL("delete from [REM ITEMS] where ID_IC=" & mID) = False Then Exit Sub
                    view.DeleteRow(view.FocusedRowHandle)
                Catch ex As Exception
                    Throw New Exception("Delete error: " + ex.ToString)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates the header fields and updates the [REM] row of IdNexoItemLocal. It then subtracts
    ''' each item's quantity from its article's stock, and records a Kardex movement for articles
    ''' flagged KARDEX_B. It returns False on a validation stop, on a failed stock update, or on any
    ''' exception. Nothing undoes the header update or earlier stock changes when a later step
    ''' fails.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try

            If GridLookUpEditEntidades.Text = "" Then
                ' An OK-only message box always returns OK, so this branch always focuses the
                ' lookup and returns False.
                If DevExpress.XtraEditors.XtraMessageBox.Show("Ingrese una entidad.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditEntidades.Select()
                    Return False
                End If
            End If

            If txtFechaComprobante.Text = "" Then
                txtFechaComprobante.Text = SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
            End If

            If txtFechaVencimiento.Text = "" Then
                txtFechaVencimiento.Text = SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
            End If
            ' Rejects a due date that is even one day before the note date. Equal dates pass.
            If CDate(txtFechaVencimiento.Text) < CDate(txtFechaComprobante.Text) Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("La fecha de vencimiento no puede ser menor que la fecha del comprobante.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtFechaVencimiento.Select()
                    Return False
                End If
            End If
            ' An empty note text is saved as "(Sin Detallar)".
            If txtObservaciones.Text = "" Then
                txtObservaciones.Text = "(Sin Detallar)"
            End If

            Dim sqlInsert As String
            Dim Q As String = ""

            Dim con As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim comm As New SqlClient.SqlCommand
            sqlInsert = "update [REM] SET "
            sqlInsert = sqlInsert & "[FECHA]" & "=" & "@FECHA" & ","
            sqlInsert = sqlInsert & "[ID_ENTIDAD]" & "=" & "@ID_ENTIDAD" & ","
            sqlInsert = sqlInsert & "[ID_TC]" & "=" & "@ID_TC" & ","
            ' LETRA is fixed to 'R', and ANULADA_B and PROVEEDOR_B are written as 0, so every save
            ' clears the void flag.
            sqlInsert = sqlInsert & "[LETRA]" & "=" & "'" & "R" & "',"
            sqlInsert = sqlInsert & "[TALONARIO]" & "=" & "@TALONARIO" & ","
            sqlInsert = sqlInsert & "[NRO]" & "=" & "@NRO" & ","
            sqlInsert = sqlInsert & "[ID_MONEDA]" & "=" & "@ID_MONEDA" & ","
            sqlInsert = sqlInsert & "[COT_MONEDA]" & "=" & "@COT_MONEDA" & ","
            sqlInsert = sqlInsert & "[COT_FECHA]" & "=" & "@COT_FECHA" & ","
            sqlInsert = sqlInsert & "[OBSERVACIONES]" & "=" & "@OBSERVACIONES" & ","
            sqlInsert = sqlInsert & "[ANULADA_B]" & "=" & 0 & ","
            sqlInsert = sqlInsert & "[FECHA_VENC]" & "=" & "@FECHA_VENC" & ","

            Q = ""
            ' For example, letter "R", talonario "0001" and number "00000123" give Q =
            ' "R-0001-00000123", and CONTROL and REFERENCIA then get "RMC-R-0001-00000123".
            Q = Q & Me.txtLETRA.Text & "-" & Me.txtNroTalonario.Text & "-" & Me.txtNroComprobante.Text
            sqlInsert = sqlInsert & "[CONTROL]" & "=" & "@CONTROL" & ","
            sqlInsert = sqlInsert & "[REFERENCIA]" & "=" & "@REFERENCIA" & ","
            sqlInsert = sqlInsert & "[PROVEEDOR_B]" & "=" & 0 & ","
            sqlInsert = sqlInsert & "[ID_TRANSPORTE]" & "=" & "@ID_TRANSPORTE" & ","
            sqlInsert = sqlInsert & "[VALOR_DECLARADO]" & "=" & "@VALOR_DECLARADO" & ","
            sqlInsert = sqlInsert & "[BULTOS]" & "=" & "@BULTOS" & ","
            sqlInsert = sqlInsert & "[ID_DEPOSITO]" & "=" & "@ID_DEPOSITO"
            sqlInsert = sqlInsert & " where ID_REM=" & "@ID_REM"

            Try
            con.Open()
            comm = New SqlClient.SqlCommand(sqlInsert, con)
            comm.Parameters.AddWithValue("@FECHA", SIS_FuncionesGenerales.FORMATO_FECHA(Me.txtFechaComprobante.Text))
            comm.Parameters.AddWithValue("@ID_ENTIDAD", Me.GridLookUpEditEntidades.EditValue)
            ' The document type id is looked up by the description "Remito".
            comm.Parameters.AddWithValue("@ID_TC", USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "DESCRIPCION", "ID_TC", "Remito", True))
            ' CInt turns padded text such as "0001" into 1. Non-numeric text throws, and the outer
            ' Catch shows the message and returns False.
            comm.Parameters.AddWithValue("@TALONARIO", CInt(Me.txtNroTalonario.Text))
            comm.Parameters.AddWithValue("@NRO", CInt(Me.txtNroComprobante.Text))
            comm.Parameters.AddWithValue("@ID_MONEDA", Me.GridLookUpEditMONEDAS.EditValue)
            comm.Parameters.AddWithValue("@COT_MONEDA", SIS_FuncionesGenerales.FORMATO_IMPORTE(Me.txtCotMoneda.Text))
            comm.Parameters.AddWithValue("@COT_FECHA", SIS_FuncionesGenerales.FORMATO_FECHA(Me.txtFechaCot.Text))
            comm.Parameters.AddWithValue("@OBSERVACIONES", txtObservaciones.Text)
            comm.Parameters.AddWithValue("@FECHA_VENC", SIS_FuncionesGenerales.FORMATO_FECHA(Me.txtFechaVencimiento.Text))
            comm.Parameters.AddWithValue("@CONTROL", "RMC-" & Q)
            comm.Parameters.AddWithValue("@REFERENCIA", "RMC-" & Q)
            comm.Parameters.AddWithValue("@ID_TRANSPORTE", Me.GridLookUpEditTRANSPORTES.EditValue)
            comm.Parameters.AddWithValue("@VALOR_DECLARADO", SIS_FuncionesGenerales.FORMATO_IMPORTE(Me.txtValorDeclarado.Text))
            comm.Parameters.AddWithValue("@BULTOS", CInt(Me.txtBultos.Text))
            comm.Parameters.AddWithValue("@ID_DEPOSITO", Me.GridLookUpEditDEP_ORIG.EditValue)
            ' The affected row count is not checked, so an id that matches no [REM] row still goes
            ' on to the stock loop.
            comm.Parameters.AddWithValue("@ID_REM", IdNexoItemLocal)
            comm.ExecuteNonQuery()
            ' The stock loop below goes through USR_SQL's own connections, not con.
            con.Close()
            Dim ID_ARTICULO As Integer
            Dim EXISTENCIA_REAL As Double
            Dim EXISTENCI As Double
            System.Threading.Thread.Sleep(1500)
            ' Covers rows 0 to RowCount - 2. For example, RowCount 4 processes rows 0, 1 and 2.
            For i As Integer = 0 To GridViewITEMS.RowCount - 2
                ID_ARTICULO = CInt(GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO"))
                USR_SQL.DEVOLUCION_DETALLE_ARTICULO(ID_ARTICULO)
                ' A result of "..." from the lookup counts as zero stock. Otherwise the same query
                ' runs again to read the value.
                If USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,EXISTENCIA_REAL from [ARTICULOS] where ID_ARTICULO=" & ID_ARTICULO, "EXISTENCIA_REAL") = "..." Then
                    EXISTENCIA_REAL = 0
                Else
                    EXISTENCIA_REAL = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,EXISTENCIA_REAL from [ARTICULOS] where ID_ARTICULO=" & ID_ARTICULO, "EXISTENCIA_REAL")
                End If

                ' The new stock is the current stock minus the quantity, for example 10 - 3 = 7,
                ' and no lower bound is checked. A failed update returns False with earlier
                ' articles already changed.
                If USR_SQL.EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(EXISTENCIA_REAL - CDbl(GridViewITEMS.GetRowCellValue(i, "CANTIDAD"))) & " WHERE ID_ARTICULO=" & ID_ARTICULO) = False Then
                    Return False
                End If

                System.Threading.Thread.Sleep(50)

                ' The Kardex reference always uses the letter X, e.g. "RMC-X-0001-00000123", and
                ' "´" is removed from the note text.
                If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO,KARDEX_B from [ARTICULOS] WHERE ID_ARTICULO=" & ID_ARTICULO & " AND KARDEX_B=1") > 0 Then
                    USR_SQL.MOVIMIENTO_KARDEX(ID_ARTICULO, GridViewITEMS.GetRowCellValue(i, "CANTIDAD"), "RMC-X-" & txtNroTalonario.Text & "-" & Me.txtNroComprobante.Text, True, Replace(txtObservaciones.Text, "´", ""), False, 0, GridViewITEMS.GetRowCellValue(i, "ID_DEPOSITO"), Me.GridLookUpEditDEP_ORIG.Text, EXISTENCI, 1, False)
                End If
            Next
            Finally
                ' Closing an already closed SqlConnection does not throw, so this also covers the
                ' early Return False inside the loop.
                con.Close()
            End Try
            Return True
        Catch ex As Exception
            ' Any exception, including CDate or CInt conversion errors on the form fields, is
            ' shown and the save reports False.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub GridLookUpEditEntidades_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditEntidades.EditValueChanged
        Try

            ' In add mode, choosing a placeholder entry clears only the local items table. Rows
            ' already stored in [REM ITEMS] are not touched.
            If mbAddNewFlag = True AndAlso (GridLookUpEditEntidades.Text = "N/A (00-00000000-0)" Or GridLookUpEditEntidades.Text = "[Elija un Item]") Then
                tblItems.Clear()
                Return
            End If

            ' Shows the details of the chosen entity, looked up by its display text.
            lblDetalleEntidad.Text = USR_SQL.DEVOLUCION_DETALLE_ENTIDAD(GridLookUpEditEntidades.Text, False, -1)

        Catch
            MsgBox(Err.Description)
            Return
        End Try
    End Sub

    Private Sub GridLookUpEditTRANSPORTES_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditTRANSPORTES.ButtonClick
        ' Index 0 is left to the built-in search button. Index 1 opens ADD_ITEM for a new
        ' transport.
        Select Case e.Button.Index
            Case 0 'BOTON SEARCH DEVEXPRESS
            Case 1
                Call ADD_ITEM("TRANSPORTES")
        End Select
    End Sub

    Private Sub GridLookUpEditTRANSPORTES_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditTRANSPORTES.KeyDown
        ' Keys.Add is the numeric keypad plus key, and it works the same as button 1.
        If e.KeyCode = Keys.Add Then
            Call ADD_ITEM("TRANSPORTES")
        End If
    End Sub
End Class
