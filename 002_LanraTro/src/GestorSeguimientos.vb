' A WinForms editor for the follow-ups of the reference held in KRN_Seguimientos.msRefSeg. It
' loads the rows into a grid, shows the focused row in the date, comment and response editors, and
' writes changes back to the SEGUIMIENTOS table. Toolbar buttons 0 to 3 act as save, cancel, exit
' and suspend. Focusing an editor enters edit mode: buttons 0 and 1 are shown and button 2 is
' disabled. Save and cancel both go through Me.Close, and FormClosing reads the flags m_cambios,
' m_confirmar, m_guardar and mbCancelar to decide whether to save, reload and stay open, or let
' the form close. A save always edits the last grid row, and marking it done also inserts the next
' pending row.
Imports DevExpress.XtraEditors

Public Class GestorSeguimientos
    'PROPIEDADES***************************************************************************
    Private BLOQUEADO As Boolean

    ''' <summary>
    ''' The class style is assigned outright rather than combined with the bits returned by the base
    ''' class, so any class style the base set is replaced by this value.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams
            cp = MyBase.CreateParams
            cp.ClassStyle = &H208
            Return cp
        End Get
    End Property

#Region "VARIABLES PRIVADAS"
    ''' <summary>
    ''' When True, FormClosing asks before saving. GUARDAR and CANCELAR_SALIR set it to False so
    ''' their close runs without a prompt.
    ''' </summary>
    Private m_confirmar As Boolean = True
    ''' <summary>
    ''' Set to True only by GUARDAR. It routes FormClosing into the save branch.
    ''' </summary>
    Private m_cambios As Boolean = False
    Private m_guardar As Boolean = False
    ''' <summary>
    ''' The grid's data source. CreateDataTableTABLA refills this same instance, so the binding made
    ''' at load keeps showing fresh rows.
    ''' </summary>
    Dim tbl As New DataTable("ITEMS")
    Dim tblUsuarios As New DataTable("USUARIOS")
    Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
    ''' <summary>
    ''' Chooses what FormClosing does when there is nothing to save. False means cancel the edits,
    ''' reload and stay open. True means let the form close.
    ''' </summary>
    Dim mbCancelar As Boolean = False
#End Region


