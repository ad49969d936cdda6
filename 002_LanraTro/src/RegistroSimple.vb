Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Repository

Public Class RegistroSimple
    Dim m_confirmar As Boolean = True
    Dim m_cambios As Boolean = False
    Dim m_guardar As Boolean = False
    Dim m_cancelar As Boolean = False

    ''' <summary>
    ''' F12 and F11 run the same routines as the "(F12) Salir" and "(F11) Guardar y Cerrar" buttons,
    ''' so keyboard and button paths set the same flags before the form closes.
    ''' </summary>
    Private Sub RegistroSimple_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub
    ''' <summary>
    ''' AgregaItem picks the mode: a new item opens with an empty editor, while an edit first loads
    ''' the row for IdNexoItem and binds it to txtRegistro.
    ''' </summary>
    Private Sub RegistroSimple_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblCaption.Text = mRegistroSimple.frmLabel
        If AgregaItem = True Then
            Me.Text = mRegistroSimple.frmCaption & " - NUEVO"
        Else
            CreateDataTable()
            Me.Text = mRegistroSimple.frmCaption & " - MODIFICACION"
        End If


        ' The editor's maximum length comes from the helper's answer for this table and column, so
        ' typed values are limited to that length.
        txtRegistro.Properties.MaxLength = DEVOLVER_LONGITUD_CAMPO_SQL(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro)
        Select Case mRegistroSimple.frmNombreTabla.ToUpper
            ' Only this table switches the editor to normal casing; every other table keeps the
            ' casing the editor already has.
            Case "CUENTAS CAJA"
                txtRegistro.Properties.CharacterCasing = CharacterCasing.Normal
        End Select


        txtRegistro.Select()


    End Sub

    ' Define the CreateRow method.
    Public Function CreateRow(ByVal dr As DataRow) As Object()

        ' The array has one cell because tbl has one column; only the first column of the fetched
        ' row is copied, whatever its name.
        Dim iCellsCount As Int32 = 1

        ' Create an array to hold the cell values.
        Dim cells(iCellsCount - 1) As Object

        ' Fill the array with the cell values.
        cells(0) = dr.Item(0)

        ' Return the array.
        Return cells
    End Function


    ''' <summary>
    ''' tbl is a form-level field, so each call to CreateDataTable reuses the same table and appends
    ''' rows to it.
    ''' </summary>
    Dim tbl As DataTable = New DataTable("TABLA")
    Function CreateDataTable() As DataTable

        ' If the column already exists, Columns.Add throws, and the error is swallowed so the
        ' existing column is reused.
        Try
            tbl.Columns.Add(mRegistroSimple.frmNombreRegistro, GetType(System.String))
        Catch
            Err.Clear()
        End Try


        Dim sqlSelect As String
        sqlSelect = "Select * from [" & mRegistroSimple.frmNombreTabla & "] where " & mRegistroSimple.frmNombreIdRegistro & "=" & IdNexoItem

        Dim Cn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim Rstr As New SqlClient.SqlDataAdapter(sqlSelect, Cn)
        Dim Det_DS As New DataSet("consulta")

        Try
            Try '------ Trata de conectar con la base de datos ------------
                ' If opening fails, the error is reported and the connection stays closed, so the
                ' State check below skips the query.
                Cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            If Cn.State = ConnectionState.Open Then '--- si se conecto a la base ejecuta la consulta ---
                Try
                    Rstr.Fill(Det_DS, "consulta")
                    ' The connection is closed right after Fill, because the rows are already held
                    ' in Det_DS.
                    Cn.Close()
                    Dim I As Integer
                    For I = 0 To Det_DS.Tables("consulta").Rows.Count - 1

                        tbl.Rows.Add(CreateRow(Det_DS.Tables("consulta").Rows(I)))

                    Next I
                    ' EditValue shows the current row of tbl. With zero rows fetched, the editor
                    ' is bound to an empty table.
                    txtRegistro.DataBindings.Add("EditValue", tbl, mRegistroSimple.frmNombreRegistro)

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If '----------------------------------------------------------

            Cn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl

    End Function
    Private Sub RegistroSimple_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Only UserClosing closes are handled here; closes for any other reason pass through
        ' unchanged.
        If e.CloseReason = CloseReason.UserClosing Then                   '--- Si se intenta cerrar el formulario ---

            ' m_cambios is set only by GUARDAR. GUARDAR also clears m_confirmar, so its path skips
            ' the question and saves straight away.
            If m_cambios = True Then
                If m_confirmar = True Then
                    Dim Pregunta As New DialogResult
                    Pregunta = XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)

                    Select Case Pregunta
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True

                    End Select
                Else
                    ' This branch already sits inside the UserClosing check, so m_guardar keeps
                    ' the value GUARDAR gave it.
                    If e.CloseReason <> CloseReason.UserClosing Then
                        m_guardar = True
                    End If
                End If

                If m_guardar = True Then


                    ' A failed or refused save cancels the close, so the user can correct the
                    ' value and try again.
                    If Not ACTUALIZAR_REGISTRO() Then

                        e.Cancel = True

                    End If


                End If  'End If m_guardar

            Else
                ' With no pending save, the close goes ahead only after CERRAR has set m_cancelar.
                ' For example, the window's close box on a fresh form sees both flags False and is
                ' cancelled.
                If Not m_cancelar Then e.Cancel = True
            End If 'End If m_cambios

        End If 'End If de cuando se cierra

    End Sub
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try

            ' Empty text is never saved. The function returns False, which makes the closing
            ' handler cancel the close.
            If txtRegistro.Text = "" Then
                m_guardar = False
                Me.Close()
                Return False
            End If

            ' Single quotes are doubled so the value fits inside a quoted SQL literal, e.g. O'Neil
            ' becomes O''Neil.
            Dim ValorSQL As String = txtRegistro.Text.Replace("'", "''")

            ' For a new item, any existing row with the same value blocks the insert.
            If AgregaItem = True Then
                'VERIFICA SI YA EXISTE EL REGISTRO
                If CANTIDAD_REGISTROS("Select * from [" & mRegistroSimple.frmNombreTabla & "] where " & mRegistroSimple.frmNombreRegistro & "='" & ValorSQL & "'") > 0 Then
                    ' The dialog has only an OK button, so this branch runs whenever the message
                    ' is dismissed.
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        txtRegistro.Select()
                        m_guardar = False
                        Return (False)
                    End If
                End If
                If Not EJECUTAR_SQL("insert into [" & mRegistroSimple.frmNombreTabla & "] (" & mRegistroSimple.frmNombreRegistro & ") values ('" & ValorSQL & "')") Then Return False
            Else
                'VERIFICA SI YA EXISTE EL REGISTRO
                If (CANTIDAD_REGISTROS("Select * from [" & mRegistroSimple.frmNombreTabla & "] where " & mRegistroSimple.frmNombreRegistro & "='" & ValorSQL & "'") > 0) = True And DEVOLUCION_PRIMARIA_SQL("Select * from [" & mRegistroSimple.frmNombreTabla & "] where " & mRegistroSimple.frmNombreRegistro & "='" & ValorSQL & "'", mRegistroSimple.frmNombreIdRegistro) <> IdNexoItem.ToString Then
                    ' When editing, a match counts as a duplicate only if it belongs to another
                    ' record. For example, editing id 5 passes when the value is held by id 5, but
                    ' is blocked when it is held by id 7.
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        txtRegistro.Select()
                        m_guardar = False
                        Return (False)
                    End If
                End If
                ' The record is matched by id, and the id is written as a quoted literal.
                If Not EJECUTAR_SQL("update [" & mRegistroSimple.frmNombreTabla & "] set " & mRegistroSimple.frmNombreRegistro & "='" & ValorSQL & "' WHERE " & mRegistroSimple.frmNombreIdRegistro & "='" & IdNexoItem & "'") Then Return False

            End If

            ' ValorNuevoSimple receives the trimmed text, while the database received the
            ' untrimmed value.
            ValorNuevoSimple = txtRegistro.Text.Trim

            ' The web-service sync runs only when the system parameter SYNCWS equals "S".
            If PARAMETRO_SISTEMA("SYNCWS") = "S" Then

                Dim TipoSQL As String = ""
                Dim ID_PK As Integer
                ' TipoSQL is "A" for a new item and "E" for an edit.
                If AgregaItem = True Then
                    TipoSQL = "A"
                    ID_PK = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, txtRegistro.Text, True)
                Else
                    TipoSQL = "E"
                    ID_PK = IdNexoItem
                End If

                If Not SOLICITAR_A_MYSQL_WS(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, ValorNuevoSimple, TipoSQL, 0, mRegistroSimple.frmNombreIdRegistro) Then
                    ' A failed sync only shows a message; the function still returns True because
                    ' the local save already succeeded.
                    XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            End If

            Return True


        Catch er As Exception
            ' Any exception is shown and returns False, so the closing handler keeps the form
            ' open.
            MessageBox.Show(er.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by caption text, so renaming a caption silently disconnects it.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub
    ''' <summary>
    ''' These flags make the closing handler skip both the question and the save, and let the close
    ''' proceed.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' These flags make the closing handler save without asking, and close only if
    ''' ACTUALIZAR_REGISTRO succeeds.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

End Class
