' Shows cost centers from a SQL Server view in an editable grid, with each center's responsible
' user chosen from a lookup of users. Load fills the users table first and then the cost center
' table; both are class-level DataTables that stay bound to the controls and are refilled in
' place. ValidateRow checks the required fields and duplicate names and then writes each finished
' row to the database with an insert or an update. The Delete key removes the focused center after
' existence, lock, reference and confirmation checks. The window closes only through CERRAR, which
' sets the flag that FormClosing reads.
Imports System
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Environment

''' <summary>
''' Every database write happens in grid events as the user works, so there is no separate save step
''' and no pending batch.
''' </summary>
Public Class CentroDeCostos

    ''' <summary>
    ''' The same instance is returned on every load and refresh, so the grid and lookup keep their
    ''' bindings while rows are cleared and added.
    ''' </summary>
    Dim tblCENTROS As New System.data.DataTable("CENTROS")
    Dim tblUSUARIOS As New System.data.DataTable("USUARIOS")

    ''' <summary>
    ''' Stays False until CERRAR runs, so only a close that CERRAR starts gets past FormClosing.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    ''' <summary>
    ''' A user close is cancelled unless m_cancelar is set, and only CERRAR sets it. The title bar close
    ''' button and Alt+F4 therefore do nothing; the window closes only through F12 or the Salir
    ''' button.
    ''' </summary>
    Private Sub CentroDeCostos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = false AndAlso e.CloseReason = CloseReason.UserClosing then
            e.Cancel = True
            Exit sub
        End If
    End Sub

    Private Sub CentroDeCostos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The users lookup is filled before the centers are bound, so the ID_USUARIO column has
        ' its data source when the center rows first appear.
        RepositoryItemGridLookUpEditUSUARIOS.DataSource = CreateDataTableUSUARIOS(False)
        GridControlCENTROS.DataSource = CreateDataTableCENTROS(False)
    End Sub

    Private Sub CentroDeCostos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12 : CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' The order of each array must match the order in which the columns are added in the matching
    ''' Create function, because Rows.Add fills columns by position.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "CENTROS" : CreateRow = New Object() {dr("ID_CC"), dr("CC"), dr("GRUPO"), dr("GESTION"), dr("ID_USUARIO")}
            Case "USUARIOS" : CreateRow = New Object() {dr("ID_USUARIO"), dr("ALIAS")}
            ' For any other table name the function returns Nothing.
            Case Else : Return Nothing
        End Select
    End Function

    Function CreateDataTableCENTROS(ByVal Refrescar As Boolean) As System.Data.DataTable
        ' Pass False only on the first call for a form instance: adding a column name that already
        ' exists raises an exception, and these adds are outside the Try. Later refreshes must
        ' pass True.
        If Not Refrescar Then
            ' ============================================
            'Intento de creacion de la tabla en el parámetro
            ' ============================================
            tblCENTROS.Columns.Add("ID_CC", GetType(Int32))
            tblCENTROS.Columns.Add("CC", GetType(String))
            tblCENTROS.Columns.Add("GRUPO", GetType(String))
            tblCENTROS.Columns.Add("GESTION", GetType(String))
            tblCENTROS.Columns.Add("ID_USUARIO", GetType(Int32))
        Else
            ' Clearing only the rows keeps the columns and the grid binding on the same table.
            tblCENTROS.Rows.Clear()     'Se REFRESCA la Grilla 
        End If
     
        ' ============================================
        'Cadena de conexión
        ' ============================================
        Dim strSQL As String = "Select * from [VISTA CENTRO COSTOS] where CC <> 'N/A'"

        ' ============================================
        'Objetos de DATOS
        ' ============================================
        Dim cn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        ' The adapter shares cn, which is opened by hand below, so Fill uses the open connection
        ' and the method closes it itself.
        Dim da As New SqlClient.SqlDataAdapter(strSQL, cn)
        Dim ds As New DataSet("consulta")
        Try
           
            ' ============================================
            'Cargo la cadena SQL-1
            ' ============================================

            Try
                ' An open failure is reported to the user. The state check below then skips
                ' the load, and the method returns the table without new rows.
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableCENTROS", Err.Number, ex.Message, True, False)
            End Try

            ' ============================================
            'Cargo la cadena SQL-2
            ' ============================================

            If cn.State = ConnectionState.Open Then
                Try
                    ' Rows are first filled into a temporary DataSet, and the connection is closed
                    ' right after, before any mapping is done.
                    da.Fill(ds, "consulta")
                    cn.Close()

                    ' ============================================
                    'Mapeo de datos
                    ' ============================================
                    Dim c2 As Int32
                    ' For an empty result Count - 1 is -1 and the loop does not run, so the table
                    ' is returned with no rows.
                    For c2 = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblCENTROS.Rows.Add(CreateRow("CENTROS", ds.Tables("consulta").Rows(c2)))
                    Next
                Catch exSql As Exception
                    ' A failure during Fill or mapping leaves only the rows added before it, and
                    ' cn.Close is skipped; the Dispose below still runs.
                    PROCESAR_ERROR("CreateDataTableCENTROS", Err.Number, exSql.Message, True, False)
                End Try
            End If
         
            cn.Dispose()

        Catch ex As Exception
            ' Only failures outside the two inner Try blocks reach here, and they skip the Dispose
            ' call.
            PROCESAR_ERROR("CreateDataTableCENTROS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        ' Callers get the field itself, not a copy, so rows added later to the returned table also
        ' appear in tblCENTROS.
        Return tblCENTROS
    End Function

    Function CreateDataTableUSUARIOS(ByVal Refrescar As Boolean) As System.Data.DataTable
        ' The same rule applies as for the centers table: call once with False to add the columns,
        ' then with True to refresh.
        If Not Refrescar Then
            ' ============================================
            'Intento de creacion de la tabla en el parámetro
            ' ============================================
            tblUSUARIOS.Columns.Add("ID_USUARIO", GetType(Int32))
            tblUSUARIOS.Columns.Add("ALIAS", GetType(String))
        Else
            ' Clearing the rows keeps the lookup's binding on this same table.
            tblUSUARIOS.Rows.Clear()     'Se REFRESCA la Grilla 
        End If


        ' ============================================
        'Cadena de conexión
        ' ============================================

        Dim strSQL As String = "Select ID_USUARIO,ALIAS from [USUARIOS] ORDER BY ALIAS"

        ' ============================================
        'Objetos de DATOS
        ' ============================================
        Dim cn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim da As New SqlClient.SqlDataAdapter(strSQL, cn)
        Dim ds As New DataSet("consulta")
        Try
          
            ' ============================================
            'Cargo la cadena SQL-1
            ' ============================================

            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableUSUARIOS", Err.Number, ex.Message, True, False)
            End Try

            ' ============================================
            'Cargo la cadena SQL-2
            ' ============================================

            If cn.State = ConnectionState.Open Then
                Try
                    ' Fill happens before the lookup is configured, so the lookup columns and
                    ' bindings are set up only after a successful load.
                    da.Fill(ds, "consulta")
                    cn.Close()

                    ' ============================================
                    'Mapeo de datos
                    ' ============================================
                    Dim c2 As Int32
                    For c2 = 0 To ds.Tables("consulta").Rows.Count - 1
                        ' Rows arrive ordered by ALIAS from the query, and that order is kept in
                        ' the lookup list.
                        tblUSUARIOS.Rows.Add(CreateRow("USUARIOS", ds.Tables("consulta").Rows(c2)))
                    Next

                    ' The lookup columns are added only on the first load; a refresh skips this
                    ' block so AddField does not create the columns again.
                    If Not Refrescar Then
                        '=======================================================================
                        'Ocultamiento de ID_USUARIO para el llenado de Descripción de Usuarios
                        '=======================================================================
                        With RepositoryItemGridLookUpEditUSUARIOS.View.Columns.AddField("ID_USUARIO")
                            .VisibleIndex = 0
                            ' The ID column stays in the lookup view but hidden, so the value can
                            ' be matched against ValueMember while the user sees only the alias.
                            .Visible = False
                        End With

                        With RepositoryItemGridLookUpEditUSUARIOS.View.Columns.AddField("ALIAS")
                            .VisibleIndex = 1
                            .Caption = "Responsable"
                            .Width = 70

                            '=================================
                            ' deshabilito el cambio de tamaño de columna
                            ' deshabilito reordenacion
                            '=================================
                            .OptionsColumn.AllowSize = False
                            ' Blocking resize, move and hide keeps the single visible column fixed
                            ' in the drop-down.
                            .OptionsColumn.AllowMove = False
                            .OptionsColumn.AllowShowHide = False
                        End With

                        '=======================================================================
                        'Indico el nombre de la tabla para que se desplieguen los
                        'items
                        '=======================================================================
                        With RepositoryItemGridLookUpEditUSUARIOS
                            .DataSource = tblUSUARIOS
                            .NullText = "[Elija un Responsable]"
                            ' The grid cell stores ID_USUARIO while ALIAS is shown. A cell with no
                            ' value shows NullText, and ValidateRow rejects such a row.
                            .ValueMember = "ID_USUARIO"
                            .DisplayMember = "ALIAS"
                        End With
                    End If
                  
                Catch exSql As Exception
                    PROCESAR_ERROR("CreateDataTableUSUARIOS", Err.Number, exSql.Message, True, False)
                End Try
            End If
            ' Dispose runs even when the open failed, because the state check above skips only the
            ' load.
            cn.Dispose()

        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableUSUARIOS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblUSUARIOS
    End Function

    Private Sub RepositoryItemTextEditCENTROS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RepositoryItemTextEditCENTROS.KeyPress
        ' Only characters typed through KeyPress are changed to uppercase; the text is not
        ' otherwise converted before the duplicate check in ValidateRow.
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub GridViewCC_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewCC.InvalidRowException
        ' NoAction turns off the grid's default error dialog for rows that fail validation, so the
        ' column errors set in ValidateRow are what the user sees.
        e.ExceptionMode = ExceptionMode.NoAction
    End Sub

    ''' <summary>
    ''' A negative handle, such as the new item row, ends the handler. The ID is read by putting "0"
    ''' in front of the cell text and converting it: a value of 15 becomes "015" and then 15, and an
    ''' empty cell becomes "0". The checks run in order, and each one can stop the delete: the row
    ''' still exists, the row is not locked, the references check passes, and the user confirms.
    ''' Only then is the row deleted in the database and then in the grid.
    ''' </summary>
    Private Sub GridViewCC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewCC.KeyDown
        ' ==========================================
        ' si es alta no corresponde borrar
        '  ===========================================
        If GridViewCC.FocusedRowHandle < 0 Then Exit Sub

        '  ===========================================
        'CANCELAR
        '  ===========================================
        If e.KeyCode = Keys.Delete Then

            ' ==========================================
            ' obtengo id_cc a borrar
            ' ===========================================
            Dim id_cc As Int32 = ("0" & GridViewCC.GetRowCellValue(GridViewCC.FocusedRowHandle, "ID_CC")).ToString


            ' ==========================================
            'VALIDACION: registro fué eliminado por otro usuario
            '============================================
            If CANTIDAD_REGISTROS("Select CC from [CENTRO COSTO] where ID_CC=" & id_cc) < 1 Then
                XtraMessageBox.Show("El registro actual fué eliminado por otro usuario.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' The record is already gone from the database, so only the grid row is removed to
                ' match it.
                GridViewCC.DeleteRow(GridViewCC.FocusedRowHandle)
                Exit Sub
            End If


            ' ==========================================
            'VALIDACION: usuario BLOQUEADO por otro proceso
            ' ===========================================
            If REGISTRO_BLOQUEADO("CENTROS COSTO", id_cc) Then
                ' A locked record is left in the grid untouched, so the user can retry later.
                XtraMessageBox.Show("El registro actual se encuentra bloqueado por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' ==========================================
            'VALIDACION: integridad referencial
            ' ============================================
            If Not INTEGRIDAD_REFERENCIAL("[CENTRO COSTO]", id_cc) Then
                ' When INTEGRIDAD_REFERENCIAL returns False, nothing is deleted from the database
                ' or the grid.
                XtraMessageBox.Show("La eliminación de este registro afecta a otros registros, no se puede eliminar dicho registro.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If


            ' =======================================================
            'VALIDACION: confirmación de usuario para borrrar dato
            ' =======================================================
            If XtraMessageBox.Show("Desea borrar el registro ( " & GridViewCC.GetRowCellValue(GridViewCC.FocusedRowHandle, "CC") & " ) ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

            '==================================================================================
            ' borrado en DB
            '=================================================================================
            Try
                ' ==========================================
                '   borrado fisico en DB
                ' ============================================
                If Not EJECUTAR_SQL("delete from [CENTRO COSTO] where ID_CC=" & id_cc) Then XtraMessageBox.Show("No se pudo borrar el registro.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub

                ' ==========================================
                '  borrdo film en grilla
                ' ============================================
                GridViewCC.DeleteRow(GridViewCC.FocusedRowHandle)

            Catch ex As Exception
                ' The original exception is wrapped, with its full text, in a new exception that
                ' leaves this handler.
                Throw New Exception("Delete error: " & ex.ToString())
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs when the user leaves an edited row or the new item row. Setting e.Valid to False keeps
    ''' the row open with a column error. A row that passes is written to the database here, either
    ''' inserted or updated.
    ''' </summary>
    Private Sub GridViewCC_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewCC.ValidateRow
        Dim view As GridView = sender
        ' Errors from an earlier failed attempt on this row are cleared before the checks run
        ' again.
        view.ClearColumnErrors()

        ' Holds what CANTIDAD_REGISTROS returns for rows in [CENTRO COSTO] whose CC equals the
        ' edited name.
        Dim NoRepetir As Int32

        '=================================================
        ' VALIDACIONES CRITICAS
        ' ============================================
        If e.Row("CC").ToString = "" Then
            e.Valid = False
            view.SetColumnError(view.Columns("CC"), "Debe ingresar un nombre de gestión.")
            Exit Sub
        End If

        ' Empty GRUPO and GESTION are filled with a placeholder in the row itself before saving,
        ' so the placeholder is written to the database and shown in the grid.
        If e.Row("GRUPO").ToString = vbNullString Then e.Row("GRUPO") = "(Sin detallar)"
        If e.Row("GESTION").ToString = vbNullString Then e.Row("GESTION") = "(Sin detallar)"

        ' The ID is stored as text through the lookup's ValueMember, so an empty value here means
        ' no responsible user was chosen.
        If e.Row("ID_USUARIO").ToString = vbNullString Then
            e.Valid = False
            view.SetColumnError(view.Columns("ID_USUARIO"), "Debe ingresar un responsable del centro.")
            Exit Sub
        End If

        ' ============================================
        'VALIDACION DE REPETIRO
        ' ============================================
        NoRepetir = CANTIDAD_REGISTROS("Select CC from [CENTRO COSTO] where CC='" & Replace(e.Row("CC").ToString, "'", "''") & "'")

        '=================================================
        'VAALIDACION DE REPETIRO
        ' ============================================
        If view.IsNewItemRow(e.RowHandle) Then
            ' For a new row, any stored center with the same name is a duplicate.
            If NoRepetir > 0 Then
                e.Valid = False
                view.SetColumnError(view.Columns("CC"), "El centro de costo en cuestión ya fué ingresado en el sistema.")
                Exit Sub
            End If
        Else
            Dim col As DevExpress.XtraGrid.Columns.GridColumn = view.Columns("ID_CC")
            ' Adding "" turns an empty ID cell into an empty string, so the comparison below works
            ' on text.
            Dim strIDdeALTA As String = view.GetRowCellValue(e.RowHandle, col) & ""
            ' An existing row is rejected only when the name is in use and DEVOLUCION_PRIMARIA's
            ' value for that name differs from this row's own ID. For example, with "3" against
            ' "7", renaming row 7 to another center's name fails, while saving row 7 under its own
            ' name passes. With And, DEVOLUCION_PRIMARIA is called even when NoRepetir is 0.
            If NoRepetir > 0 And DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", e.Row("CC").ToString, True) <> strIDdeALTA Then
                e.Valid = False
                view.SetColumnError(view.Columns("CC"), "El centro de costo en cuestión ya fué ingresado en el sistema.")
                Exit Sub
            End If
        End If


        '=============================================
        'GRABACION SOLAMENTE SI NO HUBO ERRORES
        '=============================================

        ' ============================================
        ' VALIDO SI ES ALTA
        ' ============================================
        If view.IsNewItemRow(e.RowHandle) Then     'si es alta
            ' Inserts happen only for the new item row; every other row that passes validation is
            ' updated by ID_CC.
            Try
                ' Single quotes in text values are doubled so they stay inside the SQL literals.
                ' ID_CC is not sent; the database assigns it, and this code copies it back
                ' to the grid row.
                If Not EJECUTAR_SQL("insert into [CENTRO COSTO] (CC,GRUPO,GESTION,ID_USUARIO) values ('" & Replace(e.Row("CC").ToString, "'", "''") & "','" & Replace(e.Row("GRUPO").ToString, "'", "''") & "','" & Replace(e.Row("GESTION").ToString, "'", "''") & "'," & e.Row("ID_USUARIO").ToString & ")") Then e.Valid = False : view.SetColumnError(view.Columns("CC"), "No se pudo grabar el centro de costo.") : Exit Sub
                ' The row gets its ID right after the insert, so a later edit of the same row goes
                ' through the update path and the Delete key has an ID to use.
                e.Row("ID_CC") = DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", e.Row("CC").ToString, True)
            Catch ex As Exception
                Throw New Exception("Insert error: " & ex.ToString())
            End Try

            ' ============================================
            'SI ES un registro que YA EXISTIA
            ' ============================================
        Else 'update
            Try
                ' A failed update marks the row invalid, and the grid keeps the user's edits so
                ' the save can be tried again.
                If Not EJECUTAR_SQL("update [CENTRO COSTO] set CC='" & Replace(e.Row("CC").ToString, "'", "''") & "',GRUPO='" & Replace(e.Row("GRUPO").ToString, "'", "''") & "',GESTION='" & Replace(e.Row("GESTION").ToString, "'", "''") & "',ID_USUARIO=" & e.Row("ID_USUARIO").ToString & " WHERE ID_CC=" & e.Row("ID_CC").ToString) Then e.Valid = False : view.SetColumnError(view.Columns("CC"), "No se pudo grabar el centro de costo.")
            Catch ex As Exception
                ' Exceptions are wrapped and rethrown here, as they are in the insert and delete
                ' paths.
                Throw New Exception("Update error :" & ex.ToString())
            End Try
        End If
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            ' Buttons are matched by caption text, so changing the caption of the exit button
            ' stops it from closing the form.
            Case "(F12) Salir" : CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Both the exit button and F12 come here. The flag must be set before Close is called, or
    ''' FormClosing cancels the close.
    ''' </summary>
    Private Sub CERRAR()
        ' ===================================
        ' recibiendo confirmacion de salida
        ' ===================================
        m_cancelar = True
        Me.Close()
    End Sub

End Class
