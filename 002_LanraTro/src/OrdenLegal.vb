' Edits the single OT-LEGAL row for the work order whose number is read from
' OrdenTrabajo.txtNroComprobante, and can print it as a report. On load, the form checks whether
' such a row exists, fills the locality lookup from VISTA LOCALIDADES, and then either loads the
' row into a DataTable and binds the editors to it, or, for a new row, seeds the date from the
' server. Saving is done in FormClosing. CERRAR and GUARDAR set the shared flags m_cambios,
' m_confirmar, m_guardar and m_cancelar and then call Close, and FormClosing reads those flags to
' decide whether to prompt, to save through ACTUALIZAR_REGISTRO, or to keep the form open.
' ACTUALIZAR_REGISTRO inserts or updates with SQL parameters, depending on whether the row already
' exists.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.Skins
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports KRN_FuncionesGenerales
Imports DevExpress.XtraGrid.Views.Grid

Public Class OrdenLegal
    Inherits XtraForm

#Region "VARIABLES"
    ''' <summary>
    ''' Serves as the bracketed SQL table name, the DataTable name and the first case key in
    ''' CreateRow, so all three uses must stay equal.
    ''' </summary>
    Const NombreTabla As String = "OT-LEGAL"

    ''' <summary>
    ''' When True, FormClosing asks the user before saving; GUARDAR and CERRAR set it False so their
    ''' close skips the prompt.
    ''' </summary>
    Dim m_confirmar As Boolean = True
    ''' <summary>
    ''' Set True only by GUARDAR; FormClosing treats False as nothing to save.
    ''' </summary>
    Dim m_cambios As Boolean = False
    ''' <summary>
    ''' Records the save decision or outcome: it is set by the prompt or by GUARDAR, set True at the
    ''' start of ACTUALIZAR_REGISTRO and False when that fails, and read after GUARDAR to learn
    ''' whether the save worked.
    ''' </summary>
    Dim m_guardar As Boolean = False
    Dim tbl As New System.Data.DataTable(NombreTabla)
    Dim tblLocalidades As New System.Data.DataTable("VISTA LOCALIDADES")

    ''' <summary>
    ''' Turns a fetched DataRow into an object array in the column order of the target DataTable so
    ''' Rows.Add can take it; size and order must match the columns built in CreateDataTable or
    ''' CreateDataTableLOCALIDADES. Any other table name yields Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                Return New Object(5) {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), dr(Campos(4)), dr(Campos(5))}
            Case "VISTA LOCALIDADES"
                Return New Object(3) {dr("ID_LOCALIDAD"), dr("LOCALIDAD"), dr("PROVINCIA"), dr("PAIS")}
        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' Index matters: 0 is the row key, 1 is the work order number used for lookups, and 2 to 5 are
    ''' the editable fields. The insert skips index 0 and the update filters on index 1.
    ''' </summary>
    Private Campos() As String = {"ID_OTL", "NRO_OT", "IMPORTE", "CALLE", "ID_LOCALIDAD", "FECHA"}
    ''' <summary>
    ''' True when no OT-LEGAL row exists yet for the current work order number; set in Load before
    ''' CreateDataTable reads it.
    ''' </summary>
    Private mbAddNewFlag As Boolean
    Private mbCerrar As Boolean = False
    ''' <summary>
    ''' Set only by CERRAR; lets a close with no pending changes go through, since FormClosing
    ''' otherwise cancels it.
    ''' </summary>
    Private m_cancelar As Boolean = False
