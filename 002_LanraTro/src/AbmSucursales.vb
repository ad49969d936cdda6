' Edits one row of the SUCURSALES table: a new branch, or the one whose key is in
' USR_VariablesGlobalesProyecto.IdRegistroActual. Load fills the company and locality lookup
' tables first, then loads the branch row into tbl and binds the editors to it. Saving happens
' only inside FormClosing: GUARDAR and CERRAR set the m_ flags and call Close, and FormClosing
' reads those flags to decide whether to call ACTUALIZAR_REGISTRO and whether to let the form
' close. ADD_ITEM opens the locality form modally and selects the locality it created, passed back
' through the shared ValorNuevoSimple.
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.Skins
Imports DevExpress.Utils

Public Class AbmSucursales

    ''' <summary>
    ''' Each name serves three roles: the DataTable name, the table or view named in the SQL text,
    ''' and the selector CreateRow switches on.
    ''' </summary>
    Const NombreTabla = "SUCURSALES", VIEW_VistaEmpresas = "VISTA EMPRESAS", VIEW_VistaLocalidades = "VISTA LOCALIDADES"
    ''' <summary>
    ''' m_confirmar chooses between asking and saving at once. m_cambios says whether a save is
    ''' pending. m_guardar records whether the last save was requested and passed validation.
    ''' </summary>
    Dim m_confirmar As Boolean = True, m_cambios As Boolean = False, m_guardar As Boolean = False
    Dim tbl As New DataTable(NombreTabla), tblEmpresas As New DataTable(VIEW_VistaEmpresas), tblLocalidades As New DataTable(VIEW_VistaLocalidades)
    ''' <summary>
    ''' The order is load-bearing. CreateRow copies by these indexes, CreateDataTable types the
    ''' columns in this order, and the insert and update pick fields by index (1 to 7 are written, 0
    ''' is the key).
    ''' </summary>
    Dim Campos() As String = {"ID_SUCURSAL", "ID_EMPRESA", "SUCURSAL", "PIDC", "PIDS", "ID_LOCALIDAD", "COLCALENDARIO", "CALENDARIO"}
    ''' <summary>
    ''' True in add mode, taken from ModoAddSimple at Load. It switches the query, the default
    ''' values, the duplicate check and the choice between INSERT and UPDATE.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    Dim mbCerrar As Boolean = False

