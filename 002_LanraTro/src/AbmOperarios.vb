Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Windows form that edits one OPERARIOS record: name, unit value, especialidad, unidad de tiempo
''' and vigente flag. It creates a new row when mbAddNewFlag is set, and otherwise updates the row
''' whose key is IdRegistroActual. Saving happens only inside FormClosing, which the flags below
''' control.
''' </summary>
Public Class AbmOperarios

#Region "Variables"
    ''' <summary>
    ''' Names the DataTable and is the key CreateRow matches on; the SQL text below writes
    ''' [OPERARIOS] literally, so changing this constant does not change the queries.
    ''' </summary>
    Const NombreTabla = "OPERARIOS"
    ''' <summary>
    ''' When True and m_cambios is set, closing asks Yes/No/Cancel; GUARDAR and CERRAR both set it
    ''' to False, so the buttons and F11/F12 never show the prompt.
    ''' </summary>
    Dim m_confirmar As Boolean = True 'true para pedir confirmacion de guardar cambios
    ''' <summary>
    ''' Only GUARDAR sets this to True; while it is False and m_cancelar is also False, FormClosing
    ''' cancels any user close.
    ''' </summary>
    Dim m_cambios As Boolean = False 'se hizo algun cambio?? completar solo si hace algun cambio
    ''' <summary>
    ''' Set from the prompt answer or forced by GUARDAR; ACTUALIZAR_REGISTRO sets it back to False
    ''' on every validation failure.
    ''' </summary>
    Dim m_guardar As Boolean = False 'guardar o cancelar los cambios, completar solo si m_confirmar=true

    ''' <summary>
    ''' Receives the rows of CreateDataTable's query and is the binding source of the five input
    ''' controls.
    ''' </summary>
    Dim tbl As New DataTable(NombreTabla)
    ''' <summary>
    ''' Lookup list for GridLookUpEditEspecialidades, filled through CARGAR_COMBOBOX; tblUT below
    ''' plays the same role for GridLookUpEditUT.
    ''' </summary>
    Dim tblEspecialidades As New DataTable("ESPECIALIDADES")
    Dim tblUT As New DataTable("UNIDADES TIEMPO")

    ''' <summary>
    ''' Order matters: index 0 is the key and 1–5 map to the bound controls; CreateRow,
    ''' CreateDataTable and the SQL built in ACTUALIZAR_REGISTRO all address columns by these
    ''' indexes.
    ''' </summary>
    Dim Campos As String() = New String() {"ID_OPERARIO", "OPERARIO", "VALOR_UNIDAD", "ID_ES", "ID_UT", "VIGENTE_B"}
    'Variables necesarias en todos los registros nuevos
    Dim mbAddNewFlag As Boolean
    Dim mbCerrar As Boolean = False 'Sirve para saber si se desea guardar y cerrar cuando el modo de ADD está activado
    ''' <summary>
    ''' Set only by CERRAR; it lets FormClosing allow a user close when m_cambios is False.
    ''' </summary>
    Dim m_cancelar As Boolean = False 'sirve para saber si se presionó cancelar
#End Region

#Region "ABMConfig"
    'Crea la asignación entre los campos de la tabla y los nombres de las columnas
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        ' Copies the six Campos columns of a fetched row, by name, into an array in the same order
        ' as tbl's columns, ready for tbl.Rows.Add; any other table name returns Nothing.
        Select Case Tabla
            '--------------------------------------------(Cambiar por los campos de la tabla primaria)
            Case NombreTabla
                Dim values(5) As Object
                'Lista de campos en base de datostabla de la base 
                values(0) = dr(Campos(0))
                values(1) = dr(Campos(1))
                values(2) = dr(Campos(2))
                values(3) = dr(Campos(3))
                values(4) = dr(Campos(4))
                values(5) = dr(Campos(5))
                Return values
            Case Else
                Return Nothing
        End Select
    End Function
#End Region