#End Region

    ''' <summary>
    ''' Only closes started by the user are handled; other close reasons pass untouched.
    ''' </summary>
    Private Sub OrdenLegal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason = Windows.Forms.CloseReason.UserClosing Then
            If m_cambios Then
                If m_confirmar Then
                    ' Yes saves, No closes without saving, and Cancel keeps the form open.
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    ' Without the prompt, as after GUARDAR, the save is always attempted.
                    m_guardar = True
                End If
                If m_guardar Then
                    'GUARDAR
                    If Not ACTUALIZAR_REGISTRO() Then
                        ' A failed save keeps the form open so the edits are not lost;
                        ' ACTUALIZAR_REGISTRO has already shown the error.
                        e.Cancel = True
                    End If
                End If
            Else
                ' With no pending changes, a user close such as the title-bar button is refused
                ' unless it came through CERRAR.
                If Not m_cancelar Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub
    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        SkinManager.EnableFormSkins()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
    ''' <summary>
    ''' F12 exits without saving and F11 saves and closes, the same actions as the matching BOTONERA
    ''' buttons.
    ''' </summary>
    Private Sub OrdenLegal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub
    Private Sub OrdenLegal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The comprobante text goes through CInt, so non-numeric text throws here; for example
        ' "45" builds "Select NRO_OT from [OT-LEGAL] where NRO_OT=45", and a count above zero
        ' means edit mode.
        If USR_SQL.CANTIDAD_REGISTROS("Select NRO_OT from [" & NombreTabla & "] where NRO_OT=" & CInt(OrdenTrabajo.txtNroComprobante.Text)) > 0 Then
            mbAddNewFlag = False
        Else
            mbAddNewFlag = True
        End If
        ' Localities load first so the lookup already has its data source when CreateDataTable
        ' assigns the stored ID_LOCALIDAD.
        CreateDataTableLOCALIDADES(False)
        CreateDataTable()

        lblCedente.Text = OrdenTrabajo.GridLookUpEditEntidades.Text
        lblVehiculo.Text = OrdenTrabajo.GridLookUpEditVEHICULOS.Text
        lblSiniestro.Text = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select NRO,NRO_SINIESTRO from [VISTA PRE-OT] where NRO=" & CInt(OrdenTrabajo.txtNroComprobante.Text), "NRO_SINIESTRO")
        If mbAddNewFlag Then
            ' Existing records get their locality from CreateDataTable instead; a new one gets the
            ' ID_LOCALIDAD that USR_SQL.DEVOLUCION_PRIMARIA returns for LOCALIDADES and "N/A".
            GridLookUpEditLocalidades.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("LOCALIDADES", "LOCALIDAD", "ID_LOCALIDAD", "N/A", True)
        End If

    End Sub


    ''' <summary>
    ''' Builds or reloads the locality list behind GridLookUpEditLocalidades. With Refrescar False
    ''' (the first call) it defines the four table columns and the grid columns; with True it only
    ''' empties and refills the rows, because adding the columns again would fail as duplicates.
    ''' Errors are reported through PROCESAR_ERROR, and the table is returned with whatever rows it
    ''' holds.
    ''' </summary>
    Function CreateDataTableLOCALIDADES(ByVal Refrescar As Boolean) As DataTable
        Dim i As Integer

        If Not Refrescar Then
            tblLocalidades.Columns.Add("ID_LOCALIDAD", GetType(System.String))
            tblLocalidades.Columns("ID_LOCALIDAD").Caption = "?"
            tblLocalidades.Columns.Add("LOCALIDAD", GetType(System.String))
            tblLocalidades.Columns("LOCALIDAD").Caption = "Localidad"
            tblLocalidades.Columns.Add("PROVINCIA", GetType(System.String))
            tblLocalidades.Columns("PROVINCIA").Caption = "Provincia"
            tblLocalidades.Columns.Add("PAIS", GetType(System.String))
            tblLocalidades.Columns("PAIS").Caption = "País"
        Else
            tblLocalidades.Rows.Clear()
        End If

        Dim CurrentSqlDataAdapter As SqlDataAdapter
        Dim CurrentDataSet As DataSet
        Dim CurrentSqlConnection As SqlConnection
        Dim CurrentSqlCommand As String
        ' The selected columns must match the names CreateRow reads for "VISTA LOCALIDADES".
        CurrentSqlCommand = "Select ID_LOCALIDAD,LOCALIDAD,PROVINCIA,PAIS from [VISTA LOCALIDADES]"

        CurrentSqlConnection = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

        CurrentSqlDataAdapter = New SqlDataAdapter(CurrentSqlCommand, CurrentSqlConnection)
        CurrentDataSet = New DataSet("consulta")

        Try
            Try
                CurrentSqlConnection.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, ex.Message, True, False)
            End Try

            ' If Open failed, the error was reported and the lookup is left without data.
            If CurrentSqlConnection.State = ConnectionState.Open Then
                Try
                    CurrentSqlDataAdapter.Fill(CurrentDataSet, "consulta")
                    ' The connection is closed right after Fill; the rows are then copied into
                    ' tblLocalidades, which stays bound to the editor across refreshes.
                    CurrentSqlConnection.Close()
                    For i = 0 To CurrentDataSet.Tables("consulta").Rows.Count - 1
                        tblLocalidades.Rows.Add(CreateRow("VISTA LOCALIDADES", CurrentDataSet.Tables("consulta").Rows(i)))
                    Next

                    If Not Refrescar Then
                        ' Grid columns are created only on the first load; ID_LOCALIDAD is hidden
                        ' because it is the stored value, not the text the user reads.
                        Dim COL_1 As GridColumn = GridLookUpEditLocalidades.Properties.View.Columns.AddField("ID_LOCALIDAD")
                        COL_1.VisibleIndex = 0
                        COL_1.Caption = "?"
                        COL_1.Visible = False
                        Dim COL_2 As GridColumn = GridLookUpEditLocalidades.Properties.View.Columns.AddField("LOCALIDAD")
                        COL_2.VisibleIndex = 1
                        COL_2.Caption = "Localidad"
                        Dim COL_3 As GridColumn = GridLookUpEditLocalidades.Properties.View.Columns.AddField("PROVINCIA")
                        COL_3.VisibleIndex = 2
                        COL_3.Caption = "Provincia"
                        Dim COL_4 As GridColumn = GridLookUpEditLocalidades.Properties.View.Columns.AddField("PAIS")
                        COL_4.VisibleIndex = 3
                        COL_4.Caption = "País"
                    End If

                    With GridLookUpEditLocalidades.Properties
                        .DataSource = tblLocalidades
                        ' DisplayMember is assigned twice and the later "LOCALIDAD" is the one in
                        ' effect. ValueMember ID_LOCALIDAD is what EditValue holds and what
                        ' ACTUALIZAR_REGISTRO saves.
                        .DisplayMember = "Localidad"
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_LOCALIDAD"
                        .DisplayMember = "LOCALIDAD"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, ex.Message, True, False)
                End Try
            End If
            ' Reached whether or not Open or Fill succeeded, since both inner failures are caught
            ' above.
            CurrentSqlConnection.Dispose()

        Catch

            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblLocalidades
    End Function
    ''' <summary>
    ''' Defines the six typed columns of tbl in Campos order, loads the OT-LEGAL row for the current
    ''' work order and binds the editors to it. For a new record it binds nothing and only seeds the
    ''' date. It relies on Load having set mbAddNewFlag first.
    ''' </summary>
    Function CreateDataTable() As DataTable
        Dim i As Integer
        Dim indice As Integer

        indice = 0
        ' indice walks Campos so each type lines up with its name: Int32, Int32, Double, String,
        ' Int32, DateTime. Any failure here, such as columns already present, is cleared silently.
        Try
            tbl.Columns.Add(Campos(indice), GetType(System.Int32))
            indice = indice + 1
            tbl.Columns.Add(Campos(indice), GetType(System.Int32))
            indice = indice + 1
            tbl.Columns.Add(Campos(indice), GetType(System.Double))
            indice = indice + 1
            tbl.Columns.Add(Campos(indice), GetType(System.String))
            indice = indice + 1
            tbl.Columns.Add(Campos(indice), GetType(System.Int32))
            indice = indice + 1
            tbl.Columns.Add(Campos(indice), GetType(System.DateTime))
        Catch
            Err.Clear()
        End Try

        Dim CurrentSqlDataAdapter As SqlDataAdapter
        Dim CurrentDataSet As DataSet
        Dim CurrentSqlConnection As SqlConnection
        Dim CurrentSqlCommand As String
        If mbAddNewFlag = True Then
            ' The filter ID_OTL=0 loads a row only if one has that key value.
            CurrentSqlCommand = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=0"
        Else
            CurrentSqlCommand = "Select * from [" & NombreTabla & "] where NRO_OT=" & CInt(OrdenTrabajo.txtNroComprobante.Text)
        End If

        CurrentSqlConnection = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

        CurrentSqlDataAdapter = New SqlDataAdapter(CurrentSqlCommand, CurrentSqlConnection)
        CurrentDataSet = New DataSet("consulta")

        Try
            Try
                CurrentSqlConnection.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            If CurrentSqlConnection.State = ConnectionState.Open Then
                Try
                    CurrentSqlDataAdapter.Fill(CurrentDataSet, "consulta")
                    CurrentSqlConnection.Close()
                    For i = 0 To CurrentDataSet.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, CurrentDataSet.Tables("consulta").Rows(i)))
                    Next
                    ' For a new record the editors stay unbound and the date comes from the server
                    ' clock; Exit Try jumps past the bindings to the Dispose below.
                    If mbAddNewFlag Then
                        Dim fg As New KRN_FuncionesGenerales.FuncionesGenerales
                        txtFecha.EditValue = fg.DEVOLVER_FECHA_SERVER(True)
                        fg = Nothing
                        Exit Try
                    End If
                    'BINDEO LOS CAMPOS AL DATATABLE
                    txtImporte.DataBindings.Add("EditValue", tbl, Campos(2))
                    txtCalle.DataBindings.Add("EditValue", tbl, Campos(3))
                    ' The lookup is assigned by value rather than bound; if no row was loaded,
                    ' Rows(0) throws and the inner Catch reports it.
                    GridLookUpEditLocalidades.EditValue = tbl.Rows(0).Item("ID_LOCALIDAD").ToString()
                    txtFecha.DataBindings.Add("EditValue", tbl, Campos(5))
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            CurrentSqlConnection.Dispose()

        Catch

            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl
    End Function

#Region "ACCIONES"

    ''' <summary>
    ''' Exits without saving: clearing m_cambios and setting m_cancelar lets FormClosing take the
    ''' no-changes path and allow the close.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Close()
    End Sub
    ''' <summary>
    ''' Saves and closes: the flags make FormClosing skip the prompt and call ACTUALIZAR_REGISTRO.
    ''' If that fails, the close is cancelled and m_guardar ends False.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Close()

    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatches on the caption text, so renaming a button caption in the designer disconnects
        ' its action.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Visualizar"
                GUARDAR()
                ' GUARDAR's close has already saved once through FormClosing, and m_guardar False
                ' means that save failed. The second ACTUALIZAR_REGISTRO finds the row present and
                ' runs the update branch before printing.
                If Not m_guardar OrElse Not ACTUALIZAR_REGISTRO() Then Exit Sub
                Me.Cursor = Cursors.WaitCursor
                With Reportes
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "OtLegal.rpt"
                    ' The report filter needs the ID_OT of the OT row that matches the work
                    ' order's TALONARIO and NRO, both read from OrdenTrabajo through CInt and
                    ' quoted.
                    .RPT_FiltroSQL = "{VISTA_OT.ID_OT}=" & USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_OT,TALONARIO,NRO from [OT] where TALONARIO='" & CInt(OrdenTrabajo.txtNroTalonario.Text) & "' and NRO='" & CInt(OrdenTrabajo.txtNroComprobante.Text) & "'", "ID_OT")
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo 'Sirve para cuando se envia a la impresora
                    .RPT_CopiasImpresion = 1
                    ' Parameters form one string of NAME=value pairs joined by "&". Apostrophes
                    ' are stripped from the street, LOCALIDAD_COMPLETA is sent empty, and
                    ' IMPORTELETRAS is the amount in words from Numeros2Letras, so txtImporte must
                    ' parse with CDbl.
                    .RPT_Parametros = "EMPRESA=" & USR_VariablesGlobalesProyecto.msEmpresa & "&NRO_OT=" & OrdenTrabajo.txtNroTalonario.Text & " - " & OrdenTrabajo.txtNroComprobante.Text & "&TITULAR=" & USR_SQL.PARAMETRO_SISTEMA("EMP_TIT") & "&DOMICILIOTITULAR=" & USR_SQL.PARAMETRO_SISTEMA("DOM_TIT") & "&IMPORTE=" & txtImporte.Text & "&IMPORTELETRAS=" & SIS_FuncionesGenerales.Numeros2Letras(CDbl(txtImporte.Text), "Pesos") & "&CALLE=" & Replace(txtCalle.Text, "'", "") & "&LOCALIDAD_COMPLETA=&FECHA=" & txtFecha.Text & "&EMPRESA_DETALLE=" & USR_VariablesGlobalesProyecto.msLinea1 & vbNewLine & USR_VariablesGlobalesProyecto.msLinea2 & vbNewLine & USR_VariablesGlobalesProyecto.msLinea3
                    .ShowDialog()
                    .Dispose()
                End With
                Me.Cursor = Cursors.Default

                ' Logs the print under the active user; for example, talonario 1 and comprobante
                ' 45 give the key "OTC-X-1-45".
                Krn_Sucesos.INGRESAR_SUCESO(USR_VariablesGlobalesProyecto.msUsuarioActivo, "OTC-X-" & OrdenTrabajo.txtNroTalonario.Text & "-" & OrdenTrabajo.txtNroComprobante.Text, "Impresión Orden Legal")
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Writes the editor values to OT-LEGAL and returns True on success; any exception shows a
    ''' message box, sets m_guardar False and returns False. Existence is checked by NRO_OT on each
    ''' call, so a second call after an insert updates the same row.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean

        Try
            Dim strResult As String
            Dim myConnection As SqlConnection
            Dim myCommand As SqlCommand
            Dim myDataReader As SqlDataReader
            m_guardar = True
            myConnection = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            myCommand = New SqlCommand
            Dim nroOt As Integer = CInt(OrdenTrabajo.txtNroComprobante.Text)
            ' Captured before the text replacements below, so @FECHA takes this DateTime value and
            ' not the rewritten text.
            Dim fecha As DateTime = txtFecha.DateTime
            If USR_SQL.CANTIDAD_REGISTROS("Select NRO_OT from [" & NombreTabla & "] where NRO_OT=" & nroOt) < 1 Then
                ' The insert supplies Campos 1 to 5 only; ID_OTL is not given a value.
                strResult = "insert into [" & NombreTabla & "] ("
                strResult = strResult & Campos(1) & ","
                strResult = strResult & Campos(2) & ","
                strResult = strResult & Campos(3) & ","
                strResult = strResult & Campos(4) & ","
                strResult = strResult & Campos(5)
                strResult = strResult & ") values ("
                strResult = strResult & "@NRO_OT,"
                strResult = strResult & "@IMPORTE,"
                strResult = strResult & "@CALLE,"
                strResult = strResult & "@ID_LOCALIDAD,"
                ' These replacements only rewrite the shown date text; for example "10:30 p.m."
                ' becomes "10:30 pm".
                txtFecha.Text = Replace(txtFecha.Text, "a.m.", "am")
                txtFecha.Text = Replace(txtFecha.Text, "p.m.", "pm")

                txtFecha.Text = Replace(txtFecha.Text, "A.M.", "am")
                txtFecha.Text = Replace(txtFecha.Text, "P.M.", "pm")

                strResult = strResult & "@FECHA"
                strResult = strResult & ")"

            Else
                strResult = "update [" & NombreTabla & "] SET "
                strResult = strResult & "[" & Campos(2) & "]=@IMPORTE,"
                strResult = strResult & "[" & Campos(3) & "]=@CALLE,"
                strResult = strResult & "[" & Campos(4) & "]=@ID_LOCALIDAD,"
                strResult = strResult & "[" & Campos(5) & "]=@FECHA"
                ' The update matches on NRO_OT, so it changes every row that has this work order
                ' number.
                strResult = strResult & " WHERE " & Campos(1) & "=@NRO_OT"
            End If

            myConnection.Open()
            Try
                myCommand = New SqlCommand(strResult, myConnection)
                myCommand.Parameters.AddWithValue("@NRO_OT", nroOt)
                myCommand.Parameters.AddWithValue("@IMPORTE", CDbl(txtImporte.Text))
                myCommand.Parameters.AddWithValue("@CALLE", txtCalle.Text)
                ' EditValue must convert to an integer; an empty selection raises an error here
                ' and the save returns False.
                myCommand.Parameters.AddWithValue("@ID_LOCALIDAD", CInt(GridLookUpEditLocalidades.EditValue))
                myCommand.Parameters.AddWithValue("@FECHA", fecha)
                myDataReader = myCommand.ExecuteReader()
            Finally
                ' The connection is closed even when building or running the command throws; the
                ' outer Catch then reports the error.
                myConnection.Close()
            End Try
            ACTUALIZAR_REGISTRO = True
        Catch E As Exception
            m_guardar = False
            MessageBox.Show(E.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ACTUALIZAR_REGISTRO = False
        End Try
    End Function

#End Region

#Region "CUSTOMIZACION LOOK UP EDITS"

    Private Sub GridLookUpEditLocalidades_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditLocalidades.ButtonClick
        ' Button index 1 opens the add-locality dialog; index 0 has no handling here.
        Select Case e.Button.Index
            Case 0
            Case 1 'BOTON DE ADD
                ADD_ITEM("LOCALIDADES")
        End Select
    End Sub

    Private Sub GridLookUpEditLocalidades_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditLocalidades.KeyDown
        ' Keys.Add is the numeric keypad plus key.
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("LOCALIDADES")
        End If
    End Sub

    ''' <summary>
    ''' Opens AbmLocalidades in add mode through shared flags in USR_VariablesGlobalesProyecto.
    ''' After the dialog closes, if it left a value in ValorNuevoSimple, the method reloads the
    ''' locality list and selects that value. ModoAddSimple is True only while the dialog is open,
    ''' and ValorNuevoSimple is emptied afterwards.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
        USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
        Select Case UCase(TablaCombo)
            Case "LOCALIDADES"
                USR_VariablesGlobalesProyecto.ModoAddSimple = True
                If Not USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then
                    Exit Sub
                End If
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                AbmLocalidades.ShowDialog()
                AbmLocalidades.Dispose()
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                ' A non-empty ValorNuevoSimple is used as the new ID_LOCALIDAD; the list is
                ' refreshed first so that value exists in the data source when it is assigned.
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then
                    CreateDataTableLOCALIDADES(True)
                    If Not USR_VariablesGlobalesProyecto.ValorNuevoSimple Is Nothing Then
                        GridLookUpEditLocalidades.EditValue = USR_VariablesGlobalesProyecto.ValorNuevoSimple
                    End If
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                End If
        End Select
    End Sub

#End Region

End Class
