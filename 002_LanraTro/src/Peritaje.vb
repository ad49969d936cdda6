''' <summary>
''' Edits the inspection checklist (peritaje) row for the work order whose number is shown in
''' OrdenTrabajo.txtNroComprobante. On load, a row count for that number picks new or edit mode.
''' CreateDataTable then loads tbl, sets the yes/no radio groups and fuel trackbar from its first
''' row, and binds the three text boxes to it. ACTUALIZAR_REGISTRO writes the controls back with an
''' INSERT or an UPDATE, chosen by a fresh row count at save time. GUARDAR and CERRAR (buttons or
''' F11/F12) set shared flags and call Close, and FormClosing reads those flags to save, ask, or
''' refuse the close.
''' </summary>
Public Class Peritaje
    Private Const NombreTabla As String = "OT-PERITAJE"
    ''' <summary>
    ''' When True, a user close with pending changes asks Yes/No/Cancel; GUARDAR and CERRAR set it
    ''' to False so their own close does not ask.
    ''' </summary>
    Private m_confirmar As Boolean = True
    ''' <summary>
    ''' FormClosing tests this first: True leads to the save path, False leads to the m_cancelar
    ''' check. GUARDAR sets it to True and CERRAR sets it to False.
    ''' </summary>
    Private m_cambios As Boolean = False
    ''' <summary>
    ''' Decides whether FormClosing calls ACTUALIZAR_REGISTRO; it is set by the dialog answer or by
    ''' GUARDAR, and reset to False when a save throws.
    ''' </summary>
    Private m_guardar As Boolean = False
    ''' <summary>
    ''' In-memory copy of the checklist row; its columns follow Campos in order, and the text boxes
    ''' bind to it.
    ''' </summary>
    Private tbl As New DataTable(NombreTabla)
    ''' <summary>
    ''' Column names in table order. Indexes are used throughout: 0 is the key, 1 is the work order
    ''' number, 2-7 and 12-15 are yes/no flags, 8-10 are text, and 11 is the fuel level.
    ''' </summary>
    Private Campos() As String = {"ID_OTP", "NRO_OT", "CRIQUE_B", "AUXILIO_B", "MATAFUEGO_B", _
        "STEREO_B", "DOCUMENTO_B", "BALIZA_B", "OTROS", "OBSERVACIONES", "TERMINOS", "COMBUSTIBLE", _
        "TARVERDE_B", "ANTENA_B", "CHAPAPATENTE_B", "AUTOLIMPIO_B"}
    ''' <summary>
    ''' True when no row existed for the work order at load; CreateDataTable uses it to pick the
    ''' query and the way the controls are filled, and a successful save sets it to False.
    ''' </summary>
    Private mbAddNewFlag As Boolean
    Private mbCerrar As Boolean = False
    ''' <summary>
    ''' Only CERRAR sets this; without it, a user close with no pending changes is cancelled.
    ''' </summary>
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' Copies the sixteen Campos values of a fetched row into an array in column order, ready for
    ''' tbl.Rows.Add. Any other table name gets Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                Return New Object() {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), dr(Campos(4)), dr(Campos(5)), _
                                          dr(Campos(6)), dr(Campos(7)), _
                                          dr(Campos(8)), _
                                          dr(Campos(9)), dr(Campos(10)), dr(Campos(11)), _
                                          dr(Campos(12)), dr(Campos(13)), dr(Campos(14)), dr(Campos(15))}

        End Select

        Return Nothing
    End Function

    ''' <summary>
    ''' Skins are enabled after the designer has built the controls.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a Windows Form Designer.
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    ''' <summary>
    ''' Only a user-initiated close is examined; closes for any other reason go through untouched.
    ''' </summary>
    Private Sub Peritaje_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If e.CloseReason = Windows.Forms.CloseReason.UserClosing Then
            If m_cambios Then
                If m_confirmar Then
                    ' Yes marks the changes for saving, No discards them, and Cancel keeps the
                    ' form open and skips the save step because e.Cancel is already set.
                    Select Case DevExpress.XtraEditors.XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", _
                                MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case DialogResult.Yes
                            m_guardar = True
                        Case DialogResult.No
                            m_guardar = False
                        Case DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    If Not (e.CloseReason = Windows.Forms.CloseReason.UserClosing) Then
                        m_guardar = True
                    End If
                End If
                ' Reached after GUARDAR, which sets m_guardar to True directly, or after a Yes
                ' answer. A failed save keeps the form open so the user can retry.
                If m_guardar Then
                    'GUARDAR
                    If Not ACTUALIZAR_REGISTRO() Then
                        e.Cancel = True
                    End If
                End If
            Else
                ' The plain window close box leaves m_cambios and m_cancelar False, so it is
                ' refused; the form closes this way only after CERRAR has set m_cancelar.
                If Not m_cancelar Then
                    e.Cancel = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' WinForms delivers these keys to the form while a child control has focus only if KeyPreview
    ''' is on.
    ''' </summary>
    Private Sub Peritaje_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub

    Private Sub Peritaje_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CInt throws if the work order number text is not numeric, and that exception escapes
        ' Load.
        Dim msSQL As String = "Select NRO_OT from [OT-PERITAJE] where NRO_OT=" & CInt(OrdenTrabajo.txtNroComprobante.Text)
        ' A count above zero means an existing checklist row, so the form opens in edit mode.
        If USR_SQL.CANTIDAD_REGISTROS(msSQL) > 0 Then
            mbAddNewFlag = False
        Else
            mbAddNewFlag = True
        End If

        ' Must follow the flag assignment, because CreateDataTable picks its query and how it
        ' fills the controls from mbAddNewFlag.
        CreateDataTable()
    End Sub

#Region "Tabla OT-PERITAJE"

    ''' <summary>
    ''' Builds tbl's columns, fetches the checklist row, copies it into tbl, pushes its values into
    ''' the controls and binds the text fields. Failures are reported through PROCESAR_ERROR rather
    ''' than thrown, and tbl is returned in whatever state was reached.
    ''' </summary>
    Public Function CreateDataTable() As DataTable

        Dim sqlConn As System.Data.SqlClient.SqlConnection
        Dim da As System.Data.SqlClient.SqlDataAdapter
        Dim ds As DataSet

        Dim i As Integer = 0
        Try
            ' The column types must line up with Campos. If the columns already exist, the
            ' duplicate-name exception lands in the catch below and is swallowed, so a repeated
            ' call keeps the first set.
            tbl.Columns.Add(Campos(i), GetType(System.Int32))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Int32))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Boolean))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Boolean))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Boolean))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Boolean))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Boolean))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Boolean))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(System.String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(System.String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(System.String))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Int32))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Boolean))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Boolean))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Boolean))
            i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Boolean))
        Catch

            Err.Clear()
        End Try

        Dim msSQL As String
        If mbAddNewFlag Then
            ' In new mode the query asks for rows whose ID_OTP is 0, so tbl is filled only if such
            ' a row exists.
            msSQL = "Select * from [OT-PERITAJE] where " & Campos(0) & "=0"
        Else
            msSQL = "Select * from [OT-PERITAJE] where NRO_OT=@NRO_OT"
        End If

        sqlConn = New System.Data.SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

        da = New System.Data.SqlClient.SqlDataAdapter(msSQL, sqlConn)
        ' The parameter is added in both modes; the new-mode query has no @NRO_OT placeholder.
        da.SelectCommand.Parameters.AddWithValue("@NRO_OT", OrdenTrabajo.txtNroComprobante.Text)

        ds = New DataSet("consulta")
        Try

            'abro la conexion y controlo errores
            Try
                ' An open failure is reported. The check below then skips the fill, leaving the
                ' form without data.
                sqlConn.Open()
            Catch ex As System.Exception

                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            ' Skips the fill, control setup and bindings when Open failed.
            If sqlConn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    sqlConn.Close()

                    'Crear las filas de la tabla en memoria
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        ' Each fetched row goes through CreateRow, so tbl gets values in Campos
                        ' order.
                        tbl.Rows.Add(CreateRow(NombreTabla, ds.Tables("consulta").Rows(i)))
                    Next

                    'Checks entre la tabla en memoria y el formulario
                    If mbAddNewFlag Then
                        ' New checklists start with the terms text from the system parameter
                        ' TERMINOS.
                        txtTerminos.Text = USR_SQL.PARAMETRO_SISTEMA("TERMINOS")
                    Else
                        ' Index 0 of every yes/no group means yes, matching the 1 that
                        ' ACTUALIZAR_REGISTRO writes for index 0. With no row in edit mode,
                        ' Rows(0) throws and the catch below reports it, so the bindings are
                        ' skipped.
                        If tbl.Rows(0).Item("CRIQUE_B") Then
                            RadioGroupCRIQUE.SelectedIndex = 0
                        Else
                            RadioGroupCRIQUE.SelectedIndex = 1
                        End If
                        ' This flag is tested through its string form, so either "True" or
                        ' "Verdadero" selects yes; anything else, including a DBNull, which gives
                        ' an empty string, selects no.
                        If tbl.Rows(0).Item("AUXILIO_B").ToString = "True" Or tbl.Rows(0).Item("AUXILIO_B").ToString = "Verdadero" Then
                            RadioGroupAUXILIO.SelectedIndex = 0
                        Else
                            RadioGroupAUXILIO.SelectedIndex = 1
                        End If
                        If tbl.Rows(0).Item("MATAFUEGO_B") Then
                            RadioGroupMATAFUEGO.SelectedIndex = 0
                        Else
                            RadioGroupMATAFUEGO.SelectedIndex = 1
                        End If
                        If tbl.Rows(0).Item("STEREO_B") Then
                            RadioGroupSTEREO.SelectedIndex = 0
                        Else
                            RadioGroupSTEREO.SelectedIndex = 1
                        End If
                        If tbl.Rows(0).Item("DOCUMENTO_B") Then
                            RadioGroupDOCUMENTOS.SelectedIndex = 0
                        Else
                            RadioGroupDOCUMENTOS.SelectedIndex = 1
                        End If
                        If tbl.Rows(0).Item("BALIZA_B") Then
                            RadioGroupBALIZA.SelectedIndex = 0
                        Else
                            RadioGroupBALIZA.SelectedIndex = 1
                        End If
                        ' The stored fuel level becomes the trackbar position, and
                        ' ACTUALIZAR_REGISTRO writes the position back unchanged.
                        TrackBarControlCOMBUSTIBLE.Value = tbl.Rows(0).Item("COMBUSTIBLE")
                        If tbl.Rows(0).Item("TARVERDE_B") Then
                            RadioGroupTARJVERDE.SelectedIndex = 0
                        Else
                            RadioGroupTARJVERDE.SelectedIndex = 1
                        End If
                        If tbl.Rows(0).Item("ANTENA_B") Then
                            RadioGroupANTENA.SelectedIndex = 0
                        Else
                            RadioGroupANTENA.SelectedIndex = 1
                        End If
                        If tbl.Rows(0).Item("CHAPAPATENTE_B") Then
                            RadioGroupCHAPAPATENTE.SelectedIndex = 0
                        Else
                            RadioGroupCHAPAPATENTE.SelectedIndex = 1
                        End If
                        If tbl.Rows(0).Item("AUTOLIMPIO_B") Then
                            RadioGroupAUTOLIMPIO.SelectedIndex = 0
                        Else
                            RadioGroupAUTOLIMPIO.SelectedIndex = 1
                        End If
                    End If
                    'Mapear las columnas de la tabla en memoria con el formulario
                    txtOtros.DataBindings.Add("EditValue", tbl, Campos(8))
                    ' Bound to tbl's current row, so in edit mode these boxes show the fetched
                    ' OTROS, OBSERVACIONES and TERMINOS values.
                    txtObservaciones.DataBindings.Add("EditValue", tbl, Campos(9))
                    txtTerminos.DataBindings.Add("EditValue", tbl, Campos(10))

                Catch ex As System.Exception
                    ' Any failure after the fill, such as a missing row or a DBNull read as a
                    ' Boolean, ends here. The controls set before the failure keep their values.
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If

            sqlConn.Dispose()

        Catch ex As System.Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()


        End Try
        ' Returned even after an error, possibly with no rows.
        Return tbl
    End Function

#End Region

    ''' <summary>
    ''' Saves the form's current control values, not tbl, and returns True on success. A fresh count
    ''' decides insert or update, so a row added since load is updated rather than duplicated.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            Dim SQL_CONN As System.Data.SqlClient.SqlConnection
            Dim SQL_CMD As System.Data.SqlClient.SqlCommand
            Dim SQL_R As System.Data.SqlClient.SqlDataReader
            Dim msSQL As String

            m_guardar = True

            SQL_CONN = New System.Data.SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

            SQL_CMD = New System.Data.SqlClient.SqlCommand
            ' CInt throws on non-numeric text; the throw is caught below and reported as a failed
            ' save.
            msSQL = "Select NRO_OT from [OT-PERITAJE] where NRO_OT=" & CInt(OrdenTrabajo.txtNroComprobante.Text)

            Dim bInsertar As Boolean = USR_SQL.CANTIDAD_REGISTROS(msSQL) < 1
            If bInsertar Then
                ' ID_OTP is left out, so the values start with NRO_OT and must follow
                ' Campos(1)..Campos(15) in order.
                msSQL = "insert into [OT-PERITAJE] ("
                msSQL &= Campos(1) & ","
                msSQL &= Campos(2) & ","
                msSQL &= Campos(3) & ","
                msSQL &= Campos(4) & ","
                msSQL &= Campos(5) & ","
                msSQL &= Campos(6) & ","
                msSQL &= Campos(7) & ","
                msSQL &= Campos(8) & ","
                msSQL &= Campos(9) & ","
                msSQL &= Campos(10) & ","
                msSQL &= Campos(11) & ","
                msSQL &= Campos(12) & ","
                msSQL &= Campos(13) & ","
                msSQL &= Campos(14) & ","
                msSQL &= Campos(15)
                msSQL &= ") values ("
                msSQL &= CInt(OrdenTrabajo.txtNroComprobante.Text) & ","
                'REF
                If RadioGroupCRIQUE.SelectedIndex = 0 Then
                    msSQL &= "1,"
                Else
                    msSQL &= "0,"
                End If
                If RadioGroupAUXILIO.SelectedIndex = 0 Then
                    msSQL &= "1,"
                Else
                    msSQL &= "0,"
                End If
                If RadioGroupMATAFUEGO.SelectedIndex = 0 Then
                    msSQL &= "1,"
                Else
                    msSQL &= "0,"
                End If
                If RadioGroupSTEREO.SelectedIndex = 0 Then
                    msSQL &= "1,"
                Else
                    msSQL &= "0,"
                End If
                If RadioGroupDOCUMENTOS.SelectedIndex = 0 Then
                    msSQL &= "1,"
                Else
                    msSQL &= "0,"
                End If
                If RadioGroupBALIZA.SelectedIndex = 0 Then
                    msSQL &= "1,"
                Else
                    msSQL &= "0,"
                End If
                ' Single quotes are doubled before the text is wrapped in quotes, so O'Brien is
                ' stored from the literal 'O''Brien'.
                msSQL &= "'" & Replace(txtOtros.Text, "'", "''") & "',"
                msSQL &= "'" & Replace(txtObservaciones.Text, "'", "''") & "',"
                msSQL &= "'" & Replace(txtTerminos.Text, "'", "''") & "',"
                ' The trackbar's integer goes in unquoted as COMBUSTIBLE.
                msSQL &= TrackBarControlCOMBUSTIBLE.Value & ","
                If RadioGroupTARJVERDE.SelectedIndex = 0 Then
                    msSQL &= "1,"
                Else
                    msSQL &= "0,"
                End If
                If RadioGroupANTENA.SelectedIndex = 0 Then
                    msSQL &= "1,"
                Else
                    msSQL &= "0,"
                End If
                If RadioGroupCHAPAPATENTE.SelectedIndex = 0 Then
                    msSQL &= "1,"
                Else
                    msSQL &= "0,"
                End If
                If RadioGroupAUTOLIMPIO.SelectedIndex = 0 Then
                    msSQL &= "1"
                Else
                    msSQL &= "0"
                End If
                ' No WHERE clause is added for an insert; the check below appends one only for the
                ' update.
                msSQL &= ")"

            Else
                'Actualizar el registro
                msSQL = "update [OT-PERITAJE] SET "
                ' Every column except ID_OTP and NRO_OT is rewritten, using the same yes=1/no=0
                ' mapping as the insert.
                If RadioGroupCRIQUE.SelectedIndex = 0 Then
                    msSQL &= "[" & Campos(2) & "]=1,"
                Else
                    msSQL &= "[" & Campos(2) & "]=0,"
                End If
                If RadioGroupAUXILIO.SelectedIndex = 0 Then
                    msSQL &= "[" & Campos(3) & "]=1,"
                Else
                    msSQL &= "[" & Campos(3) & "]=0,"
                End If
                If RadioGroupMATAFUEGO.SelectedIndex = 0 Then
                    msSQL &= "[" & Campos(4) & "]=1,"
                Else
                    msSQL &= "[" & Campos(4) & "]=0,"
                End If
                If RadioGroupSTEREO.SelectedIndex = 0 Then
                    msSQL &= "[" & Campos(5) & "]=1,"
                Else
                    msSQL &= "[" & Campos(5) & "]=0,"
                End If
                If RadioGroupDOCUMENTOS.SelectedIndex = 0 Then
                    msSQL &= "[" & Campos(6) & "]=1,"
                Else
                    msSQL &= "[" & Campos(6) & "]=0,"
                End If
                If RadioGroupBALIZA.SelectedIndex = 0 Then
                    msSQL &= "[" & Campos(7) & "]=1,"
                Else
                    msSQL &= "[" & Campos(7) & "]=0,"
                End If
                ' Text columns use the same quote doubling as the insert.
                msSQL &= "[" & Campos(8) & "]='" & Replace(txtOtros.Text, "'", "''") & "',"
                msSQL &= "[" & Campos(9) & "]='" & Replace(txtObservaciones.Text, "'", "''") & "',"
                msSQL &= "[" & Campos(10) & "]='" & Replace(txtTerminos.Text, "'", "''") & "',"
                msSQL &= "[" & Campos(11) & "]=" & TrackBarControlCOMBUSTIBLE.Value & ","
                If RadioGroupTARJVERDE.SelectedIndex = 0 Then
                    msSQL &= "[" & Campos(12) & "]=1,"
                Else
                    msSQL &= "[" & Campos(12) & "]=0,"
                End If
                If RadioGroupANTENA.SelectedIndex = 0 Then
                    msSQL &= "[" & Campos(13) & "]=1,"
                Else
                    msSQL &= "[" & Campos(13) & "]=0,"
                End If
                If RadioGroupCHAPAPATENTE.SelectedIndex = 0 Then
                    msSQL &= "[" & Campos(14) & "]=1,"
                Else
                    msSQL &= "[" & Campos(14) & "]=0,"
                End If
                If RadioGroupAUTOLIMPIO.SelectedIndex = 0 Then
                    msSQL &= "[" & Campos(15) & "]=1"
                Else
                    msSQL &= "[" & Campos(15) & "]=0"
                End If

            End If
            ' The WHERE clause follows the insert/update choice made above.
            If Not bInsertar Then
                ' Only the row for this work order number is updated; the number goes in as a
                ' parameter.
                msSQL &= " WHERE " & Campos(1) & "=@NRO_OT"
            End If

            SQL_CONN.Open()
            Try
                ' The INSERT or UPDATE runs through ExecuteReader. The connection is closed in
                ' Finally even when the statement throws, and the throw then reaches the outer
                ' Catch.
                SQL_CMD = New System.Data.SqlClient.SqlCommand(msSQL, SQL_CONN)
                SQL_CMD.Parameters.AddWithValue("@NRO_OT", OrdenTrabajo.txtNroComprobante.Text)
                SQL_R = SQL_CMD.ExecuteReader
            Finally
                SQL_CONN.Close()
            End Try
            ACTUALIZAR_REGISTRO = True
            ' After a successful write the row exists, so the form is no longer in new mode.
            mbAddNewFlag = False


        Catch ex As Exception
            ' Clearing m_guardar and returning False lets FormClosing and the print buttons abort
            ' on a failed save.
            m_guardar = False
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ACTUALIZAR_REGISTRO = False
        End Try
    End Function

    ''' <summary>
    ''' Leaves without saving: clearing m_cambios and setting m_cancelar makes FormClosing take the
    ''' branch that lets the close proceed.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves and closes: with m_cambios and m_guardar True and m_confirmar False, FormClosing calls
    ''' ACTUALIZAR_REGISTRO without asking, and stays open if that fails.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        ' Buttons are matched by caption text, so a caption edited in the designer must be edited
        ' here as well.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
            Case "Imprimir Peritaje"
                ' Saves first so the report reads the current values. Nothing is printed if the
                ' save failed.
                If Not ACTUALIZAR_REGISTRO() Then Exit Sub
                Me.Cursor = Cursors.WaitCursor
                ' Uses the shared My.Forms instance of Reportes, which is disposed after the
                ' dialog and recreated on next access.
                Dim RPT As Reportes = My.Forms.Reportes
                'Conectar la variable del formulario a la del reporte
                RPT.RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Peritaje" & ".rpt"
                ' The report is filtered by the global IdRegistroActual, not by the work order
                ' number text.
                RPT.RPT_FiltroSQL = "{VISTA_OT_PERITAJE.ID_OT}=" & USR_VariablesGlobalesProyecto.IdRegistroActual
                RPT.RPT_ModoImpresion = ModoDeImpresion.Dialogo
                RPT.RPT_CopiasImpresion = 2
                ' Parameters go in one string: name=value pairs joined by &, with EMPRESA_DETALLE
                ' holding three lines separated by newlines.
                RPT.RPT_Parametros = "EMPRESA=" & USR_VariablesGlobalesProyecto.msEmpresa & _
                                     "&EMPRESA_DETALLE=" & USR_VariablesGlobalesProyecto.msLinea1 & _
                                     vbNewLine & USR_VariablesGlobalesProyecto.msLinea2 & _
                                     vbNewLine & USR_VariablesGlobalesProyecto.msLinea3

                RPT.ShowDialog()
                RPT.Dispose()
                RPT = Nothing
                Me.Cursor = Cursors.Default
                ' Logs the print under the current user, with the key "OTC-X-", the receipt book
                ' number, "-", and the work order number.
                Krn_Sucesos.INGRESAR_SUCESO(USR_VariablesGlobalesProyecto.msUsuarioActivo, "OTC-X-" & OrdenTrabajo.txtNroTalonario.Text & "-" & OrdenTrabajo.txtNroComprobante.Text, "Impresión Peritaje")
            Case "Imprimir Peritaje en Blanco"
                ' Same save-then-print flow as above, but with the blank-form report file; the log
                ' entry text is the same.
                If Not ACTUALIZAR_REGISTRO() Then Exit Sub
                Me.Cursor = Cursors.WaitCursor
                Dim RPT As Reportes = My.Forms.Reportes
                'Conectar la variable del formulario a la del reporte
                RPT.RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "PeritajeOtBlanco" & ".rpt"
                RPT.RPT_FiltroSQL = "{VISTA_OT_PERITAJE.ID_OT}=" & USR_VariablesGlobalesProyecto.IdRegistroActual
                RPT.RPT_ModoImpresion = ModoDeImpresion.Dialogo
                RPT.RPT_CopiasImpresion = 2
                RPT.RPT_Parametros = "EMPRESA=" & USR_VariablesGlobalesProyecto.msEmpresa & _
                                     "&EMPRESA_DETALLE=" & USR_VariablesGlobalesProyecto.msLinea1 & _
                                     vbNewLine & USR_VariablesGlobalesProyecto.msLinea2 & _
                                     vbNewLine & USR_VariablesGlobalesProyecto.msLinea3

                RPT.ShowDialog()
                RPT.Dispose()
                RPT = Nothing
                Me.Cursor = Cursors.Default
                Krn_Sucesos.INGRESAR_SUCESO(USR_VariablesGlobalesProyecto.msUsuarioActivo, "OTC-X-" & OrdenTrabajo.txtNroTalonario.Text & "-" & OrdenTrabajo.txtNroComprobante.Text, "Impresión Peritaje")
        End Select
    End Sub

End Class