#Region "ADD"
    Public Sub New()
        InitializeComponent()
        ' Form skins are switched on after the designer has built the controls.
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub
#End Region

    Private Sub AbmOperarios_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only user-initiated closes are filtered; closes for other reasons pass straight through
        ' without saving.
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                If m_confirmar Then
                    ' Yes saves, No closes without saving, and Cancel keeps the form open.
                    Select Case (XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information))
                        Case DialogResult.Yes
                            m_guardar = True
                        Case DialogResult.No
                            m_guardar = False
                        Case DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    ' With confirmation off (the GUARDAR path), saving is forced without asking.
                    m_guardar = True
                End If
                If m_guardar Then
                    ' A failed save keeps the form open. For example, GUARDAR with an empty name
                    ' sets m_guardar, ACTUALIZAR_REGISTRO returns False, and e.Cancel stops the
                    ' close.
                    If Not ACTUALIZAR_REGISTRO() Then e.Cancel = True
                End If
            ElseIf Not m_cancelar Then
                ' With no change flagged and no CERRAR call, the close is refused, so the window's
                ' own close box does nothing on its own.
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub AbmOperarios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 and F11 run the same routines as the two BOTONERA buttons.
        Select Case e.KeyCode

            Case Keys.F12 ' CERRAR
                CERRAR()

            Case Keys.F11 ' ACEPTAR

                GUARDAR()

        End Select
    End Sub

    ''' <summary>
    ''' mbAddNewFlag is set first because the lookup loaders and CreateDataTable all read it; the
    ''' lookups are filled before CreateDataTable binds their EditValue.
    ''' </summary>
    Private Sub AbmOperarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Modo flotante ADD MODE
        If ModoAddSimple = True Then mbAddNewFlag = True
        '-----------------------
        'Combos-----------------------------------------------
        CreateDataTableEspecialidades(False)
        CreateDataTableUT(False)
        '-----------------------------------------------------
        CreateDataTable()

        'Indicador de modo agregar (solo cuando no se utiliza ADD_MODE)
        If mbAddNewFlag Then
            ' The caption suffix shows which mode the form opened in.
            Me.Text = Me.Text & " - NUEVO"
        Else
            Me.Text = Me.Text & " - MODIFICACION"
        End If
        Me.txtApellidoNombres.Select()
    End Sub

    Function CreateDataTableEspecialidades(ByVal Refrescar As Boolean) As DataTable
        ' Passes the table, value column ID_ES, display column ES and caption; ADD_ITEM calls it
        ' with Refrescar True after a new especialidad is stored.
        Return CARGAR_COMBOBOX(tblEspecialidades, GridLookUpEditEspecialidades, "ESPECIALIDADES", "ID_ES", "ES", "Especialidad", mbAddNewFlag, Refrescar)
    End Function

    Function CreateDataTableUT(ByVal Refrescar As Boolean) As DataTable
        ' Same as above for UNIDADES TIEMPO, with ID_UT as value and UT as display.
        Return CARGAR_COMBOBOX(tblUT, GridLookUpEditUT, "UNIDADES TIEMPO", "ID_UT", "UT", "Unidad de Tiempo", mbAddNewFlag, Refrescar)
    End Function