#Region "Creacion de Filas"
    ''' <summary>
    ''' Builds the value array that Rows.Add expects for the table named by Tabla, in that table's
    ''' column order. An unknown name returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()

        Select Case Tabla

            Case NombreTabla
                Dim rowValues(7) As Object
                rowValues(0) = dr(Campos(0))
                rowValues(1) = dr(Campos(1))
                rowValues(2) = dr(Campos(2))
                rowValues(3) = dr(Campos(3))
                rowValues(4) = dr(Campos(4))
                rowValues(5) = dr(Campos(5))
                rowValues(6) = dr(Campos(6))
                rowValues(7) = dr(Campos(7))
                Return rowValues

            Case VIEW_VistaEmpresas
                Dim rowValues(1) As Object
                rowValues(0) = dr("ID_EMPRESA")
                rowValues(1) = dr("EMPRESA")
                Return rowValues

            Case VIEW_VistaLocalidades
                Dim rowValues(1) As Object
                rowValues(0) = dr("ID_LOCALIDAD")
                rowValues(1) = dr("LOCALIDAD_COMPLETA")
                Return rowValues

            Case Else
                Return Nothing
        End Select

    End Function
#End Region

#Region "Comportamiento del Form (Eventos)"
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        SkinManager.EnableFormSkins()

    End Sub
    Private Sub AbmSucursales_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Close called from code is reported as UserClosing, so GUARDAR and CERRAR both pass
        ' through here. A close for any other reason skips every check and saves nothing.
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios = True Then
                If m_confirmar = True Then
                    ' Yes saves, No closes without saving, and Cancel keeps the form open.
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Asterisk)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    ' Without the prompt, as after GUARDAR, the save is always attempted.
                    m_guardar = True
                End If

                If m_guardar = True Then
                    ' A failed validation or a failed write cancels the close, so the user stays
                    ' on the form to correct it.
                    If ACTUALIZAR_REGISTRO() = False Then e.Cancel = True
                End If
            Else
                ' With nothing pending, the form may close only after CERRAR set m_cancelar. In
                ' this code m_cambios turns True only in GUARDAR, so the title-bar close button
                ' leaves the form open and F12 or Salir is the way out.
                If m_cancelar = False Then e.Cancel = True
            End If
        End If
    End Sub
    Private Sub AbmSucursales_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub
    Private Sub AbmSucursales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ModoAddSimple is a shared flag set by whoever opens this form; ADD_ITEM sets it the same
        ' way before opening AbmLocalidades.
        If ModoAddSimple = True Then mbAddNewFlag = True
        ' The lookups must get their data sources before CreateDataTable binds or assigns their
        ' EditValue.
        CreateDataTableEMPRESAS(False)
        CreateDataTableLOCALIDADES(False)
        CreateDataTable()
        ' In edit mode the branch name is locked, so the edit-mode duplicate check only ever sees
        ' the stored name.
        If mbAddNewFlag = False Then txtSucursal.Enabled = False
        txtSucursal.Select()
    End Sub
#End Region

#Region "Creacion de Tablas"
    Public Function CreateDataTable() As DataTable

        Dim iCampo As Integer = 0

        ' A second call would fail on the duplicate column names. The Catch swallows that and the
        ' columns from the first call stay in use.
        Try

            'Crea Las Columnas manuales Para que trabaje con la base de datos
            tbl.Columns.Add(Campos(iCampo), GetType(System.Int32)) : iCampo += 1
            tbl.Columns.Add(Campos(iCampo), GetType(System.String)) : iCampo += 1
            tbl.Columns.Add(Campos(iCampo), GetType(System.String)) : iCampo += 1
            tbl.Columns.Add(Campos(iCampo), GetType(System.String)) : iCampo += 1
            tbl.Columns.Add(Campos(iCampo), GetType(System.String)) : iCampo += 1
            tbl.Columns.Add(Campos(iCampo), GetType(System.String)) : iCampo += 1
            tbl.Columns.Add(Campos(iCampo), GetType(System.Int32)) : iCampo += 1
            tbl.Columns.Add(Campos(iCampo), GetType(System.Int32))

        Catch ex As Exception
            Err.Clear()
        End Try

        Dim cmdtext As String

        If mbAddNewFlag Then
            ' Key 0 is used so the query returns no row for a new record. The bindings then start
            ' empty.
            cmdtext = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=" & 0
        Else
            cmdtext = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=" & USR_VariablesGlobalesProyecto.IdRegistroActual ' Generalmente es el ID_" & NombreTabla
        End If

        Dim sqlconn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim sqlComm As New SqlDataAdapter(cmdtext, sqlconn)
        Dim ds As New DataSet("consulta")

        Try

            Try
                ' An open failure is reported. The State check below then skips loading, and the
                ' table is returned with no rows.
                sqlconn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try


            If (sqlconn.State = ConnectionState.Open) Then

                Try

                    sqlComm.Fill(ds, "consulta")
                    sqlconn.Close()

                    ' CreateRow reorders each fetched row to match tbl's column layout. Fill's own
                    ' column order is not relied on.
                    For iCtr As Integer = 0 To (ds.Tables("consulta").Rows.Count() - 1)
                        tbl.Rows.Add(CreateRow(NombreTabla, ds.Tables("consulta").Rows(iCtr)))
                    Next

                    txtSucursal.DataBindings.Add("EditValue", tbl, Campos(2))
                    If mbAddNewFlag = True Then
                        ' A new branch has no row to bind, so the company lookup starts at the key
                        ' DEVOLUCION_PRIMARIA returns for "N/A" in EMPRESAS.
                        GridLookUpEditEmpresas.EditValue = DEVOLUCION_PRIMARIA("EMPRESAS", "EMPRESA", "ID_EMPRESA", "N/A", True)
                    Else
                        GridLookUpEditEmpresas.DataBindings.Add("EditValue", tbl, Campos(1))
                    End If
                    GridLookUpEditLocalidades.DataBindings.Add("EditValue", tbl, Campos(5))
                    If mbAddNewFlag = True Then
                        lblcolor.BackColor = System.Drawing.Color.White
                    Else
                        ' COLCALENDARIO holds an ARGB integer. For example, -1 reads back as
                        ' opaque white, which is also what a new record saves (White.ToArgb is
                        ' -1). If no row matched the key, Rows(0) throws, the Catch reports it,
                        ' and the calendar binding below is skipped.
                        lblcolor.BackColor = Color.FromArgb(CInt(tbl.Rows(0)("COLCALENDARIO")))
                    End If
                    txtCalendario.DataBindings.Add("EditValue", tbl, Campos(7))
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try

            End If

            sqlconn.Dispose()

        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False) : Err.Clear()
        End Try

        Return tbl

    End Function
    ''' <summary>
    ''' Refrescar False builds the columns and the grid layout once. True only clears the rows and
    ''' reloads them, so the grid columns are not added twice.
    ''' </summary>
    Public Function CreateDataTableLOCALIDADES(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then

            'Crea Las Columnas manuales Para que trabaje con la base de datos
            tblLocalidades.Columns.Add("ID_LOCALIDAD", GetType(System.String))
            tblLocalidades.Columns("ID_LOCALIDAD").Caption = "?"

            tblLocalidades.Columns.Add("LOCALIDAD_COMPLETA", GetType(System.String))
            tblLocalidades.Columns("LOCALIDAD_COMPLETA").Caption = "Localidad"

        Else
            tblLocalidades.Rows.Clear()
        End If

        Dim cmdtext As String

        cmdtext = "Select ID_LOCALIDAD,LOCALIDAD_COMPLETA from [" & VIEW_VistaLocalidades & "]"

        Dim sqlconn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim sqlComm As New SqlDataAdapter(cmdtext, sqlconn)
        Dim ds As New DataSet("consulta")

        Try

            Try
                sqlconn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, ex.Message, True, False)
            End Try


            If (sqlconn.State = ConnectionState.Open) Then

                Try

                    sqlComm.Fill(ds, "consulta")
                    sqlconn.Close()

                    For iCtr As Integer = 0 To (ds.Tables("consulta").Rows.Count() - 1)
                        tblLocalidades.Rows.Add(CreateRow(VIEW_VistaLocalidades, ds.Tables("consulta").Rows(iCtr)))
                    Next

                    If Refrescar = False Then

                        Dim dc0 As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditLocalidades.Properties.View.Columns.AddField("ID_LOCALIDAD")
                        With dc0
                            .VisibleIndex = 0
                            .Caption = "?"
                            ' The key column is kept in the view but hidden, so only the full
                            ' locality name is shown.
                            .Visible = False
                        End With
                        Dim dc1 As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditLocalidades.Properties.View.Columns.AddField("LOCALIDAD_COMPLETA")
                        With dc1 : .VisibleIndex = 1 : .Caption = "Localidad" : End With

                    End If

                    ' DisplayMember is assigned twice, and the second assignment is the one that
                    ' counts. ValueMember makes EditValue the locality key.
                    With GridLookUpEditLocalidades.Properties
                        .DataSource = tblLocalidades
                        .DisplayMember = "Localidad"
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_LOCALIDAD"
                        .DisplayMember = "LOCALIDAD_COMPLETA"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, ex.Message, True, False)
                End Try

            End If

            sqlconn.Dispose()

        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, Err.Description, True, False) : Err.Clear()
        End Try

        Return tblLocalidades

    End Function
    ''' <summary>
    ''' Same pattern as CreateDataTableLOCALIDADES, for the company lookup. The key is typed String,
    ''' with EMPRESA as the visible text.
    ''' </summary>
    Public Function CreateDataTableEMPRESAS(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then

            'Crea Las Columnas manuales Para que trabaje con la base de datos
            tblEmpresas.Columns.Add("ID_EMPRESA", GetType(System.String))
            tblEmpresas.Columns("ID_EMPRESA").Caption = "?"

            tblEmpresas.Columns.Add("EMPRESA", GetType(System.String))
            tblEmpresas.Columns("EMPRESA").Caption = "Empresa"

        Else
            tblEmpresas.Rows.Clear()
        End If

        Dim cmdtext As String

        cmdtext = "Select ID_EMPRESA,EMPRESA from [" & VIEW_VistaEmpresas & "]"

        Dim sqlconn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim sqlComm As New SqlDataAdapter(cmdtext, sqlconn)
        Dim ds As New DataSet("consulta")

        Try

            Try
                sqlconn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableEMPRESAS", Err.Number, ex.Message, True, False)
            End Try


            If (sqlconn.State = ConnectionState.Open) Then

                Try

                    sqlComm.Fill(ds, "consulta")
                    sqlconn.Close()

                    For iCtr As Integer = 0 To (ds.Tables("consulta").Rows.Count() - 1)
                        tblEmpresas.Rows.Add(CreateRow(VIEW_VistaEmpresas, ds.Tables("consulta").Rows(iCtr)))
                    Next

                    If Refrescar = False Then

                        Dim dc0 As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditEmpresas.Properties.View.Columns.AddField("ID_EMPRESA")
                        With dc0
                            .VisibleIndex = 0
                            .Caption = "?"
                            .Visible = False
                        End With
                        Dim dc1 As DevExpress.XtraGrid.Columns.GridColumn = GridLookUpEditEmpresas.Properties.View.Columns.AddField("EMPRESA")
                        With dc1 : .VisibleIndex = 1 : .Caption = "Empresa" : End With

                    End If

                    With GridLookUpEditEmpresas.Properties
                        .DataSource = tblEmpresas
                        .DisplayMember = "Empresa"
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_EMPRESA"
                        .DisplayMember = "EMPRESA"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableEMPRESAS", Err.Number, ex.Message, True, False)
                End Try

            End If

            sqlconn.Dispose()

        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableEMPRESAS", Err.Number, Err.Description, True, False) : Err.Clear()
        End Try

        Return tblEmpresas

    End Function
    ''' <summary>
    ''' ModoEdicionSimple, ModoAddSimple and ValorNuevoSimple are shared with the opened form. This
    ''' form itself fills ValorNuevoSimple with the new key at the end of ACTUALIZAR_REGISTRO.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)

        ValorNuevoSimple = ""
        ModoEdicionSimple = True

        Select Case UCase(TablaCombo)

            Case "LOCALIDADES"

                ModoAddSimple = True

                If ValorNuevoSimple = "" Then

                    ValorNuevoSimple = ""
                    ' The dialog is modal, so execution waits here until it closes. After Dispose,
                    ' the next My.Forms access builds a fresh instance. ModoAddSimple is reset so
                    ' later forms do not open in add mode.
                    My.Forms.AbmLocalidades.ShowDialog() : My.Forms.AbmLocalidades.Dispose() : ModoAddSimple = False
                    ' An empty value means nothing was created, so the lookup is left as it was.
                    If ValorNuevoSimple = "" Then Exit Sub

                    ' Reloading with True keeps the existing grid columns and only refreshes the
                    ' rows, so the new locality can be selected by key.
                    CreateDataTableLOCALIDADES(True)
                    If ValorNuevoSimple IsNot Nothing Then GridLookUpEditLocalidades.EditValue = ValorNuevoSimple
                    ValorNuevoSimple = ""

                End If

        End Select

    End Sub
    Private Sub GridLookUpEditLocalidades_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditLocalidades.ButtonClick
        ' Button 0 gets no handling here. Button 1 opens the add dialog.
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("LOCALIDADES")
        End Select
    End Sub
    Private Sub GridLookUpEditLocalidades_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditLocalidades.KeyDown
        ' Keys.Add is the numeric keypad plus key.
        If e.KeyCode = Keys.Add Then ADD_ITEM("LOCALIDADES")
    End Sub
