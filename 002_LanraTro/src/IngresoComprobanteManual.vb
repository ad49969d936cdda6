' Lets the user enter a voucher by hand for a client chosen in a grid lookup. On load it binds
' client entities to the lookup and prefills the point of sale from config.ini. Each entity change
' recomputes the allowed voucher letters from the entity's IVA condition and the company's own. On
' save, INGRESAR_COMPROBANTE validates the fields, checks the built reference against [CP], and
' asks an outside process through config.ini for the last issued number. It then opens
' ComprobantesItem with shared global flags set and checks [CP] and [CTACTE] for the resulting
' reference. The form closes only through CERRAR, which sets m_cancelar.
Imports DevExpress.XtraEditors
Public Class IngresoComprobanteManual
    ''' <summary>
    ''' Its columns are added only on the first CreateDataTableENTIDADES(False) call; later calls
    ''' just clear and refill rows. Calling with False a second time would add duplicate column
    ''' names, which DataTable rejects.
    ''' </summary>
    Dim tblEntidades As New DataTable("ENTIDADES")
    ''' <summary>
    ''' Set only in CERRAR and read by FormClosing to let a user close through.
    ''' </summary>
    Private m_cancelar As Boolean = False
    ''' <summary>
    ''' COND_IVA of the entity last selected; CARGAR_LETRAS fills it and chooses letters from it.
    ''' </summary>
    Private ResponsabilidadIVA As String
    ''' <summary>
    ''' Set only in the EsProveedor branch of CARGAR_LETRAS, True just for a "Responsable Inscripto"
    ''' entity; the client branch leaves it as it was.
    ''' </summary>
    Private EsRI As Boolean

    ''' <summary>
    ''' Normalizes the point of sale through MASCARA_CEROS with width 4, the same width Load uses,
    ''' so it matches the fixed-width field in the reference string.
    ''' </summary>
    Private Sub txtNroTalonario_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNroTalonario.LostFocus
        If Me.txtNroTalonario.Text <> "" Then
            Me.txtNroTalonario.Text = MASCARA_CEROS(Me.txtNroTalonario.Text, 4)
        End If

    End Sub

    ''' <summary>
    ''' Width 8 here matches the number field of the reference, as in "00000015".
    ''' </summary>
    Private Sub txtNroComprobante_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNroComprobante.LostFocus
        If Me.txtNroComprobante.Text <> "" Then
            Me.txtNroComprobante.Text = MASCARA_CEROS(Me.txtNroComprobante.Text, 8)
        End If
    End Sub
    ''' <summary>
    ''' Copies the four query columns into an array in the same order as tblEntidades' columns,
    ''' ready for Rows.Add. Any table name other than "ENTIDADES" gives Nothing.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Dim RowItem() As Object
        Select Case Tabla
            Case "ENTIDADES"
                ReDim RowItem(0 To 3)
                RowItem(0) = dr("ID_ENTIDAD")
                RowItem(1) = dr("ENTIDAD_COMPLETA")
                RowItem(2) = dr("CLASE_ENTIDAD")
                RowItem(3) = dr("ACTIVO_B")
                Return RowItem
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' A user's close is refused unless m_cancelar is set, and only CERRAR sets it. The window close
    ''' box does nothing, so F12 or Salir, or a successful save, are the user's only ways out.
    ''' </summary>
    Private Sub IngresoComprobanteManual_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closes not started by the user, such as system shutdown, are never blocked.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' F12 and F11 reach the same methods as the Salir and Ingresar buttons.
    ''' </summary>
    Private Sub IngresoComprobanteManual_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub

    Private Sub IngresoComprobanteManual_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Must run before anything else touches the lookup, since this call builds the columns and
        ' grid fields.
        CreateDataTableENTIDADES(False)
        Dim infoReader As Object
        infoReader = New KRN_INI.ArchivosIni(PathPRG & "config.ini")
        ' A missing PUNTOVENTA key gives "0", shown as a zero-filled number; a non-numeric value
        ' makes CInt throw.
        Me.txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CInt(infoReader.GetString("FE", "PUNTOVENTA", "0")), 4)
        infoReader = Nothing
    End Sub

    Private Sub GridLookUpEditEntidades_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditEntidades.ButtonClick
        ' Button 0 does nothing here; button 1 opens the client search.
        Select Case e.Button.Index
            Case 0
            Case 1
                TablaBuscar = "Clientes"
                LLAMAR_BUSQUEDA()
        End Select
    End Sub

    Private Sub LLAMAR_BUSQUEDA()
        ' With SISBUS = "S" the lookup starts without the client list, so this dialog is how a
        ' client gets picked. Under any other setting the search button does nothing.
        If USR_SQL.PARAMETRO_SISTEMA("SISBUS") = "S" Then
            ' BuscarRegistro exchanges data through the shared CadenaBuscar, TablaBuscar and
            ' IdBuscar values, and IdBuscar = -1 means nothing was chosen.
            CadenaBuscar = "?"
            Select Case TablaBuscar
                Case "Clientes"
                    BuscarRegistro.ShowDialog()
                    BuscarRegistro.Dispose()

                    If IdBuscar <> -1 Then
                        ' The table is reloaded with just that entity before EditValue is set, so
                        ' the value exists in the data source. Setting it then fires
                        ' EditValueChanged, and so CARGAR_LETRAS.
                        CreateDataTableENTIDADES(True, IdBuscar)
                        GridLookUpEditEntidades.EditValue = IdBuscar
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Picks one of three queries. With SISBUS on, a refresh loads the one entity given by IdTabla,
    ''' and the first load filters on ID_ENTIDAD=0. With SISBUS off, every call loads all clients.
    ''' </summary>
    Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean, Optional ByVal IdTabla As String = "-1") As DataTable
        If Not Refrescar Then
            tblEntidades.Columns.Add("ID_ENTIDAD", GetType(String))
            tblEntidades.Columns.Add("ENTIDAD_COMPLETA", GetType(String))
            tblEntidades.Columns.Add("CLASE_ENTIDAD", GetType(String))
            tblEntidades.Columns.Add("ACTIVO_B", GetType(Boolean))
        Else
            tblEntidades.Rows.Clear()
        End If

        Dim consulta As String
        If USR_SQL.PARAMETRO_SISTEMA("SISBUS") = "S" Then
            If Refrescar Then
                consulta = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='" & "Cliente" & "' AND ID_ENTIDAD=@ID_ENTIDAD order by ENTIDAD_COMPLETA"
            Else
                ' The ID_ENTIDAD=0 filter keeps the first load to entity id 0 only, so the list
                ' starts empty unless such an entity exists.
                consulta = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='" & "Cliente" & "' AND ID_ENTIDAD=0 order by ENTIDAD_COMPLETA"
            End If
        Else
            consulta = "Select ID_ENTIDAD,ENTIDAD_COMPLETA,CLASE_ENTIDAD,ACTIVO_B from [VISTA ENTIDADES] where TIPO_ENTIDAD='" & "Cliente" & "' order by ENTIDAD_COMPLETA"
        End If
        Dim Cnx As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim Dad As New SqlClient.SqlDataAdapter(consulta, Cnx)
        ' The parameter is always added, even for queries that do not reference it; IdTabla
        ' defaults to "-1".
        Dad.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", IdTabla)
        Dim setT1 As New DataSet("consulta")
        Dim i As Integer
        Try
            Try
                Cnx.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False)
            End Try
            ' If the connection cannot open, the error is reported and the table is returned
            ' unchanged.
            If Cnx.State = ConnectionState.Open Then
                Try
                    Dad.Fill(setT1, "consulta")
                    ' The connection is closed right after Fill, before rows are copied into
                    ' tblEntidades.
                    Cnx.Close()
                    For i = 0 To setT1.Tables("consulta").Rows.Count - 1
                        tblEntidades.Rows.Add(CreateRow("ENTIDADES", setT1.Tables("consulta").Rows(i)))
                    Next

                    ' Grid columns are added only on the first build, matching the column setup
                    ' above. The ID column is added but hidden.
                    If Not Refrescar Then
                        Dim oColumnField0 As DevExpress.XtraGrid.Columns.GridColumn
                        oColumnField0 = Me.GridLookUpEditEntidades.Properties.View.Columns.AddField("ID_ENTIDAD")
                        oColumnField0.VisibleIndex = 0
                        oColumnField0.Caption = "?"
                        oColumnField0.Visible = False

                        Dim oColumnField1 As DevExpress.XtraGrid.Columns.GridColumn
                        oColumnField1 = Me.GridLookUpEditEntidades.Properties.View.Columns.AddField("ENTIDAD_COMPLETA")
                        oColumnField1.VisibleIndex = 1
                        oColumnField1.Caption = "Entidad"
                        oColumnField1.Width = 250

                        Dim oColumnField2 As DevExpress.XtraGrid.Columns.GridColumn
                        oColumnField2 = Me.GridLookUpEditEntidades.Properties.View.Columns.AddField("CLASE_ENTIDAD")
                        oColumnField2.VisibleIndex = 2
                        oColumnField2.Caption = "Clase"
                        oColumnField2.Width = 100

                    End If

                    With Me.GridLookUpEditEntidades.Properties
                        ' Rebound on every call. ValueMember makes EditValue the ID, while Text
                        ' shows ENTIDAD_COMPLETA, which CARGAR_LETRAS uses to find the entity.
                        .DataSource = tblEntidades
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "ENTIDAD_COMPLETA"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, ex.Message, True, False)
                End Try
            End If
            Cnx.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableENTIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' Always the same shared table instance, whether or not the query succeeded.
        Return tblEntidades
    End Function

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by their exact caption text, so changing a caption in the designer
        ' detaches it from its action.
        Select Case e.Button.Caption
            Case "(F11) Ingresar Comprobante"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
            Case "Asignar CAE"
                ASIGNAR_CAE()
        End Select
    End Sub

    Private Sub CERRAR()
        ' The flag must be set before Close, or FormClosing cancels the close.
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        ' The form stays open whenever INGRESAR_COMPROBANTE returns False. Its Exit Function paths
        ' also give False, the Boolean default.
        If INGRESAR_COMPROBANTE() Then
            CERRAR()
        End If
    End Sub

    Private Sub CARGAR_LETRAS()
        ' Looks the entity up by its display name, with single quotes doubled for the SQL literal,
        ' and reads COND_IVA.
        ResponsabilidadIVA = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select ENTIDAD_COMPLETA,COND_IVA from [VISTA ENTIDADES] WHERE ENTIDAD_COMPLETA='" & Replace(Me.GridLookUpEditEntidades.Text, "'", "''") & "'", "COND_IVA")
        ' The previous entity's letters are cleared first, so they never remain after a change or
        ' after the "N/A" exit below.
        Me.txtLETRA.Properties.Items.Clear()
        Me.txtLETRA.Text = ""
        If ResponsabilidadIVA = "N/A" Then
            XtraMessageBox.Show("La entidad no tiene indicada la responsabilidad ante el I.V.A., asigne una responsabilidad e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Provider branch: with the company "Responsable Inscripto", an RI entity gets A and M,
        ' and any other entity gets C. A company that is "Monotributo" or "Exento" always gets C.
        If USR_VariablesGlobalesProyecto.EsProveedor Then
            Select Case ResponsabilidadIVA
                Case "Responsable Inscripto"
                    EsRI = True
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("A")
                            Me.txtLETRA.Properties.Items.Add("M")
                            ' FAC_RIM = "S" preselects M; any other value preselects A, though
                            ' both stay selectable.
                            If USR_SQL.PARAMETRO_SISTEMA("FAC_RIM") = "S" Then
                                Me.txtLETRA.Text = "M"
                            Else
                                Me.txtLETRA.Text = "A"
                            End If
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Responsable No Inscripto"
                    EsRI = False
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Consumidor Final"
                    EsRI = False
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Exento"
                    EsRI = False
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Monotributo"
                    EsRI = False
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
            End Select
        Else
            ' Client branch: with the company "Responsable Inscripto", a non-RI entity gets B,
            ' except that a "Monotributo" entity gets A when FAC_MON = "S". A condition not
            ' listed, on either side, leaves the letter list empty and the text "".
            Select Case ResponsabilidadIVA
                Case "Responsable Inscripto"
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("A")
                            Me.txtLETRA.Properties.Items.Add("M")
                            If USR_SQL.PARAMETRO_SISTEMA("FAC_RIM") = "S" Then
                                Me.txtLETRA.Text = "M"
                            Else
                                Me.txtLETRA.Text = "A"
                            End If
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Responsable No Inscripto"
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("B")
                            Me.txtLETRA.Text = "B"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Consumidor Final"
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("B")
                            Me.txtLETRA.Text = "B"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Exento"
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("B")
                            Me.txtLETRA.Text = "B"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Monotributo"
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            ' For example, with the company RI, the client "Monotributo" and
                            ' FAC_MON = "S", only A is offered; with any other FAC_MON value, only
                            ' B.
                            If USR_SQL.PARAMETRO_SISTEMA("FAC_MON") = "S" Then
                                Me.txtLETRA.Properties.Items.Add("A")
                                Me.txtLETRA.Text = "A"
                            Else
                                Me.txtLETRA.Properties.Items.Add("B")
                                Me.txtLETRA.Text = "B"
                            End If
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
            End Select
        End If
    End Sub

    Private Function INGRESAR_COMPROBANTE() As Boolean
        Dim varR0, varR1 As String
        Dim varC0 As String = ""
        Dim varC1 As String = "C"
        Dim infoReader As Object
        ' An unmatched type leaves varC0 empty. The empty check below catches only a blank type.
        Select Case Me.txtTC.Text
            Case "Factura"
                varC0 = "FC"
            Case "Nota de Crédito"
                varC0 = "NC"
            Case "Nota de Débito"
                varC0 = "ND"
            Case "FCE Factura"
                varC0 = "FCE"
            Case "FCE Nota de Crédito"
                varC0 = "NCE"
            Case "FCE Nota de Débito"
                varC0 = "NDE"
        End Select
        ' Fields are checked in this order and the first blank one gets focus. The OK-only box
        ' always returns OK, so each check returns False.
        If Me.txtTC.Text = "" Then
            If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then : Me.txtTC.Select() : Return False
            End If
        End If

        If Me.txtNroTalonario.Text = "" Then
            If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then : Me.txtNroTalonario.Select() : Return False
            End If
        End If
        If Me.txtNroComprobante.Text = "" Then
            If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then : Me.txtNroComprobante.Select() : Return False
            End If
        End If
        Dim Funcion As New KRN_FuncionesGenerales.FuncionesGenerales
        If Me.txtFechaComprobante.Text = "" Then
            If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then : Me.txtFechaComprobante.Select() : Return False
            End If
        End If
        If Me.txtFechaVencimiento.Text = "" Then
            If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then : Me.txtFechaVencimiento.Select() : Return False
            End If
        End If
        ' The voucher date may equal the server's date but not be later. Text that CDate cannot
        ' read throws here.
        If CDate(Me.txtFechaComprobante.Text) > CDate(FORMATO_FECHA(Funcion.DEVOLVER_FECHA_SERVER(False))) Then
            If XtraMessageBox.Show("La fecha del comprobante no puede ser superior que la fecha del actual.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                Me.txtFechaComprobante.Select() : Return False
            End If
        End If
        If CDate(Me.txtFechaVencimiento.Text) < CDate(Me.txtFechaComprobante.Text) Then
            If XtraMessageBox.Show("La fecha de vencimiento no puede ser menor que la fecha del comprobante.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                Me.txtFechaVencimiento.Select() : Return False
            End If
        End If
        Funcion = Nothing
        ' Reference format is type code, "C" (not for FCE types), letter, point of sale and number
        ' joined by dashes. For Factura, letter A, 0002 and 00000015 this gives
        ' "FCC-A-0002-00000015". FCE types give "FCE-...", as COMPONER_REFERENCIA builds.
        Dim miReferencia As String = "" & varC0 & If(varC0.Length = 3, "", varC1) & "-" & Me.txtLETRA.Text & "-" & Me.txtNroTalonario.Text & "-" & Me.txtNroComprobante.Text & ""
        ' "..." and "-1" from the lookup are treated as no existing [CP] row with this reference;
        ' any other value is taken as the existing ID_CP.
        varR0 = DEVOLUCION_PRIMARIA_SQL("Select ID_CP,REFERENCIA from [CP] where REFERENCIA='" & Replace(miReferencia, "'", "''") & "'", "ID_CP")
        Select Case varR0
            Case "...", "-1" 'Continúa con el proceso
            Case Else
                If XtraMessageBox.Show("El comprobante solicitado ya se encuentra ingresado en el sistema, desea previsualizarlo?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ModoAddSimple = False
                    IdRegistroActual = varR0
                    ' CONCEPTO_B read as "FALSE" or "FALSO" opens the item form; any other value
                    ' opens the concept form.
                    varR1 = DEVOLUCION_PRIMARIA("CP", "ID_CP", "CONCEPTO_B", IdRegistroActual, False).ToUpper
                    Select Case varR1
                        Case "FALSE", "FALSO"
                            mbViaOT = False
                            ComprobantesItem.ShowDialog()
                            ComprobantesItem.Dispose()
                        Case Else
                            ComprobantesConcepto.ShowDialog()
                            ComprobantesConcepto.Dispose()
                    End Select
                Else
                    Me.txtTC.Select() : Return False
                End If
                ' After a preview the function returns False, so the form stays open for another
                ' entry.
                Exit Function
        End Select
        Dim intCANTIDAD_VUELTAS As Integer = 0
        infoReader = New KRN_INI.ArchivosIni(PathPRG & "config.ini")
        ' The exchange with the process started by ManejarProcesoVELNEVEX goes through the FE section
        ' of config.ini: CMD holds the command, CMD1 the reference, and the answer comes back in
        ' CMD2, where "-1" means the query failed.
        infoReader.WriteString("FE", "CMD", "5")
        infoReader.WriteString("FE", "CMD1", miReferencia)
        infoReader.WriteString("FE", "CMD2", "")
        infoReader.WriteString("FE", "CMD3", "")
        infoReader.WriteString("FE", "CMD4", "")

        ' Waits by re-reading CMD2 until it is non-empty. After 300000 reads it gives up and
        ' returns False.
        ProcessHelper.ManejarProcesoVELNEVEX()
        Do While infoReader.GetString("FE", "CMD2", "") = ""
            intCANTIDAD_VUELTAS = intCANTIDAD_VUELTAS + 1
            If intCANTIDAD_VUELTAS > 300000 Then
                MsgBox("supero el tiempo de espera....")
                Exit Function
            End If
        Loop

        If infoReader.GetString("FE", "CMD2", "-1") = "-1" Then
            XtraMessageBox.Show("Hubo errores de consulta en ARCA, vuelva a intentarlo o comuníquese con el administrador.  ", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            Me.txtNroComprobante.Select()
            Return False
        Else
            ' The typed number must not be greater than the last number returned in CMD2. If
            ' CMD2 is 120, then 00000121 is rejected and 00000120 goes on.
            If CInt(infoReader.GetString("FE", "CMD2", "-1")) < CInt(txtNroComprobante.Text) Then
                If XtraMessageBox.Show("El número de comprobante sugerido es mayor al último emitido ( " & CStr(CInt(infoReader.GetString("FE", "CMD2", "-1"))) & " ) en el sistema de ARCA.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    Me.txtNroComprobante.Select()
                    Return False
                End If
            End If
        End If
        infoReader = Nothing
        ' These shared flags tell ComprobantesItem to add a new manual client voucher, not one
        ' from an OT, with g_IDENTIDAD set to "?".
        ModoAddSimple = True
        EsProveedor = False
        mbFacManual = True
        mbViaOT = False
        g_IDENTIDAD = "?"
        ComprobantesItem.ShowDialog()
        ComprobantesItem.Dispose()
        ' A value of mControlFactura starting with "-" skips the checks. Otherwise [CP] and
        ' [CTACTE] must each hold exactly one row with that reference. A mismatch only warns, and
        ' the function still returns True.
        If Not mControlFactura.StartsWith("-") Then
            If USR_SQL.CANTIDAD_REGISTROS("Select REFERENCIA from [CP] where REFERENCIA='" & mControlFactura & "'") <> 1 Then
                XtraMessageBox.Show("Se encontró inconsistencia CP > " & mControlFactura & " , por favor comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            If USR_SQL.CANTIDAD_REGISTROS("Select REF_CTACTE from [CTACTE] where REF_CTACTE='" & mControlFactura & "'") <> 1 Then
                XtraMessageBox.Show("Se encontró inconsistencia CTACTE > " & mControlFactura & " , por favor comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
        XtraMessageBox.Show("El proceso se realizó correctamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return True
    End Function

    Private Sub GridLookUpEditEntidades_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditEntidades.EditValueChanged
        ' Runs on every selection change, including the one made by LLAMAR_BUSQUEDA.
        CARGAR_LETRAS()
    End Sub

    ''' <summary>
    ''' Unlike the reference in INGRESAR_COMPROBANTE, the prefix here depends on EsProveedor, using
    ''' P for providers and C for clients. Factura for a client with B, 0002 and 00000015 gives
    ''' "FCC-B-0002-00000015".
    ''' </summary>
    Private Function COMPONER_REFERENCIA() As String
        Dim miReferencia As String
        Select Case Me.txtTC.Text
            Case "FCE Factura"
                If EsProveedor = True Then
                    ' For FCE types with EsProveedor set, miReferencia stays Nothing, which
                    ' concatenates as empty, so the result starts with the letter, as in
                    ' "A-0002-00000015".
                    Exit Select
                Else
                    miReferencia = "FCE-"
                End If
            Case "FCE Nota de Débito"
                If EsProveedor = True Then
                    Exit Select
                Else
                    miReferencia = "NDE-"
                End If
            Case "FCE Nota de Crédito"
                If EsProveedor = True Then
                    Exit Select
                Else
                    miReferencia = "NCE-"
                End If
            Case "Factura"
                If EsProveedor = True Then
                    miReferencia = "FCP-"
                Else
                    miReferencia = "FCC-"
                End If
            Case "Nota de Débito"
                If EsProveedor = True Then
                    miReferencia = "NDP-"
                Else
                    miReferencia = "NDC-"
                End If
            Case "Nota de Crédito"
                If EsProveedor = True Then
                    miReferencia = "NCP-"
                Else
                    miReferencia = "NCC-"
                End If
        End Select
        miReferencia = "" & miReferencia & "" & Me.txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text & ""
        Return miReferencia
    End Function

    ''' <summary>
    ''' Uses the same config.ini exchange as INGRESAR_COMPROBANTE, with the reference from
    ''' COMPONER_REFERENCIA and a limit of 400000 reads. Only a "-1" answer is acted on, by a
    ''' message and focus on the number; any other answer ends the method with no further step.
    ''' </summary>
    Private Sub ASIGNAR_CAE()
        Dim intCANTIDAD_VUELTAS As Integer = 0
        Dim infoReader As Object
        infoReader = New KRN_INI.ArchivosIni(PathPRG & "config.ini")
        infoReader.WriteString("FE", "CMD", "5")
        infoReader.WriteString("FE", "CMD1", COMPONER_REFERENCIA())
        infoReader.WriteString("FE", "CMD2", "")
        infoReader.WriteString("FE", "CMD3", "")
        infoReader.WriteString("FE", "CMD4", "")

        ProcessHelper.ManejarProcesoVELNEVEX()

        Do While infoReader.GetString("FE", "CMD2", "") = ""
            intCANTIDAD_VUELTAS = intCANTIDAD_VUELTAS + 1
            If intCANTIDAD_VUELTAS > 400000 Then
                MsgBox("supero el tiempo de espera....")
                Exit Sub
            End If
        Loop

        If infoReader.GetString("FE", "CMD2", "-1") = "-1" Then
            XtraMessageBox.Show("Hubo errores de consulta en ARCA, vuelva a intentarlo o comuníquese con el administrador.  ", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            Me.txtNroComprobante.Select()
        End If
    End Sub


End Class