#Region "Transacciones"

    ''' <summary>
    ''' Builds tbl's typed schema, loads the record into it and binds the controls. It returns tbl
    ''' even when loading fails, because errors are only reported through PROCESAR_ERROR.
    ''' </summary>
    Function CreateDataTable() As DataTable
        Dim iCols As Integer = 0

        Try    'agrega columnas
            ' iCols walks Campos in step with the types. The surrounding Catch discards any error,
            ' for example the DataTable throwing on a column name already added.
            tbl.Columns.Add(Campos(iCols), GetType(Integer)) : iCols += 1
            tbl.Columns.Add(Campos(iCols), GetType(String)) : iCols += 1
            tbl.Columns.Add(Campos(iCols), GetType(Double)) : iCols += 1
            tbl.Columns.Add(Campos(iCols), GetType(Integer)) : iCols += 1
            tbl.Columns.Add(Campos(iCols), GetType(Integer)) : iCols += 1
            tbl.Columns.Add(Campos(iCols), GetType(Boolean))
        Catch
            Err.Clear()
        End Try

        Dim strSel As String
        If mbAddNewFlag Then
            ' Add mode still runs the query, filtered on key 0, so the same fill-and-bind path
            ' serves both modes.
            strSel = "Select * from [OPERARIOS] where " & Campos(0) & "=0"
        Else
            ' Edit mode loads the row whose key equals IdRegistroActual, appended as a bare
            ' number.
            strSel = "Select * from [OPERARIOS] where " & Campos(0) & "=" & IdRegistroActual
        End If

        Dim cnn As New SqlConnection(CadenaConexionSQLWindows)
        Dim adp As New SqlDataAdapter(strSel, cnn)
        Dim ds As New DataSet("consulta")
        Try
            Try
                ' A failed Open is reported, and the state check below skips the fill and the
                ' bindings.
                cnn.Open()

            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            If cnn.State = ConnectionState.Open Then


                Try


                    ' The connection is closed as soon as the fill ends; rows are then copied
                    ' through CreateRow into tbl, which keeps its own typed columns.
                    adp.Fill(ds, "consulta")
                    cnn.Close()

                    'Notar que no usamos transacciones para consultar,
                    'ya que no es necesario utilizarlas. Las transacciones se utilizan
                    'siempre para grabar /insertar nuevos registros
                    'o para modificar)


                    For i As Integer = 0 To ds.Tables("consulta").Rows.Count - 1

                        ' Each fetched row becomes one tbl row, in Campos order.
                        tbl.Rows.Add(CreateRow(NombreTabla, ds.Tables("consulta").Rows(i)))

                    Next i

                    'Define el estado del CheckEdit
                    If mbAddNewFlag Then CheckEditVigente.CheckState = CheckState.Checked

                    '-----------------------------Asigna los contoles de entrada a la base de datos-----------------------------
                    txtApellidoNombres.DataBindings.Add("EditValue", tbl, Campos(1))
                    ' Each control binds EditValue to the tbl column at the matching Campos index,
                    ' so it shows and edits the current (first) row of tbl.
                    txtValorUnidad.DataBindings.Add("EditValue", tbl, Campos(2))
                    GridLookUpEditEspecialidades.DataBindings.Add("EditValue", tbl, Campos(3))
                    GridLookUpEditUT.DataBindings.Add("EditValue", tbl, Campos(4))
                    CheckEditVigente.DataBindings.Add("EditValue", tbl, Campos(5))

                    '-----------------------------------------------------------------------------------------------------------

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try

            End If

            ' Reached only when no exception escapes the inner blocks.
            cnn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl

    End Function
