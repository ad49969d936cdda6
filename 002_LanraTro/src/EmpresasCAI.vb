' Shows, edits and deletes the CAI records of the current company in a DevExpress grid, where
' those records are the rows of [EMPRESAS-CAI] whose REFERENCIA equals msCuitEmpresa. On load,
' CreateDataTableCAI builds the schema of the shared tbl, queries the table and copies each row
' through CreateRow into tbl, which is bound to the grid. Each edited row is saved on its own:
' ValidatingEditor pads values as they are typed, then ValidateRow checks the fields in a fixed
' order and writes the insert or update straight to the database. The Delete key removes the
' record from the database before removing it from the grid. ShowingEditor and the delete path
' both ask INTEGRIDAD_REFERENCIAL whether a CAI may still be changed.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class EmpresasCAI

    Private IdNexoItemLocal As Integer
    ''' <summary>
    ''' The single table bound to the grid. Its columns are added only when CreateDataTableCAI runs
    ''' with Refrescar False, so a second call with False would add duplicate column names, which
    ''' DataTable rejects with an exception.
    ''' </summary>
    Private tbl As New DataTable("CAI")
    Private FG As New KRN_FuncionesGenerales.FuncionesGenerales


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DevExpress.Skins.SkinManager.EnableFormSkins()

    End Sub


    Private Sub EmpresasCAI_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        FG = Nothing

    End Sub

    Private Sub EmpresasCAI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.F12
                Return
        End Select

    End Sub

    ''' <summary>
    ''' This is the only place the schema is built (Refrescar False). Any later reload should pass
    ''' True so the existing columns are kept and only the rows are cleared.
    ''' </summary>
    Private Sub EmpresasCAI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        GridControlCAI.DataSource = CreateDataTableCAI(False)

    End Sub

#Region "CONFIGURACION DE DATATABLES"

    ''' <summary>
    ''' Returns the values in the same order as the columns added in CreateDataTableCAI, because
    ''' Rows.Add with an object array fills columns by position. DESDE and HASTA pass through
    ''' MASCARA_CEROS with width 8, TALONARIO with width 4, and CAI is used as stored. Any table
    ''' name other than "CAI" returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()

        Select Case Tabla
            Case "CAI"
                Return New Object() {dr("ID_PC") _
                    , dr("CAI") _
                    , MASCARA_CEROS(dr("DESDE"), 8) _
                    , MASCARA_CEROS(dr("HASTA"), 8) _
                    , dr("TIPO") _
                    , dr("LETRA") _
                    , MASCARA_CEROS(dr("TALONARIO"), 4) _
                    , dr("VENCIMIENTO") _
                    , dr("REFERENCIA")}
            Case Else
                Return Nothing
        End Select

    End Function

    ''' <summary>
    ''' Returns the same tbl instance every time, so a refresh with True replaces the rows the grid
    ''' already shows rather than handing it a new table.
    ''' </summary>
    Public Function CreateDataTableCAI(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then
            tbl.Columns.Add("ID_PC", Type.GetType("System.Int32"))
            tbl.Columns.Add("CAI", Type.GetType("System.String"))
            tbl.Columns.Add("DESDE", Type.GetType("System.String"))
            tbl.Columns.Add("HASTA", Type.GetType("System.String"))
            tbl.Columns.Add("TIPO", Type.GetType("System.String"))
            tbl.Columns.Add("LETRA", Type.GetType("System.String"))
            tbl.Columns.Add("TALONARIO", Type.GetType("System.String"))
            tbl.Columns.Add("VENCIMIENTO", Type.GetType("System.DateTime"))
            tbl.Columns.Add("REFERENCIA", Type.GetType("System.String"))

        Else
            tbl.Rows.Clear()
        End If

        Dim consulta As String
        consulta = "Select * from [EMPRESAS-CAI] where REFERENCIA=@REFERENCIA"
        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(consulta, cn)
        ' Appending "" turns a Nothing msCuitEmpresa into an empty string, so the parameter always
        ' gets a value.
        da.SelectCommand.Parameters.AddWithValue("@REFERENCIA", msCuitEmpresa & "")

        Dim ds As New DataSet("consulta")

        Try
            Try
                ' An open failure is reported. The State check below then skips the fill, and the
                ' grid gets a table with no rows.
                cn.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableCAI", Err.Number, ex.Message, True, False)
            End Try

            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    ' The connection is closed right after the fill. The copy loop then reads only
                    ' the disconnected DataSet.
                    cn.Close()
                    Dim i As Integer
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow("CAI", ds.Tables("consulta").Rows(i)))
                    Next
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableCAI", Err.Number, ex.Message, True, False)
                End Try
            End If

            ' Runs even when the open or the fill failed, because the inner Catch blocks report
            ' the error and let execution continue.
            Call cn.Dispose()

        Catch ex As Exception
            ' This outer handler reports through Err.Description, while the inner handlers use
            ' ex.Message.
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableCAI", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl

    End Function