#Region "FORM LOAD"
    ''' <summary>
    ''' Drops the helper reference once the form is closed.
    ''' </summary>
    Private Sub GestorSeguimientos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FG = Nothing
    End Sub
    ''' <summary>
    ''' Builds the value array for DataTable.Rows.Add, in the same column order that
    ''' CreateDataTableTABLA declares. Any table name other than "SEGUIMIENTOS" returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "SEGUIMIENTOS"
                Dim values(7) As Object

                values(0) = dr("ID_SEG")
                values(1) = dr("FECHA_ASIENTO")
                values(2) = dr("ID_REF")
                values(3) = dr("FECHA_SEG")
                values(4) = dr("CONCRETADO_B")

                values(5) = dr("DET_LLAMADA")
                values(6) = dr("RES_LLAMADA")
                values(7) = dr("ID_ATIENDE")

                Return values
            Case Else
                Return Nothing
        End Select
    End Function
    ''' <summary>
    ''' Refrescar False adds the columns and must run exactly once, because adding the same column
    ''' names again throws. Later calls pass True, which only clears the rows before the same query
    ''' refills them.
    ''' </summary>
    Public Function CreateDataTableTABLA(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then

            tbl.Columns.Add("ID_SEG", Type.GetType("System.Int32"))
            tbl.Columns.Add("FECHA_ASIENTO", Type.GetType("System.DateTime"))
            tbl.Columns.Add("ID_REF", Type.GetType("System.Int32"))
            tbl.Columns.Add("FECHA_SEG", Type.GetType("System.DateTime"))
            tbl.Columns.Add("CONCRETADO_B", Type.GetType("System.Boolean"))
            tbl.Columns.Add("DET_LLAMADA", Type.GetType("System.String"))
            tbl.Columns.Add("RES_LLAMADA", Type.GetType("System.String"))
            tbl.Columns.Add("ID_ATIENDE", Type.GetType("System.Int32"))

        Else
            tbl.Rows.Clear()
        End If

        ' Ordering by ID_SEG puts the highest ID last, and ACTUALIZAR_REGISTRO relies on that when
        ' it takes the row at RowCount - 1.
        Dim sConsulta As String = "Select * from [SEGUIMIENTOS] where ID_REF=@ID_REF order by ID_SEG"
        Dim cnnConsulta As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim adpConsulta As New SqlClient.SqlDataAdapter(sConsulta, cnnConsulta)
        adpConsulta.SelectCommand.Parameters.AddWithValue("@ID_REF", KRN_Seguimientos.msRefSeg)
        Dim ds As New DataSet("consulta")

        Try
            Try
                cnnConsulta.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, ex.Message, True, False)
            End Try
            ' If the connection cannot open, the error is reported and the table comes back
            ' without rows.
            If cnnConsulta.State = ConnectionState.Open Then
                Try
                    adpConsulta.Fill(ds, "consulta")
                    cnnConsulta.Close()
                    Dim i As Int32
                    ' Copies each fetched row through CreateRow so that only the eight declared
                    ' columns reach the bound table.
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow("SEGUIMIENTOS", ds.Tables("consulta").Rows(i)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, ex.Message, True, False)
                End Try
            End If
            cnnConsulta.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl

    End Function
    ''' <summary>
    ''' Hands the user table and the lookup editor to CARGAR_COMBOBOX and returns whatever table
    ''' that call produces.
    ''' </summary>
    Public Function CreateDataTableUSUARIOS(ByVal Refrescar As Boolean) As DataTable
        Dim DataTable As DataTable = CARGAR_COMBOBOX(tblUsuarios, Me.GridLookUpEditUSUARIOS, "USUARIOS", "ID_USUARIO", "USUARIO", "Atiende", False, Refrescar)
        Return DataTable
    End Function

    ''' <summary>
    ''' Close calls made by the toolbar handlers also arrive here with CloseReason.UserClosing. Most
    ''' paths set e.Cancel, so the form stays open and returns to view mode. Only an answer of No,
    ''' an exit with mbCancelar True, or a suspension lets the close go through.
    ''' </summary>
    Private Sub GestorSeguimientos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios = True Then
                If m_confirmar = True Then
                    ' Yes saves, No closes without saving, and Cancel keeps the form open with the
                    ' edits still in place.
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case DialogResult.Yes
                            m_guardar = True
                        Case DialogResult.No
                            m_guardar = False
                        Case DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    ' Without the prompt, as after GUARDAR, the save is always attempted.
                    m_guardar = True
                End If
                If m_guardar = True Then
                    ' A failed validation or database error cancels the close, so the user can
                    ' correct the fields.
                    If ACTUALIZAR_REGISTRO() = False Then
                        e.Cancel = True
                    Else
                        ' After a successful save, the grid is reloaded, the last row is focused,
                        ' edit mode is switched off and the close is cancelled. m_cambios is left
                        ' True here.
                        CreateDataTableTABLA(True)
                        GridViewITEMS.Focus()
                        ' RowCount is never negative, so this always runs. With no rows the focus
                        ' handle becomes -1.
                        If GridViewITEMS.RowCount >= 0 Then GridViewITEMS.FocusedRowHandle = GridViewITEMS.RowCount - 1
                        CONTROL_ESTADO()
                        BOTONERA.Properties.Buttons.Item(1).Visible = False
                        BOTONERA.Properties.Buttons.Item(0).Visible = False
                        BOTONERA.Properties.Buttons.Item(2).Enabled = True
                        e.Cancel = True
                    End If
                End If
            Else
                ' A cancel (mbCancelar False) discards the edits by reloading the focused row's
                ' values and the grid, then keeps the form open. An exit skips this block, so the
                ' form closes.
                If mbCancelar = False Then
                    If GridViewITEMS.FocusedRowHandle >= 0 Then txtFechaAviso.DateTime = GridViewITEMS.GetRowCellDisplayText(GridViewITEMS.FocusedRowHandle, "FECHA_SEG")
                    ACTUALIZA_INFO()
                    GridViewITEMS.Focus()
                    CreateDataTableTABLA(True)
                    GridViewITEMS.Focus()
                    If GridViewITEMS.RowCount >= 0 Then GridViewITEMS.FocusedRowHandle = GridViewITEMS.RowCount - 1
                    CONTROL_ESTADO()
                    BOTONERA.Properties.Buttons.Item(1).Visible = False
                    BOTONERA.Properties.Buttons.Item(0).Visible = False
                    BOTONERA.Properties.Buttons.Item(2).Enabled = True
                    e.Cancel = True
                End If
            End If
        End If
    End Sub
    Private Sub GestorSeguimientos_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ACTUALIZA_CONTADORES()
    End Sub
    ''' <summary>
    ''' The first call to CreateDataTableTABLA creates the columns and binds the table to the grid.
    ''' The second call clears and refills it, which leaves a single copy of the rows.
    ''' </summary>
    Private Sub GestorSeguimientos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CreateDataTableUSUARIOS(False)
        Me.GridControlITEMS.DataSource = CreateDataTableTABLA(False)
        CreateDataTableTABLA(True)
        GridViewITEMS.Focus()
        GridViewITEMS.FocusedRowHandle = GridViewITEMS.RowCount - 1

        ' These two values set the next-follow-up gap (10 days) and, added together, the latest
        ' allowed follow-up date (30 days after the server date).
        CantidadDias = 10
        DiasMaxEntrevista = 20

        txtFechaAviso.DateTime = FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
        ' The "Atiende" user can only be changed when the system parameter CRM_USR_SEG is
        ' something other than "N".
        If USR_SQL.PARAMETRO_SISTEMA("CRM_USR_SEG") = "N" Then Me.GridLookUpEditUSUARIOS.Enabled = False

        Me.Text = "Detalle seguimiento, Ficha Propuesta " & USR_SQL.MASCARA_CEROS(KRN_Seguimientos.msRefSeg, 8)

        ' A reference with no follow-ups defaults to the active user. Otherwise the user is taken
        ' from the first row, the one with the lowest ID_SEG.
        If GridViewITEMS.RowCount <= 0 Then
            GridLookUpEditUSUARIOS.EditValue = USR_VariablesGlobalesProyecto.IdUsuarioActivo
        Else
            GridLookUpEditUSUARIOS.EditValue = tbl.Rows(0)("ID_ATIENDE")
        End If
        If GridViewITEMS.RowCount >= 0 Then GridViewITEMS.FocusedRowHandle = GridViewITEMS.RowCount - 1
        ACTUALIZA_CONTADORES()
        ACTUALIZA_INFO()
        ' The form starts in view mode: save and cancel are hidden and exit is enabled.
        BOTONERA.Properties.Buttons.Item(1).Visible = False
        BOTONERA.Properties.Buttons.Item(0).Visible = False
        BOTONERA.Properties.Buttons.Item(2).Enabled = True
        GridViewITEMS.Focus()

    End Sub

    ''' <summary>
    ''' Validates the editors and saves them into the last grid row, returning False so that
    ''' FormClosing keeps the form open. Each rejection shows a message, focuses the offending
    ''' editor and clears m_guardar. The PENDIENTE button's visibility selects the branch: visible
    ''' means the row stays pending, hidden means the user is marking it done.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            m_guardar = True
            If txtFechaAviso.Text = "" Then
                If XtraMessageBox.Show("Falta la fecha del seguimiento.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtFechaAviso.Focus()
                    m_guardar = False
                    Return False
                End If
            End If
            ' Sundays are never accepted as a follow-up date.
            If ES_DOMINGO(txtFechaAviso.Text) = True Then
                If XtraMessageBox.Show("No se puede asignar un seguimiento para un DOMINGO," & vbCr & "elija otro día para el seguimiento," & vbCr & "haga click en el almanaque para elegir el día más adecuado ó asigne otra fecha.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtFechaAviso.Focus()
                    m_guardar = False
                    Return False
                End If
            End If
            ' The limit is DiasMaxEntrevista + CantidadDias days after the server date. With the
            ' load values 20 and 10, a server day D accepts dates up to D+30, and the message
            ' suggests dates before D+31.
            If CDate(txtFechaAviso.Text) > DateAdd(DateInterval.Day, DiasMaxEntrevista + CantidadDias, FG.DEVOLVER_FECHA_SERVER(False)) Then
                If XtraMessageBox.Show("No se puede asignar una fecha superior a " & DiasMaxEntrevista + CantidadDias & " dias a la fecha, " & vbCr & "relija una fecha anterior al " & DateAdd(DateInterval.Day, DiasMaxEntrevista + CantidadDias + 1, FG.DEVOLVER_FECHA_SERVER(False)) & vbCr & "haga click en el almanaque para elegir el día más adecuado ó asigne otra fecha.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtFechaAviso.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            If PROPUESTA.Text = "" Then
                If XtraMessageBox.Show("Falta ingresar algún comentario del seguimiento.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    PROPUESTA.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' An empty response is refused when the row is being marked done. While the row
            ' stays pending, the empty response is filled with a placeholder instead.
            If RESPUESTA.Text = "" Then
                If PENDIENTE.Visible = False Then
                    If XtraMessageBox.Show("Falta ingresar alguna respuesta del seguimiento.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        RESPUESTA.Focus()
                        m_guardar = False
                        Return False
                    End If
                Else
                    RESPUESTA.Text = "(Respuesta Pendiente)"
                End If
            End If

            ' A pending row needs a date not earlier than the server date. A date before it is
            ' rejected as already past.
            If PENDIENTE.Visible = True Then
                If CDate(txtFechaAviso.Text) >= FG.DEVOLVER_FECHA_SERVER(False) Then
                Else
                    If XtraMessageBox.Show("El seguimiento pendiente tiene fecha inferior o igual al día de hoy," & vbCr & "debe asignar una fecha superior al día de hoy;" & vbCr & "o bien asignarle una fecha válida.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        txtFechaAviso.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If

                Dim cnnConexion As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
                Try
                    Dim cmdConsulta As New SqlClient.SqlCommand()

                    Dim strSQL As String
                    strSQL = "update [SEGUIMIENTOS] SET "
                    strSQL = strSQL & "[FECHA_ASIENTO]=@FECHA_ASIENTO,"
                    strSQL = strSQL & "[FECHA_SEG]=@FECHA_SEG,"
                    strSQL = strSQL & "[DET_LLAMADA]=@DET_LLAMADA,"
                    strSQL = strSQL & "[RES_LLAMADA]=@RES_LLAMADA,"
                    strSQL = strSQL & "[ID_ATIENDE]=@ID_ATIENDE,"
                    ' The pending branch writes CONCRETADO_B as 0 and never inserts a new row.
                    strSQL = strSQL & "[CONCRETADO_B]=0,"
                    strSQL = strSQL & "[ID_REF]=@ID_REF"

                    strSQL = strSQL & " WHERE ID_SEG=@ID_SEG"

                    cnnConexion.Open()
                    cmdConsulta = New SqlClient.SqlCommand(strSQL, cnnConexion)
                    cmdConsulta.Parameters.AddWithValue("@FECHA_ASIENTO", CStr(FG.DEVOLVER_FECHA_SERVER(False)))
                    cmdConsulta.Parameters.AddWithValue("@FECHA_SEG", txtFechaAviso.Text)
                    ' Single quotes are stripped from both texts before they are saved, and the
                    ' texts are trimmed.
                    cmdConsulta.Parameters.AddWithValue("@DET_LLAMADA", Replace(PROPUESTA.Text.Trim, "'", ""))
                    cmdConsulta.Parameters.AddWithValue("@RES_LLAMADA", Replace(RESPUESTA.Text.Trim, "'", ""))
                    cmdConsulta.Parameters.AddWithValue("@ID_ATIENDE", GridLookUpEditUSUARIOS.EditValue)
                    cmdConsulta.Parameters.AddWithValue("@ID_REF", KRN_Seguimientos.msRefSeg)
                    ' The target is always the last grid row, whatever row has focus. For rows
                    ' with ID_SEG 5, 9 and 12 the update goes to 12, because the load query sorts
                    ' by ID_SEG.
                    cmdConsulta.Parameters.AddWithValue("@ID_SEG", GridViewITEMS.GetRowCellValue(GridViewITEMS.RowCount - 1, "ID_SEG"))
                    Dim drwConsulta As SqlClient.SqlDataReader
                    drwConsulta = cmdConsulta.ExecuteReader()
                    cnnConexion.Close()

                Catch ex As Exception
                    cnnConexion.Close()
                    MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End Try
                Return True
            Else
                ' A completed follow-up cannot carry a future date. Its original date is prefixed
                ' to the comment as "[date reasignada]", and the date is reset to the server date
                ' before the update.
                If CDate(txtFechaAviso.Text) > FG.DEVOLVER_FECHA_SERVER(False) Then
                    If XtraMessageBox.Show("El seguimiento concretado tiene fecha superior a la de hoy, el sistema asigna automáticamente como fecha del próximo seguimiento el de hoy.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        PROPUESTA.Text = "[" & txtFechaAviso.Text & " reasignada] " & Trim(PROPUESTA.Text)
                        RESPUESTA.Text = RESPUESTA.Text
                        txtFechaAviso.DateTime = FG.DEVOLVER_FECHA_SERVER(False)
                    End If
                End If

                Dim cnnConexion As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
                Try
                    Dim cmdConsulta As New SqlClient.SqlCommand()

                    Dim strSQL As String
                    strSQL = "update [SEGUIMIENTOS] SET "
                    strSQL = strSQL & "[FECHA_ASIENTO]=@FECHA_ASIENTO,"
                    strSQL = strSQL & "[FECHA_SEG]=@FECHA_SEG,"
                    strSQL = strSQL & "[DET_LLAMADA]=@DET_LLAMADA,"
                    strSQL = strSQL & "[RES_LLAMADA]=@RES_LLAMADA,"
                    strSQL = strSQL & "[ID_ATIENDE]=@ID_ATIENDE,"
                    ' Marks the row done. The insert further down then opens the next pending
                    ' follow-up.
                    strSQL = strSQL & "[CONCRETADO_B]=1,"
                    strSQL = strSQL & "[ID_REF]=@ID_REF"

                    strSQL = strSQL & " WHERE ID_SEG=@ID_SEG"

                    cnnConexion.Open()
                    cmdConsulta = New SqlClient.SqlCommand(strSQL, cnnConexion)
                    cmdConsulta.Parameters.AddWithValue("@FECHA_ASIENTO", CStr(FG.DEVOLVER_FECHA_SERVER(False)))
                    cmdConsulta.Parameters.AddWithValue("@FECHA_SEG", txtFechaAviso.Text)
                    cmdConsulta.Parameters.AddWithValue("@DET_LLAMADA", Replace(PROPUESTA.Text.Trim, "'", ""))
                    cmdConsulta.Parameters.AddWithValue("@RES_LLAMADA", Replace(RESPUESTA.Text.Trim, "'", ""))
                    cmdConsulta.Parameters.AddWithValue("@ID_ATIENDE", GridLookUpEditUSUARIOS.EditValue)
                    cmdConsulta.Parameters.AddWithValue("@ID_REF", KRN_Seguimientos.msRefSeg)
                    cmdConsulta.Parameters.AddWithValue("@ID_SEG", GridViewITEMS.GetRowCellValue(GridViewITEMS.RowCount - 1, "ID_SEG"))
                    Dim drwConsulta As SqlClient.SqlDataReader
                    drwConsulta = cmdConsulta.ExecuteReader()
                    cnnConexion.Close()

                Catch ex As Exception
                    cnnConexion.Close()
                    MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End Try

                XtraMessageBox.Show("El último seguimiento se concretó,a continuación " & vbCr & "el sistema agregará un próximo seguimiento" & vbCr & "tomando " & CantidadDias & " día/s de margen (modificable).", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                ' A new connection is created for the insert. The earlier one was closed after the
                ' update.
                Try
                    cnnConexion = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
                    Dim cmdConsulta As New SqlClient.SqlCommand()

                    Dim strSQL As String
                    strSQL = "insert into [SEGUIMIENTOS] ("
                    strSQL = strSQL & "FECHA_ASIENTO,"
                    strSQL = strSQL & "TITULO,"
                    strSQL = strSQL & "ORIGEN,"
                    strSQL = strSQL & "ID_REF,"
                    strSQL = strSQL & "FECHA_SEG,"
                    strSQL = strSQL & "CONCRETADO_B,"
                    strSQL = strSQL & "DET_LLAMADA,"
                    strSQL = strSQL & "RES_LLAMADA,"
                    strSQL = strSQL & "ID_ATIENDE,"
                    strSQL = strSQL & "SUSPENDIDO_B"
                    strSQL = strSQL & ") values ("
                    strSQL = strSQL & "@FECHA_ASIENTO,"
                    strSQL = strSQL & "@TITULO,"
                    ' ORIGEN is fixed to 'FP', and CONCRETADO_B and SUSPENDIDO_B are inserted as
                    ' 0, so the new row starts pending and not suspended.
                    strSQL = strSQL & "'FP',"

                    strSQL = strSQL & "@ID_REF,"

                    Dim sFechaSeg As String
                    ' The next follow-up is set CantidadDias days after the server date and moved
                    ' one day later if that day is a Sunday. With 10, a server day D gives D+10,
                    ' or D+11 when D+10 is a Sunday.
                    If ES_DOMINGO(DateAdd(DateInterval.Day, CantidadDias, FG.DEVOLVER_FECHA_SERVER(False))) = True Then
                        sFechaSeg = FORMATO_FECHA(DateAdd(DateInterval.Day, CantidadDias + 1, FG.DEVOLVER_FECHA_SERVER(False)))
                    Else
                        sFechaSeg = FORMATO_FECHA(DateAdd(DateInterval.Day, CantidadDias, FG.DEVOLVER_FECHA_SERVER(False)))
                    End If
                    strSQL = strSQL & "@FECHA_SEG,"

                    strSQL = strSQL & "0,"
                    strSQL = strSQL & "@DET_LLAMADA,"
                    strSQL = strSQL & "@RES_LLAMADA,"
                    strSQL = strSQL & "@ID_ATIENDE,"
                    strSQL = strSQL & "0"
                    strSQL = strSQL & ")"

                    cnnConexion.Open()
                    cmdConsulta = New SqlClient.SqlCommand(strSQL, cnnConexion)
                    cmdConsulta.Parameters.AddWithValue("@FECHA_ASIENTO", CStr(FG.DEVOLVER_FECHA_SERVER(False)))
                    ' The title joins two values looked up from "VISTA CP" for this reference,
                    ' separated by " ->  ".
                    cmdConsulta.Parameters.AddWithValue("@TITULO", USR_SQL.DEVOLUCION_PRIMARIA("VISTA CP", "ID_CP", "REFERENCIA", KRN_Seguimientos.msRefSeg) & " ->  " & USR_SQL.DEVOLUCION_PRIMARIA("VISTA CP", "ID_CP", "ENTIDAD", KRN_Seguimientos.msRefSeg))
                    cmdConsulta.Parameters.AddWithValue("@ID_REF", KRN_Seguimientos.msRefSeg)
                    cmdConsulta.Parameters.AddWithValue("@FECHA_SEG", sFechaSeg)
                    ' Both placeholder texts start with the value FG.DEVOLVER_FECHA_SERVER(True)
                    ' returns, so the new row is stamped when it is created.
                    cmdConsulta.Parameters.AddWithValue("@DET_LLAMADA", FG.DEVOLVER_FECHA_SERVER(True) & " LLamar para contactar.-")
                    cmdConsulta.Parameters.AddWithValue("@RES_LLAMADA", FG.DEVOLVER_FECHA_SERVER(True) & " (Respuesta Pendiente)")
                    cmdConsulta.Parameters.AddWithValue("@ID_ATIENDE", GridLookUpEditUSUARIOS.EditValue)
                    Dim drwConsulta As SqlClient.SqlDataReader
                    drwConsulta = cmdConsulta.ExecuteReader()
                    cnnConexion.Close()

                Catch ex As Exception
                    cnnConexion.Close()
                    MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End Try
            End If

            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only displays the current lengths against 250 characters. Nothing here limits the text.
    ''' </summary>
    Private Sub ACTUALIZA_CONTADORES()
        CONTADOR_PROPUESTA.Text = PROPUESTA.Text.Length & " de 250 car."
        CONTADOR_RESPUESTA.Text = RESPUESTA.Text.Length & " de 250 car."
        Me.CONTADOR_PROPUESTA.Refresh()
        Me.CONTADOR_RESPUESTA.Refresh()
    End Sub

    ''' <summary>
    ''' NoAction stops the grid from showing its own message or blocking focus when a row fails
    ''' validation.
    ''' </summary>
    Private Sub GridViewITEMS_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewITEMS.InvalidRowException
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub
    Private Sub GridViewITEMS_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewITEMS.FocusedRowChanged
        ACTUALIZA_INFO()
    End Sub
    ''' <summary>
    ''' Copies the focused row into the editors and switches the layout. A done row locks the frame
    ''' and shows the response panel, with the comment group shrunk to 128. A pending row hides the
    ''' response panel and gives the comment group 262. Nothing is copied when no row has focus.
    ''' </summary>
    Private Sub ACTUALIZA_INFO()
        If GridViewITEMS.FocusedRowHandle >= 0 Then
            PROPUESTA.Text = Me.GridViewITEMS.GetRowCellDisplayText(Me.GridViewITEMS.FocusedRowHandle, "DET_LLAMADA")
            RESPUESTA.Text = Me.GridViewITEMS.GetRowCellDisplayText(Me.GridViewITEMS.FocusedRowHandle, "RES_LLAMADA")
            txtFechaAviso.DateTime = Me.GridViewITEMS.GetRowCellDisplayText(Me.GridViewITEMS.FocusedRowHandle, "FECHA_SEG")
            ' The Boolean cell is matched by its text, and both "Verdadero" and "True" count as
            ' done.
            If ((DirectCast(GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CONCRETADO_B"), Object)).ToString = "Verdadero") Or ((DirectCast(GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CONCRETADO_B"), Object)).ToString = "True") Then
                FRAME_ENTREVISTA.Enabled = False
                PENDIENTE.Visible = False
                CONCRETADA.Visible = True
                Me.GroupControlRESPUESTA.Visible = True
                Me.GroupControlPROPUESTA.Height = 128
            Else
                FRAME_ENTREVISTA.Enabled = True
                PENDIENTE.Visible = True
                CONCRETADA.Visible = False
                BOTONERA.Properties.Buttons.Item(2).Enabled = True
                Me.GroupControlRESPUESTA.Visible = False
                Me.GroupControlPROPUESTA.Height = 262
            End If
        End If

        ' A suspended reference overrides the layout above by disabling every editor and showing
        ' the blocked indicator. The GotFocus and Click handlers check that indicator and then
        ' leave edit mode off.
        If KRN_Seguimientos.mbFpSuspendido = True Then
            Me.GIF_BLOQUEADO.Visible = True
            Me.MSJ.Visible = True
            Me.MSJ.Text = "(Ficha Suspendida y/o Cancelada)"
            txtFechaAviso.Enabled = False
            BOTONERA.Properties.Buttons.Item(2).Enabled = True
            PROPUESTA.Enabled = False
            RESPUESTA.Enabled = False
            GridLookUpEditUSUARIOS.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Each date change recomputes the locked, pending and overdue state.
    ''' </summary>
    Private Sub txtFechaAviso_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFechaAviso.EditValueChanged
        CONTROL_ESTADO()
    End Sub
    Private Sub txtFechaAviso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFechaAviso.GotFocus
        If Me.GIF_BLOQUEADO.Visible = True Then Exit Sub
        BOTONERA.Properties.Buttons.Item(1).Visible = True
        BOTONERA.Properties.Buttons.Item(0).Visible = True
        BOTONERA.Properties.Buttons.Item(2).Enabled = False

    End Sub
    ''' <summary>
    ''' Does nothing while the date is empty or the grid has no rows. For a done row it locks the
    ''' editors and leaves exit enabled, because the inner test repeats the outer one. For a pending
    ''' row it enables editing and shows the overdue marker when the date is earlier than the server
    ''' date.
    ''' </summary>
    Private Sub CONTROL_ESTADO()
        If txtFechaAviso.Text = "" Then Exit Sub
        If GridViewITEMS.RowCount <= 0 Then Exit Sub
        If (DirectCast(GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CONCRETADO_B"), Object)).ToString = "Verdadero" Or (DirectCast(GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CONCRETADO_B"), Object)).ToString = "True" Then
            FRAME_ENTREVISTA.Enabled = False
            PROPUESTA.Enabled = False
            RESPUESTA.Enabled = False
            PENDIENTE.Visible = False
            BOTONERA.Properties.Buttons.Item(1).Visible = False
            BOTONERA.Properties.Buttons.Item(0).Visible = False
            Me.GIF_ATRASADA.Visible = False
            Me.ATRASADA.Visible = False
            If (DirectCast(GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CONCRETADO_B"), Object)).ToString = "Verdadero" Or (DirectCast(GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "CONCRETADO_B"), Object)).ToString = "True" Then
                BOTONERA.Properties.Buttons.Item(2).Enabled = True
            Else
                BOTONERA.Properties.Buttons.Item(2).Enabled = False

            End If
        Else
            ' The frame stays disabled for a suspended reference even while the row is pending.
            If KRN_Seguimientos.mbFpSuspendido = False Then FRAME_ENTREVISTA.Enabled = True
            PROPUESTA.Enabled = True
            RESPUESTA.Enabled = True
            CONCRETADA.Visible = False
            PENDIENTE.Visible = True
            If CDate(txtFechaAviso.Text) < FG.DEVOLVER_FECHA_SERVER(False) Then
                Me.GIF_ATRASADA.Visible = True
                Me.ATRASADA.Visible = True
            Else
                Me.GIF_ATRASADA.Visible = False
                Me.ATRASADA.Visible = False
            End If
            GridViewITEMS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Focusing the comment enters edit mode: save and cancel are shown and exit is disabled until
    ''' a save or cancel finishes.
    ''' </summary>
    Private Sub PROPUESTA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PROPUESTA.GotFocus
        If Me.GIF_BLOQUEADO.Visible = True Then Exit Sub

        BOTONERA.Properties.Buttons.Item(0).Visible = True
        BOTONERA.Properties.Buttons.Item(1).Visible = True
        BOTONERA.Properties.Buttons.Item(2).Enabled = False
    End Sub
    Private Sub RESPUESTA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RESPUESTA.GotFocus
        If Me.GIF_BLOQUEADO.Visible = True Then Exit Sub

        BOTONERA.Properties.Buttons.Item(0).Visible = True
        BOTONERA.Properties.Buttons.Item(1).Visible = True
        BOTONERA.Properties.Buttons.Item(2).Enabled = False
    End Sub
    Private Sub GridLookUpEditUSUARIOS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditUSUARIOS.Click
        If Me.GIF_BLOQUEADO.Visible = True Then Exit Sub

        BOTONERA.Properties.Buttons.Item(0).Visible = True
        BOTONERA.Properties.Buttons.Item(1).Visible = True
        BOTONERA.Properties.Buttons.Item(2).Enabled = False
    End Sub

    ''' <summary>
    ''' Switches the editor to "mark as done". The response panel appears and, on save, the hidden
    ''' PENDIENTE selects the completion branch of ACTUALIZAR_REGISTRO.
    ''' </summary>
    Private Sub PENDIENTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PENDIENTE.Click
        If Me.GIF_BLOQUEADO.Visible = True Then Exit Sub

        PENDIENTE.Visible = False
        CONCRETADA.Visible = True
        Me.GroupControlRESPUESTA.Visible = True
        Me.GroupControlPROPUESTA.Height = 128
        BOTONERA.Properties.Buttons.Item(0).Visible = True
        BOTONERA.Properties.Buttons.Item(1).Visible = True
        BOTONERA.Properties.Buttons.Item(2).Enabled = False
        RESPUESTA.Select()
    End Sub
    ''' <summary>
    ''' Switches back to pending, which hides the response panel and focuses the date, since the
    ''' pending branch checks the date.
    ''' </summary>
    Private Sub CONCRETADA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CONCRETADA.Click
        If Me.GIF_BLOQUEADO.Visible = True Then Exit Sub

        PENDIENTE.Visible = True
        CONCRETADA.Visible = False
        Me.GroupControlRESPUESTA.Visible = False
        Me.GroupControlPROPUESTA.Height = 262
        BOTONERA.Properties.Buttons.Item(0).Visible = True
        BOTONERA.Properties.Buttons.Item(1).Visible = True
        txtFechaAviso.Focus()
        BOTONERA.Properties.Buttons.Item(2).Enabled = False
    End Sub

#End Region '//FORM LOAD

#Region "TOOLBAR"

    ''' <summary>
    ''' Suspends every follow-up row of the reference at once. If the update fails, the form stays
    ''' open. On success, the flags are set so that FormClosing lets the close through without
    ''' saving or reloading.
    ''' </summary>
    Private Sub SUSPENDER_SEGUIMIENTO()
        If XtraMessageBox.Show("Confirma la suspensión del seguimiento actual ?", "Confirmación de Anulación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' The update only runs when at least one row exists for the reference. The form closes
            ' either way.
            If EXISTE_SEGUIMIENTO("Select ID_REF from [SEGUIMIENTOS] where ID_REF=" & msRefSeg) Then
                If Not USR_SQL.EJECUTAR_SQL("update SEGUIMIENTOS set SUSPENDIDO_B=1 where ID_REF=" & msRefSeg) Then Exit Sub
            End If
            mbCancelar = True
            m_cambios = False
            m_confirmar = False
            m_guardar = False
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Buttons are matched by caption. Each action first checks that its button is currently shown
    ''' or enabled, which ties the toolbar to the edit and view mode set by the focus handlers.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Cancelar"
                If BOTONERA.Properties.Buttons.Item(1).Visible = False Then Exit Sub
                mbCancelar = False
                CANCELAR_SALIR()
            Case "(F12) Salir"
                If BOTONERA.Properties.Buttons.Item(2).Enabled = False Then Exit Sub
                mbCancelar = True
                CANCELAR_SALIR()
            Case "(F9) Suspender Seguimiento"
                If BOTONERA.Properties.Buttons.Item(3).Enabled = False Or (BOTONERA.Properties.Buttons.Item(3).Visible = False) Then Exit Sub
                SUSPENDER()
        End Select
    End Sub
    ''' <summary>
    ''' F12 means cancel while in edit mode (cancel button visible) and exit otherwise, mirroring
    ''' the two toolbar buttons.
    ''' </summary>
    Private Sub GestorSeguimientos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                If BOTONERA.Properties.Buttons.Item(1).Visible = True Then
                    mbCancelar = False
                    CANCELAR_SALIR()
                Else
                    If BOTONERA.Properties.Buttons.Item(2).Enabled = False Then Exit Sub
                    mbCancelar = True
                    CANCELAR_SALIR()
                End If
            Case Keys.F9
                If BOTONERA.Properties.Buttons.Item(3).Enabled = False Or BOTONERA.Properties.Buttons.Item(3).Visible = False Then Exit Sub
                SUSPENDER()
        End Select
    End Sub


    ''' <summary>
    ''' Only works in edit mode. It forces a save without a prompt by setting m_cambios and clearing
    ''' m_confirmar before closing.
    ''' </summary>
    Private Sub GUARDAR()
        If BOTONERA.Properties.Buttons.Item(0).Visible = False Then Exit Sub
        mbCancelar = False
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub
    Private Sub SUSPENDER()
        If BOTONERA.Properties.Buttons.Item(3).Enabled = False Then Exit Sub
        SUSPENDER_SEGUIMIENTO()
    End Sub
    ''' <summary>
    ''' Clears the save flags so that FormClosing takes the no-changes path. The caller's mbCancelar
    ''' then decides between reloading and staying open, or closing.
    ''' </summary>
    Private Sub CANCELAR_SALIR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        Me.Close()
    End Sub
#End Region '//TOOLBAR

End Class