#End Region

    ''' <summary>
    ''' Adds a new especialidad or unidad de tiempo from inside the form. It needs the TBL_ADD
    ''' permission and fills the shared mRegistroSimple settings before opening RegistroSimple. It
    ''' then reloads the lookup and selects the new item by looking up its key from the text left in
    ''' ValorNuevoSimple.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ' Cleared first so that an empty value after the dialog means nothing was added.
        ValorNuevoSimple = ""
        ModoEdicionSimple = True
        Select Case UCase(TablaCombo)
            Case "ESPECIALIDADES"
                If Not AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                mRegistroSimple.frmCaption = "Especialidades"
                mRegistroSimple.frmLabel = "Especialidad"
                mRegistroSimple.frmNombreTabla = "ESPECIALIDADES"
                mRegistroSimple.frmNombreIdRegistro = "ID_ES"
                mRegistroSimple.frmNombreRegistro = "ES"

                AgregaItem = True
                IdNexoItem = 0

                If ValorNuevoSimple = "" Then

                    ValorNuevoSimple = ""
                    ' The dialog reports the added text through ValorNuevoSimple; empty means it
                    ' was closed without adding.
                    RegistroSimple.ShowDialog()
                    RegistroSimple.Dispose()
                    If ValorNuevoSimple = "" Then
                        Exit Sub
                    End If
                    ' The list is reloaded before EditValue is set, so the new key is present in
                    ' the lookup.
                    CreateDataTableEspecialidades(True)

                    If ValorNuevoSimple IsNot Nothing Then
                        ' DEVOLUCION_PRIMARIA receives the table, name column, id column and new
                        ' text, and its result becomes the selected key.
                        GridLookUpEditEspecialidades.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                    End If
                    ' Reset because ValorNuevoSimple is shared state that ACTUALIZAR_REGISTRO also
                    ' writes.
                    ValorNuevoSimple = ""
                End If
            ' Same flow as above, against UNIDADES TIEMPO with ID_UT and UT.
            Case "UT"
                If Not AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                mRegistroSimple.frmCaption = "Unidades de Tiempo"
                mRegistroSimple.frmLabel = "Unidad de Tiempo"
                mRegistroSimple.frmNombreTabla = "UNIDADES TIEMPO"
                mRegistroSimple.frmNombreIdRegistro = "ID_UT"
                mRegistroSimple.frmNombreRegistro = "UT"

                AgregaItem = True
                IdNexoItem = 0

                If ValorNuevoSimple = "" Then

                    ValorNuevoSimple = ""
                    RegistroSimple.ShowDialog()
                    RegistroSimple.Dispose()
                    If ValorNuevoSimple = "" Then
                        Exit Sub
                    End If
                    CreateDataTableUT(True)

                    If ValorNuevoSimple IsNot Nothing Then
                        GridLookUpEditUT.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                    End If
                    ValorNuevoSimple = ""
                End If
        End Select
    End Sub
    Private Sub GridLookUpEditEspecialidades_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditEspecialidades.ButtonClick
        ' Only the button at index 1 opens ADD_ITEM; index 0 has no action here.
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("ESPECIALIDADES")
        End Select
    End Sub
    Private Sub GridLookUpEditEspecialidades_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditEspecialidades.KeyDown
        ' The numeric keypad plus key also adds an item.
        If e.KeyCode = Keys.Add Then ADD_ITEM("ESPECIALIDADES")
    End Sub

    Private Sub GridLookUpEditUT_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditUT.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("UT")
        End Select

    End Sub
    Private Sub GridLookUpEditUT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditUT.KeyDown
        If e.KeyCode = Keys.Add Then ADD_ITEM("UT")
    End Sub

    ''' <summary>
    ''' Clears every save flag and marks cancel, so FormClosing lets the close through without
    ''' saving.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Marks a change and turns off the prompt, so FormClosing calls ACTUALIZAR_REGISTRO directly
    ''' and stays open if it returns False.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the three required fields and rejects duplicates of the same name, especialidad and
    ''' unidad. It then builds and runs an INSERT or UPDATE and, in add mode, stores the new key in
    ''' ValorNuevoSimple. It returns False on any failed check or exception.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        'Almacena el elemento especificado en el conjunto de datos y almacén de datos.
        Try
            Dim cmd As SqlCommand
            Dim cnn As SqlConnection
            Dim strCmd As String
            Dim dr As SqlDataReader
            m_guardar = True

            ' Each required-field check warns, focuses the field, clears m_guardar and returns
            ' False; an OK-only box returns OK.
            If txtApellidoNombres.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtApellidoNombres.Focus()
                    m_guardar = False
                    Return False
                End If
            End If
            If GridLookUpEditEspecialidades.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditEspecialidades.Focus()
                    m_guardar = False
                    Return False
                End If
            End If
            If GridLookUpEditUT.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditUT.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' Single quotes are doubled so the name can sit inside a SQL string literal; for
            ' example, A'B becomes A''B.
            Dim nombreSql As String = txtApellidoNombres.Text.Replace("'", "''")

            If mbAddNewFlag = True Then
                ' In add mode, any existing row with the same name, especialidad and unidad blocks
                ' the save.
                If CANTIDAD_REGISTROS("Select OPERARIO,ID_ES,ID_UT from [VISTA OPERARIOS] where OPERARIO='" & nombreSql & "' AND ID_ES=" & GridLookUpEditEspecialidades.EditValue & " AND ID_UT=" & GridLookUpEditUT.EditValue) > 0 Then
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtApellidoNombres.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            Else
                ' In edit mode a match is allowed only when its ID_OPERARIO, compared as text,
                ' equals IdRegistroActual, meaning the only match is the record being edited.
                If CANTIDAD_REGISTROS("Select OPERARIO,ID_ES,ID_UT from [VISTA OPERARIOS] where OPERARIO='" & nombreSql & "' AND ID_ES=" & GridLookUpEditEspecialidades.EditValue & " AND ID_UT=" & GridLookUpEditUT.EditValue) > 0 And Not DEVOLUCION_PRIMARIA_SQL("SELECT * from [VISTA OPERARIOS] where OPERARIO='" & nombreSql & "' and ID_ES=" & GridLookUpEditEspecialidades.EditValue & " and ID_UT=" & GridLookUpEditUT.EditValue, "ID_OPERARIO") = IdRegistroActual.ToString Then
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtApellidoNombres.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            End If

            cnn = New SqlConnection(CadenaConexionSQLWindows)
            cmd = New SqlCommand

            If mbAddNewFlag = True Then
                strCmd = "insert into [OPERARIOS] ("
                strCmd += Campos(1) & ","
                strCmd += Campos(2) & ","
                strCmd += Campos(3) & ","
                strCmd += Campos(4) & ","
                strCmd += Campos(5)
                strCmd += ") values ("
                strCmd += "'" & nombreSql & "',"
                ' The unit value goes through FORMATO_IMPORTE and is inserted unquoted; the two
                ' lookup keys are appended as bare numbers.
                strCmd += FORMATO_IMPORTE(txtValorUnidad.Text) & ","
                strCmd += GridLookUpEditEspecialidades.EditValue & ","
                strCmd += GridLookUpEditUT.EditValue & ","
                ' Vigente is written as 1 only when Checked; Unchecked and Indeterminate both
                ' write 0.
                If CheckEditVigente.CheckState = CheckState.Checked Then
                    strCmd += "1"
                Else
                    strCmd += "0"
                End If
                strCmd += ")"
            Else
                ' Columns 1–5 are written in brackets; the WHERE on the key is appended further
                ' down.
                strCmd = "update [OPERARIOS] SET "

                strCmd += "[" & Campos(1) & "]='" & nombreSql & "',"
                strCmd += "[" & Campos(2) & "]=" & FORMATO_IMPORTE(txtValorUnidad.Text) & ","
                strCmd += "[" & Campos(3) & "]=" & GridLookUpEditEspecialidades.EditValue & ","
                strCmd += "[" & Campos(4) & "]=" & GridLookUpEditUT.EditValue & ","

                If CheckEditVigente.CheckState = CheckState.Checked Then
                    strCmd += "[" & Campos(5) & "]=1"
                Else
                    strCmd += "[" & Campos(5) & "]=0"
                End If
            End If


            ' An INSERT needs no WHERE; its new key is read back after execution.
            If mbAddNewFlag = True Then
                'La fila se agrega automaticamente en el control de datos
                'y ya cuenta con su nueva clave principal

            Else 'agrega condición
                strCmd += " WHERE " & Campos(0) & "=" & IdRegistroActual
            End If

            cnn.Open()
            Try
                cmd = New SqlCommand(strCmd, cnn)
                ' The statement runs through ExecuteReader. Finally closes the connection even
                ' when it throws, and the outer Catch then returns False.
                dr = cmd.ExecuteReader         'Ejecuta el comando
                'inmportante: leer la clave primaria que asigna SQL al nuevo
                'registro para que la planilla sepa cuál valor deberá utilizar
                '(solo si el DataAdapter hace el INSERT- por transacciones-)
            Finally
                cnn.Close()
            End Try

            If mbAddNewFlag = True Then
                'Buscar clave autoincremental
                ValorNuevoSimple = DEVOLUCION_PRIMARIA_SQL("SELECT * from [OPERARIOS] where OPERARIO='" & nombreSql & "' and ID_ES=" & GridLookUpEditEspecialidades.EditValue & " and ID_UT=" & GridLookUpEditUT.EditValue, "ID_OPERARIO")

            End If
            Return True

        Catch ex As Exception
            ' Any exception message is shown and False is returned, so FormClosing keeps the form
            ' open.
            System.Windows.Forms.MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by caption text, so a caption changed in the designer no longer
        ' triggers its action.
        Select Case e.Button.Caption

            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()

        End Select
    End Sub

End Class