#End Region

#Region "Comportamiento de Datos"
    ''' <summary>
    ''' Returns True only when validation passed and the statement ran. Every False path shows a
    ''' message, and FormClosing turns False into a cancelled close.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try

            Dim cmdtext As String

            m_guardar = True

            ' In VB, comparing a String to Nothing with = treats Nothing as "", so an empty box
            ' fails this check.
            If txtSucursal.Text = Nothing Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtSucursal.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            If GridLookUpEditLocalidades.Text = Nothing Then
                ' An empty locality is not rejected. It falls back to the key DEVOLUCION_PRIMARIA
                ' returns for "N/A" in LOCALIDADES.
                GridLookUpEditLocalidades.EditValue = DEVOLUCION_PRIMARIA("LOCALIDADES", "LOCALIDAD", "ID_LOCALIDAD", "N/A", True)
            End If

            If mbAddNewFlag = True Then
                ' Any existing row with the same name blocks a new branch. Replace doubles single
                ' quotes for the literal, so Plaza 'Centro' is searched as Plaza ''Centro''.
                If CANTIDAD_REGISTROS("Select SUCURSAL from [" & NombreTabla & "] where SUCURSAL='" & Replace(txtSucursal.Text, "'", "''") & "'") > 0 Then
                    If XtraMessageBox.Show("El registro ya fue ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        txtSucursal.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            Else
                ' A matching name is allowed when it belongs to this record. For example, editing
                ' key 5 named Norte finds one row whose key "5" equals "5", so it passes; if Sur
                ' belongs to key 7, then "7" <> "5" and it is blocked. And (not AndAlso) runs both
                ' queries every time.
                If CANTIDAD_REGISTROS("Select SUCURSAL from [" & NombreTabla & "] where SUCURSAL='" & Replace(txtSucursal.Text, "'", "''") & "'") > 0 And DEVOLUCION_PRIMARIA(NombreTabla, "SUCURSAL", "ID_SUCURSAL", txtSucursal.Text, True) <> USR_VariablesGlobalesProyecto.IdRegistroActual.ToString Then
                    If XtraMessageBox.Show("El registro ya fue ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        txtSucursal.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            End If

            Dim sqlconn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim sqlComm As New SqlCommand()

            If mbAddNewFlag = True Then

                'Inserta el Encabezado
                cmdtext = "insert into [" & NombreTabla & "] ("

                cmdtext += Campos(1) & ","
                cmdtext += Campos(2) & ","
                cmdtext += Campos(3) & ","
                cmdtext += Campos(4) & ","
                cmdtext += Campos(5) & ","
                cmdtext += Campos(6) & ","
                cmdtext += Campos(7)

                cmdtext += ") values ("
                cmdtext += "" & GridLookUpEditEmpresas.EditValue & ","
                cmdtext += "@SUCURSAL,"
                ' PIDC and PIDS get these fixed literals on insert, and the update never changes
                ' them.
                cmdtext += "'527A3B02',"
                cmdtext += "'03A2',"
                cmdtext += "" & GridLookUpEditLocalidades.EditValue & ","
                ' The label's current color is stored as its ARGB integer, the same value
                ' CreateDataTable turns back into a color.
                cmdtext += "" & lblcolor.BackColor.ToArgb & ","
                ' CInt throws when the calendar text is not numeric. The Catch then reports it and
                ' returns False, which keeps the form open.
                cmdtext += "" & CInt(txtCalendario.Text)
                cmdtext += ")"

            Else

                cmdtext = "update [" & NombreTabla & "] SET "
                ' Company, locality, color and calendar are put straight into the SQL text. Only
                ' SUCURSAL is passed as the @SUCURSAL parameter.
                cmdtext += "[" & Campos(1) & "]=" & GridLookUpEditEmpresas.EditValue & ","

                cmdtext += "[" & Campos(2) & "]=@SUCURSAL,"

                cmdtext += "[" & Campos(5) & "]=" & GridLookUpEditLocalidades.EditValue & ","
                cmdtext += "[" & Campos(6) & "]=" & lblcolor.BackColor.ToArgb & ","
                cmdtext += "[" & Campos(7) & "]=" & CInt(txtCalendario.Text)

            End If

            If mbAddNewFlag Then

            Else
                ' The WHERE clause is added only for the update, and it limits the change to the
                ' record being edited.
                cmdtext += " WHERE " & Campos(0) & "=" & USR_VariablesGlobalesProyecto.IdRegistroActual
            End If

            sqlconn.Open()
            sqlComm = New SqlCommand(cmdtext, sqlconn)
            sqlComm.Parameters.AddWithValue("@SUCURSAL", txtSucursal.Text)
            Dim dr As SqlDataReader = sqlComm.ExecuteReader
            sqlconn.Close()

            If mbAddNewFlag Then
                ' The name was just checked to be unique, so looking it up by name returns the new
                ' key for the caller that opened this form in add mode.
                ValorNuevoSimple = DEVOLUCION_PRIMARIA(NombreTabla, "SUCURSAL", "ID_SUCURSAL", txtSucursal.Text, True)
            End If

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Set only by CERRAR. It is the one flag that lets FormClosing close the form with nothing to
    ''' save.
    ''' </summary>
    Private m_cancelar As Boolean = False
    Private Sub CERRAR()
        ' Clearing m_cambios and m_confirmar makes FormClosing skip the prompt and the save.
        m_cambios = False : m_confirmar = False : m_guardar = False : m_cancelar = True : Me.Close()
    End Sub
    Private Sub GUARDAR()
        ' m_confirmar False makes FormClosing save without asking, and a failed save keeps the
        ' form open.
        m_cambios = True : m_confirmar = False : m_guardar = True : Me.Close()
    End Sub
#End Region

#Region "Controladores de Botones"
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by their caption text, so renaming a caption stops its action.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
            Case "Configurar Impresoras"
                ' GUARDAR already saves through FormClosing. A new branch is not saved a second time
                ' (its name would count as taken): m_guardar tells whether that save passed. A stored
                ' one opens the printer dialog only if a second ACTUALIZAR_REGISTRO also returns True.
                GUARDAR() : If If(mbAddNewFlag, m_guardar, ACTUALIZAR_REGISTRO()) = False Then Exit Sub
                ' The dialog is modal, and disposing it makes the next My.Forms access build a
                ' fresh instance.
                My.Forms.ConfigurarImpresoras.ShowDialog() : My.Forms.ConfigurarImpresoras.Dispose()
        End Select
    End Sub
#End Region

#Region "Selector de Color"
    Private Sub lblcolor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblcolor.Click
        Dim nuevocolor As Integer
        ' The Using block disposes the dialog. Cancel keeps the current color, and any other
        ' result replaces the label's BackColor, which is the value ACTUALIZAR_REGISTRO saves.
        Using dlgColor As New ColorDialog
            Select Case dlgColor.ShowDialog
                Case Windows.Forms.DialogResult.Cancel : Exit Sub
                Case Else
                    nuevocolor = dlgColor.Color.ToArgb : lblcolor.BackColor = dlgColor.Color
            End Select
        End Using
    End Sub
#End Region

End Class
