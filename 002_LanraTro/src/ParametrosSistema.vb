Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Windows.Forms.SendKeys

Public Class ParametrosSistema

#Region "Variables"
    ''' <summary>
    ''' Tabla en la cual se inserta/actualiza/borra
    ''' </summary>
    Dim tbl As New DataTable("PARAMETROS")
    Dim Sistema As String = "?"
    Dim TipoValor As String = "?"
    ''' <summary>
    ''' This is set from the focused row in ShowingEditor and read by COMPONER_ITEMS.
    ''' </summary>
    Dim Lista As String = "?"

    Dim tblCuentas As New DataTable("CUENTAS")


    ''' <summary>
    ''' Se utiliza para detectar el cierre del formulario tocando los botones, y no ALT+F4
    ''' </summary>
    ''' <remarks></remarks>
    Dim m_cancelar As Boolean = False
#End Region

    Private Sub ParametrosSistema_FormClosed(ByVal sender As Object,
                                                ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Guarda el Layout de la Grilla
        GridViewPARAMETROS.SaveLayoutToRegistry(regKeysParametrosSistema)
    End Sub

    ''' <summary>
    ''' Evita que se cierre el Formulario con ALT+F4 y cosas locas por el estilo
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ParametrosSistema_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Every user close request is cancelled unless CERRAR set m_cancelar first, so Alt+F4 and the
        ' title-bar close button do nothing; only F12 and the Salir button close the form.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Cerrar el formulario si se presiono la tecla F12
    ''' </summary>
    Private Sub ParametrosSistema_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            ' 123 is Keys.F12. KeyPreview is True in the designer, so the form sees the key even
            ' while the grid has focus.
            Case 123 'F12 = Salir
                CERRAR()
        End Select
    End Sub


    ''' <summary>
    ''' The False calls add the table and lookup columns and may run only once per form; later loads
    ''' use True. Until a category is picked, Sistema is "?" and the query filters on that.
    ''' </summary>
    Private Sub ParametrosSistema_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'le devolvemos la fuente a la grilla
        GridControlPARAMETROS.DataSource = CreateDataTableTABLA(False)
        'El refresh de la tabla con los datos
        Call CreateDataTableTABLA(True)

        'Las cuentas las completamos en el load de la grilla, para que aparezca configurada por defecto la primera
        RepositoryItemGridLookUpEditCUENTAS.DataSource = CreateDataTableCUENTAS(False)

        'Recupera el Layout de la Grilla
        GridViewPARAMETROS.RestoreLayoutFromRegistry(regKeysParametrosSistema)
    End Sub

    ''' <summary>
    ''' A partir de una tabla devuelve la fila, segun los campos/columnas que queremos para cada tabla
    ''' </summary>
    ''' <param name="Tabla">Nombre de la tabla a devolver la nueva fila</param>
    ''' <param name="dr">La tabla con los datos en crudo para extraer</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        ' Rows.Add fills values by position, so each array must list fields in the same order the
        ' columns were added. An unknown table name returns Nothing.
        Select Case Tabla
            Case "PARAMETROS"
                CreateRow = New Object() {
                                            dr("ID"),
                                            dr("SISTEMA"),
                                            dr("PARAMETRO"),
                                            dr("CODIGO"),
                                            dr("TIPO"),
                                            dr("VALOR"),
                                            dr("LISTA")
                                            }
            Case "CUENTAS"
                CreateRow = New Object() {
                    dr("ID_PLAN"),
                    dr("PLAN_NRO"),
                    dr("PLAN_NOMBRE")}
            Case Else
                CreateRow = Nothing
        End Select
    End Function

    ''' <summary>
    ''' Crear/Actualizar la tabla con los datos de la base y además crea las columnas en la tabla en cuestión
    ''' </summary>
    ''' <param name="Refrescar">Si es TRUE, elimina todos los registros de la tabla y vuelve a buscarlos en la base</param>
    ''' <returns></returns>
    ''' <remarks>Si se toca algun dato de la base hay que modificar aqui para que tome los nuevos campos y hacerle foco en la grilla o donde corresponda</remarks>
    Public Function CreateDataTableTABLA(ByVal Refrescar As Boolean) As DataTable

        ' Adding a column name that already exists throws DuplicateNameException, so call this
        ' with False only once.
        If Not Refrescar Then
            tbl.Columns.Add("ID", GetType(Integer))            ' que sea la primary key
            'Agregamos el resto de las columnas de esta tabla
            tbl.Columns.Add("SISTEMA", GetType(String))
            tbl.Columns.Add("PARAMETRO", GetType(String))
            tbl.Columns.Add("CODIGO", GetType(String))
            tbl.Columns.Add("TIPO", GetType(String))
            tbl.Columns.Add("VALOR", GetType(String))
            tbl.Columns.Add("LISTA", GetType(String))
        Else
            'El refresh de la tabla con los datos, para refrescar las filas
            tbl.Rows.Clear()
        End If

        '*******************************************************************
        '*********************** Codigo de la consulta *********************
        'Recuperamos los valores para la tabla de parámetros
        Dim consulta As String = "Select * from [PARAMETROS SISTEMA] where SISTEMA=@SISTEMA order by PARAMETRO"

        Dim Conexion As New SqlConnection(CadenaConexionSQLWindows)
        Dim Adapter As New SqlDataAdapter(consulta, Conexion)
        Adapter.SelectCommand.Parameters.AddWithValue("@SISTEMA", Sistema)
        Dim ds As New DataSet("consulta")

        Try
            'Abrimos la Conexion para comenzar trabajar
            Try
                ' A failed open is reported. The state check below then skips the fill, and the
                ' table is returned empty after a refresh.
                Conexion.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, ex.Message, True, False)
            End Try

            If Conexion.State = ConnectionState.Open Then
                Try
                    Adapter.Fill(ds, "consulta")
                    Conexion.Close()

                    'En el for recorremos la tabla con los datos, filas
                    For i As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                        'Agregar fila a la tabla en particular
                        tbl.Rows.Add(CreateRow("PARAMETROS", ds.Tables("consulta").Rows(i)))
                    Next
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, ex.Message, True, False)
                End Try
            End If
            'Cerramos la conexion
            Conexion.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableTABLA", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' The same instance is always returned, so the grid bound at load shows refreshed rows
        ' without rebinding.
        Return tbl
    End Function

    Public Function CreateDataTableCUENTAS(ByVal Refrescar As Boolean) As DataTable

        If Not Refrescar Then
            tblCuentas.Columns.Add("ID_PLAN", GetType(String))            ' que sea la primary key
            'Agregamos el resto de las columnas de esta tabla
            tblCuentas.Columns.Add("PLAN_NRO", GetType(String))
            tblCuentas.Columns.Add("PLAN_NOMBRE", GetType(String))
        Else
            'El refresh de la tabla con los datos, para refrescar las filas
            tblCuentas.Rows.Clear()
        End If

        '*******************************************************************
        '*********************** Codigo de la consulta *********************
        'Recuperamos los valores para la tabla de cuentas
        Dim consulta As String = "Select ID_PLAN,PLAN_NRO,PLAN_NOMBRE,RECIBE_B from [PLAN CUENTAS] where RECIBE_B <> 1 order by PLAN_NOMBRE"

        Dim Conexion As New SqlConnection(CadenaConexionSQLWindows)
        Dim Adapter As New SqlDataAdapter(consulta, Conexion)
        Dim ds As New DataSet("consulta")

        Try
            'Abrimos la Conexion para comenzar trabajar
            Try
                Conexion.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableCUENTAS", Err.Number, ex.Message, True, False)
            End Try

            If Conexion.State = ConnectionState.Open Then
                Try
                    Adapter.Fill(ds, "consulta")
                    Conexion.Close()

                    'En el for recorremos la tabla con los datos, filas
                    For i As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                        'Agregar fila a la tabla en particular
                        tblCuentas.Rows.Add(CreateRow("CUENTAS", ds.Tables("consulta").Rows(i)))
                    Next

                    ' The lookup view columns are created only on the first call; a refresh would
                    ' otherwise add them again.
                    If Refrescar = False Then
                        'creamos las columnas para la tabla del parametro de cuentas
                        Dim cID As GridColumn = RepositoryItemGridLookUpEditCUENTAS.View.Columns.AddField("ID_PLAN")
                        cID.VisibleIndex = 0
                        cID.Caption = "?"
                        cID.Visible = False

                        Dim cPLAN_NRO As GridColumn = RepositoryItemGridLookUpEditCUENTAS.View.Columns.AddField("PLAN_NRO")
                        cPLAN_NRO.VisibleIndex = 1
                        cPLAN_NRO.Width = 100
                        cPLAN_NRO.Caption = "Cuenta N°"
                        Dim cPLAN_NOMBRE As GridColumn = RepositoryItemGridLookUpEditCUENTAS.View.Columns.AddField("PLAN_NOMBRE")
                        cPLAN_NOMBRE.VisibleIndex = 2
                        cPLAN_NOMBRE.Caption = "Nombre de la Cuenta"
                        cPLAN_NOMBRE.Width = 318

                    End If


                    With RepositoryItemGridLookUpEditCUENTAS
                        .DataSource = tblCuentas
                        .DisplayMember = "Cuentas"
                        .NullText = "[Elija un Item]"
                        ' VALOR stores PLAN_NRO, not ID_PLAN. The later DisplayMember assignment
                        ' replaces "Cuentas", so PLAN_NRO is also what is shown.
                        .ValueMember = "PLAN_NRO"
                        .DisplayMember = "PLAN_NRO"
                        .View.BestFitColumns()
                    End With


                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableCUENTAS", Err.Number, ex.Message, True, False)
                End Try
            End If
            'Cerramos la conexion
            Conexion.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableCUENTAS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblCuentas
    End Function

    ''' <summary>
    ''' The combo text cannot be typed, so it is always one of the five items; any other text would
    ''' keep the previous Sistema.
    ''' </summary>
    Private Sub ComboBoxEditTP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEditTP.SelectedIndexChanged
        Select Case ComboBoxEditTP.Text
            Case "EMPRESA"
                Sistema = "EMP"
            Case "FISCALES"
                Sistema = "FISC"
            Case "CONTABLE"
                Sistema = "CG"
            Case "IMPRESORAS"
                Sistema = "IMP"
            Case "SISTEMA"
                Sistema = "SIS"
        End Select
        Call CreateDataTableTABLA(True)
    End Sub

    Private Sub COMPONER_ITEMS()
        'EL VALOR LISTA NUNCA VA A PODER SER EDITABLE.
        Dim item As Integer
        Dim strListaItemsStrings() As String
        Dim strListaItems As String

        With RepositoryItemComboBoxLISTA
            .Items.Clear()
            'LIMPIAR COMITEMS DE LA LISTA DESPLEGABLE
            'Recuperamos solo los items de la Lista
            strListaItems = Lista
            ' This skips the 6-character "LISTA:" prefix. For example, "LISTA:A;B;C" gives
            ' "A;B;C", which becomes the items A, B and C. An empty tail gives one empty item.
            strListaItems = Mid(strListaItems, 7)
            'DEVOLVER STRING SPLITEADO POR ";" EN UN ARRAY
            strListaItemsStrings = strListaItems.Split(";")
            'LISTADO DE ITEMS DE LISTA "A;B;C"
            For item = 0 To strListaItemsStrings.Length - 1
                .Items.Insert(item, strListaItemsStrings(item))
            Next
        End With
    End Sub

    Private Sub GridViewPARAMETROS_InvalidRowException(sender As Object, e As InvalidRowExceptionEventArgs) Handles GridViewPARAMETROS.InvalidRowException
        ' This suppresses the grid's error dialog. The row stays invalid and shows the error set
        ' in ValidateRow.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub

    ''' <summary>
    ''' Volvemos el control a la normalidad
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridViewPARAMETROS_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewPARAMETROS.KeyUp
        ' The column resets to the plain text editor after each key. ShowingEditor picks the right
        ' editor again before the next edit starts.
        GridViewPARAMETROS.Columns("VALOR").ColumnEdit = RepositoryItemTextEditTEXTO
    End Sub

    Private Sub GridViewPARAMETROS_ShowingEditor(sender As Object, e As CancelEventArgs) Handles GridViewPARAMETROS.ShowingEditor
        ' The editor is chosen per row, from TIPO and LISTA, each time editing starts.
        TipoValor = GridViewPARAMETROS.GetFocusedRowCellValue("TIPO").ToString
        Lista = GridViewPARAMETROS.GetFocusedRowCellValue("LISTA").ToString

        Select Case TipoValor
            Case "N"
                ' For "N", LISTA is compared case-insensitively. For "C" below, the comparison is
                ' case-sensitive. Any other LISTA keeps the editor already set on the column.
                Select Case Lista.ToUpper
                    Case "EDITABLE"
                        GridViewPARAMETROS.Columns("VALOR").ColumnEdit = RepositoryItemTextEditN0
                    Case "CGIMPUT"
                        ' The accounts are reloaded on every edit so the lookup reflects the
                        ' current [PLAN CUENTAS].
                        Call CreateDataTableCUENTAS(True)
                        GridViewPARAMETROS.Columns("VALOR").ColumnEdit = RepositoryItemGridLookUpEditCUENTAS
                End Select
            Case "S"
                GridViewPARAMETROS.Columns("VALOR").ColumnEdit = RepositoryItemComboBoxSN
            Case "C"
                ' Text is the default for "C" and is replaced below when LISTA names a list or
                ' accounts.
                GridViewPARAMETROS.Columns("VALOR").ColumnEdit = RepositoryItemTextEditTEXTO
                If Lista.StartsWith("LISTA:") Then
                    GridViewPARAMETROS.Columns("VALOR").ColumnEdit = RepositoryItemComboBoxLISTA
                    COMPONER_ITEMS()
                Else
                    Select Case Lista
                        Case "EDITABLE"
                        Case Lista.StartsWith("LISTA:")
                            GridViewPARAMETROS.Columns("VALOR").ColumnEdit = RepositoryItemComboBoxLISTA
                            Call COMPONER_ITEMS()
                        Case "CONDICIONIVA"

                        Case "CGIMPUT"
                            Call CreateDataTableCUENTAS(True)
                            GridViewPARAMETROS.Columns("VALOR").ColumnEdit = RepositoryItemGridLookUpEditCUENTAS
                    End Select

                End If

        End Select
    End Sub


    ''' <summary>
    ''' Validamos la fila y en caso de que esten los valores avisamos y tambien si es negativo
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridViewPARAMETROS_ValidateRow(ByVal sender As Object, ByVal e As ValidateRowEventArgs) Handles GridViewPARAMETROS.ValidateRow
        Dim vw As GridView = CType(sender, GridView)
        vw.ClearColumnErrors()                ' Clear errors 

        'SI ESTAN VACIOS LOS DATOS //
        If e.Row.Item("VALOR").ToString = Nothing Then
            vw.SetColumnError(vw.Columns("VALOR"), "Debe ingresar al menos un valor.")
            e.Valid = False
            Exit Sub
        End If

        ' Only rows with a non-negative handle are written. The new-item row has a negative
        ' handle.
        If e.RowHandle > -1 Then
            ' Validating the row is the save point: each valid row writes VALOR at once by ID.
            ' Single quotes are doubled, so a'b is stored as a'b from the literal 'a''b'.
            Try
                'SI ESTAN COMPLETOS Y ES UPDATE>
                If Not EJECUTAR_SQL("update [PARAMETROS SISTEMA] set VALOR='" & Replace(e.Row.Item("VALOR").ToString, "'", "''") & "' WHERE ID=" & e.Row.Item("ID").ToString) Then
                    vw.SetColumnError(vw.Columns("VALOR"), "No se pudo guardar el valor.")
                    e.Valid = False
                    Exit Sub
                End If
                ' Once the editor has closed, this commits the row and simulates Enter so focus
                ' leaves the cell.
                If vw.ActiveEditor Is Nothing Then

                    vw.UpdateCurrentRow()

                    Call SendKeys.Send("{ENTER}")
                End If
            Catch ex As Exception
                ' The exception is rethrown, wrapped, out of the grid event.
                Throw New Exception("Update error :" & ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Edita para autoboton el ENTER que toca en los combo box
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridViewPARAMETROS_HiddenEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPARAMETROS.HiddenEditor
        Dim view As GridView = CType(sender, GridView)
        ' Combo editors close on selection; this commits the row and simulates Enter so
        ' ValidateRow runs and saves without the user leaving the row.
        If view.ActiveEditor Is Nothing Then
            view.UpdateCurrentRow()
            Call System.Windows.Forms.SendKeys.Send("{ENTER}")
        End If
    End Sub

#Region "Botones"
    Private Sub CERRAR()
        ' This must be set before Close, or FormClosing cancels the close.
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            ' This must match the button caption in the designer exactly, or the click does
            ' nothing.
            Case Is = "(F12) Salir"
                CERRAR()
        End Select
    End Sub

#End Region

End Class
