' Adds or edits one row of the PERITOS table in a DevExpress form. On load the form picks new or
' edit mode from ModoAddSimple, then loads into a local four-column DataTable either the row whose
' ID_PERITO equals IdRegistroActual or a query filtered on ID 0. It binds three editors to that
' table. Saving happens only inside FormClosing: GUARDAR (F11 or its button) sets the flags and
' closes, the closing handler calls ACTUALIZAR_REGISTRO, and a failed save cancels the close.
' After an insert, the new key is found by name and left in ValorNuevoSimple.
Imports System.Data.SqlClient

Public Class AbmPeritos

    ''' <summary>
    ''' Name of the in-memory table, and the only table name CreateRow accepts.
    ''' </summary>
    Const NombreTabla As String = "PERITOS"
    ''' <summary>
    ''' When True and m_cambios is True, FormClosing asks Yes/No/Cancel before saving.
    ''' </summary>
    Dim m_confirmar As Boolean = True
    ''' <summary>
    ''' When True, FormClosing tries to save, and a failed save keeps the form open.
    ''' </summary>
    Dim m_cambios As Boolean = False
    Dim m_guardar As Boolean = False
    ''' <summary>
    ''' Set only when an edit-mode load cannot open its connection; ACTUALIZAR_REGISTRO then refuses
    ''' to save.
    ''' </summary>
    Dim m_cargaFallida As Boolean = False

    Dim tbl As New DataTable(NombreTabla)
    Dim Campos As String() = New String() {"ID_PERITO", "PERITO", "EMAIL", "TELEFONOS"}

    ''' <summary>
    ''' Copies the four Campos columns in order into an array for DataTable.Rows.Add; any table name
    ''' other than NombreTabla returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                Dim row(3) As Object
                row(0) = dr(Campos(0))
                row(1) = dr(Campos(1))
                row(2) = dr(Campos(2))
                row(3) = dr(Campos(3))
                Return row
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Chooses insert or update everywhere; it must be set before CreateDataTable runs, because the
    ''' load query and its parameter depend on it.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    Dim mbCerrar As Boolean = False
    ''' <summary>
    ''' Set only by CERRAR, so FormClosing can tell a deliberate exit from other user closes.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Public Sub New()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    ''' <summary>
    ''' The keys mirror the two BOTONERA buttons: F12 exits without saving, and F11 saves and
    ''' closes.
    ''' </summary>
    Private Sub AbmPeritos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub

    Private Sub AbmPeritos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before CreateDataTable so the title and the load query match the mode.
        If ModoAddSimple Then
            mbAddNewFlag = True
        End If
        CreateDataTable()
        If mbAddNewFlag Then
            Me.Text = Me.Text & " - NUEVO"
        Else
            Me.Text = Me.Text & " - MODIFICACION"
        End If
        txtPerito.Select()
    End Sub

    ''' <summary>
    ''' If a second call finds the columns already present, the duplicate Add throws, and the Catch
    ''' clears it so the existing columns stay.
    ''' </summary>
    Function CreateDataTable() As DataTable

        Dim i As Integer = 0
        Try
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(String))
        Catch
            Err.Clear()
        End Try

        Dim consulta As String
        If (mbAddNewFlag) Then
            ' New mode sends a literal 0 filter with no parameter, so no @ID is added below.
            consulta = "Select * from [PERITOS] where " & Campos(0) & "=0"
        Else
            consulta = "Select * from [PERITOS] where " & Campos(0) & "=@ID"
        End If
        Dim con As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(consulta, con)
        If Not mbAddNewFlag Then
            da.SelectCommand.Parameters.AddWithValue("@ID", IdRegistroActual)
        End If
        Dim ds As New DataSet("consulta")
        Try
            Try
                ' A failed open is reported; the check below then skips loading and binding,
                ' leaving the editors empty and unbound, and in edit mode saving is refused.
                con.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                ' Only edit mode records the failure; in new mode saving is still allowed.
                If Not mbAddNewFlag Then m_cargaFallida = True
            End Try

            If con.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    con.Close()
                    ' Rows are copied into tbl, which lives as long as the form, so the bindings
                    ' do not depend on the local DataSet.
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, ds.Tables("consulta").Rows(i)))
                    Next

                    '--- ENLAZO LAS PROPIEDADES DEL TEXTBOX CON EL DATATABLE
                    txtPerito.DataBindings.Add("EditValue", tbl, Campos(1))
                    txtEmail.DataBindings.Add("EditValue", tbl, Campos(2))
                    txtCelular.DataBindings.Add("EditValue", tbl, Campos(3))

                Catch error_Renamed As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, error_Renamed.Message, True, False)
                End Try
            End If
            ' Disposed after both a successful fill and a failed open.
            con.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl


    End Function

    ''' <summary>
    ''' Returns True only after the INSERT or UPDATE has run; any False return makes FormClosing
    ''' cancel the close.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Dim con As SqlConnection = Nothing
        Try
            ' Set at the start and reset to False on each refusal below.
            m_guardar = True
            If m_cargaFallida Then
                m_guardar = False
                Return False
            End If

            ' Only the name is required; email and phones may be empty.
            If txtPerito.Text = "" Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtPerito.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            If mbAddNewFlag Then
                ' In new mode, any existing row with the same name blocks the insert; single
                ' quotes are doubled before the name goes into the SQL text.
                If CANTIDAD_REGISTROS("Select PERITO,ID_PERITO from [PERITOS] where PERITO='" & txtPerito.Text.Replace("'", "''") & "'") > 0 Then
                    If DevExpress.XtraEditors.XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtPerito.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            Else
                ' In edit mode the name conflicts only if it belongs to another ID. Example:
                ' editing ID 7 and keeping its own name, the lookup returns 7, which equals
                ' IdRegistroActual, so the save goes ahead; if row 9 already has that name, 9
                ' differs from 7 and the save is refused. Because And is used, both queries always
                ' run.
                If (CANTIDAD_REGISTROS("Select PERITO,ID_PERITO from [PERITOS] where PERITO='" & txtPerito.Text.Replace("'", "''") & "'") > 0 And DEVOLUCION_PRIMARIA_SQL("SELECT * from [PERITOS] where PERITO='" & txtPerito.Text.Replace("'", "''") & "'", "ID_PERITO") <> IdRegistroActual.ToString) Then
                    If DevExpress.XtraEditors.XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtPerito.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            End If

            con = New SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlCommand
            Dim consulta As String
            If (mbAddNewFlag) Then
                consulta = "insert into [PERITOS] ("
                consulta = consulta & Campos(1) & ","
                consulta = consulta & Campos(2) & ","
                consulta = consulta & Campos(3)
                consulta = consulta & ") values ("
                consulta = consulta & "@PERITO" & ","
                consulta = consulta & "@EMAIL" & ","
                consulta = consulta & "@TELEFONOS"
                consulta = consulta & ")"
            Else
                'Consulta de Actualización
                consulta = "update [PERITOS] SET "
                consulta = consulta & "[" & Campos(1) & "]=" & "@PERITO" & ","
                consulta = consulta & "[" & Campos(2) & "]=" & "@EMAIL" & ","
                consulta = consulta & "[" & Campos(3) & "]=" & "@TELEFONOS"
            End If

            If (mbAddNewFlag) Then
            Else
                ' Limits the UPDATE to the record being edited.
                consulta = consulta & " WHERE " & Campos(0) & "=@ID"
            End If

            con.Open()
            cmd = New SqlCommand(consulta, con)
            ' Editor texts go in as parameters, so no quoting is needed here.
            cmd.Parameters.AddWithValue("@PERITO", txtPerito.Text)
            cmd.Parameters.AddWithValue("@EMAIL", txtEmail.Text)
            cmd.Parameters.AddWithValue("@TELEFONOS", txtCelular.Text)
            If Not mbAddNewFlag Then
                cmd.Parameters.AddWithValue("@ID", IdRegistroActual)
            End If
            Dim rd As SqlDataReader
            ' ExecuteReader runs the statement; the reader is never read, and the connection
            ' closes right away.
            rd = cmd.ExecuteReader()
            con.Close()
            If mbAddNewFlag Then
                ' The new key is found again by name, which the uniqueness check above makes
                ' unambiguous.
                ValorNuevoSimple = DEVOLUCION_PRIMARIA_SQL("SELECT * from [PERITOS] where PERITO='" & txtPerito.Text.Replace("'", "''") & "'", "ID_PERITO")
            End If
            Return True

        Catch ex As Exception
            ' On any failure the connection is disposed, the message is shown, and False keeps the
            ' form open.
            If con IsNot Nothing Then con.Dispose()
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' With m_cambios False and m_cancelar True, FormClosing lets the form close without saving.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' With m_cambios True and m_confirmar False, FormClosing saves without asking.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by caption text, so the captions in the designer must match these
        ' strings exactly.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub AbmPeritos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only user-started closes are checked; any other close reason closes the form without
        ' saving.
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                If m_confirmar Then
                    Select Case DevExpress.XtraEditors.XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Asterisk)
                        Case System.Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case System.Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case System.Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    m_guardar = True
                End If
                ' If the save is refused or fails, the form stays open so the user can correct the
                ' data.
                If m_guardar Then
                    If Not ACTUALIZAR_REGISTRO() Then
                        e.Cancel = True
                    End If
                End If
            Else
                ' A user close that did not come from CERRAR or GUARDAR, such as the title-bar
                ' close button, is blocked.
                If Not m_cancelar Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

End Class
