Public Class EnviarEmail
    ''' <summary>
    ''' Kept for the form's whole lifetime: the columns are added once at load, later refreshes only
    ''' clear and refill the rows, and each lookup stays bound to the same instance.
    ''' </summary>
    Private tblCLIENTES As New DataTable("CLIENTES")
    Private tblSEGUROS As New DataTable("SEGUROS")
    ''' <summary>
    ''' Set only by CERRAR; FormClosing lets a user-initiated close through only once this is True.
    ''' </summary>
    Private m_cancelar As Boolean = False
    ''' <summary>
    ''' A user close is cancelled unless m_cancelar is set, so the title-bar close button does nothing.
    ''' The window only closes through CERRAR, reached from F12, the Salir button or a finished
    ''' send.
    ''' </summary>
    Private Sub EnviarEmail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closes for other reasons, such as a Windows shutdown, are never cancelled here.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub EnviarEmail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F11 and F12 take the same paths as the two BOTONERA buttons, so the keyboard and the
        ' buttons behave alike.
        Select Case e.KeyCode
            Case Windows.Forms.Keys.F11
                GUARDAR()
            Case Windows.Forms.Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub EnviarEmail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Passing False creates the table columns and the grid fields, which may happen only once
        ' per form instance.
        CreateDataTableCLIENTES(False)
        CreateDataTableSEGUROS(False)
        ' The subject is prefilled from the TITULOEMPRESA system parameter; the user can edit it
        ' before sending, and ENVIAR_CORREO sends whatever the box holds.
        txtAsunto.Text = "Envío fotos de " & USR_SQL.PARAMETRO_SISTEMA("TITULOEMPRESA")
        txtMensaje.Focus()

    End Sub

    ''' <summary>
    ''' Builds the value array for one row in the column order of tblCLIENTES and tblSEGUROS
    ''' (ID_ENTIDAD, EMAIL, CLASE_ENTIDAD), so Rows.Add places the values by position. Both cases
    ''' read the same three fields; any other table name returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        ' Item array to hold data from each return value.
        Select Case Tabla
            Case "CLIENTES"
                Dim item(2) As Object
                item(0) = dr.Item("ID_ENTIDAD")
                item(1) = dr.Item("EMAIL")
                item(2) = dr.Item("CLASE_ENTIDAD")

                Return item
            Case "SEGUROS"
                Dim item(2) As Object
                item(0) = dr.Item("ID_ENTIDAD")
                item(1) = dr.Item("EMAIL")
                item(2) = dr.Item("CLASE_ENTIDAD")

                Return item

        End Select

        Return Nothing
    End Function
    ''' <summary>
    ''' Fills tblCLIENTES from the database and binds it to the client lookup. With Refrescar False
    ''' it also creates the columns and grid fields; calling it that way a second time would raise a
    ''' DuplicateNameException outside the Try. With True it only clears and reloads the rows.
    ''' </summary>
    Public Function CreateDataTableCLIENTES(ByVal Refrescar As Boolean) As DataTable
        Dim Sql As String = ""
        If Refrescar = False Then
            tblCLIENTES.Columns.Add("ID_ENTIDAD", GetType(String))
            tblCLIENTES.Columns.Add("EMAIL", GetType(String))
            tblCLIENTES.Columns.Add("CLASE_ENTIDAD", GetType(String))
        Else
            tblCLIENTES.Rows.Clear()
        End If

        ' Rows with CLASE_ENTIDAD 'Seguro' go to the insurer list instead. Rows whose EMAIL or
        ' CLASE_ENTIDAD is NULL match neither this query nor the SEGUROS one, because a comparison
        ' with NULL is never true in SQL.
        Sql = "Select ID_ENTIDAD,EMAIL,CLASE_ENTIDAD from [VISTA ENTIDADES CLIENTE] WHERE CLASE_ENTIDAD <> 'Seguro' and EMAIL <> ''"
        Dim DBCONN As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim adAP As New SqlClient.SqlDataAdapter(Sql, DBCONN)
        Dim dsDS As New DataSet("consulta")

        Try
            Try
                DBCONN.Open()   ' Conecta a la base
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableCLIENTES", Err.Number, ex.Message, True, False)
            End Try

            ' If Open failed, the error is reported, no rows are loaded and the lookup is left
            ' unbound.
            If DBCONN.State = ConnectionState.Open Then
                Try
                    adAP.Fill(dsDS, "consulta")  ' lleva el resultado de la consulta
                    ' The connection is closed right after Fill, so it is not held open while the
                    ' rows are copied and the grid is set up.
                    DBCONN.Close()   ' Desconectar de la fuente de datos

                    Dim i As Integer
                    ' Procesar resultado
                    For i = 0 To dsDS.Tables("consulta").Rows.Count - 1
                        tblCLIENTES.Rows.Add(CreateRow("CLIENTES", dsDS.Tables("consulta").Rows(i)))
                    Next

                    ' Grid fields are added only on the first load; a refresh reuses the existing
                    ' ones.
                    If Refrescar = False Then
                        With Me.GridLookUpEditCLIENTES.Properties.View.Columns.AddField("ID_ENTIDAD")
                            .VisibleIndex = 0
                            .Caption = "?"
                            .Visible = False
                        End With
                        With Me.GridLookUpEditCLIENTES.Properties.View.Columns.AddField("EMAIL")
                            .VisibleIndex = 1
                            .Caption = "Email Cliente"
                        End With

                    End If

                    With Me.GridLookUpEditCLIENTES.Properties
                        .DataSource = tblCLIENTES
                        ' Only the later DisplayMember assignment takes effect, so the editor's
                        ' Text is the chosen row's EMAIL, which ENVIAR_CORREO reads as the
                        ' recipient.
                        .DisplayMember = "Email Clientes"
                        .NullText = "[Elija un Item]"
                        ' EditValue holds ID_ENTIDAD, which lets CheckEditCliente copy the entity
                        ' selected on Presupuestos.
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "EMAIL"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableCLIENTES", Err.Number, ex.Message, True, False)
                End Try
            End If

            ' Reached whether or not Open succeeded, since both the Open failure and the load
            ' failure are caught inside.
            DBCONN.Dispose()    ' Desecha la conexión
        Catch
            PROCESAR_ERROR("CreateDataTableCLIENTES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblCLIENTES
    End Function
    ''' <summary>
    ''' Same steps as CreateDataTableCLIENTES, applied to insurer rows and the insurer lookup.
    ''' </summary>
    Public Function CreateDataTableSEGUROS(ByVal Refrescar As Boolean) As DataTable
        Dim Sql As String = ""
        If Refrescar = False Then
            tblSEGUROS.Columns.Add("ID_ENTIDAD", GetType(String))
            tblSEGUROS.Columns.Add("EMAIL", GetType(String))
            tblSEGUROS.Columns.Add("CLASE_ENTIDAD", GetType(String))
        Else
            tblSEGUROS.Rows.Clear()
        End If

        ' Only entities whose CLASE_ENTIDAD is 'Seguro' and that have a non-empty EMAIL are
        ' listed.
        Sql = "Select ID_ENTIDAD,EMAIL,CLASE_ENTIDAD from [VISTA ENTIDADES CLIENTE] WHERE CLASE_ENTIDAD='Seguro' and EMAIL <> ''"
        Dim DBCONN As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim adAP As New SqlClient.SqlDataAdapter(Sql, DBCONN)
        Dim dsDS As New DataSet("consulta")

        Try
            Try
                DBCONN.Open()   ' Conecta a la base
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableSEGUROS", Err.Number, ex.Message, True, False)
            End Try

            If DBCONN.State = ConnectionState.Open Then
                Try
                    adAP.Fill(dsDS, "consulta")  ' lleva el resultado de la consulta
                    DBCONN.Close()   ' Desconectar de la fuente de datos

                    Dim i As Integer
                    ' Procesar resultado
                    For i = 0 To dsDS.Tables("consulta").Rows.Count - 1
                        tblSEGUROS.Rows.Add(CreateRow("SEGUROS", dsDS.Tables("consulta").Rows(i)))
                    Next
                    If Refrescar = False Then
                        With Me.GridLookUpEditSEGUROS.Properties.View.Columns.AddField("ID_ENTIDAD")
                            .VisibleIndex = 0
                            .Caption = "?"
                            .Visible = False
                        End With
                        With Me.GridLookUpEditSEGUROS.Properties.View.Columns.AddField("EMAIL")
                            .VisibleIndex = 1
                            .Caption = "Email Seguro"
                        End With

                    End If

                    With Me.GridLookUpEditSEGUROS.Properties
                        .DataSource = tblSEGUROS
                        .DisplayMember = "Email Seguros"
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "EMAIL"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableSEGUROS", Err.Number, ex.Message, True, False)
                End Try
            End If

            DBCONN.Dispose()    ' Desecha la conexión
        Catch
            PROCESAR_ERROR("CreateDataTableSEGUROS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblSEGUROS
    End Function
    ''' <summary>
    ''' Setting m_cancelar before Me.Close lets FormClosing accept the close; mbCancelar is also set
    ''' to True.
    ''' </summary>
    Private Sub CERRAR()
        mbCancelar = True
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub CheckEditCliente_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEditCliente.EditValueChanged
        Me.GridLookUpEditCLIENTES.Visible = Me.CheckEditCliente.Checked
        If Me.CheckEditCliente.Checked = True Then
            ' Preselects the entity chosen in the Presupuestos lookup by matching ID_ENTIDAD; if
            ' that ID is not in tblCLIENTES, no row is selected.
            Me.GridLookUpEditCLIENTES.EditValue = Presupuestos.GridLookUpEditEntidades.EditValue
            Me.GridLookUpEditCLIENTES.Select()
        End If
    End Sub

    Private Sub CheckEditSeguro_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEditSeguro.EditValueChanged
        Me.GridLookUpEditSEGUROS.Visible = Me.CheckEditSeguro.Checked
        If Me.CheckEditSeguro.Checked = True Then
            ' Same preselection, taken from the insurer lookup on Presupuestos.
            Me.GridLookUpEditSEGUROS.EditValue = Presupuestos.GridLookUpEditSEGUROS.EditValue
            Me.GridLookUpEditSEGUROS.Select()
        End If
    End Sub

    Private Sub CheckEditOtros_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEditOtros.EditValueChanged
        ' Both free-text address boxes are shown or hidden together.
        Me.txtEmailOtros.Visible = CheckEditOtros.Checked
        Me.txtEmailOtros2.Visible = Me.CheckEditOtros.Checked

        If Me.CheckEditOtros.Checked = True Then
            Me.txtEmailOtros.Focus()
        End If
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by caption text, so changing a caption in the designer without
        ' changing it here disconnects that button.
        Select Case e.Button.Caption
            Case "(F11) Enviar Email y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub GUARDAR()
        ' After a successful send, ENVIAR_CORREO closes the form itself.
        If ENVIAR_CORREO() Then
            CERRAR()
        End If
    End Sub

    Private Function ENVIAR_CORREO() As Boolean
        Dim DestinoCliente As String
        Dim DestinoSeguro As String
        Dim DestinoOtros As String
        Dim DestinoOtros2 As String

        ' An unchecked destination is passed as an empty string. For example, with only Cliente
        ' checked, SendMail receives the chosen client EMAIL and three empty destinations.
        If Me.CheckEditCliente.Checked = True Then
            DestinoCliente = Me.GridLookUpEditCLIENTES.Text
        Else
            DestinoCliente = ""
        End If
        If Me.CheckEditSeguro.Checked = True Then
            DestinoSeguro = Me.GridLookUpEditSEGUROS.Text
        Else
            DestinoSeguro = ""
        End If
        If Me.CheckEditOtros.Checked = True Then
            DestinoOtros = txtEmailOtros.Text
            DestinoOtros2 = txtEmailOtros2.Text
        Else
            DestinoOtros = ""
            DestinoOtros2 = ""
        End If

        PantallaPrincipal.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor appear before SendMail blocks the UI thread.
        Application.DoEvents()

        ' The sender address comes from the SMTP_USR system parameter; subject and body are taken
        ' as typed.
        If Not SendMail(USR_SQL.PARAMETRO_SISTEMA("SMTP_USR"), "Tkt LanraTro", Me.txtAsunto.Text, Me.txtMensaje.Text, DestinoCliente, DestinoSeguro, DestinoOtros, DestinoOtros2, "") Then
            PantallaPrincipal.Cursor = Cursors.Default
            If DevExpress.XtraEditors.XtraMessageBox.Show("Hubo errores al enviar el correo, inténtelo nuevamente o comuníquese con el administrador del sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                ' On failure the cursor is restored and the form stays open with its input intact,
                ' so the user can correct it and send again.
                Exit Function
            End If
        End If

        Application.DoEvents()
        PantallaPrincipal.Cursor = Cursors.Default
        ' A successful send closes the window from inside this function.
        CERRAR()

    End Function

End Class