#End Region

#Region "COMANDOS DE LOS DATATABLES"

    Private Sub GridViewCAI_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewCAI.InvalidRowException
        ' Stops the grid from showing its own error dialog when ValidateRow sets Valid to False.
        ' The row stays in edit mode and shows the column error set there.
        e.ExceptionMode = ExceptionMode.NoAction
    End Sub

    Private Sub GridViewCAI_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewCAI.ValidatingEditor

        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = sender

        Select Case view.FocusedColumn.FieldName.ToUpper
            Case "CAI"
                ' Width 14 matches the exact length that ValidateRow requires for CAI. Other
                ' columns, such as TIPO or LETRA, are left as typed.
                e.Value = MASCARA_CEROS(e.Value, 14)
            Case "TALONARIO"
                e.Value = MASCARA_CEROS(e.Value, 4)
            Case "DESDE"
                e.Value = MASCARA_CEROS(e.Value, 8)
            Case "HASTA"
                e.Value = MASCARA_CEROS(e.Value, 8)
        End Select

    End Sub

    ''' <summary>
    ''' Checks the fields one at a time and stops at the first failure, marking only that column.
    ''' Only a row that passes every check is written to the database, and a failed write also
    ''' leaves the row invalid, so the grid never commits a row the database refused.
    ''' </summary>
    Private Sub GridViewCAI_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewCAI.ValidateRow

        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = sender
        view.ClearColumnErrors()

        If e.Row("CAI").ToString = "" Then
            e.ErrorText = "El CAI está incompleto."
            e.Valid = False
            view.SetColumnError(view.Columns("CAI"), e.ErrorText)
            Exit Sub
        End If

        If e.Row("CAI").ToString.Length <> 14 Then
            e.ErrorText = "El CAI está incompleto."
            view.SetColumnError(view.Columns("CAI"), e.ErrorText)
            e.Valid = False
            Exit Sub
        End If

        If e.Row("TIPO").ToString = "" Then
            e.ErrorText = "Ingrese el tipo de comprobante."
            e.Valid = False
            view.SetColumnError(view.Columns("TIPO"), e.ErrorText)
            Exit Sub
        End If

        If e.Row("LETRA").ToString = "" Then
            e.ErrorText = "Ingrese la letra del comprobante."
            e.Valid = False
            view.SetColumnError(view.Columns("LETRA"), e.ErrorText)
            Exit Sub
        End If

        If e.Row("TALONARIO").ToString = "" Then
            e.ErrorText = "Ingrese el número de talonario."
            e.Valid = False
            view.SetColumnError(view.Columns("TALONARIO"), e.ErrorText)
            Exit Sub
        End If

        If e.Row("DESDE").ToString = "" Then
            e.ErrorText = "Ingrese un número válido."
            e.Valid = False
            view.SetColumnError(view.Columns("DESDE"), e.ErrorText)
            Exit Sub
        End If

        If e.Row("HASTA").ToString = "" Then
            e.ErrorText = "Ingrese un número válido."
            e.Valid = False
            view.SetColumnError(view.Columns("HASTA"), e.ErrorText)
            Exit Sub
        End If

        ' The padded strings are compared as integers. For example, DESDE "00000050" with HASTA
        ' "00000010" is refused because 10 < 50, while equal values pass as a one-number range.
        If CInt(e.Row("HASTA")) < CInt(e.Row("DESDE")) Then
            e.ErrorText = "El número HASTA es incorrecto."
            e.Valid = False
            view.SetColumnError(view.Columns("HASTA"), e.ErrorText)
            Exit Sub
        End If

        If e.Row("VENCIMIENTO").ToString = "" Then
            e.ErrorText = "Ingrese una fecha de vencimiento."
            e.Valid = False
            view.SetColumnError(view.Columns("VENCIMIENTO"), e.ErrorText)
            Exit Sub
        End If

        ' Rejects a VENCIMIENTO earlier than the date obtained through FG.DEVOLVER_FECHA_SERVER
        ' and FORMATO_FECHA. A date equal to it passes because the comparison is strict.
        If CDate(e.Row("VENCIMIENTO")) < CDate(FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))) Then
            e.ErrorText = "La Fecha de Vencimiento ingresada no es válida."
            e.Valid = False
            view.SetColumnError(view.Columns("VENCIMIENTO"), e.ErrorText)
            Exit Sub
        End If

        ' A CAI the company already holds (other than this row itself) is refused on No. Yes runs the
        ' range checks below, which reject a new range that contains or overlaps a stored one with
        ' the same CAI, TIPO and TALONARIO (new 1..100 against stored 10..50 or 90..150 is refused).
        Dim excluirFila As String = If(view.IsNewItemRow(e.RowHandle), "", " and ID_PC<>" & CInt("0" & e.Row("ID_PC").ToString))
        If CANTIDAD_REGISTROS("Select REFERENCIA,CAI from [EMPRESAS-CAI] where REFERENCIA='" & TextoSQL(msCuitEmpresa) & "' and CAI='" & TextoSQL(e.Row("CAI")) & "'" & excluirFila) > 0 Then
            If XtraMessageBox.Show("El Número de C.A.I. se encuentra Repetido. Desea ingresarlo de todas maneras ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ' Matches stored ranges that lie fully inside the new one. Any such range also
                ' meets the general overlap test below, so containment shows the HASTA message and
                ' every other overlap shows the DESDE message.
                If CANTIDAD_REGISTROS("Select CAI,TIPO,TALONARIO,DESDE,HASTA from [EMPRESAS-CAI] where CAI='" & TextoSQL(e.Row("CAI")) & "' and TIPO='" & TextoSQL(e.Row("TIPO")) & "' and TALONARIO='" & TextoSQL(e.Row("TALONARIO")) & "' and DESDE >=" & CInt(e.Row("DESDE").ToString) & " and HASTA <=" & CInt(e.Row("HASTA").ToString) & excluirFila) > 0 Then
                    e.ErrorText = "El Número de Comprobante Hasta ingresado no es Válido."
                    e.Valid = False
                    view.SetColumnError(view.Columns("HASTA"), e.ErrorText)
                    Exit Sub
                End If

                ' Ranges that only touch also count as overlapping. For example, a new 1..100
                ' against a stored 100..200 is refused, since 100 <= 100 and 200 >= 1.
                If CANTIDAD_REGISTROS("Select CAI,TIPO,TALONARIO,DESDE,HASTA from [EMPRESAS-CAI] where CAI='" & TextoSQL(e.Row("CAI")) & "' and TIPO='" & TextoSQL(e.Row("TIPO")) & "' and TALONARIO='" & TextoSQL(e.Row("TALONARIO")) & "' and DESDE <=" & CInt(e.Row("HASTA").ToString) & " and HASTA >=" & CInt(e.Row("DESDE").ToString) & excluirFila) > 0 Then
                    e.ErrorText = "El Número de Comprobante Desde ingresado no es Válido."
                    e.Valid = False
                    view.SetColumnError(view.Columns("DESDE"), e.ErrorText)
                    Exit Sub
                End If
            Else
                e.ErrorText = "El Número de C.A.I. se encuentra Repetido."
                e.Valid = False
                view.SetColumnError(view.Columns("CAI"), e.ErrorText)
                Exit Sub
            End If
        End If

        ' A new-item row is inserted and any other row is updated. Both statements run inside
        ' ValidateRow, so saving happens when the user leaves the row.
        If view.IsNewItemRow(e.RowHandle) Then

            Try
                ' DESDE, HASTA and TALONARIO are saved as integers after CInt, so "0001" is stored
                ' as 1. CreateRow pads them again on the next load, and VENCIMIENTO is written as
                ' the text FORMATO_FECHA returns.
                If Not EJECUTAR_SQL("insert into [EMPRESAS-CAI] (CAI,DESDE,HASTA,TIPO,LETRA,TALONARIO,VENCIMIENTO,REFERENCIA) values ('" & TextoSQL(e.Row("CAI")) & "'," & CInt(e.Row("DESDE").ToString) & "," & CInt(e.Row("HASTA").ToString) & ",'" & TextoSQL(e.Row("TIPO")) & "','" & TextoSQL(e.Row("LETRA")) & "'," & CInt(e.Row("TALONARIO").ToString) & ",'" & FORMATO_FECHA(e.Row("VENCIMIENTO").ToString) & "','" & TextoSQL(msCuitEmpresa) & "')") Then
                    e.ErrorText = "No se pudo guardar el registro."
                    e.Valid = False
                    view.SetColumnError(view.Columns("CAI"), e.ErrorText)
                    Exit Sub
                End If
                ' ID_PC is not in the insert list. The highest ID_PC for this company and CAI is
                ' read back into the grid row, so a later update or delete by ID_PC reaches this
                ' record.
                e.Row("ID_PC") = DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_PC from [EMPRESAS-CAI] where REFERENCIA=@p0 and CAI=@p1 ORDER BY ID_PC DESC", msCuitEmpresa & "", e.Row("CAI"))
            Catch ex As Exception
                ' Failures are rethrown with the full exception text instead of being shown as a
                ' row error.
                Throw New Exception("Insert error: " & ex.ToString)
            End Try

        Else

            Try
                ' The update is keyed only by ID_PC and leaves REFERENCIA unchanged.
                If EJECUTAR_SQL("update [EMPRESAS-CAI] set CAI='" & TextoSQL(e.Row("CAI")) & "',DESDE=" & CInt(e.Row("DESDE").ToString) & ",HASTA=" & CInt(e.Row("HASTA").ToString) & ",TIPO='" & TextoSQL(e.Row("TIPO")) & "',LETRA='" & TextoSQL(e.Row("LETRA")) & "',TALONARIO=" & CInt(e.Row("TALONARIO").ToString) & ",VENCIMIENTO='" & FORMATO_FECHA(e.Row("VENCIMIENTO").ToString) & "' WHERE ID_PC=" & e.Row("ID_PC").ToString) = False Then
                    e.ErrorText = "No se pudo guardar el registro."
                    e.Valid = False
                    view.SetColumnError(view.Columns("CAI"), e.ErrorText)
                    Exit Sub
                End If
            Catch ex As Exception
                Throw New Exception("Update error :" & ex.ToString)
            End Try

        End If

    End Sub

    Private Sub GridViewCAI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewCAI.KeyDown

        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = sender
        ' Negative handles, such as the new-item row, are ignored, so Delete acts only on saved
        ' data rows.
        If view.FocusedRowHandle < 0 Then
            Return
        End If

        If e.KeyCode = Keys.Delete Then

            ' A CAI that INTEGRIDAD_REFERENCIAL reports as False cannot be deleted. Once the
            ' warning is acknowledged with OK, the handler returns before the confirmation
            ' question.
            If INTEGRIDAD_REFERENCIAL("[EMPRESAS-CAI]", view.GetRowCellValue(view.FocusedRowHandle, "CAI")) = False Then
                If XtraMessageBox.Show("El registro de CAI no se puede eliminar, posee comprobantes de venta asociados.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = DialogResult.OK Then
                    Return
                End If
            End If

            ' Prefixing "0" lets an empty or null ID_PC convert to 0, while an id of 15 becomes
            ' "015" and then 15.
            Dim Id As Integer = CInt(CStr("0" & view.GetRowCellValue(view.FocusedRowHandle, "ID_PC"))).ToString

            If XtraMessageBox.Show("Desea borrar el registro ( " & view.GetRowCellValue(view.FocusedRowHandle, "CAI") & " ) ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            Else
                Try
                    ' The database delete runs first. The grid row is removed only when
                    ' EJECUTAR_SQL reports success, which keeps the grid and the table in step.
                    If EJECUTAR_SQL("delete from [EMPRESAS-CAI] where ID_PC=" & Id) = False Then
                        Exit Sub
                    End If
                    view.DeleteRow(view.FocusedRowHandle)
                Catch ex As Exception
                    Throw New Exception("Delete error: " & ex.ToString)
                End Try
            End If

        End If

    End Sub

    Private Sub GridViewCAI_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridViewCAI.ShowingEditor

        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = sender

        ' The new-item row has a negative handle and is skipped, so new rows can always be edited.
        If view.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        ' Cancels editing of every cell in a row whose CAI INTEGRIDAD_REFERENCIAL reports as
        ' False, using the same check as the delete path.
        If INTEGRIDAD_REFERENCIAL("[EMPRESAS-CAI]", view.GetRowCellValue(view.FocusedRowHandle, "CAI")) = False Then
            If XtraMessageBox.Show("El registro de CAI no se puede eliminar, posee comprobantes de venta asociados.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.OK Then
                e.Cancel = True
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, for example a'b
    ''' becomes a''b. Nothing becomes an empty string.
    ''' </summary>
    Private Function TextoSQL(ByVal Valor As Object) As String

        If Valor Is Nothing Then
            Return ""
        End If
        Return Valor.ToString.Replace("'", "''")

    End Function

#End Region

End Class
